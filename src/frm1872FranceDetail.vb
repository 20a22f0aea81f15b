' Edits one person's entry in a French census record in a modal dialog. ShowModal clears the form
' and binds the lookup combos through ControlsInit, loads the record by ID through CBLCensus and
' fills the controls, and can then overwrite them with values from a second record. The OK button
' and the Closing handler both read the controls back through FormDataGet and write the record
' through CensusUpdate, unless a name is required and both name boxes are blank. mblnValueChange
' decides whether Closing asks to save, so each exit path clears it first; the combo edit handlers
' added on open are removed only once closing goes ahead.
Imports System.ComponentModel

Public Class frm1872FranceDetail


    ' === French Census Information ===

    ' Nationality/ Nationalité
    ' Place (Birthplace) / Lieu de Naissance
    ' Street/ Désignation
    ' Dwelling #/ # de Maison
    ' Family #/ # de Ménage
    ' Surname/ Nom
    ' Given Name/ Prénoms
    ' Occupation/ Profession
    ' Age
    ' Sex
    ' Marital Status/ État Civil
    ' Remarks/ Remarques

    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' When True, the Closing handler asks whether to save before the form goes away.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal; FormDataGet writes the control values back into it, so
    ''' its keys stay those of the loaded record.
    ''' </summary>
    Private mudtFRCensusDetail As CBLCensus.FRCensusDetails
    Private mclsForm As New frmFranceCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Lookup lists for the combos, replaced with fresh dictionary data in ControlsInit on every
    ''' ShowModal.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsCity As New DataSet
    Public mdsMonth As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    Public mdsPlace As New DataSet


    ''' <summary>
    ''' Returns the same record as FRCensusDetail, including any values saved by the last exit.
    ''' </summary>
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
    ''' ControlsInit must run before FormDataFill so the combos already hold their lists when
    ''' SelectedValue is set. With CopyDataID, the ID record is still the one kept and saved, but
    ''' its controls are cleared and refilled from the copy record, so saving writes the copied
    ''' values under the ID record's keys. The change flag is reset after filling so the
    ''' programmatic fill does not count as an edit, and ShowDialog blocks until the form closes.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form

        ' Attaches the combo edit handlers; the Closing handler detaches them with False once the
        ' close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        Dim clsCensus As New CBLCensus
        mudtFRCensusDetail = clsCensus.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, ID)
        FormDataFill(mudtFRCensusDetail)
        If CopyDataID <> -1 Then
            Dim dataToBeCopied As CBLCensus.FRCensusDetails
            ' Clears what FormDataFill just wrote, so fields that FormDataFillCopy does not set
            ' stay blank.
            MCommon.FormDataClear(Me)

            dataToBeCopied = clsCensus.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CopyDataID)
            FormDataFillCopy(dataToBeCopied)
        End If

        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property FRCensusDetail() As CBLCensus.FRCensusDetails
        Get
            Return mudtFRCensusDetail
        End Get
    End Property


    ''' <summary>
    ''' Clears every control on the form through the shared helper.
    ''' </summary>
    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    ''' <summary>
    ''' Stored line and page are trimmed for display; FormDataGet passes them back through
    ''' MCommon.PaddedStr with width 5. An ID of 0 means no entry, so the combo is given Nothing and
    ''' shows no selection rather than searching for value 0.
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
        ' The year label comes from the document type of the kept record, not of the record passed
        ' in.
        lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)


        cboGiven.SelectedValue = IIf(FRCensusDetail.GivenID = 0, Nothing, FRCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)
        cboPlace.SelectedValue = IIf(FRCensusDetail.ReligionID = 0, Nothing, FRCensusDetail.ReligionID)

    End Sub

    ''' <summary>
    ''' Brings over page, remarks, day, dwelling, family, marital status and the lookup fields, but
    ''' leaves age, sex, line and given name as ShowModal cleared them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)

        ' Copy dialog has been activated

        txtPage.Text = FRCensusDetail.Page.Trim
        txtRemarks.Text = FRCensusDetail.Remarks
        txtDay.Text = FRCensusDetail.Day
        txtDwell.Text = FRCensusDetail.DwellingNo
        txtFamily.Text = FRCensusDetail.FamilyNo
        txtMartialStatus.Text = FRCensusDetail.MartialStatus
        lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)


        cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)
        cboPlace.SelectedValue = IIf(FRCensusDetail.ReligionID = 0, Nothing, FRCensusDetail.ReligionID)

    End Sub

    ''' <summary>
    ''' An empty combo text saves 0, the same value FormDataFill reads as no selection; otherwise
    ''' the bound SelectedValue is stored with the typed text kept beside it for surname and given
    ''' name.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.FRCensusDetails
        ' Bound data
        mudtFRCensusDetail.Age = txtAge.Text
        mudtFRCensusDetail.Sex = txtSex.Text
        mudtFRCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtFRCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtFRCensusDetail.Remarks = txtRemarks.Text
        mudtFRCensusDetail.Day = txtDay.Text
        mudtFRCensusDetail.DwellingNo = txtDwell.Text
        mudtFRCensusDetail.FamilyNo = txtFamily.Text
        mudtFRCensusDetail.MartialStatus = txtMartialStatus.Text
        ' The year is taken back from the label that GetFrenchCensusYear filled, so an unknown
        ' document type saves an empty year.
        mudtFRCensusDetail.Year = lblYear.Text


        mudtFRCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtFRCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtFRCensusDetail.Surname = cboSurname.Text
        mudtFRCensusDetail.GivenName = cboGiven.Text
        mudtFRCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtFRCensusDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtFRCensusDetail.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtFRCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtFRCensusDetail.ReligionID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)
        mudtFRCensusDetail.Nationality = IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue)

        ' Unbound data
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
    ''' Binds each lookup combo to its dictionary dataset by passing the ID column and text column
    ''' names, then fills the month list and sets input length limits.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)

        ' The given name combo shows the AlternateGiven column while still saving GivenID.
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")

        MonthComboFill(cboMonth)

        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        ' Remarks allow up to 65535 characters; most other text boxes allow 10 and the combo edit
        ' boxes 100.
        txtRemarks.MaxLength = 65535
        txtDay.MaxLength = 10
        txtDwell.MaxLength = 10
        txtFamily.MaxLength = 10
        txtMartialStatus.MaxLength = 10

        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtFRCensusDetail = FormDataGet()

            Dim clsCensus As New CBLCensus
            Dim lngRecordCount As Integer
            ' With RequireName on and both names blank, the update is skipped, yet DialogResult is
            ' still set to OK, so the Closing check then cancels the close and the user stays on
            ' the form.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRecordCount = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)

            ' Cleared before DialogResult closes the form, so the Closing handler does not offer to
            ' save a second time.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
            Exit Sub

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, _
                    MsgBoxStyle.Critical, "Error")
            ' On any error the dialog closes as Cancel after the message; the Closing handler may
            ' still offer to save if the change flag was not yet cleared.
            Me.DialogResult = DialogResult.Cancel
            Close()
            Exit Sub
        End Try
    End Sub

    Private Sub frmFRCensusDetailInfo_Closing(ByVal sender As Object, _
      ByVal e As System.ComponentModel.CancelEventArgs) _
      Handles Me.Closing

        Try
            ' Saving here follows the same name rule as the OK button, and choosing Yes sets OK so
            ' the validation below applies.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, _
                        "Attention!") = MsgBoxResult.Yes Then

                    mudtFRCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    Dim lngRecordCount As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRecordCount = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            'Validations
            '--------------------------
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName _
                And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = _
                String.Empty Then
                MessageBox.Show("A surname or given name must be entered to " & "identify this person.", _
                  "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If Not e.Cancel Then
                ' Detached only when the close goes ahead, since a cancelled close leaves the form
                ' open and still editing.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, _
                    MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open rather than losing the entry.
            e.Cancel = True
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared first so Closing does not offer to save; closing a modal form this way leaves
        ' DialogResult as Cancel, so the name check is skipped too.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the kept record's DocumentTypeID rather than the argument. Values 29 to 43 map to
    ''' census years, for example 37 gives "1872" and 38 gives "1876"; any other value gives an
    ''' empty string.
    ''' </summary>
    Private Function GetFrenchCensusYear(ByVal DocumentType As CBLDoc.DocTypeEnum) As String

        Select Case mudtFRCensusDetail.DocumentTypeID

            Case 29
                GetFrenchCensusYear = "1831"

            Case 30
                GetFrenchCensusYear = "1836"

            Case 31
                GetFrenchCensusYear = "1841"

            Case 32
                GetFrenchCensusYear = "1846"

            Case 33
                GetFrenchCensusYear = "1851"

            Case 34
                GetFrenchCensusYear = "1856"

            Case 35
                GetFrenchCensusYear = "1861"

            Case 36
                GetFrenchCensusYear = "1866"

            Case 37
                GetFrenchCensusYear = "1872"

            Case 38
                GetFrenchCensusYear = "1876"

            Case 39
                GetFrenchCensusYear = "1881"

            Case 40
                GetFrenchCensusYear = "1886"

            Case 41
                GetFrenchCensusYear = "1891"

            Case 42
                GetFrenchCensusYear = "1896"

            Case 43
                GetFrenchCensusYear = "1901"

            Case Else
                GetFrenchCensusYear = ""

        End Select

    End Function

End Class
