' Runs a modal dialog for viewing and editing one deed-style record held in a
' CBLDoc.PeopleFileLinkDocument. ShowModal wires the combo edit handlers, loads the dictionary
' lists into the combos, reads the record by ID and pushes it into the controls, optionally
' overwriting most fields with another record's values. On exit, FormDataGet copies the controls
' back into the same record and DataFromFormSaved sends it to CBLDoc.DocumentUpdate. The Closing
' handler checks for unsaved changes and the required name, and removes the combo handlers only
' when the close goes ahead.
Option Explicit On 

Imports Infralution.Controls
Imports Janus.Windows.GridEX.EditControls
Imports Microsoft.VisualBasic
Imports System

Public Class frmDeedDetail

    Const MODULE_NAME As String = "frmDeedDetail"

    ''' <summary>
    ''' Public so other code can mark the form as edited; ShowModal, btnCancel_Click and
    ''' DataFromFormSaved reset it, and the Closing handler prompts when it is still True.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal; FormDataGet overwrites its fields from the controls,
    ''' and DataFromFormSaved passes it to DocumentUpdate.
    ''' </summary>
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument 'User defined type for this form
    'link, name, address InfoType
    Private mclsForm As New frmDocument   'Calling document form
    Private mclsDict As New CBLDictionary   'Dictionary functions
    Private menmDocType = CBLDoc.DocTypeEnum.dtGenericDocument  'Document type
    Private mbRequireName As Boolean = False 'whether this form requires a person being linked
    'to it before it can be accepted as a data entry
    Public mdsOccupation As DataSet
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsStreetName As DataSet
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet

    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            ' Returns the record as last loaded or, after a save, as written back by FormDataGet.
            DetailData = mudtPFLDocument
        End Get
    End Property
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
    ''' <summary>
    ''' Entry point: iForm becomes the calling form, iID picks the record to edit, and a CopyDataID
    ''' other than -1 seeds the controls from a second record.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        ' iForm is declared as Form but the field is a frmDocument, so this assignment relies on a
        ' late-bound conversion, which Option Strict is not turning off here.
        mclsForm = iForm     'Set document form as calling form

        'Add event handler for combo buttons 
        AddHandlerToComboEditBox(Me, True)

        'Load and initialise controls on form 
        ControlsInit()

        Dim cls2Doc As New CBLDoc
        mudtPFLDocument = cls2Doc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)

        'Set value of controls on form
        FormDataFill(mudtPFLDocument)

        ' When copying, the controls are cleared and refilled from record CopyDataID, but
        ' mudtPFLDocument still holds record iID, so a save writes the copied values under iID.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            FormDataFillCopy(cls2Doc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID))
        End If

        ' Reset after all programmatic filling so that only later changes trigger the unsaved-data
        ' prompt.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    Private Sub ControlsInit()


        'Initialise form controls
        FormDataClear(Me)

        txtCost.MaxLength = 50
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtDescription.MaxLength = 32767
        txtRange.MaxLength = 100
        txtSection.MaxLength = 100
        txtTownshipNo.MaxLength = 100
        txtSize.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100

        ' Each lookup list is fetched before ComboInit binds it; the string arguments to ComboInit
        ' are the ID and display column names of that list, with given names shown from the
        ' AlternateGiven column.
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
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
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
        'Fill combo and define data binding.
        MonthComboFill(cboMonth)

        txtRemarks.MaxLength = 65535
    End Sub
    Private Sub ComboBind(ByRef cbmStreet As MultiColumnCombo)

    End Sub
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        ' In Visual Basic an empty string compares equal to Nothing, so both a missing and an
        ' empty ID clear the selection instead of looking for an item with key "".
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
        ' StreetID is numeric and uses 0 for "no street", matching the 0 that FormDataGet stores
        ' when the street combo is blank.
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)

        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtDescription.Text = iPFLDocument.Description
        txtRange.Text = iPFLDocument.Range
        txtSection.Text = iPFLDocument.Section
        txtTownshipNo.Text = iPFLDocument.TownshipNo
        txtSize.Text = iPFLDocument.Size
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtCost.Text = iPFLDocument.Cost
        txtRemarks.Text = iPFLDocument.Remarks

        ' Page is stored through PaddedStr with width 5 (see FormDataGet), so it is trimmed here
        ' so that surrounding whitespace does not show in the text box.
        txtPage.Text = iPFLDocument.Page.Trim
        chkPrimary.Checked = iPFLDocument.Primary
    End Sub
    ''' <summary>
    ''' Copy variant of FormDataFill: it carries over location, month, surname, street and the text
    ''' fields, but leaves occupation, role, given name, remarks and the primary flag as cleared by
    ''' ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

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
        txtDescription.Text = iPFLDocument.Description
        txtRange.Text = iPFLDocument.Range
        txtSection.Text = iPFLDocument.Section
        txtTownshipNo.Text = iPFLDocument.TownshipNo
        txtSize.Text = iPFLDocument.Size
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtCost.Text = iPFLDocument.Cost

        txtPage.Text = iPFLDocument.Page.Trim
    End Sub
    ''' <summary>
    ''' Reverse of FormDataFill: it writes every control back into mudtPFLDocument, and must run
    ''' before DocumentUpdate.
    ''' </summary>
    Private Sub FormDataGet()

        ' A combo whose text is empty stores Nothing even if SelectedValue still holds an old
        ' item, so clearing the text is enough to unlink a lookup.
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
        ' Along with the IDs, the typed surname and given name text are stored, so a name not
        ' picked from the list is still kept.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        mudtPFLDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)

        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Description = txtDescription.Text
        mudtPFLDocument.Range = txtRange.Text
        mudtPFLDocument.Section = txtSection.Text
        mudtPFLDocument.TownshipNo = txtTownshipNo.Text
        mudtPFLDocument.Size = txtSize.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Cost = txtCost.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' For example, a page typed as "12" is passed to PaddedStr with a width of 5 before
        ' storage, and on reload FormDataFill trims the result back for display.
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Primary = chkPrimary.Checked
        ' The update stamp is set to today and the current user only when IsFormDataFilled reports
        ' data; otherwise it gets GetDefDate and an empty user name.
        If IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' With RequireName set, at least one of surname or given name must be non-blank after
        ' trimming; DialogResult None keeps the dialog open.
        If Me.mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try
            DataFromFormSaved()
            ' DataFromFormSaved sets DialogResult to Cancel when the save throws, so OK is
            ' reported only after a save without an exception.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Close runs even after an error, which raises the Closing handler below and its own
            ' checks.
            Me.Close()
        End Try
    End Sub
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Answering Yes cancels the close so the user stays on the form; answering No lets it
            ' close without saving.
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            ' Repeats the name check from btnExit_Click for closes that arrive with DialogResult
            ' already OK.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And Me.mbRequireName = True _
            And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are removed only on a real close; if the close was cancelled the form stays
            ' open and still needs them.
            If e.Cancel = False Then
                'Remove handler from combo edit boxes
                AddHandlerToComboEditBox(Me, False)

            End If
        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag first stops the Closing handler from asking about unsaved data on a
        ' cancel.
        mblnValueChange = False
        Me.Close()
    End Sub
    Private Sub DataFromFormSaved()
        Dim lintError As Integer

        Try
            Dim cls2Doc As New CBLDoc

            FormDataGet()
            ' The record goes out with the dtDeed type; any exception goes to the Catch below
            ' rather than back to btnExit_Click.
            lintError = cls2Doc.DocumentUpdate(CBLDoc.DocTypeEnum.dtDeed, mudtPFLDocument)

            mblnValueChange = False

        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
            ' Signals the failure to btnExit_Click, which then leaves the result as Cancel instead
            ' of OK.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub
End Class
