''' <summary>
''' A modal dialog that loads one business-population document detail by ID, shows it in
''' dictionary-backed combos and text boxes, and writes the user's edits back through CBLDoc.
''' ShowModal drives the whole life of the form. It hooks the combo handler, then ControlsInit
''' clears the form and binds each combo to its dictionary DataSet, and only after that do
''' FormDataFill or FormDataFillCopy set SelectedValue on those combos. On Exit, FormDataGet copies
''' the controls into mudtDocBusDetails and DataFromFormSaved sends it for update; DetailData
''' exposes the result afterwards. The Closing handler uses mblnValueChange and RequireCompanyName
''' to decide whether the close may go ahead.
''' </summary>
Public Class frmDocumentBusDetail

    ''' <summary>
    ''' Holds the record loaded in ShowModal, or the structure handed back by the update after a
    ''' save, so callers read it once ShowModal returns.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.BusinessDocumentDetail
        Get
            Return Me.mudtDocBusDetails
        End Get
    End Property

    ''' <summary>
    ''' When True, both btnExit_Click and the Closing handler refuse to finish with an OK result
    ''' while txtAKA is blank after trimming; it must be set before ShowModal because it is only
    ''' read during those events.
    ''' </summary>
    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireCompanyName = Value
        End Set
    End Property
    Private mbRequireCompanyName As Boolean = False

#Region " Constants "

    Const MODULE_NAME As String = "frmDocumentDetail"

#End Region

#Region " Class level variables "

    '#########Declaration of MCTR Form level variables starts here
    'Indicates that any value has changed on the form or not
    Public mblnValueChange As Boolean

    'Stores values of the the displayed Detail
    Dim mudtDocBusDetails As CBLDoc.BusinessDocumentDetail

    ''' <summary>
    ''' Replaced in ShowModal by a cast of the caller's form, which throws InvalidCastException if
    ''' that form is not a frmDocument.
    ''' </summary>
    Dim mclsForm As frmDocument = New frmDocument
    Dim mclsDict As New CBLDictionary
    Dim menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

    ''' <summary>
    ''' Each DataSet is reloaded from the dictionary on every ControlsInit call and becomes the data
    ''' source of the matching combo.
    ''' </summary>
    Public mdsRole, mdsPlace, mdsState, mdsParish, mdsCity As DataSet
    Public mdsTownship, mdsCounty, mdsCountry As DataSet
    Public mdsStreetName As New DataSet

    '#########Declaration of MCTR Form level variables ends here

#End Region

