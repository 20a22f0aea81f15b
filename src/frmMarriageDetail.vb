''' <summary>
''' A modal editing form for one person's link to a document record. ShowModal loads the record by
''' ID, binds every lookup combo to its dictionary dataset and fills the controls, and it can
''' overlay location and date fields taken from a second record. When the exit button is pressed,
''' FormDataGet copies the controls back into the same record object and DataFromFormSaved writes it
''' through DocumentUpdate. The closing handler asks about unsaved changes and checks the required
''' name, and it detaches the combo edit handlers only when the close goes ahead. The
''' mudtPFLDocument, mblnValueChange and mbRequireName fields tie these steps together.
''' </summary>
Public Class frmMarriageDetail
    ''' <summary>
    ''' When True, both the exit click and an OK close are blocked while the surname and given-name
    ''' texts are both blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmMarriageDetail"

    ''' <summary>
    ''' Reset to False after loading, after a successful save and on cancel. The closing handler
    ''' asks about saving only while it is True, and it is Public so other code can raise it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded by ShowModal. FormDataGet overwrites its fields from the controls
    ''' and DataFromFormSaved passes it to DocumentUpdate, so it is the object that actually gets
    ''' saved.
    ''' </summary>
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As New CBLDictionary
    Private menmDocType = CBLDoc.DocTypeEnum.dtGenericDocument

    ''' <summary>
    ''' These datasets are assigned in ControlsInit and bound to the combos there. mdsName feeds
    ''' three combos, and mdsStreetName's initial New instance is replaced by the dictionary result.
    ''' </summary>
    Public mdsOccupation As System.Data.DataSet
    Public mdsRole As System.Data.DataSet
    Public mdsPlace As System.Data.DataSet
    Public mdsState As System.Data.DataSet
    Public mdsParish As System.Data.DataSet
    Public mdsCity As System.Data.DataSet
    Public mdsTownship As System.Data.DataSet
    Public mdsCounty As System.Data.DataSet
    Public mdsCountry As System.Data.DataSet
    Public mdsStreetName As New System.Data.DataSet
    Public mdsGiven As System.Data.DataSet
    Public mdsSurname As System.Data.DataSet
    Public mdsName As System.Data.DataSet

    ''' <summary>
    ''' Returns the same object the form edits, so after ShowModal returns the caller sees whatever
    ''' FormDataGet wrote into it if a save ran.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' The steps run in a fixed order: edit handlers are attached, the controls are initialised and
    ''' bound, the record for iID is loaded and shown, the optional copy overlay is applied, the
    ''' change flag is reset, and the call then blocks in ShowDialog until the form closes.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = iForm
        ' Attached with True here and removed with False in the closing handler, once the close is
        ' not cancelled.
        AddHandlerToComboEditBox(Me, True)
        ' This must run before FormDataFill, because setting SelectedValue only finds an item
        ' after ComboInit has bound the combo to its dataset.
        ControlsInit()

        Dim clsOrdinance As CBLDoc = New CBLDoc
        Dim udtPFLDocument As CBLDoc.PeopleFileLinkDocument

        mudtPFLDocument = clsOrdinance.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)

        FormDataFill(mudtPFLDocument)

        ' -1 is the default and means no copy. Any other value is loaded as a second record.
        If CopyDataID <> -1 Then

            ' Clearing wipes everything just filled from iID. The copy then restores only some
            ' fields, and mudtPFLDocument stays the iID record, so a save writes the cleared
            ' fields back to it as blank or 0.
            FormDataClear(Me)

            udtPFLDocument = clsOrdinance.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)

            FormDataFillCopy(udtPFLDocument)
        End If

        ' Reset after all programmatic filling, so values loaded by code are not treated as user
        ' edits.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps each text length, loads every dictionary dataset once and binds each
    ''' combo to its data.
    ''' </summary>
    Private Sub ControlsInit()
        FormDataClear(Me)
        txtAge.MaxLength = 20
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtRite.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtMarriageNo.MaxLength = 10
        txtMarital.MaxLength = 50
        txtColor.MaxLength = 50
        txtResidence.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100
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
        cboName2.TextBox.MaxLength = 100
        cboName1.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100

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


        ' Each call pairs a combo with its dataset, an ID column and a display column. Note that
        ' cboGiven displays AlternateGiven, not a plain given-name column.
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ComboInit(cboName3, mdsName, "NameID", "Name")
        ComboInit(cboName2, mdsName, "NameID", "Name")
        ComboInit(cboName1, mdsName, "NameID", "Name")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboRole, mdsRole, "RoleID", "Role")
        ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The month combo is filled by MonthComboFill rather than from a dictionary, and its
        ' SelectedValue holds the MonthID.
        MonthComboFill(cboMonth)
        txtRemarks.MaxLength = 65535
    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub

    ''' <summary>
    ''' The IIf(x = Nothing, Nothing, x) pattern turns an ID equal to Nothing, which is 0 for a
    ''' numeric field, into no selection. For example, a CityID of 0 leaves cboCity empty instead of
    ''' searching for a value 0. StreetID uses 0 directly for the same effect.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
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
        cboStreetName.SelectedValue = iif(iPFLDocument.StreetID = 0,nothing,iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtRite.Text = iPFLDocument.Rite
        txtBirthPlace.Text = iPFLDocument.BirthPlace
        txtMarriageNo.Text = iPFLDocument.MarriageNo
        txtMarital.Text = iPFLDocument.Marital
        txtColor.Text = iPFLDocument.Color
        txtResidence.Text = iPFLDocument.Residence
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        ' Trim strips surrounding spaces, so the box shows the page without the padding
        ' FormDataGet adds through PaddedStr.
        txtPage.Text = iPFLDocument.Page.Trim
        chkPrimary.Checked = iPFLDocument.Primary

    End Sub

    ''' <summary>
    ''' Copies only the location IDs, month, street, rite, colour, residence, year, day and page.
    ''' The names, occupation, role, birthplace, marriage number, marital state, age, sex, remarks
    ''' and primary flag stay as cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtRite.Text = iPFLDocument.Rite
        txtColor.Text = iPFLDocument.Color
        txtResidence.Text = iPFLDocument.Residence
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtPage.Text = iPFLDocument.Page.Trim

    End Sub

    ''' <summary>
    ''' The reverse of FormDataFill. A combo with empty text yields Nothing, which CInt turns into
    ''' 0; otherwise its SelectedValue is converted. For example, a blank cboRole stores RoleID 0.
    ''' Whether a combo counts as empty is judged by its Text, not by SelectedValue.
    ''' </summary>
    Private Sub FormDataGet()
        mudtPFLDocument.Parents_MotherID = CInt(IIf(cboName2.Text.Length = 0, Nothing, cboName2.SelectedValue))
        mudtPFLDocument.ParentsID = CInt(IIf(cboName1.Text.Length = 0, Nothing, cboName1.SelectedValue))
        mudtPFLDocument.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, Nothing, cboOccupation.SelectedValue))
        mudtPFLDocument.RoleID = CInt(IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue))
        mudtPFLDocument.PlaceID = CInt(IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue))
        mudtPFLDocument.StateID = CInt(IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue))
        mudtPFLDocument.ParishID = CInt(IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue))
        mudtPFLDocument.CityID = CInt(IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue))
        mudtPFLDocument.TownShipID = CInt(IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue))
        mudtPFLDocument.CountyID = CInt(IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue))
        mudtPFLDocument.CountryID = CInt(IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue))
        mudtPFLDocument.MonthID = CInt(IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue))
        mudtPFLDocument.GivenID = CInt(IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue))
        mudtPFLDocument.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue))
        mudtPFLDocument.SpouseID = CInt(IIf(cboName3.Text.Length = 0, Nothing, cboName3.SelectedValue))
        ' Surname and given-name texts are stored as well as their IDs, so typed text is kept even
        ' when the matching ID is 0.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        mudtPFLDocument.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Rite = txtRite.Text
        mudtPFLDocument.BirthPlace = txtBirthPlace.Text
        mudtPFLDocument.MarriageNo = txtMarriageNo.Text
        mudtPFLDocument.Marital = txtMarital.Text
        mudtPFLDocument.Color = txtColor.Text
        mudtPFLDocument.Residence = txtResidence.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' The page is padded to width 5 before storing, and FormDataFill trims it on the way back
        ' in.
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Primary = chkPrimary.Checked
        ' The update stamp depends on IsFormDataFilled. When it returns True, the record gets
        ' today's date and the current user; otherwise it gets the GetDefDate value and an empty
        ' user.
        If IsFormDataFilled(Me) Then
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
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult to None keeps the modal dialog open, and Exit Sub skips both the
        ' save and the Close in Finally.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            DataFromFormSaved()
            ' DataFromFormSaved sets Cancel only when its save failed, so this leaves a failed
            ' save as Cancel and marks a successful one as OK for the caller.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, 16, "Error")
        Finally
            ' The form closes after both success and failure, which still runs the closing handler
            ' below.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the cancel button. Answering Yes to the unsaved-data prompt
    ''' cancels the close and leaves the form open so the user can save; No lets it close without
    ''' saving. The name check repeats the exit-button rule for closes that carry OK.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                          "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            If Not e.Cancel Then
                ' Handlers are detached only when the form really closes. A cancelled close leaves
                ' them in place for further editing.
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, 16, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The flag is cleared before closing so the closing handler does not prompt, and any edits are
    ''' discarded.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the controls into mudtPFLDocument, then writes it as a marriage record. Exceptions are
    ''' reported here and not rethrown, so btnExit_Click learns of a failure only through
    ''' DialogResult.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Try
            Dim intNewID As Integer
            Dim clsDoc As CBLDoc = New CBLDoc()

            FormDataGet()
            intNewID = clsDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtMarriageRecord, mudtPFLDocument)

            ' Cleared only after DocumentUpdate returns. A failed save leaves the flag as it was,
            ' so the unsaved-data prompt can still appear.
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, 16, "Error")
            ' btnExit_Click reads this Cancel and does not replace it with OK.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

End Class
