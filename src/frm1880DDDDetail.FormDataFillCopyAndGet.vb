' Moves one 1880 census detail record between the form's controls and the mudtUSCensusDetail
' field, and writes it through CBLCensus.CensusUpdate when the form is left. FormDataFillCopy
' pushes the record into text boxes, check boxes and combo boxes, and FormDataGet reads them back
' into the same field and stamps who updated it. The Save/Exit buttons and the Closing handler
' both call FormDataGet and then CensusUpdate. Both skip the write when mbRequireName is set and
' both name combos are blank. mblnValueChange decides whether Closing asks to save, so the exit
' and cancel buttons clear it before the form closes. DialogResult OK decides whether Closing
' enforces the name rule.
Partial Public Class frm1880DDDDetail
    Inherits System.Windows.Forms.Form

#Region "Form Control: Copy FormData from data type to controls"

    ''' <summary>
    ''' Copies the record's display members into their controls and changes nothing in
    ''' USCensusDetail. Controls and members are paired by hand here and in FormDataGet, and the
    ''' names do not always match: chkBlind takes Blindc, txtCauseDeafness takes CauseOfDeath, and
    ''' cboCounty takes StreetID. A new field has to be added to both methods with the same pairing,
    ''' or a load and save round trip will lose it.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        'Purpose   : Assigns values to the form for a master record.
        'Called By : General

        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        ' lblDate is fixed text and does not come from the record. Page is trimmed on the way in,
        ' while FormDataGet passes it back through MCommon.PaddedStr with a width of 5.
        lblDate.Text = "1880"

        txtRemarks.Text = USCensusDetail.Remarks
        txtPageN.Text = USCensusDetail.PageN
        txtLineN.Text = USCensusDetail.LineN

        txtSelfSupporting.Text = USCensusDetail.SelfSupporting
        txtIllnessOccured.Text = USCensusDetail.IllnessOccured
        txtTotalTime.Text = USCensusDetail.TotalTime
        txtYearDischarge.Text = USCensusDetail.YearDischarge
        txtPayPatient.Text = USCensusDetail.PayPatient
        txtFormDisease.Text = USCensusDetail.FormDisease
        txtDurationAttack.Text = USCensusDetail.DurationAttack
        txtTotalAttack.Text = USCensusDetail.TotalAttack
        txtAgeFirstAttack.Text = USCensusDetail.AgeFirstAttack
        txtLocakedCell.Text = USCensusDetail.LocakedCell
        txtRequireRestaran.Text = USCensusDetail.RequireRestaran
        chkIdiots_Epileptic.Checked = USCensusDetail.Idiots_Epileptic
        chkIdiots_Suicidal.Checked = USCensusDetail.Idiots_Suicidal
        chkIdiots_Homicidal.Checked = USCensusDetail.Idiots_Homicidal
        txtBlindForm.Text = USCensusDetail.BlindForm
        txtCauseOfIdiocy.Text = USCensusDetail.CauseOfIdiocy
        txtSizeHead.Text = USCensusDetail.SizeHead
        chkInsane.Checked = USCensusDetail.Insane
        chkDeaf.Checked = USCensusDetail.Deaf
        chkBlind.Checked = USCensusDetail.Blindc
        chkEpileptic.Checked = USCensusDetail.Epileptic
        chkParalyzed.Checked = USCensusDetail.Paralyzed
        chkRigth.Checked = USCensusDetail.Rigth
        chkLeft.Checked = USCensusDetail.Lefts
        txtCauseDeafness.Text = USCensusDetail.CauseOfDeath
        chkSemiMute.Checked = USCensusDetail.SemiMute
        chkSemiDeaf.Checked = USCensusDetail.SemiDeaf
        chkDeafInsane.Checked = USCensusDetail.DeafInsane
        chkDeafIdiotic.Checked = USCensusDetail.DeafIdiotic
        chkDeafBlind.Checked = USCensusDetail.DeafBlind
        txtBlindForm.Text = USCensusDetail.BlindForm
        txtBlindCause.Text = USCensusDetail.BlindCause
        chkBlindDeafMute.Checked = USCensusDetail.BlindDeafMute
        chlBlindTotallyBlind.Checked = USCensusDetail.BlindTotallyBlind
        chlBlindSemi.Checked = USCensusDetail.chlBlindSemi
        chkBlindInsane.Checked = USCensusDetail.BlindInsane
        chkBlindIdiotic.Checked = USCensusDetail.BlindIdiotic
        txtHomeless_Father.Text = USCensusDetail.Homeless_Father
        txtHomeless_Mother.Text = USCensusDetail.Homeless_Mother
        txtHomeless_Abandoned.Text = USCensusDetail.Homeless_Abandoned
        txtHomeless_Parents.Text = USCensusDetail.Homeless_Parents
        txtHomeless_Born.Text = USCensusDetail.Homeless_Born
        txtHomeless_YearAdmitted.Text = USCensusDetail.Homeless_YearAdmitted
        txtHomeless_Illegimate.Text = USCensusDetail.Homeless_Illegimate
        txtHomeless_Separated.Text = USCensusDetail.Homeless_Separated
        txtHomeless_EverArested.Text = USCensusDetail.Homeless_EverArested
        txtHomeless_Convicted.Text = USCensusDetail.Homeless_Convicted
        txtHomeless_Respectable.Text = USCensusDetail.Homeless_Respectable
        txtHomeless_Rescued.Text = USCensusDetail.Homeless_Rescued
        chkHomeless_Blind.Checked = USCensusDetail.Homeless_Blind
        chkHomeless_Deaf.Checked = USCensusDetail.Homeless_Deaf
        chkHomeless_Idiot.Checked = USCensusDetail.Homeless_Idiot
        txtPrison_US.Text = USCensusDetail.Prison_US
        chkPrison_Awaiting.Checked = USCensusDetail.Prison_Awaiting
        chkPrison_Serving.Checked = USCensusDetail.Prison_Serving
        chkPrison_ServingFine.Checked = USCensusDetail.Prison_ServingFine
        chkPrison_AwaitingExecution.Checked = USCensusDetail.Prison_AwaitingExecution
        chkPrison_AwaitingRemoval.Checked = USCensusDetail.Prison_AwaitingRemoval
        chkPrison_Held.Checked = USCensusDetail.Prison_Held
        chkPrison_Imprisoned.Checked = USCensusDetail.Prison_Imprisoned
        chkPrison_ImprisonedInsarity.Checked = USCensusDetail.Prison_ImprisonedInsarity
        txtPrison_Date.Text = USCensusDetail.Prison_Date
        txtPrison_Alleged.Text = USCensusDetail.Prison_Alleged
        txtPrison_Fine.Text = USCensusDetail.Prison_Fine
        txtPrison_Days.Text = USCensusDetail.Prison_Days
        txtPrison_Years.Text = USCensusDetail.Prison_Years
        txtPrison_Prisoner.Text = USCensusDetail.Prison_Prisoner
        txtPrison_Inside.Text = USCensusDetail.Prison_Inside
        txtPrison_Labor.Text = USCensusDetail.Prison_Labor
        chkPauper_Cost.Checked = USCensusDetail.Pauper_Cost
        chkPauper_CostCountry.Checked = USCensusDetail.Pauper_CostCountry
        chkPauper_CostState.Checked = USCensusDetail.Pauper_CostState
        chkPauper_CostInstitution.Checked = USCensusDetail.Pauper_CostInstitution
        txtPauper_AbleBodied.Text = USCensusDetail.Pauper_AbleBodied
        txtPauper_Habitually.Text = USCensusDetail.Pauper_Habitually
        txtPauper_Epileptic.Text = USCensusDetail.Pauper_Epileptic
        txtPauper_Convicted.Text = USCensusDetail.Pauper_Convicted
        txtPauper_Disability.Text = USCensusDetail.Pauper_Disability
        txtPauper_Born.Text = USCensusDetail.Pauper_Born
        txtPauper_DateAdmitted.Text = USCensusDetail.Pauper_DateAdmitted
        txtPauper_Husband.Text = USCensusDetail.Pauper_Husband
        txtPauper_Wife.Text = USCensusDetail.Pauper_Wife
        txtPauper_Mother.Text = USCensusDetail.Pauper_Mother
        txtPauper_Fother.Text = USCensusDetail.Pauper_Fother
        txtPauper_Sons.Text = USCensusDetail.Pauper_Sons
        txtPauper_Dauther.Text = USCensusDetail.Pauper_Dauther
        txtPauper_Brothers.Text = USCensusDetail.Pauper_Brothers
        txtPauper_Sisters.Text = USCensusDetail.Pauper_Sisters
        chkPauper_Blind.Checked = USCensusDetail.Pauper_Blind
        chkPauper_Insane.Checked = USCensusDetail.Pauper_Insane
        chkPauper_Idiotic.Checked = USCensusDetail.Pauper_Idiotic
        chkPauper_Deaf.Checked = USCensusDetail.Pauper_Deaf

        'Person Tab
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        ' An ID of 0 is the record's empty value. It becomes Nothing, which clears the selection
        ' instead of looking for a list item whose value is 0. For example, SurnameID 0 leaves
        ' cboSurname blank, and FormDataGet turns that blank back into 0. IIf evaluates both
        ' branches, which does no harm here because both are plain values.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboCity.SelectedValue = IIf(USCensusDetail.CityID = 0, Nothing, USCensusDetail.CityID)
        ' cboCounty is filled from StreetID, and FormDataGet writes it back to StreetID, so the
        ' two methods stay consistent for this combo.
        cboCounty.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)

    End Sub

