' Loads one people-file document into a modal detail form, lets the user edit it, and writes it
' back. ShowModal prepares the controls, fetches the document by ID, fills the form, can overwrite
' a subset of fields from a second document, then shows the dialog. The fetched document stays in
' mudtPFLDocument for the whole session. On Exit, FormDataGet copies every control back into that
' same object and DataFromFormSaved sends it to CBLDoc.DocumentUpdate. The Closing handler checks
' the name rule again, offers to keep unsaved edits, and detaches the combo handlers only when the
' close goes ahead.
Imports System.Windows.Forms
Partial Public Class frmPassengerDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the document object the form was loaded from; after a save it holds the values
    ''' FormDataGet wrote back from the controls.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            DetailData = mudtPFLDocument
        End Get
    End Property

    ''' <summary>
    ''' When True, both btnExit_Click and the Closing handler refuse to close with OK while the
    ''' surname and given-name boxes are both blank or whitespace.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

#Region " PRIVATE METHODS (*** NEED TO BE CHANGED FOR EACH DOCUMENT TYPE) "

    ''' <summary>
    ''' The handler attached by AddHandlerToComboEditBox(Me, True) is removed only in the Closing
    ''' handler, once the close is not cancelled. With CopyDataID set, the form is cleared and
    ''' refilled from the second document, but mudtPFLDocument is still the iID document. A later
    ''' save therefore writes the copied values into the iID record.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim objCBLDoc As CBLDoc

        mclsForm = iForm
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Must run before FormDataFill so the combos have their data sources when SelectedValue is
        ' set.
        ControlsInit()
        objCBLDoc = New CBLDoc
        mudtPFLDocument = objCBLDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)
        FormDataFill(mudtPFLDocument)

        If CopyDataID <> -1 Then
            ' Clears what FormDataFill just showed, so fields that FormDataFillCopy does not set
            ' stay blank rather than keeping the iID document's values.
            MCommon.FormDataClear(Me)
            FormDataFillCopy(objCBLDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID))
        End If

        ' Reset after filling, so a close with no edits raises no unsaved-data prompt from the
        ' Closing handler.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps the text lengths, and binds each combo to its dictionary table through
    ''' MCommon.ComboInit with its ID and display column names. The three city combos share the
    ''' mdsCity table, and both country combos share mdsCountry.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        txtAge.MaxLength = 20
        txtYear.MaxLength = 10
        txtMark.MaxLength = 100
        txtInch.MaxLength = 50
        txtCrippled.MaxLength = 50
        txtJoining.MaxLength = 255
        txtLanguage.MaxLength = 100
        txtEye.MaxLength = 10
        txtHair.MaxLength = 10
        txtComplex.MaxLength = 100
        txtM.MaxLength = 10
        txtFeet.MaxLength = 10
        txtPassage.MaxLength = 50
        txtRemarks.MaxLength = 65535
        txtColor.MaxLength = 50
        txtPlace.MaxLength = 100
        txtSex.MaxLength = 10
        txtMoney.MaxLength = 10
        txtLine.MaxLength = 10
        txtTime.MaxLength = 10
        txtTax.MaxLength = 10
        txtPage.MaxLength = 100
        txtHealth.MaxLength = 100
        txtLeft.MaxLength = 255

        ' The combos are capped through their inner text box, which limits free typing; items
        ' picked from the list are set by the data source.
        cboCity3.TextBox.MaxLength = 100
        cboCountry2.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100
        cboCity2.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100

        'get dictionary data
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)

        'combos data
        MCommon.ComboInit(cboCity3, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboCountry2, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboCity2, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")


        txtRemarks.MaxLength = 65535
    End Sub

    ''' <summary>
    ''' Copies every field of the document into the controls. The IIf sends Nothing instead of the
    ''' ID when the ID equals its type's default value (zero for a number), so the combo shows no
    ''' selection rather than looking for that value.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboCity3.SelectedValue = IIf(iPFLDocument.City_3ID = Nothing, Nothing, iPFLDocument.City_3ID)
        cboCountry2.SelectedValue = IIf(iPFLDocument.Country_2ID = Nothing, Nothing, iPFLDocument.Country_2ID)
        cboNationality.SelectedValue = IIf(iPFLDocument.NationalityID = Nothing, Nothing, iPFLDocument.NationalityID)
        cboCity2.SelectedValue = IIf(iPFLDocument.City_2ID = Nothing, Nothing, iPFLDocument.City_2ID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboOccupation.SelectedValue = IIf(iPFLDocument.OccupationID = Nothing, Nothing, iPFLDocument.OccupationID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        txtMark.Text = iPFLDocument.Mark
        txtInch.Text = iPFLDocument.Inch
        txtCrippled.Text = iPFLDocument.Crippled
        txtJoining.Text = iPFLDocument.Joining
        txtLanguage.Text = iPFLDocument.Language
        txtEye.Text = iPFLDocument.Eye
        txtHair.Text = iPFLDocument.Hair
        txtComplex.Text = iPFLDocument.Complexion
        txtM.Text = iPFLDocument.M
        txtFeet.Text = iPFLDocument.Feet
        txtPassage.Text = iPFLDocument.Passage
        txtRemarks.Text = iPFLDocument.Remarks
        txtColor.Text = iPFLDocument.Color
        txtPlace.Text = iPFLDocument.Place
        txtSex.Text = iPFLDocument.Sex
        txtYear.Text = iPFLDocument.Year
        txtAge.Text = iPFLDocument.Age
        txtMoney.Text = iPFLDocument.Money
        ' Line and Page are saved through MCommon.PaddedStr with a width of 5 and are trimmed here
        ' for display. Change both ends together.
        txtLine.Text = iPFLDocument.Line.Trim
        txtTime.Text = iPFLDocument.Time
        txtTax.Text = iPFLDocument.Tax
        txtPage.Text = iPFLDocument.Page.Trim
        txtHealth.Text = iPFLDocument.Health
        txtLeft.Text = iPFLDocument.Left
        chkUS.Checked = iPFLDocument.US
        chkPreviouslyDeported.Checked = iPFLDocument.PreviouslyDeported
        chkOverthrow.Checked = iPFLDocument.Overthrow
        chkCitizen.Checked = iPFLDocument.Citizen
        chkAnarchy.Checked = iPFLDocument.Anarchy
        chkPoly.Checked = iPFLDocument.Poly
        chkPrison.Checked = iPFLDocument.Prison
        chkFH.Checked = iPFLDocument.FH
        chkWrite.Checked = iPFLDocument.Write
        chkRead.Checked = iPFLDocument.Read
        chkTicket.Checked = iPFLDocument.Ticket
        chkHome.Checked = iPFLDocument.Home
        chkPrimary.Checked = iPFLDocument.Primary

    End Sub
    ''' <summary>
    ''' Fills only the location, nationality and surname combos, travel-related text and four check
    ''' boxes from the source document. Given name, occupation, role, the physical description, age
    ''' and sex, and the remaining flags are left as ShowModal cleared them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboCity3.SelectedValue = IIf(iPFLDocument.City_3ID = Nothing, Nothing, iPFLDocument.City_3ID)
        cboCountry2.SelectedValue = IIf(iPFLDocument.Country_2ID = Nothing, Nothing, iPFLDocument.Country_2ID)
        cboNationality.SelectedValue = IIf(iPFLDocument.NationalityID = Nothing, Nothing, iPFLDocument.NationalityID)
        cboCity2.SelectedValue = IIf(iPFLDocument.City_2ID = Nothing, Nothing, iPFLDocument.City_2ID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtJoining.Text = iPFLDocument.Joining
        txtLanguage.Text = iPFLDocument.Language
        txtPassage.Text = iPFLDocument.Passage
        txtColor.Text = iPFLDocument.Color
        txtMoney.Text = iPFLDocument.Money
        txtPage.Text = iPFLDocument.Page.Trim
        txtLeft.Text = iPFLDocument.Left
        chkUS.Checked = iPFLDocument.US
        chkCitizen.Checked = iPFLDocument.Citizen
        chkTicket.Checked = iPFLDocument.Ticket
        chkHome.Checked = iPFLDocument.Home

    End Sub


    ''' <summary>
    ''' Writes every control back into mudtPFLDocument in place; it never creates a new object, so
    ''' DetailData sees the same changes.
    ''' </summary>
    Private Sub FormDataGet()
        ' Text.Length = Nothing compares the length with zero, so an empty combo stores Nothing
        ' (the default ID) and a non-empty one stores whatever SelectedValue holds.
        mudtPFLDocument.City_3ID = IIf(cboCity3.Text.Length = Nothing, Nothing, cboCity3.SelectedValue)
        mudtPFLDocument.Country_2ID = IIf(cboCountry2.Text.Length = Nothing, Nothing, cboCountry2.SelectedValue)
        mudtPFLDocument.NationalityID = IIf(cboNationality.Text.Length = Nothing, Nothing, cboNationality.SelectedValue)
        mudtPFLDocument.City_2ID = IIf(cboCity2.Text.Length = Nothing, Nothing, cboCity2.SelectedValue)
        mudtPFLDocument.StateID = IIf(cboState.Text.Length = Nothing, Nothing, cboState.SelectedValue)
        mudtPFLDocument.CityID = IIf(cboCity.Text.Length = Nothing, Nothing, cboCity.SelectedValue)
        mudtPFLDocument.CountryID = IIf(cboCountry.Text.Length = Nothing, Nothing, cboCountry.SelectedValue)
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = Nothing, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.OccupationID = IIf(cboOccupation.Text.Length = Nothing, Nothing, cboOccupation.SelectedValue)
        mudtPFLDocument.RoleID = IIf(cboRole.Text.Length = Nothing, Nothing, cboRole.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = Nothing, Nothing, cboSurname.SelectedValue)
        ' The typed names are stored as text next to their IDs, so a name that matches no list
        ' item is still kept.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        mudtPFLDocument.Mark = txtMark.Text
        mudtPFLDocument.Inch = txtInch.Text
        mudtPFLDocument.Crippled = txtCrippled.Text
        mudtPFLDocument.Joining = txtJoining.Text
        mudtPFLDocument.Language = txtLanguage.Text
        mudtPFLDocument.Eye = txtEye.Text
        mudtPFLDocument.Hair = txtHair.Text
        mudtPFLDocument.Complexion = txtComplex.Text
        mudtPFLDocument.M = txtM.Text
        mudtPFLDocument.Feet = txtFeet.Text
        mudtPFLDocument.Passage = txtPassage.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        mudtPFLDocument.Color = txtColor.Text
        mudtPFLDocument.Place = txtPlace.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Money = txtMoney.Text
        ' Padded to width 5 on save; FormDataFill trims this back off.
        mudtPFLDocument.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtPFLDocument.Time = txtTime.Text
        mudtPFLDocument.Tax = txtTax.Text
        mudtPFLDocument.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Health = txtHealth.Text
        mudtPFLDocument.Left = txtLeft.Text
        mudtPFLDocument.US = chkUS.Checked
        mudtPFLDocument.PreviouslyDeported = chkPreviouslyDeported.Checked
        mudtPFLDocument.Overthrow = chkOverthrow.Checked
        mudtPFLDocument.Citizen = chkCitizen.Checked
        mudtPFLDocument.Anarchy = chkAnarchy.Checked
        mudtPFLDocument.Poly = chkPoly.Checked
        mudtPFLDocument.Prison = chkPrison.Checked
        mudtPFLDocument.FH = chkFH.Checked
        mudtPFLDocument.Write = chkWrite.Checked
        mudtPFLDocument.Read = chkRead.Checked
        mudtPFLDocument.Ticket = chkTicket.Checked
        mudtPFLDocument.Home = chkHome.Checked
        mudtPFLDocument.Primary = chkPrimary.Checked

        ' The update stamp is set to today and the current user only when MCommon.IsFormDataFilled
        ' reports content. Otherwise the default date and an empty user are stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = MCommon.gstrUserName
        Else
            mudtPFLDocument.UpdateDate = MCommon.GetDefDate
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' The name check runs before the Try, so its Exit Sub skips the Finally and the form stays
    ''' open. After that, Close always runs, including after a failed save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting DialogResult to None on a modal form stops it from closing when the button
            ' carries its own result.
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            ' Save changes if any
            Call DataFromFormSaved()
            ' DataFromFormSaved sets Cancel when the update throws, so OK is set only after a save
            ' that did not fail.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' TargetSite gives the type and method where the exception was raised, shown as the
            ' error's source.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs for every close path: Exit, Cancel and the window's own close box.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Notify user if value is changed.
            If mblnValueChange Then
                ' Answering Yes cancels the close so the user can stay and save with Exit; No lets
                ' the close continue and drops the edits.
                Dim dRes As MsgBoxResult = MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                If dRes = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            ' Checked again here because setting DialogResult to OK also closes the dialog. The
            ' check applies only to OK closes, so Cancel can always leave without a name.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName And _
            cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                e.Cancel = True
            End If
            ' Handlers are detached only when the form really closes; if the close was cancelled
            ' the form stays open and keeps them.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from asking about unsaved data, so Cancel
    ''' discards edits without a prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub


    ''' <summary>
    ''' Collects the form data into mudtPFLDocument and sends it to DocumentUpdate. The change flag
    ''' is cleared only when the update returns.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Dim objCBLDoc As CBLDoc
        Dim lngDocID As Integer

        Try
            objCBLDoc = New CBLDoc

            ' Get all form data. 
            FormDataGet()
            lngDocID = objCBLDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtPassengerListLater, mudtPFLDocument)
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' On failure mblnValueChange stays set and the result becomes Cancel, so btnExit_Click
            ' does not turn it into OK and the Closing handler still asks about the unsaved data.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub
#End Region

End Class
