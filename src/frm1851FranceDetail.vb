' Provides a modal form for viewing and editing one French census detail record. ShowModal loads
' the record by ID through CBLCensus, binds the lookup combos to dictionary datasets, fills the
' controls, and can instead carry fields over from a second record. The loaded record stays in
' mudtFRCensusDetail, and FormDataGet writes the control values back into it. The Exit button and
' the Closing handler then pass it to CensusUpdate. Closing also enforces the name requirement and
' detaches the combo handlers attached in ShowModal.
Imports Janus.Windows.UI
Imports System.ComponentModel
Partial Public Class frm1851FranceDetail

#Region "Declarations"
    ''' <summary>
    ''' When True, the record is not saved, and an OK close is blocked, while both the surname and
    ''' given-name combo text are blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' The Closing handler asks whether to save only while this is True; ShowModal, Exit and Cancel
    ''' all reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean

    'Form Helper
    'Variables for storing data while forms are altered.
    Private mudtFRCensusDetail As CBLCensus.FRCensusDetails
    ''' <summary>
    ''' ShowModal replaces this instance with the caller's form.
    ''' </summary>
    Private mclsForm As New frmFranceCensus
    Private mclsDict As New CBLDictionary

    'Data Fields
    Public mdsSurname As New DataSet
    ''' <summary>
    ''' These datasets are loaded in ControlsInit and bound to the matching combos.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsCity As New DataSet
    ''' <summary>
    ''' ControlsInit never loads mdsMonth; cboMonth is filled by MonthComboFill instead.
    ''' </summary>
    Public mdsMonth As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet

