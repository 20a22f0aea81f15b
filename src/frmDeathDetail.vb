' Edits one people-file-link document in a modal dialog with death-record fields. ShowModal loads
' dictionary lists into the combos, reads the record by ID and fills the controls, and can then
' overwrite a few fields from a second record. On Exit, FormDataGet copies every control back into
' the document object held in mudtPFLDocument, and DataFromFormSaved passes it to
' CBLDoc.DocumentUpdate. The Exit button and the Closing handler both enforce the name rule when
' RequireName is set, and mblnValueChange drives the unsaved-data prompt. Combo handlers are
' attached in ShowModal and detached only when a close actually goes ahead.
Imports Clooz.CBLDoc
Imports Clooz.CBLDictionary

Partial Public Class frmDeathDetail

    ''' <summary>
    ''' When True, the form cannot be saved or closed with OK unless a surname or given name is
    ''' entered; both btnExit_Click and the Closing handler check it.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmCorrDetail"
    ''' <summary>
    ''' Cleared after loading, after a save and on Cancel, so the Closing handler only asks about
    ''' unsaved data when something set it to True after that point.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Record loaded in ShowModal. FormDataGet writes into this same object, so the record with the
    ''' ID given to ShowModal is the one that gets saved.
    ''' </summary>
    Private mudtPFLDocument As PeopleFileLinkDocument
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As CBLDictionary = New CBLDictionary
    ' Date elements
    Private menmDocType As Object = DocTypeEnum.dtGenericDocument
    ''' <summary>
    ''' Dictionary lists for the combos, filled in ControlsInit. Several combos share one list: all
    ''' six name combos use mdsName, and both place combos use mdsPlace.
    ''' </summary>
    Public mdsName As DataSet
    Public mdsOccupation As DataSet
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet
    Public mdsStreetName As DataSet = New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Gives the caller the edited document after ShowDialog returns, including the values written
    ''' by FormDataGet if Exit was used.
    ''' </summary>
    Public ReadOnly Property DetailData() As PeopleFileLinkDocument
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
    ''' <summary>
    ''' Runs the dialog. The order matters: handlers are attached, then ControlsInit binds the
    ''' combos to their lists, and only then can FormDataFill set SelectedValue on them. With
    ''' CopyDataID set (any value but -1), the controls are filled from iID, cleared, and then only
    ''' month, surname, year, day and page are filled from the copy source. The document object is
    ''' still the iID record, so saving updates iID and not CopyDataID.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = iForm
        ' Assign handlers to all MultiCombo dropdown lists
        AddHandlerToComboEditBox(Me, True)
        'Initialize data and form/control settings
        ControlsInit()
        'Read and display PFL data
        Dim clsCBL As New CBLDoc
        mudtPFLDocument = clsCBL.DocumentDetailsGet(DocTypeEnum.dtTaxRecord, iID)
        FormDataFill(mudtPFLDocument)
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            Dim mudtCopyPFLDocument = clsCBL.DocumentDetailsGet(DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(mudtCopyPFLDocument)
        End If
        ' Cleared after filling, so loading the controls does not count as an unsaved change when
        ' the dialog is closed.
        mblnValueChange = False
        ' Blocks until the dialog closes. The result is whatever DialogResult the exit or cancel
        ' path left.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the controls, caps the input lengths, reads every dictionary list and binds each
    ''' combo to its ID and display columns. The combos must be bound before any SelectedValue is
    ''' assigned.
    ''' </summary>
    Private Sub ControlsInit()
        'Clear all form controls
        FormDataClear(Me)

        ' Establish max length's
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtAge.MaxLength = 20
        txtBurialAddress.MaxLength = 100
        txtInjury.MaxLength = 100
        txtDuration.MaxLength = 100
        txtContributory.MaxLength = 100
        txtSSN.MaxLength = 100
        txtUaddress.MaxLength = 100
        txtBurialDate.MaxLength = 100
        txtPhysadd.MaxLength = 100
        txtCause.MaxLength = 100
        txtInformantadd.MaxLength = 100
        txtMBirthPlace.MaxLength = 100
        txtFBirthPlace.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtMarital.MaxLength = 100
        txtColor.MaxLength = 50
        txtBirthdate.MaxLength = 50
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100
        ' The combos are capped through their TextBox part because free text is typed there.
        cboStreetName.TextBox.MaxLength = 100
        cboName6.TextBox.MaxLength = 100
        cboName4.TextBox.MaxLength = 100
        cboPlace2.TextBox.MaxLength = 100
        cboName5.TextBox.MaxLength = 100
        cboName2.TextBox.MaxLength = 100
        cboName1.TextBox.MaxLength = 100
        cboName3.TextBox.MaxLength = 100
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
        ' Read the dictionary data
        mdsName = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmName)
        mdsOccupation = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmOccupation)
        mdsRole = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmSurname)
        mdsName = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmName)
        mdsStreetName = mclsDict.DictionaryDataGet(DictionaryModesEnum.dmStreetName)

        ' Initialize the combo controls
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ' Each ComboInit pairs a combo with its list, the ID column used as SelectedValue and the
        ' column shown as text.
        ComboInit(cboName4, mdsName, "NameID", "Name")
        ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        ComboInit(cboPlace2, mdsPlace, "PlaceID", "Place")
        ComboInit(cboName5, mdsName, "NameID", "Name")
        ComboInit(cboName6, mdsName, "NameID", "Name")
        ComboInit(cboName2, mdsName, "NameID", "Name")
        ComboInit(cboName1, mdsName, "NameID", "Name")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboRole, mdsRole, "RoleID", "Role")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboName3, mdsName, "NameID", "Name")
        ' The month combo gets its fixed month list here rather than a dictionary list.
        MonthComboFill(cboMonth)
        ' Set max lengths for combos and wiondows controls
        txtRemarks.MaxLength = 65535
    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
    End Sub


    ''' <summary>
    ''' Copies every stored field into its control. Comparing an ID to Nothing tests it against the
    ''' type's default value, so a zero numeric ID leaves the combo with no selection. For example,
    ''' an UndertakerID of 0 clears cboName4 instead of selecting the entry with ID 0. IIf evaluates
    ''' both branches, which is harmless here because both are plain values.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As PeopleFileLinkDocument)
        ' Load the form controls with the Indicator data
        cboName4.SelectedValue = IIf(iPFLDocument.UndertakerID = Nothing, Nothing, iPFLDocument.UndertakerID)
        cboPlace2.SelectedValue = IIf(iPFLDocument.BurialID = Nothing, Nothing, iPFLDocument.BurialID)
        cboName5.SelectedValue = IIf(iPFLDocument.PhysicianID = Nothing, Nothing, iPFLDocument.PhysicianID)
        cboName6.SelectedValue = IIf(iPFLDocument.InformantID = Nothing, Nothing, iPFLDocument.InformantID)
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = Nothing, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = Nothing, Nothing, iPFLDocument.ParentsID)
        cboOccupation.SelectedValue = IIf(iPFLDocument.OccupationID = Nothing, Nothing, iPFLDocument.OccupationID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        cboName3.SelectedValue = IIf(iPFLDocument.SpouseID = Nothing, Nothing, iPFLDocument.SpouseID)
        ' The street is tested against 0 explicitly, and FormDataGet stores 0, not Nothing, when
        ' the street combo is empty.
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtBurialAddress.Text = iPFLDocument.BurialAddress
        txtInjury.Text = iPFLDocument.Injury
        txtDuration.Text = iPFLDocument.Duration
        txtContributory.Text = iPFLDocument.Contributory
        txtSSN.Text = iPFLDocument.SSN
        txtUaddress.Text = iPFLDocument.Uaddress
        txtBurialDate.Text = iPFLDocument.BurialDate
        txtPhysadd.Text = iPFLDocument.Physadd
        txtCause.Text = iPFLDocument.Cause
        txtInformantadd.Text = iPFLDocument.Informantadd
        txtMBirthPlace.Text = iPFLDocument.MBirthPlace
        txtFBirthPlace.Text = iPFLDocument.FBirthPlace
        txtBirthPlace.Text = iPFLDocument.BirthPlace
        txtMarital.Text = iPFLDocument.Marital
        txtColor.Text = iPFLDocument.Color
        txtBirthdate.Text = iPFLDocument.Birthdate
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        ' The page is trimmed on load, so spaces stored around it are not shown. FormDataGet
        ' passes it through PaddedStr with a width of 5 on save.
        txtPage.Text = iPFLDocument.Page.Trim
        chkCremated.Checked = iPFLDocument.Cremated
        chkPrimary.Checked = iPFLDocument.Primary
    End Sub

    ''' <summary>
    ''' Fills only the fields taken over from another record. ShowModal has already cleared every
    ''' control, so all other fields stay empty.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As PeopleFileLinkDocument)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtPage.Text = iPFLDocument.Page.Trim
    End Sub

    ''' <summary>
    ''' Reverses FormDataFill. A combo's ID is stored only when its text is non-empty; otherwise
    ''' Nothing is stored, or 0 for the street. Clearing a combo's text therefore clears its ID even
    ''' if an old SelectedValue remains. Surname and given name are also stored as typed text, and
    ''' Place is always set to an empty string.
    ''' </summary>
    Private Sub FormDataGet()
        ' Load the form controls with the Indicator data
        mudtPFLDocument.UndertakerID = IIf(cboName4.Text.Length = 0, Nothing, cboName4.SelectedValue)
        mudtPFLDocument.BurialID = IIf(cboPlace2.Text.Length = 0, Nothing, cboPlace2.SelectedValue)
        mudtPFLDocument.PhysicianID = IIf(cboName5.Text.Length = 0, Nothing, cboName5.SelectedValue)
        mudtPFLDocument.InformantID = IIf(cboName6.Text.Length = 0, Nothing, cboName6.SelectedValue)
        mudtPFLDocument.Parents_MotherID = IIf(cboName2.Text.Length = 0, Nothing, cboName2.SelectedValue)
        mudtPFLDocument.ParentsID = IIf(cboName1.Text.Length = 0, Nothing, cboName1.SelectedValue)
        mudtPFLDocument.OccupationID = IIf(cboOccupation.Text.Length = 0, Nothing, cboOccupation.SelectedValue)
        mudtPFLDocument.RoleID = IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue)
        mudtPFLDocument.PlaceID = IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue)
        mudtPFLDocument.StateID = IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue)
        mudtPFLDocument.ParishID = IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue)
        mudtPFLDocument.CityID = IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue)
        mudtPFLDocument.TownShipID = IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue)
        mudtPFLDocument.CountyID = IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue)
        mudtPFLDocument.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)
        mudtPFLDocument.MonthID = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        mudtPFLDocument.SpouseID = IIf(cboName3.Text.Length = 0, Nothing, cboName3.SelectedValue)
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        mudtPFLDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Place = ""
        mudtPFLDocument.BurialAddress = txtBurialAddress.Text
        mudtPFLDocument.Injury = txtInjury.Text
        mudtPFLDocument.Duration = txtDuration.Text
        mudtPFLDocument.Contributory = txtContributory.Text
        mudtPFLDocument.SSN = txtSSN.Text
        mudtPFLDocument.Uaddress = txtUaddress.Text
        mudtPFLDocument.BurialDate = txtBurialDate.Text
        mudtPFLDocument.Physadd = txtPhysadd.Text
        mudtPFLDocument.Cause = txtCause.Text
        mudtPFLDocument.Informantadd = txtInformantadd.Text
        mudtPFLDocument.MBirthPlace = txtMBirthPlace.Text
        mudtPFLDocument.FBirthPlace = txtFBirthPlace.Text
        mudtPFLDocument.BirthPlace = txtBirthPlace.Text
        mudtPFLDocument.Marital = txtMarital.Text
        mudtPFLDocument.Color = txtColor.Text
        mudtPFLDocument.Birthdate = txtBirthdate.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Cremated = chkCremated.Checked
        mudtPFLDocument.Primary = chkPrimary.Checked
        ' Set delivery of update information depending on whether any data was entered
        If IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' Checks the name rule first; setting DialogResult to None and leaving keeps the dialog open
    ''' without saving. Otherwise the form is saved and always closed, even if an exception is
    ''' thrown.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            System.Windows.Forms.MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            'Exit event handler
            DataFromFormSaved()
            ' DataFromFormSaved sets Cancel when the save fails, so OK is reported only for a
            ' successful save.
            If DialogResult <> DialogResult.Cancel Then DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Shows the failing method's class and name from the exception's TargetSite together
            ' with its message.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                "Source: " & ex.TargetSite.ReflectedType.Name & _
                "." & ex.TargetSite.Name & vbNewLine & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path. It can cancel the close with an unsaved-data prompt or with a
    ''' second check of the name rule.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'Exit event handler
            Dim mResult As MsgBoxResult
            If mblnValueChange Then
                ' Answering Yes cancels the close so the user stays on the form and can save it.
                ' Answering No lets the form close and drops the changes.
                mResult = MsgBox("You have got unsaved data in the form." & vbNewLine & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                If mResult = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            ' Repeats the Exit button's name check for any close that reports OK.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And _
            cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                System.Windows.Forms.MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            'if we're not canceling then unwire multicombo handlers
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
            "Source: " & ex.TargetSite.ReflectedType.Name & _
            "." & ex.TargetSite.Name & vbNewLine & _
            "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Clearing mblnValueChange first stops the Closing handler from asking about unsaved data, so
    ''' Cancel discards edits without a prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Cancel event handler
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the controls into the document and sends it to DocumentUpdate. On any exception it
    ''' shows the error and sets DialogResult to Cancel, so btnExit_Click will not report OK.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Try
            Dim clsCBL As New CBLDoc
            FormDataGet()
            Dim i As Integer = clsCBL.DocumentUpdate(DocTypeEnum.dtDeathRecord, mudtPFLDocument)


            ' Reached only after a successful update, so a failed save keeps the unsaved-data
            ' prompt active.
            mblnValueChange = False
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
            "Source: " & ex.TargetSite.ReflectedType.Name & _
            "." & ex.TargetSite.Name & vbNewLine & _
            "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
        End Try
    End Sub


End Class
