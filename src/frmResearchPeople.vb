''' <summary>
''' A modal dialog that loads one people/document link record by ID, shows its fields in combo boxes
''' and text boxes, and writes the user's edits back through CBLDoc. ShowModal is the entry point:
''' it attaches the combo edit handlers, prepares the controls through ControlsInit, fetches the
''' record and copies it into the controls, and can then overlay selected fields from a second
''' record. Pressing Exit runs DataFromFormSaved, which uses FormDataGet to copy the controls back
''' into mudtPFLDocument and passes it to DocumentUpdate. The Closing handler then checks the
''' required name and the unsaved-changes flag, and it detaches the combo handlers only when the
''' close goes ahead. After the dialog closes, the caller reads the record through DetailData.
''' </summary>
Public Class frmResearchPeople

    ''' <summary>
    ''' When True, a close with an OK result needs a non-blank surname or given name; both
    ''' btnExit_Click and the Closing handler check this.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmDocumentDetail"
    ''' <summary>
    ''' Cleared after the record is loaded, after a successful save and on Cancel; if it is True
    ''' when the form closes, the user is asked about saving.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited; FormDataGet overwrites its fields from the controls, and after an
    ''' update it is reassigned from the object passed to DocumentUpdate.
    ''' </summary>
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    ''' <summary>
    ''' ShowModal replaces this with the caller's form, so the form passed in must be a frmResearch
    ''' or that assignment fails at run time.
    ''' </summary>
    Private mclsForm As New frmResearch
    Private mclsDict As New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

    'Default Data Set
    Public mdsOccupation, mdsRole, mdsPlace, mdsState, mdsParish, mdsCity, mdsTownship As DataSet
    Public mdsCounty, mdsCountry, mdsGiven, mdsSurname, mdsName As DataSet
    Public mdsStreetName As New DataSet

    ''' <summary>
    ''' Set this before calling ShowModal, because the check runs only while the dialog is open.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the values as loaded, or as last written by FormDataGet and DocumentUpdate; the
    ''' controls are copied into it only when Exit is pressed.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
        End Get
    End Property

    ''' <summary>
    ''' ShowDialog blocks, so this returns only after the form has closed. With CopyDataID, for
    ''' example 57, the form is cleared after record iID is shown and refilled with part of record
    ''' 57, while mudtPFLDocument stays record iID, so a save writes those copied values into iID
    ''' and leaves the uncopied fields blank.
    ''' </summary>
    Public Shadows Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtPFLDocument As CBLDoc.PeopleFileLinkDocument
        mclsForm = iForm

        ' Paired with the False call in the Closing handler, which removes these handlers again.
        AddHandlerToComboEditBox(Me, True)

        ' Must run before any fill, because setting SelectedValue can only match items once each
        ' combo has its data source.
        ControlsInit()

        Dim clsDoc As New CBLDoc
        mudtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)
        FormDataFill(mudtPFLDocument)

        ' -1 is the default that means no copy; any other value is treated as the ID of a record
        ' to copy from.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            udtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtPFLDocument)
        End If

        ' Cleared after the fills so that values set by code do not count as unsaved user changes.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps text lengths, loads thirteen dictionary DataSets and binds fifteen
    ''' combos to them, then fills the month list.
    ''' </summary>
    Private Sub ControlsInit()
        FormDataClear(Me)
        'Common Control

        txtAge.MaxLength = 20
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtOtherdate.MaxLength = 50
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100

        cboName3.TextBox.MaxLength = 100
        cboName2.TextBox.MaxLength = 100
        cboName1.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100

        'Set the initial data setting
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
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        'Init Control
        Call ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ' The three name combos all draw on the single mdsName dictionary.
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
        ' The given-name combo shows the AlternateGiven column, not a column named Given.
        Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call MonthComboFill(cboMonth)

        txtRemarks.MaxLength = 65535
    End Sub

    ''' <summary>
    ''' An ID equal to its type's default, which is 0 for a numeric ID, gives SelectedValue =
    ''' Nothing and leaves the combo with no selection; for example, 42 selects the item whose value
    ''' is 42. IIf evaluates both branches every time.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboName3.SelectedValue = IIf(iPFLDocument.SpouseID = Nothing, Nothing, iPFLDocument.SpouseID)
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
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = Nothing, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtOtherdate.Text = iPFLDocument.Otherdate

        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day

        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        txtPage.Text = iPFLDocument.Page
    End Sub

    ''' <summary>
    ''' Copies only the parents, location, surname, street, date parts and page; spouse, given name,
    ''' occupation, role, other date, age, sex and remarks keep the blank values from FormDataClear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = Nothing, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = Nothing, Nothing, iPFLDocument.ParentsID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = Nothing, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtPage.Text = iPFLDocument.Page
    End Sub

    ''' <summary>
    ''' A combo with empty text stores Nothing; otherwise its SelectedValue is stored. Surname and
    ''' given name are also stored as text, so typed names are kept alongside their IDs.
    ''' </summary>
    Private Sub FormDataGet()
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
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        ' Unlike the other IDs, a blank street is stored as 0 rather than Nothing.
        mudtPFLDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Otherdate = txtOtherdate.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        mudtPFLDocument.Page = txtPage.Text

        'Here we might want to replace the FormDataFilled with OnFormChanged
        'Actually, may we can just carry out DB Transaction once all data is entered
        If IsFormDataFilled(Me) Then
            ' The record is stamped with today's date and the user only when IsFormDataFilled
            ' reports content; otherwise it gets the default date and an empty user.
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' And here does not short-circuit, so every part of the condition is evaluated; the message
    ''' stops the exit before any save takes place.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            DataFromFormSaved()
            ' DataFromFormSaved sets Cancel when the save fails, so OK is set only after a save
            ' that raised no error.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs even after an error, but the Closing handler can still cancel the close.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Answering Yes to the save prompt cancels the close, so the form stays open for the user to
    ''' press Exit; answering No lets the close continue without saving.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & _
                    "Would you like to save data?", _
                    MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If

            ' This name check runs only when the result is OK, so Cancel and the window close box
            ' skip it.
            If DialogResult = Windows.Forms.DialogResult.OK And _
                mbRequireName And _
                cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty Then

                MessageBox.Show("A surname or given name must be entered to " & _
                                    "identify this person.", "Data Entry Issue", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are detached only on a real close, so a cancelled close keeps the combos
            ' wired.
            If e.Cancel = False Then
                Call AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from asking about unsaved data.
    ''' DialogResult is not set here.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The record is passed as an Object and read back from that same variable afterwards. On
    ''' failure the error is shown, mblnValueChange stays as it was and DialogResult becomes Cancel,
    ''' which btnExit_Click reads.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Try
            Dim lclsDocument As New CBLDoc
            Dim lintReturn As Integer
            Dim lobjDocument As Object

            FormDataGet()

            lobjDocument = mudtPFLDocument
            lintReturn = lclsDocument.DocumentUpdate(CBLDoc.DocTypeEnum.dtGenericDocument, lobjDocument)
            mudtPFLDocument = lobjDocument
            mblnValueChange = False
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

End Class
