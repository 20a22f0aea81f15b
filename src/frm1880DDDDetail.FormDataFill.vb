' Loads one 1880 census detail record into a modal dialog and prepares the dialog's input
' controls. ShowModal drives the sequence: it keeps the calling form, wires combo edit handlers,
' runs ControlsInit to clear the controls, cap their lengths and bind the dictionary combos, then
' fetches the record by ID and runs FormDataFill. When a copy ID is given, the controls are
' cleared again and filled from that second record through FormDataFillCopy. The change flag is
' reset only after all filling, just before the dialog opens. DetailData exposes the record
' fetched by ID.
Imports Clooz.CBLCensus
Imports Clooz.CBLDictionary
Imports Clooz.CBLDoc
Imports Clooz.frmUSCensus
Imports Clooz.MComboManager
Imports Clooz.MGlobals
Partial Public Class frm1880DDDDetail
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns the record that ShowModal fetched by ID; the copy path leaves this field unchanged, so
  ''' it still holds the ID record even when the controls show copied data.
  ''' </summary>
  ReadOnly Property DetailData() As USCensusDetails
    Get
      Return mudtUSCensusDetail
    End Get
  End Property
  ''' <summary>
  ''' ID is a Long but is narrowed with CInt, so an ID outside the Integer range raises an overflow
  ''' exception before anything is loaded. CopyDataID defaults to -1, which means no copy.
  ''' </summary>
  Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
    Dim clsCensus As New CBLCensus
    Dim udtUSCensusDetailCopy As USCensusDetails

    mclsForm = Form
    ' Handlers are attached before ControlsInit binds the combos and before any values are
    ' written.
    Call MComboFly.AddHandlerToComboEditBox(Me, True)
    Call ControlsInit()
    mudtUSCensusDetail = clsCensus.USCensusGet(DocTypeEnum.dtUS1880DDDCensus, CInt(ID), 15)
    Call FormDataFill(mudtUSCensusDetail)
    ' With a copy ID, the controls are cleared so nothing from the ID record remains visible, and
    ' then they are filled from the other record. For example, ShowModal(f, 42, 17) keeps record
    ' 42 in DetailData while the controls show record 17.
    If CopyDataID <> -1 Then
      Call MCommon.FormDataClear(Me)
      udtUSCensusDetailCopy = clsCensus.USCensusGet(DocTypeEnum.dtUS1880DDDCensus, CopyDataID, 15)
      Call FormDataFillCopy(udtUSCensusDetailCopy)
    End If
    ' Reset after both fills, so the flag is false when the dialog opens, whatever the filling
    ' steps set it to.
    Me.mblnValueChange = False
    ' ShowDialog blocks here until the dialog closes, so ShowModal returns only after the user is
    ' done.
    Me.ShowDialog()
  End Sub
  ''' <summary>
  ''' Only stores and returns the flag; nothing in this file reads it.
  ''' </summary>
  Property RequireName() As Boolean
    Get
      Return mbRequireName
    End Get
    Set(ByVal Value As Boolean)
      mbRequireName = Value
    End Set
  End Property
  ''' <summary>
  ''' Clears every control, then sets input limits: 65535 characters for remarks, 100 for the
  ''' editable text of each combo, and 10 for every other text box. It then loads the dictionary
  ''' lists and binds them to their combos.
  ''' </summary>
  Private Sub ControlsInit()
    Call MCommon.FormDataClear(Me)
    txtRemarks.MaxLength = 65535
    Me.cboPlace.TextBox.MaxLength = 100
    txtYearDischarge.MaxLength = 10
    txtTotalTime.MaxLength = 10
    txtIllnessOccured.MaxLength = 10
    txtSelfSupporting.MaxLength = 10
    Me.cboCounty.TextBox.MaxLength = 100
    Me.cboGiven.TextBox.MaxLength = 100
    Me.cboCity.TextBox.MaxLength = 100
    Me.cboSurname.TextBox.MaxLength = 100
    txtLineN.MaxLength = 10
    txtPageN.MaxLength = 10
    txtPage.MaxLength = 10
    txtLine.MaxLength = 10
    Me.cboMonth.TextBox.MaxLength = 100
    txtDay.MaxLength = 10
    txtPrison_Prisoner.MaxLength = 10
    txtPrison_Inside.MaxLength = 10
    txtPrison_Labor.MaxLength = 10
    txtPrison_Years.MaxLength = 10
    txtPrison_Days.MaxLength = 10
    txtPrison_Fine.MaxLength = 10
    txtPrison_Alleged.MaxLength = 10
    txtPrison_Date.MaxLength = 10
    txtPrison_US.MaxLength = 10
    txtHomeless_Rescued.MaxLength = 10
    txtHomeless_Respectable.MaxLength = 10
    txtHomeless_Convicted.MaxLength = 10
    txtHomeless_EverArested.MaxLength = 10
    txtHomeless_Separated.MaxLength = 10
    txtHomeless_Illegimate.MaxLength = 10
    txtHomeless_YearAdmitted.MaxLength = 10
    txtHomeless_Born.MaxLength = 10
    txtHomeless_Parents.MaxLength = 10
    txtHomeless_Abandoned.MaxLength = 10
    txtHomeless_Mother.MaxLength = 10
    txtHomeless_Father.MaxLength = 10
    txtBlindCause.MaxLength = 10
    txtBlindForm.MaxLength = 10
    txtCauseDeafness.MaxLength = 10
    txtSizeHead.MaxLength = 10
    txtCauseOfIdiocy.MaxLength = 10
    txtRequireRestaran.MaxLength = 10
    txtLocakedCell.MaxLength = 10
    txtAgeFirstAttack.MaxLength = 10
    txtTotalAttack.MaxLength = 10
    txtDurationAttack.MaxLength = 10
    txtFormDisease.MaxLength = 10
    txtPayPatient.MaxLength = 10
    txtPauper_Sisters.MaxLength = 10
    txtPauper_Brothers.MaxLength = 10
    txtPauper_Dauther.MaxLength = 10
    txtPauper_Sons.MaxLength = 10
    txtPauper_Fother.MaxLength = 10
    txtPauper_Mother.MaxLength = 10
    txtPauper_Wife.MaxLength = 10
    txtPauper_Husband.MaxLength = 10
    txtPauper_DateAdmitted.MaxLength = 10
    txtPauper_Born.MaxLength = 10
    txtPauper_Disability.MaxLength = 10
    txtPauper_Convicted.MaxLength = 10
    txtPauper_Epileptic.MaxLength = 10
    txtPauper_Habitually.MaxLength = 10
    txtPauper_AbleBodied.MaxLength = 10
    ' Each dictionary dataset is kept in a form-level field before ComboInit binds it, so the
    ' bound lists stay reachable after this method returns.
    mdsGiven = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmGiven)
    mdsSurname = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmSurname)
    mdsCity = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmCities)
    mdsCounty = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmCounty)
    mdsPlace = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmPlace)
    Call MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
    ' The given-name combo binds GivenID as its value but displays the AlternateGiven column.
    Call MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
    Call MCommon.ComboInit(Me.cboCity, mdsCity, "CityID", "City")
    Call MCommon.ComboInit(Me.cboCounty, mdsCounty, "CountyID", "County")
    Call MCommon.ComboInit(Me.cboPlace, mdsPlace, "PlaceID", "Place")
    ' The month combo is filled by MonthComboFill rather than from a dictionary; FormDataFill
    ' later selects its entry by the stored month number.
    Call MCommon.MonthComboFill(Me.cboMonth)

  End Sub
  ''' <summary>
  ''' Copies each member of the record into its matching control. Page and Line are trimmed, but
  ''' every other text value is assigned as stored. Check boxes take the record's Boolean members
  ''' directly.
  ''' </summary>
  Private Sub FormDataFill(ByVal USCensusDetail As USCensusDetails)
    Me.txtPage.Text = USCensusDetail.Page.Trim
    txtDay.Text = USCensusDetail.Day

    ' The date label always shows 1880, whatever the record holds.
    Me.lblDate.Text = "1880"
    txtLine.Text = USCensusDetail.Line.Trim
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
    ' The deafness-cause box is filled from the record's CauseOfDeath member.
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

    'PRISON
    txtPrison_US.Text = USCensusDetail.Prison_US
    ' Each prison status member maps to its own check box, so several of these boxes can be
    ' checked at once.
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

    ' The four cost members set separate check boxes.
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

    ' A stored 0 is treated as no selection: IIf turns it into Nothing, so the combo shows no
    ' entry instead of searching for a value of 0. For example, Month 0 leaves the month blank,
    ' while Month 3 selects the entry whose value is 3. Both IIf branches are always evaluated,
    ' but here both are plain member reads.
    cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
    cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
    cboCity.SelectedValue = IIf(USCensusDetail.CityID = 0, Nothing, USCensusDetail.CityID)
    ' The county combo is selected from the record's StreetID member.
    cboCounty.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)
    ' The place combo is selected from the record's OccupationID member.
    cboPlace.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)

  End Sub
End Class