#End Region

#Region "Form Control: Cancel/Exit"

    ''' <summary>
    ''' Handles both exit buttons. It reads the form, writes the record unless the name rule blocks
    ''' the write, then clears mblnValueChange and sets DialogResult to OK. The Closing handler then
    ''' takes over for the name check.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit2.Click, btnExit1.Click

        'Purpose   : Saves and closes the form.
        'Called By : Save/Exit button in the toolbar (Quick/Detail view mode).

        Try
            ' FormDataGet updates mudtUSCensusDetail itself and returns it, so after this line the
            ' field holds the form's current values, and any members the form does not show keep
            ' what the field held before.
            mudtUSCensusDetail = Me.FormDataGet()

            Dim objCensus As New CBLCensus
            Dim lngResult As Integer

            ' VB's And evaluates all three conditions. The write is skipped only when
            ' mbRequireName is True and both the surname and the given-name text are empty after
            ' trimming. A record with a blank surname and the given name "Ann" is written; one
            ' with both blank is not.
            If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then lngResult = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1880DDDCensus, mudtUSCensusDetail)
            ' Setting OK before Close makes the Closing handler apply the name check. A record
            ' without a required name has not been written, and the close keeps the form open.
            ' Clearing the flag stops the Closing handler from asking to save a second time. If an
            ' exception is thrown before this line, the flag keeps its value and the save prompt
            ' can appear during the close.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Setting Cancel before Close means the name check in the Closing handler does not
            ' apply, so on this error path the form can close without a name.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the control values into the mudtUSCensusDetail field and returns that field. Members
    ''' this method does not set keep whatever the field held before the call. Page and Line go
    ''' through MCommon.PaddedStr with a width of 5, and the other text boxes are copied exactly as
    ''' typed. The update stamp at the end depends on MCommon.IsFormDataFilled.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        'Purpose   : Gets the values in the form to a structure used to
        '            save/delete the values from the database.
        'Called By : OK/Save button on the form.

        'Replicate Form Data
        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.PageN = txtPageN.Text
        mudtUSCensusDetail.LineN = txtLineN.Text
        mudtUSCensusDetail.SelfSupporting = txtSelfSupporting.Text
        mudtUSCensusDetail.IllnessOccured = txtIllnessOccured.Text
        mudtUSCensusDetail.TotalTime = txtTotalTime.Text
        mudtUSCensusDetail.YearDischarge = txtYearDischarge.Text
        mudtUSCensusDetail.PayPatient = txtPayPatient.Text
        mudtUSCensusDetail.FormDisease = txtFormDisease.Text
        mudtUSCensusDetail.DurationAttack = txtDurationAttack.Text
        mudtUSCensusDetail.TotalAttack = txtTotalAttack.Text
        mudtUSCensusDetail.AgeFirstAttack = txtAgeFirstAttack.Text
        mudtUSCensusDetail.LocakedCell = txtLocakedCell.Text
        mudtUSCensusDetail.RequireRestaran = txtRequireRestaran.Text
        mudtUSCensusDetail.Idiots_Epileptic = chkIdiots_Epileptic.Checked
        mudtUSCensusDetail.Idiots_Suicidal = chkIdiots_Suicidal.Checked
        mudtUSCensusDetail.Idiots_Homicidal = chkIdiots_Homicidal.Checked
        mudtUSCensusDetail.CauseOfIdiocy = txtCauseOfIdiocy.Text
        mudtUSCensusDetail.SizeHead = txtSizeHead.Text
        mudtUSCensusDetail.Insane = chkInsane.Checked
        mudtUSCensusDetail.Deaf = chkDeaf.Checked
        mudtUSCensusDetail.Blindc = chkBlind.Checked
        mudtUSCensusDetail.Epileptic = chkEpileptic.Checked
        mudtUSCensusDetail.Paralyzed = chkParalyzed.Checked
        mudtUSCensusDetail.Rigth = chkRigth.Checked
        mudtUSCensusDetail.Lefts = chkLeft.Checked
        ' txtCauseDeafness is stored into CauseOfDeath, the same pairing FormDataFillCopy uses
        ' when loading, so the value survives a round trip.
        mudtUSCensusDetail.CauseOfDeath = txtCauseDeafness.Text
        mudtUSCensusDetail.SemiMute = chkSemiMute.Checked
        mudtUSCensusDetail.SemiDeaf = chkSemiDeaf.Checked
        mudtUSCensusDetail.DeafInsane = chkDeafInsane.Checked
        mudtUSCensusDetail.DeafIdiotic = chkDeafIdiotic.Checked
        mudtUSCensusDetail.DeafBlind = chkDeafBlind.Checked
        mudtUSCensusDetail.BlindForm = txtBlindForm.Text
        mudtUSCensusDetail.BlindCause = txtBlindCause.Text
        mudtUSCensusDetail.BlindTotallyBlind = chlBlindTotallyBlind.Checked
        mudtUSCensusDetail.BlindDeafMute = chkBlindDeafMute.Checked
        mudtUSCensusDetail.chlBlindSemi = chlBlindSemi.Checked
        mudtUSCensusDetail.BlindInsane = chkBlindInsane.Checked
        mudtUSCensusDetail.BlindIdiotic = chkBlindIdiotic.Checked
        mudtUSCensusDetail.Homeless_Father = txtHomeless_Father.Text
        mudtUSCensusDetail.Homeless_Mother = txtHomeless_Mother.Text
        mudtUSCensusDetail.Homeless_Abandoned = txtHomeless_Abandoned.Text
        mudtUSCensusDetail.Homeless_Parents = txtHomeless_Parents.Text
        mudtUSCensusDetail.Homeless_Born = txtHomeless_Born.Text
        mudtUSCensusDetail.Homeless_YearAdmitted = txtHomeless_YearAdmitted.Text
        mudtUSCensusDetail.Homeless_Illegimate = txtHomeless_Illegimate.Text
        mudtUSCensusDetail.Homeless_Separated = txtHomeless_Separated.Text
        mudtUSCensusDetail.Homeless_EverArested = txtHomeless_EverArested.Text
        mudtUSCensusDetail.Homeless_Convicted = txtHomeless_Convicted.Text
        mudtUSCensusDetail.Homeless_Respectable = txtHomeless_Respectable.Text
        mudtUSCensusDetail.Homeless_Rescued = txtHomeless_Rescued.Text
        mudtUSCensusDetail.Homeless_Blind = chkHomeless_Blind.Checked
        mudtUSCensusDetail.Homeless_Deaf = chkHomeless_Deaf.Checked
        mudtUSCensusDetail.Homeless_Idiot = chkHomeless_Idiot.Checked
        mudtUSCensusDetail.Prison_US = txtPrison_US.Text
        mudtUSCensusDetail.Prison_Awaiting = chkPrison_Awaiting.Checked
        mudtUSCensusDetail.Prison_Serving = chkPrison_Serving.Checked
        mudtUSCensusDetail.Prison_ServingFine = chkPrison_ServingFine.Checked
        mudtUSCensusDetail.Prison_AwaitingExecution = chkPrison_AwaitingExecution.Checked
        mudtUSCensusDetail.Prison_AwaitingRemoval = chkPrison_AwaitingRemoval.Checked
        mudtUSCensusDetail.Prison_Held = chkPrison_Held.Checked
        mudtUSCensusDetail.Prison_Imprisoned = chkPrison_Imprisoned.Checked
        mudtUSCensusDetail.Prison_ImprisonedInsarity = chkPrison_ImprisonedInsarity.Checked
        mudtUSCensusDetail.Prison_Date = txtPrison_Date.Text
        mudtUSCensusDetail.Prison_Alleged = txtPrison_Alleged.Text
        mudtUSCensusDetail.Prison_Fine = txtPrison_Fine.Text
        mudtUSCensusDetail.Prison_Days = txtPrison_Days.Text
        mudtUSCensusDetail.Prison_Years = txtPrison_Years.Text
        mudtUSCensusDetail.Prison_Prisoner = txtPrison_Prisoner.Text
        mudtUSCensusDetail.Prison_Inside = txtPrison_Inside.Text
        mudtUSCensusDetail.Prison_Labor = txtPrison_Labor.Text
        mudtUSCensusDetail.Pauper_Cost = chkPauper_Cost.Checked
        mudtUSCensusDetail.Pauper_CostCountry = chkPauper_CostCountry.Checked
        mudtUSCensusDetail.Pauper_CostState = chkPauper_CostState.Checked
        mudtUSCensusDetail.Pauper_CostInstitution = chkPauper_CostInstitution.Checked
        mudtUSCensusDetail.Pauper_AbleBodied = txtPauper_AbleBodied.Text
        mudtUSCensusDetail.Pauper_Habitually = txtPauper_Habitually.Text
        mudtUSCensusDetail.Pauper_Epileptic = txtPauper_Epileptic.Text
        mudtUSCensusDetail.Pauper_Convicted = txtPauper_Convicted.Text
        mudtUSCensusDetail.Pauper_Disability = txtPauper_Disability.Text
        mudtUSCensusDetail.Pauper_Born = txtPauper_Born.Text
        mudtUSCensusDetail.Pauper_DateAdmitted = txtPauper_DateAdmitted.Text
        mudtUSCensusDetail.Pauper_Husband = txtPauper_Husband.Text
        mudtUSCensusDetail.Pauper_Wife = txtPauper_Wife.Text
        mudtUSCensusDetail.Pauper_Mother = txtPauper_Mother.Text
        mudtUSCensusDetail.Pauper_Fother = txtPauper_Fother.Text
        mudtUSCensusDetail.Pauper_Sons = txtPauper_Sons.Text
        mudtUSCensusDetail.Pauper_Dauther = txtPauper_Dauther.Text
        mudtUSCensusDetail.Pauper_Brothers = txtPauper_Brothers.Text
        mudtUSCensusDetail.Pauper_Sisters = txtPauper_Sisters.Text
        mudtUSCensusDetail.Pauper_Blind = chkPauper_Blind.Checked
        mudtUSCensusDetail.Pauper_Insane = chkPauper_Insane.Checked
        mudtUSCensusDetail.Pauper_Idiotic = chkPauper_Idiotic.Checked
        mudtUSCensusDetail.Pauper_Deaf = chkPauper_Deaf.Checked

        'Person Tab
        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        ' Month and BirthMonth both come from cboMonth, so they are equal after every call.
        mudtUSCensusDetail.BirthMonth = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        ' Each ID is 0 when its combo's text is empty, and otherwise its SelectedValue, converted
        ' to the member's type on assignment. The test looks at Text, not at the selection. For
        ' example, a blank cboSurname gives SurnameID 0, which FormDataFillCopy later maps back to
        ' no selection.
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtUSCensusDetail.StreetID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        ' cboPlace supplies OccupationID, just as cboCounty above supplies StreetID, so the member
        ' a combo feeds has to be taken from this list and not from the control's name.
        mudtUSCensusDetail.OccupationID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)

        ' The typed name text is stored alongside the IDs, so a name with no list entry still
        ' reaches the record even when its ID is 0.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        ' Only a form that MCommon.IsFormDataFilled reports as filled counts as an edit. It gets
        ' today's date, with the time dropped by Now.Date, and gstrUserName. Otherwise the date
        ' goes back to GetDefDate() and UpdatedBy is emptied.
        If MCommon.IsFormDataFilled(Me) = True Then
            'The user has entered some data. We need to update the processed date.
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            'The user cannot find a name and is saving a blank form. Don't re-update the date modified.
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail

    End Function

    ''' <summary>
    ''' Clearing mblnValueChange before Close makes the Closing handler skip its save prompt, so the
    ''' edits are discarded. DialogResult is not set here, so the name check in Closing applies only
    ''' if it was already OK.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click, btnCancel1.Click

        'Purpose   : Close form doing nothing
        mblnValueChange = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on every close, whatever started it, in three stages and in this order. First comes an
    ''' optional save prompt, then a name check that can cancel the close, and last a call to
    ''' MComboFly.AddHandlerToComboEditBox when the close goes ahead.
    ''' </summary>
    Private Sub frm1860Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Purpose   : Saves the form data in the validation stage (just before closing)

        Try
            ' The prompt appears only while mblnValueChange is True. Both buttons clear it on
            ' their normal paths, so the prompt comes from closes started elsewhere, or from an
            ' exit whose save threw before the flag was cleared.
            If mblnValueChange = True Then
                Dim intAnswer As Integer

                intAnswer = MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")

                ' Answering No writes nothing and leaves e.Cancel alone, so the close goes on to
                ' the checks below with the edits discarded.
                If intAnswer = MsgBoxResult.Yes Then

                    ' The close stays cancelled until the save succeeds, so a failed save keeps
                    ' the form open with the edits.
                    Dim blnCancel As Boolean = e.Cancel
                    e.Cancel = True

                    mudtUSCensusDetail = Me.FormDataGet()

                    Dim objCensus As New CBLCensus
                    Dim lngResult As Integer

                    ' This is the same write rule as in btnExit_Click. mblnValueChange is not
                    ' cleared here, so if the name check below cancels this close, the next close
                    ' asks to save again.
                    If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then lngResult = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1880DDDCensus, mudtUSCensusDetail)
                    e.Cancel = blnCancel
                    ' Setting OK makes the name check below apply to this save. When the name is
                    ' required but blank, the write above was skipped and the close is now
                    ' cancelled, so the edits stay on screen.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            ' The close is blocked only when all four conditions hold. With any DialogResult other
            ' than OK, such as the Cancel set by the exit handler's error path, the form closes
            ' without a name.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Cancelling keeps the form open so a name can be entered. Nothing above was saved
                ' without it.
                e.Cancel = True
            End If

            If e.Cancel = False Then
                ' This call with False is made only when the close is going ahead, so a form that
                ' the checks above keep open does not receive it.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            ' An exception anywhere above is shown here and not rethrown. e.Cancel stays as it was
            ' at that point, so a failed save keeps the form open.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region

End Class
