' Gathers a census detail record (acreage, livestock, produce, remarks and names) from the form's
' controls and manages saving or discarding it when the form closes. FormDataGet fills the
' form-level mudtUSCensusDetail and stamps it with a date and a user. The Closing handler calls
' FormDataGet when mblnValueChange is set and the user agrees to save, then passes the record to
' CBLCensus.CensusUpdate. Cancel clears mblnValueChange before closing, so Closing does not offer
' to save. The required-name check in Closing can cancel the close, and the combo edit-box
' handlers are detached only when the close goes ahead.
Partial Public Class frm1860AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into the shared module-level record rather than a new one and returns that same
    ''' record, so any field not assigned here keeps its earlier value. Page and Line are passed
    ''' through PaddedStr with width 5, and the other text boxes are assigned as they stand.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.AcresOfLandImproved = txtAcresOfLandImproved.Text
        mudtUSCensusDetail.AcresOfLandUnimproved = txtAcresOfLandUnimproved.Text
        mudtUSCensusDetail.CashValue = txtCashValue.Text
        mudtUSCensusDetail.ValueImplements = txtValueImplements.Text

        mudtUSCensusDetail.LiveStock_Horses = txtStock_Horses.Text
        mudtUSCensusDetail.LiveStock_Asses = txtStock_Asses.Text
        mudtUSCensusDetail.LiveStock_Milch = txtStock_Milch.Text
        mudtUSCensusDetail.LiveStock_Oxes = txtStock_Oxes.text
        mudtUSCensusDetail.LiveStock_Cattle = txtStock_Cattle.Text
        mudtUSCensusDetail.LiveStock_Sheep = txtStock_Sheep.Text
        mudtUSCensusDetail.LiveStock_Swine = txtStock_Swine.Text
        mudtUSCensusDetail.LiveStock_Value = txtStock_Value.Text

        mudtUSCensusDetail.Produce_Wheat = txtProduce_Wheat.Text
        mudtUSCensusDetail.Produce_Rye = txtProduce_Rye.Text
        mudtUSCensusDetail.Produce_IndianCorn = txtProduce_IndianCorn.Text
        mudtUSCensusDetail.Produce_Oats = txtProduce_Oats.Text
        mudtUSCensusDetail.Produce_Tobacco = txtProduce_Tobacco.Text
        mudtUSCensusDetail.Produce_Rice = txtProduce_Rice.Text
        mudtUSCensusDetail.Produce_Ginned = txtProduce_Ginned.Text
        mudtUSCensusDetail.Produce_Wool = txtProduce_Wool.Text
        mudtUSCensusDetail.Produce_Peas = txtProduce_Peas.Text
        mudtUSCensusDetail.Produce_Irish = txtProduce_IrishPotates.Text
        mudtUSCensusDetail.Produce_Sweet = txtProduce_SweetPotatoes.Text
        mudtUSCensusDetail.Produce_Barley = txtProduce_Barley.Text
        mudtUSCensusDetail.Produce_Wheat = txtProduce_Wheat.Text
        mudtUSCensusDetail.Produce_Value = txtProduce_Value.Text
        mudtUSCensusDetail.Produce_Wine = txtProduce_Wine.Text
        mudtUSCensusDetail.Produce_MarketGradens = txtProduce_ValueProduce.Text
        mudtUSCensusDetail.Produce_Butter = txtProduce_Butter.Text
        mudtUSCensusDetail.Produce_Cheese = txtProduce_Cheese.Text
        mudtUSCensusDetail.Produce_Buck = txtProduce_BuckWheat.Text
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
        mudtUSCensusDetail.Produce_Besswax = txtProduce_Beeswax.Text
        mudtUSCensusDetail.Produce_Manufactures = txtProduce_Manufactured.Text
        mudtUSCensusDetail.Produce_Animals = txtProduce_Animals.Text

        mudtUSCensusDetail.Wages_Male = txtProduce_Hemp.Text
        mudtUSCensusDetail.Wages_Female = txtProduce_Honey.Text

        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' Each ID is 0 when the combo's text is empty, and otherwise the selected item's value
        ' converted with CInt. For example, a blank surname box gives SurnameID 0 even if an item
        ' had been selected earlier.
        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtUSCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))

        ' The typed names are stored next to the IDs, so a name that matches no list item is still
        ' kept as text.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        ' IsFormDataFilled(Me) chooses the audit stamp. A filled form gets today's date, with the
        ' time dropped by .Date, and the current user. Otherwise it gets the date from GetDefDate
        ' and an empty user.
        If IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the change flag before Close makes the Closing handler skip the save prompt, so
        ' Cancel discards the edits.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs as the form closes, including after Cancel. It offers to save only when mblnValueChange
    ''' is set.
    ''' </summary>
    Private Sub frm1860AgDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim blnSaving As Boolean = False
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    ' The record is rebuilt from the controls just before saving, so the values
                    ' written are the ones on screen at close time.
                    mudtUSCensusDetail = FormDataGet()

                    Dim objCensus As New CBLCensus
                    ' The record is written here unless the name check below will refuse it.
                    blnSaving = True
                    ' The write is skipped only when a name is required and both surname and given
                    ' name are blank. DialogResult is still set to OK in that case, so the check
                    ' below cancels the close.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1860AgCensus, mudtUSCensusDetail)
                    blnSaving = False

                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If

            ' This check also applies when DialogResult was already OK before closing. With both
            ' names blank, the close is cancelled and the form stays open for correction.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName = True Then
                If cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                    MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            End If
            If e.Cancel = False Then
                ' The combo edit-box handlers are detached (False) only when the form will really
                ' close, so a cancelled close leaves them attached.
                Call AddHandlerToComboEditBox(Me, False)
            End If
        Catch exp As Exception
            ' Any failure, including one from CensusUpdate, is reported and not rethrown. A failed
            ' save keeps the form open with its entries; otherwise the close proceeds unless
            ' e.Cancel was set before the failure.
            If blnSaving Then
                e.Cancel = True
            End If
            ' The Source part of the message is built from exp.TargetSite, the method that threw,
            ' and the type it was reflected from.
            MsgBox("Project Name: CLOOZ." + ControlChars.CrLf _
            + "Source: " + exp.TargetSite.ReflectedType.Name + "." + exp.TargetSite.Name _
            + ControlChars.CrLf + "Description: " + exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