#End Region

    ''' <summary>
    ''' DetailData and FRCensusDetail return the same stored record, which after a successful Exit
    ''' holds the values gathered by FormDataGet.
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
    ''' ControlsInit runs before FormDataFill, so the combos are bound to their lists before
    ''' SelectedValue is set from the record's IDs.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form
        ' The matching removal happens in the Closing handler, only once a close is allowed to
        ' proceed.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)
        Call ControlsInit()

        Dim objCens As New CBLCensus

        mudtFRCensusDetail = objCens.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, ID)

        ' The form is filled from record ID first. Even in copy mode, mudtFRCensusDetail remains
        ' record ID, so a save writes the copied values into record ID.
        Call FormDataFill(mudtFRCensusDetail)
        If CopyDataID <> -1 Then
            'we're doing a copy
            Dim udt As CBLCensus.FRCensusDetails
            ' Clearing first means the fields FormDataFillCopy does not set (age, sex, line and
            ' given name) end up blank instead of holding record ID's values.
            Call MCommon.FormDataClear(Me)
            udt = objCens.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CopyDataID)
            Call FormDataFillCopy(udt)
        End If
        ' Reset after all filling, so a form closed without further edits gives no save prompt.
        mblnValueChange = False

        ' Blocks until the form closes, through Exit, Cancel or the window itself.
        Me.ShowDialog()

    End Sub
    Public ReadOnly Property FRCensusDetail() As CBLCensus.FRCensusDetails
        Get
            Return mudtFRCensusDetail
        End Get
    End Property

    Private Sub FormDataClear()

        Call MCommon.FormDataClear(Me)

    End Sub

    ''' <summary>
    ''' A zero ID maps to Nothing, so the combo shows no selection. For example, SurnameID 0 clears
    ''' cboSurname, while SurnameID 42 selects the item whose value is 42. Line and Page are trimmed
    ''' because FormDataGet stores them padded to width 5.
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
        ' The year comes from the stored record's document type, not from the record being
        ' displayed.
        lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)
        txtDisability.Text = FRCensusDetail.Disability
        cboGiven.SelectedValue = IIf(FRCensusDetail.GivenID = 0, Nothing, FRCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        cboReligion.SelectedValue = IIf(FRCensusDetail.ReligionID = 0, Nothing, FRCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)

    End Sub

    ''' <summary>
    ''' Only some fields are carried over; the given name, age, sex and line stay as cleared by
    ''' ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)
        ' allows for page, day, dwelling, family, martial status to be carried down
        txtPage.Text = FRCensusDetail.Page.Trim
        txtRemarks.Text = FRCensusDetail.Remarks
        txtDay.Text = FRCensusDetail.Day
        txtDwell.Text = FRCensusDetail.DwellingNo
        txtFamily.Text = FRCensusDetail.FamilyNo
        txtMartialStatus.Text = FRCensusDetail.MartialStatus
        lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)
        txtDisability.Text = FRCensusDetail.Disability

        cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        cboReligion.SelectedValue = IIf(FRCensusDetail.ReligionID = 0, Nothing, FRCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)
    End Sub

    ''' <summary>
    ''' Empty combo text maps back to 0, mirroring FormDataFill. For example, a blank cboCity stores
    ''' CityID 0, while otherwise the combo's SelectedValue is stored. Name texts are saved
    ''' alongside their IDs.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.FRCensusDetails

        mudtFRCensusDetail.Age = txtAge.Text
        mudtFRCensusDetail.Sex = txtSex.Text
        ' Line and Page are stored padded to width 5 by PaddedStr, which is why FormDataFill trims
        ' them on load.
        mudtFRCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtFRCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtFRCensusDetail.Remarks = txtRemarks.Text
        mudtFRCensusDetail.Day = txtDay.Text
        mudtFRCensusDetail.DwellingNo = txtDwell.Text
        mudtFRCensusDetail.FamilyNo = txtFamily.Text
        mudtFRCensusDetail.MartialStatus = txtMartialStatus.Text
        ' Year is taken from the label set by GetFrenchCensusYear, not from user input.
        mudtFRCensusDetail.Year = lblYear.Text
        mudtFRCensusDetail.Disability = txtDisability.Text
        mudtFRCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtFRCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtFRCensusDetail.Surname = cboSurname.Text
        mudtFRCensusDetail.GivenName = cboGiven.Text
        mudtFRCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtFRCensusDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtFRCensusDetail.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtFRCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtFRCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtFRCensusDetail.Nationality = IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue)

        ' IsFormDataFilled decides whether the save stamps the current date and user or writes the
        ' default date and an empty user.
        If IsFormDataFilled(Me) = True Then
            'Set the Update date and who
            mudtFRCensusDetail.UpdateDate = Now.Date
            mudtFRCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            'Set to blank or zero for deletion
            mudtFRCensusDetail.UpdateDate = GetDefDate()
            mudtFRCensusDetail.UpdatedBy = ""
        End If
        Return (mudtFRCensusDetail)

    End Function

    ''' <summary>
    ''' Clears the form, loads each dictionary and binds it to its combo. This must run before any
    ''' SelectedValue is assigned.
    ''' </summary>
    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)

        ' Each combo gets its dictionary dataset, an ID column and a text column; for cboGiven the
        ' text column is AlternateGiven.
        Call MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        Call MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        Call MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        Call MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        Call MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        Call MCommon.MonthComboFill(cboMonth)

        ' These limits cap typed input only; values set from a loaded record are not cut to them.
        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtDwell.MaxLength = 10
        txtFamily.MaxLength = 10
        txtMartialStatus.MaxLength = 10
        txtDisability.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' The record is gathered even when the name check below skips the save, so DetailData
            ' still reflects the form.
            mudtFRCensusDetail = FormDataGet()
            Dim objCens As New CBLCensus
            Dim RetVal As Integer
            ' A save is skipped only when RequireName is True and both trimmed names are empty.
            ' For example, with RequireName True, a surname of "  " and a given name "Jean", the
            ' record is still saved.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then RetVal = objCens.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
            ' Cleared before DialogResult triggers the close, so the Closing handler does not
            ' prompt to save again.
            mblnValueChange = False
            ' Setting OK closes the modal form and runs the Closing handler, which cancels the
            ' close if a required name is missing.
            Me.DialogResult = DialogResult.OK

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & "Description: " & exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            ' On any error the dialog result becomes Cancel and the form is closed.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs for every close path, so the save prompt, the name check and the handler removal apply
    ''' to Exit, Cancel and the window close box alike.
    ''' </summary>
    Private Sub frmFRCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            If mblnValueChange = True Then
                ' Answering Yes saves the same way as Exit; answering No closes without saving.
                If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtFRCensusDetail = FormDataGet()
                    Dim objCens As New CBLCensus
                    Dim RetVal As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then RetVal = objCens.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If
            ' Applies only to an OK result. Cancelling the close keeps the dialog open so the user
            ' can enter a name.
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' Handlers are removed only when the form really closes, so a blocked close leaves the
            ' combos working.
            If e.Cancel = False Then
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & "Description: " & exp.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            ' An error during closing keeps the form open.
            e.Cancel = True
        End Try

    End Sub


    Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cleared first so the Closing handler closes without offering to save.
        mblnValueChange = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Maps a document type to its census year as text. The switch reads the stored record's
    ''' DocumentTypeID, which is the value callers pass. For example, dtFR1856Census gives "1856",
    ''' which FormDataGet later stores in Year.
    ''' </summary>
    Private Function GetFrenchCensusYear(ByVal DocumentType As CBLDoc.DocTypeEnum) As String

        Select Case mudtFRCensusDetail.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtFR1831Census
                GetFrenchCensusYear = "1831"
            Case CBLDoc.DocTypeEnum.dtFR1836Census
                GetFrenchCensusYear = "1836"
            Case CBLDoc.DocTypeEnum.dtFR1841Census
                GetFrenchCensusYear = "1841"
            Case CBLDoc.DocTypeEnum.dtFR1846Census
                GetFrenchCensusYear = "1846"
            Case CBLDoc.DocTypeEnum.dtFR1851Census
                GetFrenchCensusYear = "1851"
            Case CBLDoc.DocTypeEnum.dtFR1856Census
                GetFrenchCensusYear = "1856"
            Case CBLDoc.DocTypeEnum.dtFR1861Census
                GetFrenchCensusYear = "1861"
            Case CBLDoc.DocTypeEnum.dtFR1866Census
                GetFrenchCensusYear = "1866"
            Case CBLDoc.DocTypeEnum.dtFR1872Census
                GetFrenchCensusYear = "1872"
            Case CBLDoc.DocTypeEnum.dtFR1876Census
                GetFrenchCensusYear = "1876"
            Case CBLDoc.DocTypeEnum.dtFR1881Census
                GetFrenchCensusYear = "1881"
            Case CBLDoc.DocTypeEnum.dtFR1886Census
                GetFrenchCensusYear = "1886"
            Case CBLDoc.DocTypeEnum.dtFR1891Census
                GetFrenchCensusYear = "1891"
            Case CBLDoc.DocTypeEnum.dtFR1896Census
                GetFrenchCensusYear = "1896"
            Case CBLDoc.DocTypeEnum.dtFR1901Census
                GetFrenchCensusYear = "1901"
            ' Any type not listed gives an empty year label.
            Case Else
                GetFrenchCensusYear = ""
        End Select

    End Function
End Class