#Region " Routines "
    ''' <summary>
    ''' Loads record iID, optionally overlays location values taken from record CopyDataID (-1 means
    ''' no copy), then blocks in ShowDialog until the form closes.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = CType(iForm, frmDocument)
        'Ensures that no dropdown list is animated
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' ControlsInit must run before FormDataFill, since SelectedValue can only match an item
        ' once the combo is bound to its DataSet.
        ControlsInit()
        Dim cls As New CBLDoc
        'getting the data for that ID
        mudtDocBusDetails = cls.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, iID)
        FormDataFill(mudtDocBusDetails)

        ' In copy mode the clear wipes everything FormDataFill set, so only the copied location
        ' combos show values; mudtDocBusDetails still holds the iID record and gets the copied
        ' values only when FormDataGet runs on save.
        If Not (CopyDataID = -1) Then
            MCommon.FormDataClear(Me)
            'getting the data for that ID
            Dim CopyBusDetail As CBLDoc.BusinessDocumentDetail = cls.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, CopyDataID)
            FormDataFillCopy(CopyBusDetail)
        End If

        'mblnValueChange changes its value when any change
        'happens in any controls on the form
        mblnValueChange = False

        ' Returns only after the Closing handler lets the form close; the caller then reads
        ' DialogResult and DetailData.
        ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets input limits that match the lengths the document fields take, then loads and binds the
    ''' lookup combos; the combos are limited through their inner TextBox.
    ''' </summary>
    Private Sub ControlsInit()
    'Clear All the values from the form before using it
        MCommon.FormDataClear(Me)

        txtAKA.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100

        Me.cboStreetName.TextBox.MaxLength = 100
        Me.cboRole.TextBox.MaxLength = 100
        Me.cboPlace.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cboParish.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboTownship.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100

        ' Each mode returns a fresh DataSet from the dictionary, so lookup lists reflect the
        ' current dictionary every time the dialog opens.
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        'Fills the combo with the table name like States with 
        'the given display and value member
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")

        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ' Months come from MCommon rather than the dictionary, so cboMonth is filled separately.
        MCommon.MonthComboFill(Me.cboMonth)
        Me.txtRemarks.MaxLength = 65535
    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub

    ''' <summary>
    ''' Sets only City, Township, Parish, State, County, Country and Place; Role, Month, Street and
    ''' every text box stay as the preceding clear left them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.BusinessDocumentDetail)
        'Role,place,city,parish,township,county,state,country,streetid
        Me.cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)
        Me.cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = vbNullString, Nothing, iPFLDocument.TwspID)
        Me.cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)
        Me.cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)
        Me.cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)
        Me.cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)
        Me.cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)
    End Sub

    ''' <summary>
    ''' Pushes every field of the record into its control; StreetID is numeric, so 0 stands for no
    ''' street where the other IDs use an empty string.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.BusinessDocumentDetail)
        Me.cboRole.SelectedValue = IIf(iPFLDocument.RoleID = vbNullString, Nothing, iPFLDocument.RoleID)
        Me.cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)
        Me.cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)
        Me.cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)
        Me.cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)
        Me.cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = vbNullString, Nothing, iPFLDocument.TwspID)
        Me.cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)
        Me.cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)
        Me.cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = vbNullString, Nothing, iPFLDocument.MonthID)
        Me.cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        Me.txtStreetNumber.Text = iPFLDocument.Street
        Me.txtAKA.Text = iPFLDocument.AKA
        Me.txtYear.Text = iPFLDocument.Year
        Me.txtDay.Text = iPFLDocument.Day
        Me.txtIndustry.Text = iPFLDocument.Industry
        Me.txtRemarks.Text = iPFLDocument.Remarks
        ' Page is trimmed for display and padded back to five characters by FormDataGet, e.g. "12"
        ' is saved as a five-character value.
        Me.txtPage.Text = iPFLDocument.Page.Trim

    End Sub

    ''' <summary>
    ''' A combo whose visible text is empty yields Nothing (StreetID yields 0) whatever its
    ''' SelectedValue; otherwise SelectedValue is stored. For example, if the user erases cboCity's
    ''' text, CityID is saved as Nothing.
    ''' </summary>
    Private Sub FormDataGet()

        mudtDocBusDetails.RoleID = IIf(Me.cboRole.Text.Length = 0, Nothing, Me.cboRole.SelectedValue)
        mudtDocBusDetails.PlaceID = IIf(Me.cboPlace.Text.Length = 0, Nothing, Me.cboPlace.SelectedValue)
        mudtDocBusDetails.StateID = IIf(Me.cboState.Text.Length = 0, Nothing, Me.cboState.SelectedValue)
        mudtDocBusDetails.ParishID = IIf(Me.cboParish.Text.Length = 0, Nothing, Me.cboParish.SelectedValue)
        mudtDocBusDetails.CityID = IIf(Me.cboCity.Text.Length = 0, Nothing, Me.cboCity.SelectedValue)
        mudtDocBusDetails.TwspID = IIf(Me.cboTownship.Text.Length = 0, Nothing, Me.cboTownship.SelectedValue)
        mudtDocBusDetails.CountyID = IIf(Me.cboCounty.Text.Length = 0, Nothing, Me.cboCounty.SelectedValue)
        mudtDocBusDetails.CountryID = IIf(Me.cboCountry.Text.Length = 0, Nothing, Me.cboCountry.SelectedValue)
        mudtDocBusDetails.MonthID = IIf(Me.cboMonth.Text.Length = 0, Nothing, Me.cboMonth.SelectedValue)
        mudtDocBusDetails.StreetID = IIf(Me.cboStreetName.Text.Length = 0, 0, Me.cboStreetName.SelectedValue)
        mudtDocBusDetails.Street = Me.txtStreetNumber.Text
        mudtDocBusDetails.Year = Me.txtYear.Text
        mudtDocBusDetails.Day = Me.txtDay.Text
        mudtDocBusDetails.Remarks = Me.txtRemarks.Text
        mudtDocBusDetails.Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
        mudtDocBusDetails.AKA = txtAKA.Text
        mudtDocBusDetails.Industry = txtIndustry.Text

        ' The audit stamp depends on whether the form holds any data: if it does, today's date
        ' (time dropped by .Date) and the current user; if not, the default date and an empty
        ' user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtDocBusDetails.UpdateDate = Now.Date
            mudtDocBusDetails.UpdatedBy = MCommon.gstrUserName
        Else
            mudtDocBusDetails.UpdateDate = MCommon.GetDefDate
            mudtDocBusDetails.UpdatedBy = ""
        End If

    End Sub
#End Region

#Region " M C T R "
    ''' <summary>
    ''' The company-name check exits before the Try, so the form stays open; past it, Finally closes
    ''' the form whether the save succeeded or not.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
            MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' DialogResult.None keeps the dialog open even if the button itself carries a
            ' DialogResult.
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            'If form valid and data is entered the Update
            DataFromFormSaved()
            ' DataFromFormSaved sets Cancel when the save throws, so OK is only set after a save
            ' that did not fail.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Close raises the Closing handler; after a successful save mblnValueChange is False,
            ' so no unsaved-data prompt appears.
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Runs for every close path (Exit, Cancel, window close) and may cancel it by setting
    ''' e.Cancel.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, _
                ByVal e As System.ComponentModel.CancelEventArgs) _
                Handles MyBase.Closing

        Try

            ' Answering Yes cancels the close and keeps the form open so the user can press Exit;
            ' No lets the close go ahead.
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, _
                    "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If

            ' Repeats the company-name rule for any close carrying an OK result, not just the Exit
            ' button.
            If Me.DialogResult = DialogResult.OK And mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
                MessageBox.Show( _
                    "A company name must be entered to identify this business.", _
                    "Data Entry Issue", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' The combo handler is only unhooked when the form really closes, so it stays active
            ' while the form remains open.
            If Not e.Cancel Then
                'Ensures that no dropdown list is animated
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag stops the Closing handler from asking about unsaved data.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Errors are shown here and not rethrown. A failed save leaves DialogResult as Cancel, so
    ''' btnExit_Click does not set DialogResult.OK.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Try
            Dim cls As New CBLDoc
            'Fills the udtPFLDetail structure from the form
            FormDataGet()
            Dim cb As New CBLDoc

            Dim success As Integer

            ' Passing the structure as an Object and copying it back afterwards lets
            ' mudtDocBusDetails receive whatever the update left in updItemData.
            Dim updItemData As Object = mudtDocBusDetails

            success = cb.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtDirBusPopulation, updItemData)

            mudtDocBusDetails = updItemData
            'Update Success. Now close the detail form.
            'Form is saved now so changes are all saved
            mblnValueChange = False
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

    '#########M C T R ends here
#End Region

End Class
