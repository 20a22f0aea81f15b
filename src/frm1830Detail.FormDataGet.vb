' Gathers one 1830 census entry from the form's text boxes and combo boxes into the shared record
' mudtUSCensusDetail and saves it through CBLCensus.CensusUpdate. The save runs either from the
' exit button or from a prompt in the Closing handler when mblnValueChange shows unsaved edits.
' FormDataGet fills the form-level record in place and returns it, so both save paths write the
' same structure. The exit and cancel buttons clear mblnValueChange before the form closes so
' Closing does not prompt again. When mbRequireName is set, a blank surname and given name skips
' the save and makes Closing refuse an OK close.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Partial Public Class frm1830Detail
	Inherits System.Windows.Forms.Form
	
	'=========================================================================
	' frm1830Detail
	' Form to display data from 1830 US Census
	
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Try
			mudtUSCensusDetail = FormDataGet()
			Dim clsCensus As New CBLCensus
			' The save is skipped only when a name is required and both names are blank after
			' trimming. DialogResult is still set to OK below, so Closing then shows the name
			' warning and cancels the close.
			If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1830Census, mudtUSCensusDetail)
			' Cleared after the save and before DialogResult closes the form, so the Closing
			' handler does not ask to save again.
			mblnValueChange = False
			' On a modally shown form, setting DialogResult closes it, which raises the Closing
			' handler with mblnValueChange already False.
			DialogResult = Windows.Forms.DialogResult.OK
		Catch exc As Exception
			' Shows the error text, then closes the form.
			MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
			' If the error came before mblnValueChange was cleared, Closing will still offer to
			' save when Close runs.
			DialogResult = Windows.Forms.DialogResult.Cancel
			Me.Close()
		End Try
	End Sub
	Private Function FormDataGet() As CBLCensus.USCensusDetails
		' Assigns into the existing form-level record rather than a new one, so any field not set
		' below keeps whatever value the record already held.
		With mudtUSCensusDetail
			' Page and Line go through PaddedStr with width 5, while Day is stored as typed and
			' Year is taken from the label, not from an input box.
			.Page = PaddedStr(txtPage.Text, 5)
			.Day = txtDay.Text
			.Line = PaddedStr(txtLine.Text, 5)
			.Year = lblDate.Text
			'Free White Males
			'   Under 5
			.FreeWhiteMales_Under5 = txtFreeWhiteMales_Under5.Text
			'   5 - 10
			.FreeWhiteMales_5102 = txtFreeWhiteMales_510.Text
			'   10 - 15
			.FreeWhiteMales_1015 = txtFreeWhiteMales_1015.Text
			'   15 - 20
			.FreeWhiteMales_1520 = txtFreeWhiteMales_1520.Text
			'   20 - 30
			.FreeWhiteMales_2030 = txtFreeWhiteMales_2030.Text
			'   30 - 40
			.FreeWhiteMales_3040 = txtFreeWhiteMales_3040.Text
			'   40 - 50
			.FreeWhiteMales_4050 = txtFreeWhiteMales_4050.Text
			'   50 - 60
			.FreeWhiteMales_5060 = txtFreeWhiteMales_5060.Text
			'   60 - 70
			.FreeWhiteMales_6070 = txtFreeWhiteMales_6070.Text
			'   70 - 80
			.FreeWhiteMales_7080 = txtFreeWhiteMales_7080.Text
			'   80 - 90
			.FreeWhiteMales_8090 = txtFreeWhiteMales_8090.Text
			'   90 - 100
			.FreeWhiteMales_90100 = txtFreeWhiteMales_90100.Text
			'   100 & over
			.FreeWhiteMales_100 = txtFreeWhiteMales_100.Text
			
			'Free White Females
			'   Under 5
			.FreeWhiteFemales_Under5 = txtFreeWhiteFemales_Under5.Text
			'   5 - 10
			.FreeWhiteFemales_5102 = txtFreeWhiteFemales_510.Text
			'   10 - 15
			.FreeWhiteFemales_1015 = txtFreeWhiteFemales_1015.Text
			'   15 - 20
			.FreeWhiteFemales_1520 = txtFreeWhiteFemales_1520.Text
			'   20 - 30
			.FreeWhiteFemales_2030 = txtFreeWhiteFemales_2030.Text
			'   30 - 40
			.FreeWhiteFemales_3040 = txtFreeWhiteFemales_3040.Text
			'   40 - 50
			.FreeWhiteFemales_4050 = txtFreeWhiteFemales_4050.Text
			'   50 - 60
			.FreeWhiteFemales_5060 = txtFreeWhiteFemales_5060.Text
			'   60 - 70
			.FreeWhiteFemales_6070 = txtFreeWhiteFemales_6070.Text
			'   70 - 80
			.FreeWhiteFemales_7080 = txtFreeWhiteFemales_7080.Text
			'   80 - 90
			.FreeWhiteFemales_8090 = txtFreeWhiteFemales_8090.Text
			'   90 - 100
			.FreeWhiteFemales_90100 = txtFreeWhiteFemales_90100.Text
			'   100 & over
			.FreeWhiteFemales_100 = txtFreeWhiteFemales_100.Text
			
			'Male Slaves
			'   Under 10
			.MaleSlaves_Under10 = txtMaleSlaves_Under10.Text
			'   10 - 24
			.MaleSlaves_1024 = txtMaleSlaves_1024.Text
			'   24 - 36
			.MaleSlaves_2436 = txtMaleSlaves_2436.Text
			'   36 - 55
			.MaleSlaves_3655 = txtMaleSlaves_3655.Text
			'   55 - 100
			.MaleSlaves_55100 = txtMaleSlaves_55100.Text
			'   100 & over
			.MaleSlaves_100P = txtMaleSlaves_100P.Text
			'Female Slaves
			'   Under 10
			.FemaleSlaves_Under10 = txtFemaleSlaves_Under10.Text
			'   10 - 24
			.FemaleSlaves_1024 = txtFemaleSlaves_1024.Text
			'   24 - 36
			.FemaleSlaves_2436 = txtFemaleSlaves_2436.Text
			'   36 - 55
			.FemaleSlaves_3655 = txtFemaleSlaves_3655.Text
			'   55 - 100
			.FemaleSlaves_55100 = txtFemaleSlaves_55100.Text
			'   100 & over
			.FemaleSlaves_100P = txtFemaleSlaves_100P.Text
			
			'Other Free Persons and Slaves
			'Other Free Persons:
			'Free Coloured Males
			'   Under 10
			.FreeColoredMales_Under10 = txtFreeColoredMales_Under10.Text
			'   10 - 24
			.FreeColoredMales_1024 = txtFreeColoredMales_1024.Text
			'   24 - 36
			.FreeColoredMales_2436 = txtFreeColoredMales_2436.Text
			'   36 - 55
			.FreeColoredMales_3655 = txtFreeColoredMales_3655.Text
			'   55 - 100
			.FreeColoredMales_55100 = txtFreeColoredMales_55100.Text
			'   100 & over
			.FreeColoredMales_100P = txtFreeColoredMales_100P.Text
			'Free Coloured Females
			'   Under 10
			.FreeColoredFemales_Under10 = txtFreeColoredFemales_Under10.Text
			'   10 - 24
			.FreeColoredFemales_1024 = txtFreeColoredFemales_1024.Text
			'   24 - 36
			.FreeColoredFemales_2436 = txtFreeColoredFemales_2436.Text
			'   36 - 55
			.FreeColoredFemales_3655 = txtFreeColoredFemales_3655.Text
			'   55 - 100
			.FreeColoredFemales_55100 = txtFreeColoredFemales_55100.Text
			'   100 & over
			.FreeColoredFemales_100P = txtFreeColoredFemales_100P.Text
			'White Person
			'   Under 14
			.WhitePerson_Under14 = txtWhitePerson_Under14.Text
			'   14 - 25
			.WhitePerson_1425 = txtWhitePerson_1425.Text
			'   25 & over
			.WhitePerson25 = txtWhitePerson25.Text
			'    blind
			.WhitePerson_Blind = txtWhitePerson_Blind.Text
			'    aliens
			.WhitePerson_Aliens = txtWhitePerson_Aliens.Text
			'Slaves
			'   Under 14
			.Slaves_Under14 = txtSlaves_Under14.Text
			'   14 - 25
			.Slaves_Under1425 = txtSlaves_Under1425.Text
			'   25 & over
			.Slaves_Under25 = txtSlaves_Under25.Text
			'   blind
			.Slaves_Blind = txtSlaves_Blind.Text
			'   Total
			.Total = txtTotal.Text
			'   Remarks
			.Remarks = txtRemarks.Text
			'   Surname & GivenName
			.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
			' Each id is 0 when the combo's text is empty, otherwise its SelectedValue, converted
			' on assignment because Option Strict is Off. IIf evaluates both branches, so
			' SelectedValue is read even when the text is empty.
			.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
			.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
			' The combo text is stored as well as the id, so the record carries both the name and
			' its key.
			.Surname = cboSurname.Text
			.GivenName = cboGiven.Text
			' Update date - to current date only when a row is added or updated
			If IsFormDataFilled(Me) Then
				' Only the date part is kept, so two saves on the same day record the same
				' UpdateDate.
				.UpdateDate = Now.Date
				.UpdatedBy = gstrUserName
			Else
				' When IsFormDataFilled reports nothing entered, the audit fields are reset to
				' GetDefDate and an empty user, not stamped with today.
				.UpdateDate = GetDefDate()
				.UpdatedBy = ""
			End If
		End With
		' Returns the same record it filled. Callers assign it back to mudtUSCensusDetail, so the
		' form field and the saved value stay identical.
		Return mudtUSCensusDetail
	End Function
	Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		' Clearing the flag first makes Closing skip the save prompt, so any edits are discarded.
		mblnValueChange = False
		Close()
	End Sub
	Private Sub frm1830Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		Try
			' When user closes the form, if there is something has changed,
			' ask whether these changes should be saved
			If mblnValueChange Then
				' Answering No leaves DialogResult unchanged and lets the close proceed without
				' saving.
				If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
					mudtUSCensusDetail = FormDataGet()
					Dim clsCensus As New CBLCensus
					' Same name guard as the exit button. A skipped save still sets OK, which the
					' check below then catches.
					If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1830Census, mudtUSCensusDetail)
					DialogResult = Windows.Forms.DialogResult.OK
				End If
			End If
			
			' Runs for every close path. Example: mbRequireName is True and both names are blank.
			' The exit button sets OK without saving, so this shows the warning and keeps the form
			' open until a name is entered.
			If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
				MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				e.Cancel = True
			End If
			
			If Not e.Cancel Then
				' Called with False only once the close is certain, so a cancelled close leaves
				' the combo edit boxes as they were.
				AddHandlerToComboEditBox(Me, False)
			End If
		Catch exc As Exception
			' Any error in the prompt, save or name check lands here and cancels the close, so
			' the form stays open with the unsaved entry.
			MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
			e.Cancel = True
		End Try
	End Sub
End Class
