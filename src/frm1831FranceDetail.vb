''' <summary>
''' A modal dialog that edits one person's row of a French census record. ShowModal takes the host
''' census form, binds the dictionary-backed combo boxes through ControlsInit, loads the record with
''' FRCensusGet and fills the controls, then can overwrite some of them with fields from another
''' row. On exit, or on a confirmed save while closing, FormDataGet writes the controls back into
''' the shared structure mudtFRCensusDetail, which callers read through DetailData or
''' FRCensusDetail. CensusUpdate then saves it unless RequireName is set and both name boxes are
''' blank, a rule that the Closing handler also enforces.
''' </summary>
Public Class frm1831FranceDetail

#Region "Class Level Variables"

	Private mbRequireName As Boolean = False            ' at least a surname or given name is required
	''' <summary>
	''' The Closing handler tests this flag to offer a save; ShowModal, the exit button and the
	''' cancel button all clear it so that closing does not prompt.
	''' </summary>
	Public mblnValueChange As Boolean
	''' <summary>
	''' The record being edited: ShowModal loads it, FormDataGet overwrites it in place, and both
	''' read-only properties return it.
	''' </summary>
	Private mudtFRCensusDetail As CBLCensus.FRCensusDetails
	''' <summary>
	''' ShowModal replaces this with the caller's form, and ControlsInit reads its DocumentTypeID to
	''' decide whether age can be edited.
	''' </summary>
	Private mclsForm As frmFranceCensus = New frmFranceCensus
	Private mclsDict As CBLDictionary = New CBLDictionary

#End Region

#Region "Dataset Members"

	''' <summary>
	''' Dictionary tables that back the combo boxes; ControlsInit replaces each one, except the
	''' month set, which MonthComboFill supplies instead.
	''' </summary>
	Public mdsSurname As DataSet = New DataSet()
	Public mdsGiven As DataSet = New DataSet()
	Public mdsOccupation As DataSet = New DataSet()
	Public mdsStreetName As DataSet = New DataSet()
	Public mdsCity As DataSet = New DataSet()
	Public mdsMonth As DataSet = New DataSet()

#End Region

#Region " Public Methods/Properties "

	Public ReadOnly Property DetailData() As CBLCensus.FRCensusDetails
		Get
			Return mudtFRCensusDetail
		End Get
	End Property

	Public Property RequireName() As Boolean
		Get
			Return mbRequireName
		End Get
		Set(ByVal Value As Boolean)
			mbRequireName = Value
		End Set
	End Property

	''' <summary>
	''' ID is narrowed with CInt, so a value outside the Integer range throws here; a CopyDataID of
	''' -1 means no copy.
	''' </summary>
	Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
		mclsForm = CType(Form, frmFranceCensus)

		'  hook up key preview of enter and tab keys on all text boxes
		AddHandlerToComboEditBox(Me, True)

		' The combos must be bound to their dictionaries before FormDataFill selects values in
		' them.
		ControlsInit()

		'  get the data to display
		Dim objCensus As CBLCensus = New CBLCensus()
		mudtFRCensusDetail = objCensus.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CInt(ID))
		FormDataFill(mudtFRCensusDetail)

		'  fill the form data, if required
		If CopyDataID <> -1 Then
			' The copy path clears everything and refills from the other row, so age, sex, line
			' and given name stay blank. mudtFRCensusDetail still holds the record loaded for ID,
			' so a save writes the copied values into that record.
			Dim udtData As CBLCensus.FRCensusDetails
			MCommon.FormDataClear(Me)  ' Clear out data

			'Get the data for the selected row and redraw the screen
			udtData = objCensus.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CopyDataID)
			FormDataFillCopy(udtData)
		End If

		' Reset after filling, so values set by loading do not count as unsaved changes.
		mblnValueChange = False
		ShowDialog()
	End Sub

	Public ReadOnly Property FRCensusDetail() As CBLCensus.FRCensusDetails
		Get
			Return mudtFRCensusDetail
		End Get
	End Property

#End Region

#Region " Private Methods/Properties "

	Private Sub FormDataClear()
		MCommon.FormDataClear(Me)
	End Sub

	''' <summary>
	''' An ID of 0 becomes Nothing, leaving the combo unselected; for example GivenID 17 selects the
	''' item whose value is 17. Line and Page are trimmed because FormDataGet pads them to width 5.
	''' </summary>
	Private Sub FormDataFill(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)
		txtAge.Text = FRCensusDetail.Age
		txtSex.Text = FRCensusDetail.Sex
		txtLine.Text = FRCensusDetail.Line.Trim
		txtPage.Text = FRCensusDetail.Page.Trim
		txtRemarks.Text = FRCensusDetail.Remarks
		txtDay.Text = FRCensusDetail.Day
		txtDwell.Text = FRCensusDetail.DwellingNo
		txtFamily.Text = FRCensusDetail.FamilyNo
		txtMartialStatus.Text = FRCensusDetail.MartialStatus
		lblYear.Text = GetFrenchCensusYear(CType(mudtFRCensusDetail.DocumentTypeID, CBLDoc.DocTypeEnum))

		cboGiven.SelectedValue = IIf(FRCensusDetail.GivenID = 0, Nothing, FRCensusDetail.GivenID)
		cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
		cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
		cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
		cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
		cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
	End Sub

	''' <summary>
	''' Copies page, remarks, day, dwelling, family, marital status, surname, occupation, street,
	''' city and month; the year label still comes from the loaded record.
	''' </summary>
	Private Sub FormDataFillCopy(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)
		txtPage.Text = FRCensusDetail.Page.Trim
		txtRemarks.Text = FRCensusDetail.Remarks
		txtDay.Text = FRCensusDetail.Day
		txtDwell.Text = FRCensusDetail.DwellingNo
		txtFamily.Text = FRCensusDetail.FamilyNo
		txtMartialStatus.Text = FRCensusDetail.MartialStatus
		lblYear.Text = GetFrenchCensusYear(CType(mudtFRCensusDetail.DocumentTypeID, CBLDoc.DocTypeEnum))
		cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
		cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
		cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
		cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
		cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
	End Sub

	''' <summary>
	''' Writes into the field itself and returns it, so the caller's assignment stores the same
	''' value. Empty combo text maps back to ID 0, which reverses the 0-to-Nothing mapping in
	''' FormDataFill.
	''' </summary>
	Private Function FormDataGet() As CBLCensus.FRCensusDetails
		mudtFRCensusDetail.Age = txtAge.Text
		mudtFRCensusDetail.Sex = txtSex.Text
		mudtFRCensusDetail.Line = PaddedStr(txtLine.Text, 5)
		mudtFRCensusDetail.Page = PaddedStr(txtPage.Text, 5)
		mudtFRCensusDetail.Remarks = txtRemarks.Text
		mudtFRCensusDetail.Day = txtDay.Text
		mudtFRCensusDetail.DwellingNo = txtDwell.Text
		mudtFRCensusDetail.FamilyNo = txtFamily.Text
		mudtFRCensusDetail.MartialStatus = txtMartialStatus.Text
		' The year is taken from the label, so it is whatever GetFrenchCensusYear produced,
		' possibly an empty string.
		mudtFRCensusDetail.Year = lblYear.Text

		mudtFRCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
		mudtFRCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
		mudtFRCensusDetail.Surname = cboSurname.Text
		mudtFRCensusDetail.GivenName = cboGiven.Text

		mudtFRCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
		mudtFRCensusDetail.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
		mudtFRCensusDetail.CityID = CInt(IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue))
		mudtFRCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))

		' Check if all fields are empty and set the audit trail values
		If IsFormDataFilled(Me) Then
			mudtFRCensusDetail.UpdateDate = Now.Date
			mudtFRCensusDetail.UpdatedBy = gstrUserName
		Else
			mudtFRCensusDetail.UpdateDate = GetDefDate()
			mudtFRCensusDetail.UpdatedBy = ""
		End If

		Return mudtFRCensusDetail
	End Function

	''' <summary>
	''' Clears the controls, loads each dictionary and binds it to its combo with the ID column as
	''' value and the text column as display. It then caps the text lengths: 10 for the short
	''' numeric-style fields, 100 for the combo edit boxes.
	''' </summary>
	Private Sub ControlsInit()
		MCommon.FormDataClear(Me)

		mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
		mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
		mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
		mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
		mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
		mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

		ComboInit(Me.cboStreetName, mdsStreetName, "StreetID", "Street")
		ComboInit(Me.cboGiven, Me.mdsGiven, "GivenID", "AlternateGiven")
		ComboInit(Me.cboOccupation, Me.mdsOccupation, "OccupationID", "Occupation")
		ComboInit(Me.cboStreetName, mdsStreetName, "StreetID", "Street")
		ComboInit(Me.cboSurname, Me.mdsSurname, "SurnameID", "Surname")
		ComboInit(Me.cboCity, mdsCity, "CityID", "City")
		MonthComboFill(Me.cboMonth)

		txtAge.MaxLength = 10
		txtLine.MaxLength = 10
		txtPage.MaxLength = 10
		txtDay.MaxLength = 10
		txtDwell.MaxLength = 10
		txtFamily.MaxLength = 10
		txtMartialStatus.MaxLength = 10

		txtRemarks.MaxLength = 65535
		cboGiven.TextBox.MaxLength = 100
		cboOccupation.TextBox.MaxLength = 100
		cboStreetName.TextBox.MaxLength = 100
		cboSurname.TextBox.MaxLength = 100
		cboCity.TextBox.MaxLength = 100

		' Disable the age field for the 1841 census
		If mclsForm.DocumentTypeID = CBLDoc.DocTypeEnum.dtFR1841Census Then
			txtAge.Enabled = False
		End If
	End Sub

	''' <summary>
	''' Setting DialogResult on a modal form starts closing, so the Closing handler runs next. If
	''' the name rule skipped the update, that handler shows the message and keeps the dialog open.
	''' </summary>
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Try
			mudtFRCensusDetail = FormDataGet()
			Dim censusCbl As CBLCensus = New CBLCensus()
			' The save is skipped only when RequireName is on and both surname and given name are
			' blank after trimming.
			If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then censusCbl.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
			Me.mblnValueChange = False
			DialogResult = System.Windows.Forms.DialogResult.OK
			' this is required since the close function checks for this value to assume the user changed data
		Catch objException As Exception
			' Reports the failing type and method, then closes with Cancel so the caller sees no
			' save.
			MsgBox("" _
			 & "Project Name: " & "CLOOZ." _
			 & ControlChars.CrLf & "Source: " & objException.TargetSite.ReflectedType.Name _
			 & "." & objException.TargetSite.Name _
			 & ControlChars.CrLf & "Description: " & objException.Message, _
			 MsgBoxStyle.Critical, "Error")
			DialogResult = System.Windows.Forms.DialogResult.Cancel
			Close()
		End Try
	End Sub

	''' <summary>
	''' Runs for every close, whether by button, DialogResult or the window's close box, so the
	''' unsaved-data prompt and the name rule apply to all of them.
	''' </summary>
	Private Sub frmFRCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Try
			' There are unsaved data changes
			If mblnValueChange Then
				If MsgBox("You have got unsaved data in the form." _
				 & ControlChars.CrLf & "Would you like to save data?", _
				 MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
					' Saving here applies the same name rule as the exit button before calling
					' CensusUpdate.
					mudtFRCensusDetail = FormDataGet()
					Dim censusCbl As CBLCensus = New CBLCensus()
					If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then censusCbl.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
					DialogResult = System.Windows.Forms.DialogResult.OK
				End If
			End If

			' Any save has been skipped while this rule fails, so cancelling leaves the dialog open
			' with the record unsaved. Cancel sets DialogResult to Cancel in the designer, which
			' skips this rule.
			If DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName _
			   And cboSurname.Text.Trim = String.Empty _
			   And cboGiven.Text.Trim = String.Empty Then
				MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				e.Cancel = True
			End If

			' Handlers are removed only when the close goes ahead, so a cancelled close keeps
			' Enter and Tab handling active.
			If Not e.Cancel Then
				' clean the key preview of enter and tab keys on all text boxes
				AddHandlerToComboEditBox(Me, False)
			End If
		Catch objException As Exception
			MsgBox("" _
			 & "Project Name: " & "CLOOZ." _
			 & ControlChars.CrLf & "Source: " & objException.TargetSite.ReflectedType.Name _
			 & "." & objException.TargetSite.Name _
			 & ControlChars.CrLf & "Description: " & objException.Message, _
			 MsgBoxStyle.Critical, "Error")
			' Any error while closing keeps the form open rather than losing the edits.
			e.Cancel = True
		End Try
	End Sub

	''' <summary>
	''' Clears the flag so that closing discards the edits without a prompt.
	''' </summary>
	Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		mblnValueChange = False
		Me.Close()
	End Sub

	''' <summary>
	''' The switch reads mudtFRCensusDetail.DocumentTypeID, so the result follows the loaded record;
	''' a type not listed returns an empty string, which FormDataGet then stores as Year.
	''' </summary>
	Private Function GetFrenchCensusYear(ByVal DocumentType As CBLDoc.DocTypeEnum) As String
		Select Case mudtFRCensusDetail.DocumentTypeID
			Case CBLDoc.DocTypeEnum.dtFR1831Census
				Return "1831"
			Case CBLDoc.DocTypeEnum.dtFR1836Census
				Return "1836"
			Case CBLDoc.DocTypeEnum.dtFR1841Census
				Return "1841"
			Case CBLDoc.DocTypeEnum.dtFR1846Census
				Return "1846"
			Case CBLDoc.DocTypeEnum.dtFR1851Census
				Return "1851"
			Case CBLDoc.DocTypeEnum.dtFR1856Census
				Return "1856"
			Case CBLDoc.DocTypeEnum.dtFR1861Census
				Return "1861"
			Case CBLDoc.DocTypeEnum.dtFR1866Census
				Return "1866"
			Case CBLDoc.DocTypeEnum.dtFR1872Census
				Return "1872"
			Case CBLDoc.DocTypeEnum.dtFR1876Census
				Return "1876"
			Case CBLDoc.DocTypeEnum.dtFR1881Census
				Return "1881"
			Case CBLDoc.DocTypeEnum.dtFR1886Census
				Return "1886"
			Case CBLDoc.DocTypeEnum.dtFR1891Census
				Return "1891"
			Case CBLDoc.DocTypeEnum.dtFR1896Census
				Return "1896"
			Case CBLDoc.DocTypeEnum.dtFR1901Census
				Return "1901"
			Case Else
				Return ""
		End Select
	End Function
#End Region

End Class
