' Modal dialog for viewing and editing the business details held on one deed document. ShowModal
' loads the deed record for the given ID through CBLDoc and fills the controls. It can then clear
' the form and bring in location fields from a second record before showing the dialog. On Exit,
' FormDataGet copies the controls back into the held BusinessDocumentDetail and DataFromFormSaved
' writes it with DocumentBusinessUpdate. The Closing handler checks the pending-edit flag and the
' company-name rule, and removes the combo edit handlers only when the close goes ahead.
Imports System
Imports System.Drawing
Imports System.Drawing.Text
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Infralution.Controls.VirtualTree
Imports Clooz.CBLDoc


Partial Public Class frmDeedBusDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for RequireCompanyName; when True, btnExit_Click refuses to save while txtAKA
    ''' is blank after trimming, and the Closing handler refuses to close a dialog whose result is
    ''' OK for the same reason.
    ''' </summary>
    Private mbRequireCompanyName As Boolean = False
    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireCompanyName = Value
        End Set
    End Property

#Region " Windows Form Designer generated code "

    Private Const MODULE_NAME As String = "frmDocumentDetail"

    ''' <summary>
    ''' Pending-edit flag read by the Closing handler to decide whether to ask about unsaved data;
    ''' ShowModal, btnCancel_Click and a successful save each reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' The record read in ShowModal for iID; FormDataGet overwrites its fields from the controls,
    ''' DataFromFormSaved sends it to DocumentBusinessUpdate, and DetailData hands it back to the
    ''' caller.
    ''' </summary>
    Private mudtPFLBusinessDocument As BusinessDocumentDetail
    Private mclsForm As frmDocument = New frmDocument 'reference object used to refresh the tree after saving this record
    Private mclsDict As New CBLDictionary
    Private menmDocType As Object = DocTypeEnum.dtGenericDocument

    ''' <summary>
    ''' Dictionary DataSets loaded in ControlsInit, one per lookup combo, and bound to those combos
    ''' as their lists.
    ''' </summary>
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsStreetName As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Public Readonly Properties "

    ''' <summary>
    ''' After a successful Exit this holds the values taken from the controls; if the update throws,
    ''' FormDataGet has already run, so it still holds the edited values even though the save
    ''' failed.
    ''' </summary>
    Public ReadOnly Property DetailData() As BusinessDocumentDetail
        Get
            Return mudtPFLBusinessDocument
        End Get
    End Property

#End Region ' Public Readonly Properties

