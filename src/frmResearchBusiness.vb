' A modal editor for one business record of the directory-business-population document type.
' ShowModal first binds every combo to its dictionary dataset and then loads the record by ID into
' the controls. It can also clear the form and take only the location fields from a second record.
' Exit collects the controls into the held detail through FormDataGet and saves it, then closes.
' The Closing handler shares mblnValueChange and DialogResult with both buttons to decide whether
' to ask about unsaved data, enforce the company name, and detach the combo handlers.
Imports Clooz.CBLDoc
Public Class frmResearchBusiness

    ' defines if Company Name is a required field
    Private mbRequireCompanyName As Boolean = False

    Private Const MODULE_NAME As String = "frmDocumentDetail"

    '' indicates unsaved changes
    Public mblnValueChange As Boolean

    '' current detail data
    Private mudtDocBusDetails As CBLDoc.BusinessDocumentDetail

    ''' <summary>
    ''' Replaced in ShowModal by the caller's form; CType throws InvalidCastException if that form
    ''' is not a frmResearch.
    ''' </summary>
    Dim mclsForm As New frmResearch
    '' defaults dictionary obj
    Dim mclsDict As New CBLDictionary
    Dim menmDocType = CBLDoc.DocTypeEnum.dtGenericDocument

    '' combos datasets
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsStreetName As DataSet = New DataSet

    ''' <summary>
    ''' When True, an AKA that is empty after trimming blocks both Exit and an OK close. Set it
    ''' before ShowModal, because ShowDialog does not return until the form closes.
    ''' </summary>
    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal value As Boolean)
            mbRequireCompanyName = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the detail loaded in ShowModal, into which FormDataGet writes the control values
    ''' just before saving.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.BusinessDocumentDetail
        Get
            Return mudtDocBusDetails
        End Get
    End Property

    ''' <summary>
    ''' Order matters: ControlsInit must bind the combos before FormDataFill assigns SelectedValue,
    ''' or the values have no items to match. The record is always read as dtDirBusPopulation, and
    ''' CInt throws OverflowException for an iID outside the Integer range.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        '' init variables
        mclsForm = CType(iForm, frmResearch)

        ' Attaches combo edit-box handling for this form; the Closing handler detaches it with
        ' False once a close is allowed to go through.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        ' Fill in data fields on the form
        Dim ogenDoc As New CBLDoc
        mudtDocBusDetails = ogenDoc.DocumentBusinessDetailsGet(DocTypeEnum.dtDirBusPopulation, CInt(iID))
        FormDataFill(mudtDocBusDetails)

        ' The default of -1 means no copy. Otherwise the whole form is cleared and only the seven
        ' location combos are refilled from CopyDataID. mudtDocBusDetails still holds record iID,
        ' so an Exit then writes empty role, month, street and text values into that record.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim oBusDetails As CBLDoc.BusinessDocumentDetail
            oBusDetails = ogenDoc.DocumentBusinessDetailsGet(DocTypeEnum.dtDirBusPopulation, CopyDataID)
            FormDataFillCopy(oBusDetails)
        End If

        ' init values and show the form
        mblnValueChange = False
        ' The change flag is reset just before this line, so the dialog always opens as unchanged
        ' whatever the fill steps did; this call blocks until the form closes.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the controls, caps input lengths, then loads a fresh dictionary dataset for each
    ''' combo and binds it by its ID and text columns.
    ''' </summary>
    Private Sub ControlsInit()

        '' clear form data
        MCommon.FormDataClear(Me)

        '' set max length
        txtAKA.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100

        ' The editable part of each combo is capped at 100 characters, the same as the name-like
        ' text boxes.
        cboStreetName.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100

        '' combos init
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        '-------------------------'
        '--- Street Name combo ---'
        '-------------------------'
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")

        '-------------------------'
        '--- Role combo ---'
        '-------------------------'
        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")

        '-------------------------'
        '--- Place combo ---'
        '-------------------------'
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")

        '-------------------------'
        '--- State combo ---'
        '-------------------------'
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")

        '-------------------------'
        '--- Parish combo ---'
        '-------------------------'
        MCommon.ComboInit(cboParish, mdsParish, "ParishID", "Parish")

        '-------------------------'
        '--- City combo ---'
        '-------------------------'
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")

        '-------------------------'
        '--- Township combo ---'
        '-------------------------'
        MCommon.ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")

        '-------------------------'
        '--- County combo ---'
        '-------------------------'
        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")

        '-------------------------'
        '--- Country combo ---'
        '-------------------------'
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")

        ' Months
        MCommon.MonthComboFill(cboMonth)

        '' set max length
        txtRemarks.MaxLength = 65535
    End Sub

    ''' <summary>
    ''' Used only on the copy path. It sets place, state, parish, city, township, county and
    ''' country, but not role, month or street.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As BusinessDocumentDetail)

        ' IIf evaluates both branches and returns Object. An ID equal to Nothing (0 for a numeric
        ' ID) gives no selection; for example, CityID 12 selects the City item whose CityID value
        ' is 12, if one exists.
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = Nothing, Nothing, iPFLDocument.TwspID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)

    End Sub

    ''' <summary>
    ''' Copies every stored field into its control: combos get IDs, and the text fields get their
    ''' strings as they are.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As BusinessDocumentDetail)

        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = Nothing, Nothing, iPFLDocument.TwspID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)

        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = Nothing, Nothing, iPFLDocument.StreetID)

        ' The record's Street holds the house number; the street name itself comes from StreetID
        ' through cboStreetName.
        txtStreetNumber.Text = iPFLDocument.Street

        txtAKA.Text = iPFLDocument.AKA
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtIndustry.Text = iPFLDocument.Industry
        txtRemarks.Text = iPFLDocument.Remarks
        txtPage.Text = iPFLDocument.Page

    End Sub

    ''' <summary>
    ''' Writes the controls back into mudtDocBusDetails in place. A combo whose visible text is
    ''' empty stores Nothing; otherwise its SelectedValue is stored, whatever the text shows.
    ''' </summary>
    Private Sub FormDataGet()

        mudtDocBusDetails.RoleID = IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue)
        mudtDocBusDetails.PlaceID = IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue)
        mudtDocBusDetails.StateID = IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue)
        mudtDocBusDetails.ParishID = IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue)
        mudtDocBusDetails.CityID = IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue)
        mudtDocBusDetails.TwspID = IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue)
        mudtDocBusDetails.CountyID = IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue)
        mudtDocBusDetails.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)
        mudtDocBusDetails.MonthID = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)
        ' Unlike the other combos, an empty street name stores 0 rather than Nothing.
        mudtDocBusDetails.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)

        mudtDocBusDetails.Street = txtStreetNumber.Text

        mudtDocBusDetails.Year = txtYear.Text
        mudtDocBusDetails.Day = txtDay.Text
        mudtDocBusDetails.Remarks = txtRemarks.Text
        mudtDocBusDetails.Page = txtPage.Text
        mudtDocBusDetails.AKA = txtAKA.Text
        mudtDocBusDetails.Industry = txtIndustry.Text

        ' The update stamp is set to today's date and the current user only when IsFormDataFilled
        ' reports data on the form. Otherwise the default date and an empty user are stored.
        If IsFormDataFilled(Me) Then
            mudtDocBusDetails.UpdateDate = Now.Date
            mudtDocBusDetails.UpdatedBy = gstrUserName
        Else
            mudtDocBusDetails.UpdateDate = MCommon.GetDefDate()
            mudtDocBusDetails.UpdatedBy = ""
        End If

    End Sub

    ''' <summary>
    ''' A failed company-name check returns before saving and leaves the form open. Past that check,
    ''' Finally closes the form whether or not the save succeeded.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
            MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The save clears mblnValueChange on success, so the Closing handler does not prompt. On
        ' failure the save sets Cancel, which the next line keeps.
        Try
            '' save record if needed
            DataFromFormSaved()

            '' change modalresult so we can close the form
            If DialogResult <> DialogResult.Cancel Then DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        Finally
            Me.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close: Exit, Cancel and the window's close box. Answering Yes to the
    ''' unsaved-data question cancels the close so the user can press Exit; No lets the form close
    ''' without saving.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            '' user is trying to close the form
            If mblnValueChange Then
                ' there is unsaved data
                ' ask if user want to save
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                            "Would you like to save data?", _
                            MsgBoxStyle.YesNo, _
                            "Attention!") = MsgBoxResult.Yes Then
                    ' user decides to save - stop closing
                    e.Cancel = True
                End If

            End If

            ' check for mandatory fields
            If DialogResult = DialogResult.OK And mbRequireCompanyName And txtAKA.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are detached only when the form really closes. A cancelled close keeps them
            ' attached while the form stays open.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag first keeps the Closing handler from asking about unsaved data. Cancel
    ''' also skips the company-name check, and FormDataGet is never called, so the held detail keeps
    ''' the values loaded in ShowModal.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        mblnValueChange = False
        DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

    ''' <summary>
    ''' Errors are shown and not rethrown, and leave DialogResult as Cancel. The change flag is
    ''' cleared only once the update call has returned.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Dim ogenDoc As CBLDoc
        ' FormDataGet writes the controls into mudtDocBusDetails before the update call, so if the
        ' update throws, DetailData already shows the unsaved form values.
        Try

            ' create doc class obj
            ogenDoc = New CBLDoc

            ' collect data from the form
            Call FormDataGet()

            ' create doc class obj
            Dim ogenDoc1 As New CBLDoc

            ' save/update record
            Dim iRet As Integer = ogenDoc1.DocumentBusinessUpdate(DocTypeEnum.dtDirBusPopulation, mudtDocBusDetails)

            ' reset value change
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel

        End Try
    End Sub

End Class
