' Loads one 1830 census detail record into a modal editing form and shows it. ShowModal is the
' entry point: it keeps the calling form, prepares the controls and name lists through
' ControlsInit, reads the record by ID into mudtUSCensusDetail and hands it to FormDataFill. When
' a second record ID is given, the form is cleared and FormDataFillCopy writes that record's
' values over it, leaving line and given name unset. The record read by ID stays in
' mudtUSCensusDetail and is what DetailData returns, even when copied values are on screen.
' Controls must be initialised before filling, because the combo selections depend on lists bound
' in ControlsInit.
Partial Public Class frm1830Detail
	Inherits System.Windows.Forms.Form

#Region " Properties "
	''' <summary>
	''' Returns the record ShowModal read for its ID, not any record copied in through CopyDataID.
	''' Before ShowModal runs it holds the field's default value.
	''' </summary>
	Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
		Get
			Return mudtUSCensusDetail
		End Get
	End Property

	''' <summary>
	''' Kept in mbRequireName. None of the methods here read it, so setting it changes nothing about
	''' how the form is filled.
	''' </summary>
	Public Property RequireName() As Boolean
		Get
			Return mbRequireName
		End Get
		Set(ByVal value As Boolean)
			mbRequireName = value
		End Set
	End Property
#End Region
#Region " Methods/Functions/Subs "
	''' <summary>
	''' Form must be a frmUSCensus, or the CType throws InvalidCastException. ID is narrowed with
	''' CInt, so a value outside the Integer range throws OverflowException before anything is read.
	''' A CopyDataID of -1, the default, means no copy. Any other value, including 0, is fetched as
	''' a record ID.
	''' </summary>
	Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
		mclsForm = CType(Form, frmUSCensus)
		MComboFly.AddHandlerToComboEditBox(Me, True)

		' Must come before FormDataFill: it clears the form and binds the surname, given-name and
		' month combos, whose SelectedValue the fill sets.
		ControlsInit()

		' The same CBLCensus instance reads both the main record and the optional copy source,
		' each for the 1830 document type with the same third argument.
		Dim clsCensus As New CBLCensus()
		'populate
		mudtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1830Census, CInt(ID), 15)

		FormDataFill(mudtUSCensusDetail)
		' Holds the copy-source record and stays Nothing when no copy is requested.
		Dim USCensusDetail As CBLCensus.USCensusDetails = Nothing

		If CopyDataID <> -1 Then
			' Wipes what FormDataFill just showed. Line and given name, which FormDataFillCopy
			' does not write, end up as FormDataClear leaves them rather than keeping the original
			' record's values.
			MCommon.FormDataClear(Me)
			USCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1830Census, CopyDataID, 15)

			FormDataFillCopy(USCensusDetail)
		End If

		' Reset only after every fill is done, so the flag starts False when the dialog opens,
		' whatever the fills above may have set it to.
		mblnValueChange = False
		' Blocks until the dialog is closed, so ShowModal returns only after the user has finished
		' with the form.
		ShowDialog()
	End Sub

	''' <summary>
	''' Clears the form, caps input lengths and loads the surname and given-name lists. It runs once
	''' per ShowModal, before any record data is written.
	''' </summary>
	Private Sub ControlsInit()
		MCommon.FormDataClear(Me)

		' Every count box, plus page, line, day and total, is capped at 10 characters. MaxLength
		' limits only what the user types, so values set in code by the fill methods are not cut
		' to this length, and the text is not checked to be numeric.
		txtFreeWhiteFemales_100.MaxLength = 10
		txtFreeWhiteFemales_90100.MaxLength = 10
		txtFreeWhiteFemales_8090.MaxLength = 10
		txtFreeWhiteFemales_7080.MaxLength = 10
		txtFreeWhiteFemales_6070.MaxLength = 10
		txtFreeWhiteFemales_5060.MaxLength = 10
		txtFreeWhiteFemales_4050.MaxLength = 10
		txtFreeWhiteFemales_3040.MaxLength = 10
		txtFreeWhiteFemales_2030.MaxLength = 10
		txtFreeWhiteFemales_1520.MaxLength = 10
		txtFreeWhiteFemales_1015.MaxLength = 10
		txtFreeWhiteFemales_510.MaxLength = 10
		txtFreeWhiteFemales_Under5.MaxLength = 10
		txtFreeWhiteMales_100.MaxLength = 10
		txtFreeWhiteMales_90100.MaxLength = 10
		txtFreeWhiteMales_8090.MaxLength = 10
		txtFreeWhiteMales_7080.MaxLength = 10
		txtFreeWhiteMales_6070.MaxLength = 10
		txtFreeWhiteMales_5060.MaxLength = 10
		txtFreeWhiteMales_4050.MaxLength = 10
		txtFreeWhiteMales_3040.MaxLength = 10
		txtFreeWhiteMales_2030.MaxLength = 10
		txtFreeWhiteMales_1520.MaxLength = 10
		txtFreeWhiteMales_1015.MaxLength = 10
		txtFreeWhiteMales_510.MaxLength = 10
		txtFreeWhiteMales_Under5.MaxLength = 10
		txtPage.MaxLength = 10
		txtLine.MaxLength = 10
		txtDay.MaxLength = 10
		txtTotal.MaxLength = 10
		txtWhitePerson_Aliens.MaxLength = 10
		txtWhitePerson_Blind.MaxLength = 10
		txtSlaves_Blind.MaxLength = 10
		txtWhitePerson25.MaxLength = 10
		txtSlaves_Under25.MaxLength = 10
		txtWhitePerson_1425.MaxLength = 10
		txtSlaves_Under1425.MaxLength = 10
		txtWhitePerson_Under14.MaxLength = 10
		txtSlaves_Under14.MaxLength = 10
		txtFreeColoredFemales_100P.MaxLength = 10
		txtFreeColoredFemales_55100.MaxLength = 10
		txtFreeColoredFemales_3655.MaxLength = 10
		txtFreeColoredFemales_2436.MaxLength = 10
		txtFreeColoredFemales_1024.MaxLength = 10
		txtFreeColoredFemales_Under10.MaxLength = 10
		txtFreeColoredMales_100P.MaxLength = 10
		txtFreeColoredMales_55100.MaxLength = 10
		txtFreeColoredMales_3655.MaxLength = 10
		txtFreeColoredMales_2436.MaxLength = 10
		txtFreeColoredMales_1024.MaxLength = 10
		txtFreeColoredMales_Under10.MaxLength = 10
		txtFemaleSlaves_100P.MaxLength = 10
		txtFemaleSlaves_55100.MaxLength = 10
		txtFemaleSlaves_3655.MaxLength = 10
		txtFemaleSlaves_2436.MaxLength = 10
		txtFemaleSlaves_1024.MaxLength = 10
		txtFemaleSlaves_Under10.MaxLength = 10
		txtMaleSlaves_100P.MaxLength = 10
		txtMaleSlaves_55100.MaxLength = 10
		txtMaleSlaves_3655.MaxLength = 10
		txtMaleSlaves_2436.MaxLength = 10
		txtMaleSlaves_1024.MaxLength = 10
		txtMaleSlaves_Under10.MaxLength = 10
		' Remarks get a 65535-character cap, the only field here sized for long free text.
		txtRemarks.MaxLength = 65535

		' The name combos expose an inner TextBox, so the 100-character limit is set on that box
		' rather than on the combo.
		cboSurname.TextBox.MaxLength = 100
		cboGiven.TextBox.MaxLength = 100

		'dictionary block
		With mclsDict
			' Both name lists come from the dictionary object and are kept in mdsGiven and
			' mdsSurname before binding.
			mdsGiven = .DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
			mdsSurname = .DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
		End With

		' Binds each combo with an ID column as its value and a text column for display. The
		' given-name list shows the AlternateGiven column, and FormDataFill later selects entries
		' by these ID values.
		MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
		MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")

		'month block
		MCommon.MonthComboFill(cboMonth)

	End Sub

	''' <summary>
	''' Writes every field of the record to its control, then selects the given name, surname and
	''' month by their stored values.
	''' </summary>
	Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
		' Page and Line are trimmed but Day is not. Trim throws NullReferenceException if Page or
		' Line is Nothing.
		txtPage.Text = USCensusDetail.Page.Trim()
		txtDay.Text = USCensusDetail.Day
		txtLine.Text = USCensusDetail.Line.Trim()
		' The date label is fixed to the census year rather than read from the record.
		lblDate.Text = "1830"

		txtFreeWhiteMales_Under5.Text = USCensusDetail.FreeWhiteMales_Under5
		' The _510 boxes read members named FreeWhiteMales_5102 and FreeWhiteFemales_5102, unlike
		' the other bands, whose member names match the box names.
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

		txtWhitePerson_Under14.Text = USCensusDetail.WhitePerson_Under14
		txtWhitePerson_1425.Text = USCensusDetail.WhitePerson_1425
		txtWhitePerson25.Text = USCensusDetail.WhitePerson25
		txtWhitePerson_Blind.Text = USCensusDetail.WhitePerson_Blind
		txtWhitePerson_Aliens.Text = USCensusDetail.WhitePerson_Aliens
		txtSlaves_Under14.Text = USCensusDetail.Slaves_Under14
		txtSlaves_Under1425.Text = USCensusDetail.Slaves_Under1425
		txtSlaves_Under25.Text = USCensusDetail.Slaves_Under25
		txtSlaves_Blind.Text = USCensusDetail.Slaves_Blind
		' Total is copied as stored. Nothing here recomputes it from the age bands, so the two can
		' disagree.
		txtTotal.Text = USCensusDetail.Total
		txtRemarks.Text = USCensusDetail.Remarks

		' A stored value of 0 means no value and is passed as Nothing instead of being looked up.
		' For example, GivenID 42 goes through as 42 and picks the list item whose GivenID is 42.
		' IIf evaluates both branches and returns Object, so the ID is boxed either way.
		cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
		cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
		cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

	End Sub

	''' <summary>
	''' Same as FormDataFill, except that Line and the given-name combo are not written, so those
	''' stay as FormDataClear left them in ShowModal.
	''' </summary>
	Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

		' Trim throws if Page is Nothing. Line is not read here, so a Nothing Line in the copy
		' source causes no error.
		txtPage.Text = USCensusDetail.Page.Trim()
		txtDay.Text = USCensusDetail.Day
		lblDate.Text = "1830"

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

		txtWhitePerson_Under14.Text = USCensusDetail.WhitePerson_Under14
		txtWhitePerson_1425.Text = USCensusDetail.WhitePerson_1425
		txtWhitePerson25.Text = USCensusDetail.WhitePerson25
		txtWhitePerson_Blind.Text = USCensusDetail.WhitePerson_Blind
		txtWhitePerson_Aliens.Text = USCensusDetail.WhitePerson_Aliens
		txtSlaves_Under14.Text = USCensusDetail.Slaves_Under14
		txtSlaves_Under1425.Text = USCensusDetail.Slaves_Under1425
		txtSlaves_Under25.Text = USCensusDetail.Slaves_Under25
		txtSlaves_Blind.Text = USCensusDetail.Slaves_Blind
		' As in FormDataFill, the copied Total is taken as is, not summed from the bands.
		txtTotal.Text = USCensusDetail.Total
		txtRemarks.Text = USCensusDetail.Remarks

		' Surname and month follow the same rule as in FormDataFill, where 0 becomes Nothing.
		' There is no given-name assignment here.
		cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
		cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

	End Sub

#End Region
End Class