#Region " Public Methods "

    ''' <summary>
    ''' CopyDataID of -1, the default, means no copy. The deed record for iID is always the one held
    ''' and saved, so with a copy the edited values are written back under iID.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, _
                         ByVal iID As Long, _
                         Optional ByVal CopyDataID As Integer = -1)
        Dim objPFL As CBLDoc


        mclsForm = iForm                                        'the form reference, used to refresh the tree after saving data

        ' Paired with the call passing False in the Closing handler, which runs only when the
        ' close is not cancelled.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        ' ControlsInit must run before FormDataFill, because FormDataFill sets SelectedValue on
        ' combos that only get their lists here.
        ControlsInit()

        objPFL = New CBLDoc
        mudtPFLBusinessDocument = objPFL.DocumentBusinessDetailsGet(DocTypeEnum.dtDeed, iID)
        'replace with form data
        FormDataFill(mudtPFLBusinessDocument)
        If CopyDataID <> -1 Then
            ' Clearing after FormDataFill wipes the values loaded for iID, so only the fields
            ' FormDataFillCopy sets survive; role, month, company name, industry, remarks, cost,
            ' day and year stay blank.
            MCommon.FormDataClear(Me)

            ' Fill the form with the duplicated record
            Dim rec As CBLDoc.BusinessDocumentDetail = objPFL.DocumentBusinessDetailsGet(DocTypeEnum.dtDeed, CopyDataID)
            'replace with form data
            FormDataFillCopy(rec)
        End If
        mblnValueChange = False             'set the value to false before showing the form
        ' ShowDialog blocks until the form closes, so when ShowModal returns the caller can read
        ' DetailData.
        Me.ShowDialog()
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Clears every control, caps typed input lengths, loads the nine dictionary DataSets and binds
    ''' each to its combo by its ID and text column names, then fills the month list.
    ''' </summary>
    Private Sub ControlsInit()
        'clear control value
        MCommon.FormDataClear(Me)
        'set control default values

        txtYear.MaxLength = 10      'set the max length for the controls

        txtDay.MaxLength = 10

        txtCost.MaxLength = 10

        txtAKA.MaxLength = 100

        txtIndustry.MaxLength = 100

        txtRange.MaxLength = 100

        txtSection.MaxLength = 100

        txtTownshipNo.MaxLength = 100

        txtSize.MaxLength = 100

        txtStreetNumber.MaxLength = 10

        txtRemarks.MaxLength = 65535

        txtPage.MaxLength = 100

        txtDescription.MaxLength = 32767

        ' For the combos the cap is set on the inner TextBox, which limits what the user can type
        ' into the edit portion.
        cboStreetName.TextBox.MaxLength = 100

        cboRole.TextBox.MaxLength = 100

        cboPlace.TextBox.MaxLength = 100

        cboState.TextBox.MaxLength = 100

        cboParish.TextBox.MaxLength = 100

        cboCity.TextBox.MaxLength = 100

        cboTownship.TextBox.MaxLength = 100

        cboCounty.TextBox.MaxLength = 100

        cboCountry.TextBox.MaxLength = 100

        ' Each call reloads its list from the dictionary, so every ShowModal call rebinds the
        ' combos from fresh data.
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")

        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")

        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")

        MCommon.ComboInit(cboState, mdsState, "StateID", "State")

        MCommon.ComboInit(cboParish, mdsParish, "ParishID", "Parish")

        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")

        MCommon.ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")

        MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")

        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")

        MCommon.MonthComboFill(cboMonth)

    End Sub

    Private Sub ComboBind(ByRef cbmStreet As MultiColumnCombo)
    End Sub

    ''' <summary>
    ''' String IDs that are empty become Nothing, so the combo shows no selection. Otherwise the
    ''' combo selects the item with that value; for example, RoleID "" clears cboRole, while "7"
    ''' selects the role whose RoleID is 7.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As BusinessDocumentDetail)
        'Fill the database values into the form controls
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = vbNullString, Nothing, iPFLDocument.RoleID)

        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)

        cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)

        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)

        cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)

        cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = vbNullString, Nothing, iPFLDocument.TwspID)

        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)

        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)

        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = vbNullString, Nothing, iPFLDocument.MonthID)

        ' StreetID is numeric, so 0 rather than an empty string marks "no street".
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)

        ' The Street field goes to the street-number box; the street name itself comes from
        ' StreetID through cboStreetName.
        Me.txtStreetNumber.Text = iPFLDocument.Street

        Me.txtAKA.Text = iPFLDocument.AKA

        Me.txtIndustry.Text = iPFLDocument.Industry

        Me.txtRange.Text = iPFLDocument.Range

        Me.txtSection.Text = iPFLDocument.Section

        Me.txtTownshipNo.Text = iPFLDocument.TownshipNo

        Me.txtSize.Text = iPFLDocument.Size

        Me.txtRemarks.Text = iPFLDocument.Remarks

        ' FormDataGet stores the page through PaddedStr with 5, so Trim removes any surrounding
        ' spaces from the stored text before it is shown.
        Me.txtPage.Text = iPFLDocument.Page.Trim

        Me.txtDescription.Text = iPFLDocument.Description

        Me.txtCost.Text = iPFLDocument.Cost

        Me.txtDay.Text = iPFLDocument.Day

        Me.txtYear.Text = iPFLDocument.Year

    End Sub

    ''' <summary>
    ''' Applies only the location fields of the record being copied, on top of a form that ShowModal
    ''' has already cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As BusinessDocumentDetail)
        'Fill the database values into the form controls


        cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)

        cboTownship.SelectedValue = IIf(iPFLDocument.TwspID = vbNullString, Nothing, iPFLDocument.TwspID)

        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = vbNullString, Nothing, iPFLDocument.ParishID)

        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = vbNullString, Nothing, iPFLDocument.PlaceID)

        cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)

        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = vbNullString, Nothing, iPFLDocument.CountyID)

        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)

        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)



        Me.txtStreetNumber.Text = iPFLDocument.Street

        Me.txtRange.Text = iPFLDocument.Range

        Me.txtSection.Text = iPFLDocument.Section

        Me.txtTownshipNo.Text = iPFLDocument.TownshipNo

        Me.txtSize.Text = iPFLDocument.Size

        Me.txtPage.Text = iPFLDocument.Page.Trim

        Me.txtDescription.Text = iPFLDocument.Description

    End Sub

    ''' <summary>
    ''' Inverse of FormDataFill. A combo with empty text yields Nothing (0 for StreetID) whatever
    ''' its SelectedValue is, and otherwise its SelectedValue is stored. For example, clearing
    ''' cboCity's text saves CityID as Nothing.
    ''' </summary>
    Private Sub FormDataGet()


        mudtPFLBusinessDocument.RoleID = IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue)

        mudtPFLBusinessDocument.PlaceID = IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue)

        mudtPFLBusinessDocument.StateID = IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue)

        mudtPFLBusinessDocument.ParishID = IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue)

        mudtPFLBusinessDocument.CityID = IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue)

        mudtPFLBusinessDocument.TwspID = IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue)

        mudtPFLBusinessDocument.CountyID = IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue)

        mudtPFLBusinessDocument.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)

        mudtPFLBusinessDocument.MonthID = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)

        mudtPFLBusinessDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)

        mudtPFLBusinessDocument.Street = Me.txtStreetNumber.Text

        mudtPFLBusinessDocument.Remarks = Me.txtRemarks.Text

        mudtPFLBusinessDocument.AKA = Me.txtAKA.Text

        mudtPFLBusinessDocument.Industry = Me.txtIndustry.Text

        mudtPFLBusinessDocument.Range = Me.txtRange.Text

        mudtPFLBusinessDocument.Section = Me.txtSection.Text

        mudtPFLBusinessDocument.TownshipNo = Me.txtTownshipNo.Text

        mudtPFLBusinessDocument.Size = Me.txtSize.Text

        ' The page is saved through PaddedStr with 5, and FormDataFill trims it again on reload.
        mudtPFLBusinessDocument.Page = PaddedStr(Me.txtPage.Text, 5)

        mudtPFLBusinessDocument.Description = Me.txtDescription.Text

        mudtPFLBusinessDocument.Year = Me.txtYear.Text

        mudtPFLBusinessDocument.Day = Me.txtDay.Text

        mudtPFLBusinessDocument.Cost = Me.txtCost.Text

        ' Insert the update date if something is entered

        If MCommon.IsFormDataFilled(Me) Then
            ' When IsFormDataFilled reports entered data, the record is stamped with today's date
            ' (no time part) and the current user name.
            mudtPFLBusinessDocument.UpdateDate = Now.Date
            mudtPFLBusinessDocument.UpdatedBy = gstrUserName
        Else
            ' With nothing entered, the default date and an empty user name are stored instead of
            ' a real stamp.
            mudtPFLBusinessDocument.UpdateDate = GetDefDate()
            mudtPFLBusinessDocument.UpdatedBy = ""
        End If


    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult to None keeps the modal dialog open, and exiting here skips the
        ' Try, so no save and no Close happen.
        If mbRequireCompanyName And Me.txtAKA.Text.Trim = String.Empty Then
            MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        ' --------------------------------------------------
        ' Evaluates the entire form, and saves data to the structure variable
        ' --------------------------------------------------

        Try

            DataFromFormSaved()         'save data from the form if necessary
            ' DataFromFormSaved sets Cancel when the update throws, so OK is reported only when
            ' the save did not fail.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch objException As Exception

            'write message text for the known errors then call the general error handler

            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & objException.TargetSite.ReflectedType.Name & "." & objException.TargetSite.Name & vbNewLine & _
                   "Description: " & objException.Message, MsgBoxStyle.Critical, "Error")

        Finally
            ' Runs whether or not the save succeeded, and raises the Closing handler. After a
            ' successful save the pending-edit flag is already False, so no unsaved-data prompt
            ' appears.
            Me.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close, including those started by btnExit_Click and btnCancel_Click.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' --------------------------------------------------
        ' Evaluates the entire form, and saves data to the structure variable
        ' --------------------------------------------------
        Try

            If mblnValueChange Then
                If (MsgBox("You have got unsaved data in the form." & vbNewLine & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")) = MsgBoxResult.Yes Then
                    ' Answering Yes keeps the form open so the user can press Exit to save, while
                    ' No lets it close and discard the edits.
                    e.Cancel = True
                End If
            End If
            ' Repeats the company-name check for a dialog about to return OK, so a blank name
            ' cannot leave with an OK result.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName And Me.txtAKA.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            If e.Cancel = False Then
                ' The edit-box handlers are removed only when the form really closes; a cancelled
                ' close leaves the combos working.
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception

            'write message text for the known errors then call the general error handler

            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the flag first means the Closing handler does not prompt about unsaved data.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' --------------------------------------------------
        ' Close the form and exit
        ' --------------------------------------------------

        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the controls into the held record and sends it to DocumentBusinessUpdate as a deed.
    ''' Exceptions are caught and reported here, so btnExit_Click learns of a failure only through
    ''' DialogResult.
    ''' </summary>
    Private Sub DataFromFormSaved()
        ' --------------------------------------------------
        ' Store data from the form into the structure variable
        ' --------------------------------------------------

        Dim intResult As Integer

        Try
            Dim objPFL As New CBLDoc

            FormDataGet()       'get the data from the form

            intResult = objPFL.DocumentBusinessUpdate(DocTypeEnum.dtDeed, mudtPFLBusinessDocument)

            ' On success the pending-edit flag is cleared (btnExit_Click then reports OK), so
            ' closing does not prompt.

            mblnValueChange = False         'set the value to false before showing the form

        Catch objException As Exception

            'write message text for the known errors then call the general error handler

            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & objException.TargetSite.ReflectedType.Name & "." & objException.TargetSite.Name & vbNewLine & _
                   "Description: " & objException.Message, MsgBoxStyle.Critical, "Error")
            ' Signals btnExit_Click not to report OK. The pending-edit flag keeps its value, so
            ' closing may still prompt.
            DialogResult = DialogResult.Cancel

        End Try
    End Sub

#End Region ' Private Methods
End Class
