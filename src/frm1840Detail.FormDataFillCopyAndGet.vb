' Moves one 1840 census detail record between the form's text boxes and combos, and saves it when
' the form closes. FormDataFillCopy writes a record's values into the controls. FormDataGet reads
' them back into the shared mudtUSCensusDetail field, which both the Save/Close button and the
' Closing handler pass to CBLCensus.CensusUpdate. The mblnValueChange flag links the handlers: the
' buttons clear it before closing, and Closing offers to save only while it is still set. When
' mbRequireName is set, these handlers do not save a record with neither a surname nor a given
' name, and a close marked OK is cancelled with a warning.
Partial Public Class frm1840Detail
    Inherits System.Windows.Forms.Form

#Region "Form Use Specific Function"

    ''' <summary>
    ''' Loads the given detail into the controls, one property per control. Visual Basic converts
    ''' each value to the control's text as it assigns it.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        ' Trim strips surrounding spaces, such as any width-5 padding added by the PaddedStr call
        ' in FormDataGet, so the box shows only the page text.
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtYear.Text = USCensusDetail.Year

        ' Control names and property names do not always match: txtFreeWhiteMales_510 pairs with
        ' FreeWhiteMales_5102. When renaming either side, keep each pairing the same here and in
        ' FormDataGet.
        txtFreeWhiteMales_Under5.Text = USCensusDetail.FreeWhiteMales_Under5
        txtFreeWhiteMales_510.Text = USCensusDetail.FreeWhiteMales_5102
        txtFreeWhiteMales_1015.Text = USCensusDetail.FreeWhiteMales_1015
        txtFreeWhiteMales_1520.Text = USCensusDetail.FreeWhiteMales_1520
        txtFreeWhiteMales_2030.Text = USCensusDetail.FreeWhiteMales_2030
        txtFreeWhiteMales_3040.Text = USCensusDetail.FreeWhiteMales_3040
        txtFreeWhiteMales_4050.Text = USCensusDetail.FreeWhiteMales_4050
        txtFreeWhiteMales_5060.Text = USCensusDetail.FreeWhiteMales_5060
        txtFreeWhiteMales_6070.Text = USCensusDetail.FreeWhiteMales_6070
        txtFreeWhiteMales_7080.Text = USCensusDetail.FreeWhiteMales_7080
        txtFreeWhiteMales_8090.Text = USCensusDetail.FreeWhiteMales_8090
        txtFreeWhiteMales_90100.Text = USCensusDetail.FreeWhiteMales_90100
        txtFreeWhiteMales_100.Text = USCensusDetail.FreeWhiteMales_100

        txtFreeWhiteFemales_Under5.Text = USCensusDetail.FreeWhiteFemales_Under5
        txtFreeWhiteFemales_510.Text = USCensusDetail.FreeWhiteFemales_5102
        txtFreeWhiteFemales_1015.Text = USCensusDetail.FreeWhiteFemales_1015
        txtFreeWhiteFemales_1520.Text = USCensusDetail.FreeWhiteFemales_1520
        txtFreeWhiteFemales_2030.Text = USCensusDetail.FreeWhiteFemales_2030
        txtFreeWhiteFemales_3040.Text = USCensusDetail.FreeWhiteFemales_3040
        txtFreeWhiteFemales_4050.Text = USCensusDetail.FreeWhiteFemales_4050
        txtFreeWhiteFemales_5060.Text = USCensusDetail.FreeWhiteFemales_5060
        txtFreeWhiteFemales_6070.Text = USCensusDetail.FreeWhiteFemales_6070
        txtFreeWhiteFemales_7080.Text = USCensusDetail.FreeWhiteFemales_7080
        txtFreeWhiteFemales_8090.Text = USCensusDetail.FreeWhiteFemales_8090
        txtFreeWhiteFemales_90100.Text = USCensusDetail.FreeWhiteFemales_90100
        txtFreeWhiteFemales_100.Text = USCensusDetail.FreeWhiteFemales_100

        ' These groups use different age boundaries from the white groups, so match each box to
        ' its property by name, not by position.
        txtMaleSlaves_Under10.Text = USCensusDetail.MaleSlaves_Under10
        txtMaleSlaves_1024.Text = USCensusDetail.MaleSlaves_1024
        txtMaleSlaves_2436.Text = USCensusDetail.MaleSlaves_2436
        txtMaleSlaves_3655.Text = USCensusDetail.MaleSlaves_3655
        txtMaleSlaves_55100.Text = USCensusDetail.MaleSlaves_55100
        txtMaleSlaves_100P.Text = USCensusDetail.MaleSlaves_100P

        txtFemaleSlaves_Under10.Text = USCensusDetail.FemaleSlaves_Under10
        txtFemaleSlaves_1024.Text = USCensusDetail.FemaleSlaves_1024
        txtFemaleSlaves_2436.Text = USCensusDetail.FemaleSlaves_2436
        txtFemaleSlaves_3655.Text = USCensusDetail.FemaleSlaves_3655
        txtFemaleSlaves_55100.Text = USCensusDetail.FemaleSlaves_55100
        txtFemaleSlaves_100P.Text = USCensusDetail.FemaleSlaves_100P


        txtFreeColoredMales_Under10.Text = USCensusDetail.FreeColoredMales_Under10
        txtFreeColoredMales_1024.Text = USCensusDetail.FreeColoredMales_1024
        txtFreeColoredMales_2436.Text = USCensusDetail.FreeColoredMales_2436
        txtFreeColoredMales_3655.Text = USCensusDetail.FreeColoredMales_3655
        txtFreeColoredMales_55100.Text = USCensusDetail.FreeColoredMales_55100
        txtFreeColoredMales_100P.Text = USCensusDetail.FreeColoredMales_100P


        txtFreeColoredFemales_Under10.Text = USCensusDetail.FreeColoredFemales_Under10
        txtFreeColoredFemales_1024.Text = USCensusDetail.FreeColoredFemales_1024
        txtFreeColoredFemales_2436.Text = USCensusDetail.FreeColoredFemales_2436
        txtFreeColoredFemales_3655.Text = USCensusDetail.FreeColoredFemales_3655
        txtFreeColoredFemales_55100.Text = USCensusDetail.FreeColoredFemales_55100
        txtFreeColoredFemales_100P.Text = USCensusDetail.FreeColoredFemales_100P

        txtTotal.Text = USCensusDetail.Total

        txtMining.Text = USCensusDetail.Mining
        txtAgricultural.Text = USCensusDetail.Agricultural
        txtCommerce.Text = USCensusDetail.Commerce
        txtManufactured.Text = USCensusDetail.Manufactured
        txtOceanNavigation.Text = USCensusDetail.OceanNavigation
        txtOtherNavigation.Text = USCensusDetail.OtherNavigation
        txtEngineers.Text = USCensusDetail.Engineers

        txtPensionersNam.Text = USCensusDetail.PensionersName
        txtAges.Text = USCensusDetail.Ages

        txtWhitePersons_Under14.Text = USCensusDetail.WhitePersons_Under14
        txtWhitePersons_1425.Text = USCensusDetail.WhitePersons_1425
        txtWhitePersons_25.Text = USCensusDetail.WhitePersons_25
        txtWhitePersons_Blind.Text = USCensusDetail.WhitePersons_Blind
        txtWhitePersons_Insanepublic.Text = USCensusDetail.WhitePersons_Insanepublic
        txtWhitePersons_Insaneprivate.Text = USCensusDetail.WhitePersons_Insaneprivate
        txtWhitePersons_Deafdumb.Text = USCensusDetail.WhitePersons_Deafdumb
        txtColoredPersons_Blind.Text = USCensusDetail.ColoredPersons_Blind
        txtColoredPersons_Insanepublic.Text = USCensusDetail.ColoredPersons_Insanepublic
        txtColoredPersons_Insaneprivate.Text = USCensusDetail.ColoredPersons_Insaneprivate


        txtSchools_Colleges.Text = USCensusDetail.Schools_Colleges
        txtSchools_Students.Text = USCensusDetail.Schools_Students
        txtSchools_Academies.Text = USCensusDetail.Schools_Academies
        txtSchools_Scholars.Text = USCensusDetail.Schools_Scholars
        txtSchools_PrimarySchool.Text = USCensusDetail.Schools_PrimarySchool
        txtSchools_NumberSchool.Text = USCensusDetail.Schools_NumberSchool
        txtSchools_NumberOver20.Text = USCensusDetail.Schools_NumberOver20

        txtRemarks.Text = USCensusDetail.Remarks
        ' An ID equal to Nothing is passed to the combo as Nothing instead of that value. This is
        ' the same ID that FormDataGet stores as 0 when the combo text is empty. IIf evaluates
        ' both branches, which is harmless here because neither has side effects.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = Nothing, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = Nothing, Nothing, USCensusDetail.Month)

    End Sub
#End Region

#Region "Controls Event Procedure"

#Region "Exit Buttons Click Event - Save/Close, Cancel"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'call to save current change.
        Try
            ' Refreshes the shared mudtUSCensusDetail from the controls before the save decision,
            ' so the field holds the screen values even when the save is skipped.
            mudtUSCensusDetail = FormDataGet()
            Dim objCensus As New CBLCensus
            Dim eReturn As Integer
            ' The save is skipped only when a name is required and both the surname and given-name
            ' texts are blank after trimming. For example, mbRequireName True, surname " " and
            ' given "" skips it, while a given name alone is enough to save. The Closing handler's
            ' name check then refuses the skipped case.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then eReturn = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1840Census, mudtUSCensusDetail)
            ' DialogResult OK makes the Closing handler run the required-name check.
            ' Clearing the flag before Close stops the Closing handler from asking to save again.
            ' If anything above throws, the flag keeps its old value, and Close may then ask to
            ' save.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' The message names the class and method where the exception was raised, read from
            ' ex.TargetSite.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                              "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                              "Description: " & ex.Message, _
                              MsgBoxStyle.Critical, "Error")
            ' Cancel keeps the Closing name check from firing on this close, because that check
            ' needs DialogResult OK. A Yes answer at the save prompt sets OK again.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every entry control into mudtUSCensusDetail in place and returns that same field.
    ''' Callers store the result back into it and pass it to CensusUpdate. It also stamps who
    ''' updated the record and when, and it settles Year from the state of the year box.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        ' Page and Line go through PaddedStr with a width of 5 before they are stored.
        ' FormDataFillCopy trims Page again when a record is shown.
        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.FreeWhiteMales_Under5 = txtFreeWhiteMales_Under5.Text
        mudtUSCensusDetail.FreeWhiteMales_5102 = txtFreeWhiteMales_510.Text
        mudtUSCensusDetail.FreeWhiteMales_1015 = txtFreeWhiteMales_1015.Text
        mudtUSCensusDetail.FreeWhiteMales_1520 = txtFreeWhiteMales_1520.Text
        mudtUSCensusDetail.FreeWhiteMales_2030 = txtFreeWhiteMales_2030.Text
        mudtUSCensusDetail.FreeWhiteMales_3040 = txtFreeWhiteMales_3040.Text
        mudtUSCensusDetail.FreeWhiteMales_4050 = txtFreeWhiteMales_4050.Text
        mudtUSCensusDetail.FreeWhiteMales_5060 = txtFreeWhiteMales_5060.Text
        mudtUSCensusDetail.FreeWhiteMales_6070 = txtFreeWhiteMales_6070.Text
        mudtUSCensusDetail.FreeWhiteMales_7080 = txtFreeWhiteMales_7080.Text
        mudtUSCensusDetail.FreeWhiteMales_8090 = txtFreeWhiteMales_8090.Text
        mudtUSCensusDetail.FreeWhiteMales_90100 = txtFreeWhiteMales_90100.Text
        mudtUSCensusDetail.FreeWhiteMales_100 = txtFreeWhiteMales_100.Text

        mudtUSCensusDetail.FreeWhiteFemales_Under5 = txtFreeWhiteFemales_Under5.Text
        mudtUSCensusDetail.FreeWhiteFemales_5102 = txtFreeWhiteFemales_510.Text
        mudtUSCensusDetail.FreeWhiteFemales_1015 = txtFreeWhiteFemales_1015.Text
        mudtUSCensusDetail.FreeWhiteFemales_1520 = txtFreeWhiteFemales_1520.Text
        mudtUSCensusDetail.FreeWhiteFemales_2030 = txtFreeWhiteFemales_2030.Text
        mudtUSCensusDetail.FreeWhiteFemales_3040 = txtFreeWhiteFemales_3040.Text
        mudtUSCensusDetail.FreeWhiteFemales_4050 = txtFreeWhiteFemales_4050.Text
        mudtUSCensusDetail.FreeWhiteFemales_5060 = txtFreeWhiteFemales_5060.Text
        mudtUSCensusDetail.FreeWhiteFemales_6070 = txtFreeWhiteFemales_6070.Text
        mudtUSCensusDetail.FreeWhiteFemales_7080 = txtFreeWhiteFemales_7080.Text
        mudtUSCensusDetail.FreeWhiteFemales_8090 = txtFreeWhiteFemales_8090.Text
        mudtUSCensusDetail.FreeWhiteFemales_90100 = txtFreeWhiteFemales_90100.Text
        mudtUSCensusDetail.FreeWhiteFemales_100 = txtFreeWhiteFemales_100.Text


        mudtUSCensusDetail.MaleSlaves_Under10 = txtMaleSlaves_Under10.Text
        mudtUSCensusDetail.MaleSlaves_1024 = txtMaleSlaves_1024.Text
        mudtUSCensusDetail.MaleSlaves_2436 = txtMaleSlaves_2436.Text
        mudtUSCensusDetail.MaleSlaves_3655 = txtMaleSlaves_3655.Text
        mudtUSCensusDetail.MaleSlaves_55100 = txtMaleSlaves_55100.Text
        mudtUSCensusDetail.MaleSlaves_100P = txtMaleSlaves_100P.Text

        mudtUSCensusDetail.FemaleSlaves_Under10 = txtFemaleSlaves_Under10.Text
        mudtUSCensusDetail.FemaleSlaves_1024 = txtFemaleSlaves_1024.Text
        mudtUSCensusDetail.FemaleSlaves_2436 = txtFemaleSlaves_2436.Text
        mudtUSCensusDetail.FemaleSlaves_3655 = txtFemaleSlaves_3655.Text
        mudtUSCensusDetail.FemaleSlaves_55100 = txtFemaleSlaves_55100.Text
        mudtUSCensusDetail.FemaleSlaves_100P = txtFemaleSlaves_100P.Text

        mudtUSCensusDetail.FreeColoredMales_Under10 = txtFreeColoredMales_Under10.Text
        mudtUSCensusDetail.FreeColoredMales_1024 = txtFreeColoredMales_1024.Text
        mudtUSCensusDetail.FreeColoredMales_2436 = txtFreeColoredMales_2436.Text
        mudtUSCensusDetail.FreeColoredMales_3655 = txtFreeColoredMales_3655.Text
        mudtUSCensusDetail.FreeColoredMales_55100 = txtFreeColoredMales_55100.Text
        mudtUSCensusDetail.FreeColoredMales_100P = txtFreeColoredMales_100P.Text

        mudtUSCensusDetail.FreeColoredFemales_Under10 = txtFreeColoredFemales_Under10.Text
        mudtUSCensusDetail.FreeColoredFemales_1024 = txtFreeColoredFemales_1024.Text
        mudtUSCensusDetail.FreeColoredFemales_2436 = txtFreeColoredFemales_2436.Text
        mudtUSCensusDetail.FreeColoredFemales_3655 = txtFreeColoredFemales_3655.Text
        mudtUSCensusDetail.FreeColoredFemales_55100 = txtFreeColoredFemales_55100.Text
        mudtUSCensusDetail.FreeColoredFemales_100P = txtFreeColoredFemales_100P.Text

        mudtUSCensusDetail.Total = txtTotal.Text

        mudtUSCensusDetail.Mining = txtMining.Text
        mudtUSCensusDetail.Agricultural = txtAgricultural.Text
        mudtUSCensusDetail.Commerce = txtCommerce.Text
        mudtUSCensusDetail.Manufactured = txtManufactured.Text
        mudtUSCensusDetail.OceanNavigation = txtOceanNavigation.Text
        mudtUSCensusDetail.OtherNavigation = txtOtherNavigation.Text
        mudtUSCensusDetail.Engineers = txtEngineers.Text

        mudtUSCensusDetail.PensionersName = txtPensionersNam.Text
        mudtUSCensusDetail.Ages = txtAges.Text

        mudtUSCensusDetail.WhitePersons_Under14 = txtWhitePersons_Under14.Text
        mudtUSCensusDetail.WhitePersons_1425 = txtWhitePersons_1425.Text
        mudtUSCensusDetail.WhitePersons_25 = txtWhitePersons_25.Text
        mudtUSCensusDetail.WhitePersons_Blind = txtWhitePersons_Blind.Text
        mudtUSCensusDetail.WhitePersons_Insanepublic = txtWhitePersons_Insanepublic.Text
        mudtUSCensusDetail.WhitePersons_Insaneprivate = txtWhitePersons_Insaneprivate.Text
        mudtUSCensusDetail.WhitePersons_Deafdumb = txtWhitePersons_Deafdumb.Text
        mudtUSCensusDetail.ColoredPersons_Blind = txtColoredPersons_Blind.Text
        mudtUSCensusDetail.ColoredPersons_Insanepublic = txtColoredPersons_Insanepublic.Text
        mudtUSCensusDetail.ColoredPersons_Insaneprivate = txtColoredPersons_Insaneprivate.Text

        mudtUSCensusDetail.Schools_Colleges = txtSchools_Colleges.Text
        mudtUSCensusDetail.Schools_Students = txtSchools_Students.Text
        mudtUSCensusDetail.Schools_Academies = txtSchools_Academies.Text
        mudtUSCensusDetail.Schools_Scholars = txtSchools_Scholars.Text
        mudtUSCensusDetail.Schools_PrimarySchool = txtSchools_PrimarySchool.Text
        mudtUSCensusDetail.Schools_NumberSchool = txtSchools_NumberSchool.Text
        mudtUSCensusDetail.Schools_NumberOver20 = txtSchools_NumberOver20.Text


        mudtUSCensusDetail.DwellingNo = txtNumPublic.Text
        'all common properties
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' An empty combo text maps to 0 whatever SelectedValue holds. Otherwise the selected value
        ' is stored. For example, clearing the month text stores Month 0 even if an item was
        ' selected earlier. The same rule applies to the surname and given-name IDs below.
        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        ' The typed combo text is stored as well as the selected ID, so the record carries both
        ' the name text and its ID.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        ' When the year box is disabled, its text is emptied here, before IsFormDataFilled(Me)
        ' runs. The detail's Year is left untouched until the end of the method.
        If Not txtYear.Enabled Then 'create a year entry for next year search
            txtYear.Text = ""
        Else
            mudtUSCensusDetail.Year = txtYear.Text
        End If
        ' A form judged filled is stamped with today's date (no time part) and the current user
        ' name. Otherwise the stamp is reset to GetDefDate() and an empty user, so an empty form
        ' does not look edited.
        If IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If
        ' Set last, after the stamp is chosen. A disabled year box therefore always yields Year
        ' 1840 in the returned record, whatever Year held before or the box showed.
        If Not txtYear.Enabled Then mudtUSCensusDetail.Year = 1840
        Return mudtUSCensusDetail
    End Function

    ''' <summary>
    ''' Discards edits: clearing the flag before Close makes the Closing handler skip its save
    ''' prompt. DialogResult is not set to OK here, so the name check in Closing does not block this
    ''' close.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close request: a button's Close, setting DialogResult, or the window's own
    ''' close box. First, it may offer to save. Then it enforces the name rule for OK closes. Last,
    ''' it detaches the combo handlers if the close goes ahead.
    ''' </summary>
    Private Sub frm1830Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            'Ask questions and confirms the closing action
            If mblnValueChange Then
                ' Yes saves, unless the name check below will refuse it. No closes without saving,
                ' unless the name check below cancels.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                          "Would you like to save data?", _
                          MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    ' If this save throws, the Catch shows the error and cancels the close, so
                    ' the form stays open.
                    mudtUSCensusDetail = FormDataGet()
                    ' Same guarded save as btnExit_Click: skipped only when a name is required and
                    ' both name texts are blank.
                    Dim objCensus As New CBLCensus
                    Dim eReturn As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then eReturn = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1840Census, mudtUSCensusDetail)
                    ' OK here sends a Yes answer through the name check below, even when the save
                    ' was skipped. A No answer leaves DialogResult as it was.
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            'Do we have all of the required fields for the master record?
            If Me.DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' Reached after btnExit_Click, or after a Yes answer, when a required name is
                ' missing. Cancelling the close keeps the form open so a name can be entered.
                ' mblnValueChange may already be False at this point, so a later close does not
                ' ask to save again.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            'Removes ComboEditBox EventHandler Not to hooking the Form Close other objects
            If Not e.Cancel Then
                ' Runs only when the close will proceed. A cancelled close keeps the ComboEditBox
                ' handlers attached, so editing can continue with them in place.
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            ' An exception here cancels the close, so the form stays open with its entries.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                              "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                              "Description: " & ex.Message, _
                              MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub

#End Region


#End Region

End Class
