' A modal dialog that loads one person-document record, shows it in text boxes and
' dictionary-backed combo boxes, and writes the edited values back through CBLDoc. ShowModal
' drives the whole flow: ControlsInit prepares the controls and lists, FormDataFill shows the
' record, and an optional copy source replaces that view with a subset of another record's fields.
' btnExit_Click saves through DataFromFormSaved, which calls FormDataGet to copy control values
' into mudtPFLDocument before DocumentUpdate. The Closing handler and btnExit_Click share
' mblnValueChange and DialogResult to decide whether the window may close.
#Region " Option Statements "

Option Explicit On

#End Region

Public Class frmNaturalizeDetail

#Region " Declarations "

    ''' <summary>
    ''' When True, saving or closing with OK is refused while both the surname and given-name boxes
    ''' are blank; RequireName sets it.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmNaturalizeDetail"
    ''' <summary>
    ''' Public flag for unsaved edits. ShowModal clears it before the dialog opens, a successful
    ''' save and btnCancel_Click clear it, and the Closing handler asks the user about saving while
    ''' it is True.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' The record for the ID passed to ShowModal. It stays the object that FormDataGet overwrites
    ''' and DocumentUpdate saves, even when the screen was filled from a copy source.
    ''' </summary>
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument

    ''' <summary>
    ''' Replaced by the form passed to ShowModal.
    ''' </summary>
    Private mclsForm As New frmDocument
    Private mclsDict As New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

    ''' <summary>
    ''' Dictionary lists loaded in ControlsInit; each one feeds the combo box of the same subject.
    ''' </summary>
    Public mdsOccupation As DataSet
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsNationality As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsStreetName As New DataSet
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet

#End Region

#Region " Properties "

    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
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

#End Region

#Region " Methods "

    ''' <summary>
    ''' iID picks the record to edit. A CopyDataID other than -1 names a second record whose fields
    ''' are shown in place of iID's, but the save still goes into the iID record held in
    ''' mudtPFLDocument.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Windows.Forms.Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = CType(iForm, Clooz.frmDocument)
        ' Registered with True here and removed with False in the Closing handler once a close is
        ' allowed.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()

        Dim clsDoc As New CBLDoc
        mudtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CInt(iID))
        FormDataFill(mudtPFLDocument)

        ' The form is cleared again before the copy, so fields that FormDataFillCopy skips stay
        ' blank rather than keeping iID's values.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim mudtPFLDocumentCopy As CBLDoc.PeopleFileLinkDocument
            mudtPFLDocumentCopy = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(mudtPFLDocumentCopy)
        End If

        ' Any change events raised while filling the controls are discarded, so the closing prompt
        ' only reflects edits made by the user.
        mblnValueChange = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Must run before FormDataFill, because selecting a value by ID only works once the combo
    ''' boxes have their dictionary lists.
    ''' </summary>
    Private Sub ControlsInit()
        'Clear form
        MCommon.FormDataClear(Me)

        'Force a consistent max length
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtAge.MaxLength = 20
        txtPetition.MaxLength = 100
        txtCertificate.MaxLength = 100
        txtMarital.MaxLength = 50
        txtWeight.MaxLength = 10
        txtHeight.MaxLength = 10
        txtHair.MaxLength = 10
        txtEye.MaxLength = 10
        txtComplexion.MaxLength = 10
        txtColor.MaxLength = 50
        txtMarks.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        ' Each call passes the dictionary data set together with its ID column and its text
        ' column; the given-name combo shows the AlternateGiven column.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.MonthComboFill(cboMonth)
        txtRemarks.MaxLength = 65535
    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
    End Sub

    ''' <summary>
    ''' An ID of 0 becomes Nothing, leaving the combo without a selection; for example CityID 0
    ''' clears cboCity, while CityID 7 selects the row whose CityID is 7. The cboPlace box holds the
    ''' record's CourtID.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        'Fill the form

        cboOccupation.SelectedValue = IIf(iPFLDocument.OccupationID = Nothing, Nothing, iPFLDocument.OccupationID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.CourtID = Nothing, Nothing, iPFLDocument.CourtID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        cboNationality.SelectedValue = IIf(iPFLDocument.NationalityID = Nothing, Nothing, iPFLDocument.NationalityID)

        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo

        txtPetition.Text = iPFLDocument.Petition
        txtCertificate.Text = iPFLDocument.Certificate
        txtMarital.Text = iPFLDocument.Marital
        txtWeight.Text = iPFLDocument.Weight
        txtHeight.Text = iPFLDocument.Height
        txtHair.Text = iPFLDocument.Hair
        txtEye.Text = iPFLDocument.Eye
        txtComplexion.Text = iPFLDocument.Complexion
        txtColor.Text = iPFLDocument.Color
        txtMarks.Text = iPFLDocument.Marks

        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day

        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        ' Page is stored padded by FormDataGet, so it is trimmed here for display.
        txtPage.Text = iPFLDocument.Page.Trim
        chkPrimary.Checked = iPFLDocument.Primary
    End Sub

    ''' <summary>
    ''' Copies only the place, court, street, date, page, petition, certificate, surname and
    ''' nationality fields. Given name, occupation, role, physical description, age, sex, remarks
    ''' and the primary flag stay empty after the clear in ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        'Fill the form with copy data, used when new record is created with existing data

        cboPlace.SelectedValue = IIf(iPFLDocument.CourtID = Nothing, Nothing, iPFLDocument.CourtID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        cboNationality.SelectedValue = IIf(iPFLDocument.NationalityID = Nothing, Nothing, iPFLDocument.NationalityID)

        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo

        txtPetition.Text = iPFLDocument.Petition
        txtCertificate.Text = iPFLDocument.Certificate

        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day

        txtPage.Text = iPFLDocument.Page.Trim
    End Sub

    ''' <summary>
    ''' Combo boxes with empty text give 0; otherwise the selected ID is used, and a selection of
    ''' Nothing also converts to 0. For example, a blank cboCounty sets CountyID to 0.
    ''' </summary>
    Private Sub FormDataGet()
        'Retrieve data from form
        With mudtPFLDocument

            .OccupationID = CType(IIf(cboOccupation.Text.Length = 0, Nothing, cboOccupation.SelectedValue), Integer)
            .RoleID = CType(IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue), Integer)
            .CourtID = CType(IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue), Integer)
            .StateID = CType(IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue), Integer)
            .ParishID = CType(IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue), Integer)
            .CityID = CType(IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue), Integer)
            .TownShipID = CType(IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue), Integer)
            .CountyID = CType(IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue), Integer)
            .CountryID = CType(IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue), Integer)
            .MonthID = CType(IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue), Integer)
            .GivenID = CType(IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue), Integer)
            .SurnameID = CType(IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue), Integer)
            .NationalityID = CType(IIf(cboNationality.Text.Length = 0, Nothing, cboNationality.SelectedValue), Integer)

            ' Both names are also stored as plain text, so a typed name is kept even when it
            ' matches no dictionary row and its ID is 0.
            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text

            .StreetID = CType(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue), Integer)
            .StreetNo = txtStreetNumber.Text
            .Petition = txtPetition.Text
            .Certificate = txtCertificate.Text
            .Marital = txtMarital.Text
            .Weight = txtWeight.Text
            .Height = txtHeight.Text
            .Hair = txtHair.Text
            .Eye = txtEye.Text
            .Complexion = txtComplexion.Text
            .Color = txtColor.Text
            .Marks = txtMarks.Text

            .Year = txtYear.Text
            .Day = txtDay.Text

            .Age = txtAge.Text
            .Sex = txtSex.Text
            .Remarks = txtRemarks.Text

            ' The page text goes through PaddedStr with a width of 5; FormDataFill trims it again
            ' when loading.
            .Page = MCommon.PaddedStr(txtPage.Text, 5)
            .Primary = chkPrimary.Checked

            ' A record with data is stamped with today's date and the current user. A blank form
            ' gets the default date and an empty user name instead.
            If MCommon.IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate
                .UpdatedBy = ""
            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs the same name check as the Closing handler. Setting DialogResult to None and leaving
    ''' early keeps the dialog open without saving.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            ' DataFromFormSaved shows its own errors and leaves DialogResult as Cancel when the
            ' update failed.
            DataFromFormSaved()
            ' DataFromFormSaved sets Cancel only on failure, so any other result here means the
            ' save went through.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs on success and on failure alike, which passes control to the Closing handler
            ' below.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path. Either check below can cancel the close, and combo handlers are
    ''' removed only when the form really closes.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange Then
                ' Answering Yes cancels the close so the user stays on the form and can press the
                ' save button; No lets the unsaved form close.
                If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            ' Runs on Ok only. Both names must be blank to block the close.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handler removal is skipped when closing was cancelled, so the combo boxes keep
            ' working while the form stays open.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from asking about unsaved data when the
    ''' user chose to discard it.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the controls into mudtPFLDocument, then saves it as a naturalization document.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Try
            Dim clsDoc As New CBLDoc
            Dim iRet As Integer
            FormDataGet()
            iRet = clsDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtNaturalization, mudtPFLDocument)
            ' Cleared only after DocumentUpdate returns without an exception, so a failed save
            ' keeps the unsaved-data prompt active.
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Signals failure to btnExit_Click, which then leaves the result as Cancel rather than
            ' OK.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

#End Region

End Class
