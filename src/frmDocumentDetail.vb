Option Strict Off
Option Explicit On

Public Class frmDocumentDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared after the form is filled and after a save or cancel, so the Closing prompt only
    ''' fires for edits made while the dialog is open.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mbRequireName As Boolean = False

    'variable to hold the current people field data
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As CBLDictionary = New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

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
    Public mdsName As DataSet
    Public mdsStreetName As DataSet = New DataSet

    Private Const MODULE_NAME As String = "frmDocumentDetail"

    ''' <summary>
    ''' Returns the same object FormDataGet writes into. Before a save it holds the record loaded in
    ''' ShowModal; after Ok it holds the saved values.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            'Purpose:   To create and return the object data that is contained on the form
            'Inputs:    None
            'Returns:   Object of form data
            'Assumes:   Data has been assigned to the form controls
            'Effects:   None
            Return mudtPFLDocument
        End Get
    End Property

    ''' <summary>
    ''' Read in the Closing handler, so it must be set before ShowModal to take effect.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            'Purpose:   This property stores (as a global variable) whether or not this
            '           form requires a name to be entered as part of the document
            'Inputs:    None - Operates with global variables
            'Returns:   None
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    Public Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, _
                         ByVal iID As Long, _
                         Optional ByVal CopyDataID As Integer = -1)
        'Assumes:   none
        'Effects:   shows form as modal
        mclsForm = iForm
        Call AddHandlerToComboEditBox(Me, True)
        ControlsInit()

        Dim clsDoc As New CBLDoc
        mudtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)
        Call FormDataFill(mudtPFLDocument)
        ' In copy mode the screen is cleared and only the shared fields of the CopyDataID entry
        ' are shown. Spouse, occupation, role, given name, age, sex, remarks, other date and
        ' primary come out blank. mudtPFLDocument still holds the iID record, so Ok writes the
        ' copied values into entry iID, not CopyDataID.
        If CopyDataID <> -1 Then
            Dim objPerson As CBLDoc.PeopleFileLinkDocument
            ' Clears what FormDataFill just loaded, so no field from entry iID stays visible next
            ' to the copied ones.
            Call FormDataClear(Me)
            objPerson = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            Call FormDataFillCopy(objPerson)
        End If
        ' Reset after both fills so the loaded or copied values do not count as unsaved changes.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    Private Sub ControlsInit()
        'Purpose:   Initialise the controls when the form first loads and add
        '           code below to configure the combo boxes as well
        'Inputs:    none
        'Assumes:   none
        'Effects:   sets ranges and makes combo boxes work
        Call FormDataClear(Me)


        ' These limits cap what the user can type before the values are written to the document
        ' fields.
        txtAge.MaxLength = 20
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtOtherdate.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        ' Also set again at the end of ControlsInit; both lines use 65535.
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100

        'cbo controls
        cboName3.TextBox.MaxLength = 100
        cboName2.TextBox.MaxLength = 100
        cboName1.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100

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

        '   Setup Comboboxes
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        ' One name list feeds the father, mother and spouse combos.
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        Call ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        Call ComboInit(cboName2, mdsName, "NameID", "Name")
        Call ComboInit(cboName1, mdsName, "NameID", "Name")
        Call ComboInit(cboName3, mdsName, "NameID", "Name")

        Call ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        Call ComboInit(cboRole, mdsRole, "RoleID", "Role")
        Call ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        Call ComboInit(cboState, mdsState, "StateID", "State")
        Call ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        Call ComboInit(cboCity, mdsCity, "CityID", "City")
        Call ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        Call ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        Call ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ' The given-name combo shows the AlternateGiven column while its value stays GivenID.
        Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call MonthComboFill(cboMonth)

        txtRemarks.MaxLength = 65535
    End Sub
    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
    End Sub
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        'Purpose:   Load the form according to the data in the passed document
        '           iPFLDocument
        'Inputs:    iPFLDocument: object containing data to be placed on form
        'Returns:   none
        'Assumes:   None
        'Effects:   note should be used when no ID is specified
        cboName3.SelectedValue = IIf(iPFLDocument.SpouseID = vbNullString, Nothing, iPFLDocument.SpouseID)
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = vbNullString, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = vbNullString, Nothing, iPFLDocument.ParentsID)
        cboOccupation.SelectedValue = IIf(iPFLDocument.OccupationID = vbNullString, Nothing, iPFLDocument.OccupationID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = vbNullString, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = vbNullString, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = vbNullString, Nothing, iPFLDocument.MonthID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = vbNullString, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, Nothing, iPFLDocument.SurnameID)
        ' StreetID is numeric, so 0 stands for no street here instead of an empty string.
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)

        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtOtherdate.Text = iPFLDocument.Otherdate

        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        txtPage.Text = iPFLDocument.Page.Trim
        chkPrimary.Checked = iPFLDocument.Primary

    End Sub
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        'Purpose:   Load the form according to the data in the passed document
        '           iPFLDocument
        'Inputs:    iPFLDocument: object containing data to be placed on form
        'Returns:   none
        'Assumes:   None
        'Effects:   note should be used when no ID is specified
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = vbNullString, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = vbNullString, Nothing, iPFLDocument.ParentsID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = vbNullString, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = vbNullString, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, Nothing, iPFLDocument.SurnameID)
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)

        txtStreetNumber.Text = iPFLDocument.StreetNo

        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtPage.Text = iPFLDocument.Page.Trim

    End Sub
    ''' <summary>
    ''' Every ID comes from SelectedValue, but only when the combo shows text. An emptied combo
    ''' stores Nothing even if an item was selected before.
    ''' </summary>
    Private Sub FormDataGet()
        'Purpose:   Obtains the data from the form and places it in the document
        '           object
        'Inputs:    none
        'Returns:   none
        'Assumes:   none
        'Effects:   data is imported into the class
        mudtPFLDocument.SpouseID = IIf(cboName3.Text.Length = 0, Nothing, cboName3.SelectedValue)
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
        ' The typed surname and given name are kept as well as their IDs, so text not in the
        ' dictionary lists is still saved.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        ' StreetID uses 0 rather than Nothing for "no street", matching the 0 test in
        ' FormDataFill.
        mudtPFLDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Otherdate = txtOtherdate.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' The page is padded to 5 on save and trimmed on load. For example, "12" is stored padded
        ' and shown again as "12".
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Primary = chkPrimary.Checked
        ' Stamp and user are set only when the form holds data; an empty entry gets the default
        ' date and a blank user.
        If IsFormDataFilled(Me) = True Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' A required name is checked before the save, so nothing is written without one.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        'save the data to the database and exit
        Try
            Call DataFromFormSaved()
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                    "Source: " & excError.TargetSite.ReflectedType.Name & "." & _
                    excError.TargetSite.Name & ControlChars.NewLine & _
                    "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs even when the save reported an error, because DataFromFormSaved shows its own
            ' message and does not rethrow.
            Close()

        End Try
    End Sub
    ''' <summary>
    ''' Two checks can cancel the close: a pending-change prompt and the required-name rule. Combo
    ''' handlers are detached only when the close actually goes ahead.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'Purpose:   Closes the form and checks to see if the data has been saved
            'Inputs:    none - operates on the frmDocumentDetail fields
            'Returns:   none
            'Assumes:   none
            'Effects:   open form closes

            '   if user wants to abort then cancel
            If mblnValueChange = True Then
                If (MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes) Then
                    ' Answering Yes does not save anything. It only keeps the dialog open so the
                    ' user can press Ok; answering No closes and drops the edits.
                    e.Cancel = True
                End If
            End If

            'Check to see if a name is required for this document
            If Me.DialogResult = Windows.Forms.DialogResult.OK And _
            mbRequireName = True And _
            cboSurname.Text.Trim = String.Empty And _
            cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A cancelled close leaves the dialog open, so the handlers must stay attached for
            ' further edits.
            If e.Cancel = False Then
                Call AddHandlerToComboEditBox(Me, False)
            End If
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & excError.TargetSite.ReflectedType.Name & "." & _
                   excError.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the flag first suppresses the unsaved-data prompt. The button's Cancel DialogResult
    ''' also skips the required-name check.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Purpose:       Reverts all of the changes made in the PersonForm. Should be made to 
        '               not store the data if not OK rather than setting the data back to original
        'Inputs and Assumptions: none
        mblnValueChange = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Errors are shown here and not rethrown. A failed save leaves DialogResult as Cancel.
    ''' </summary>
    Private Sub DataFromFormSaved()
        'Purpose:   Saves the data from the form to the database
        'Inputs:    none
        'Assumes:   none
        'Effects:   saves document to database
        Try
            Dim clsDoc As New CBLDoc
            Dim intResult As Integer
            'using the enumerator activate the personForm before calling this routine.
            FormDataGet()
            intResult = clsDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtGenericDocument, mudtPFLDocument)
            ' Clearing the flag lets the close that follows (btnExit_Click sets the DialogResult)
            ' pass the Closing checks without a save prompt.
            mblnValueChange = False
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & excError.TargetSite.ReflectedType.Name & "." & _
                   excError.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

End Class
