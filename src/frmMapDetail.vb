' Shows a modal detail dialog for one map document record, loading it by ID through CBLImage and
' filling dictionary-bound combos and text boxes from it. It can also overwrite most fields with
' another record's values. On exit, FormDataGet copies the controls back into the held ImageDetail
' and DataFromFormSaved writes it with ImageDetailUpdate. A surname-or-given-name rule is enforced
' at exit and again while closing. mblnValueChange decides whether closing asks about unsaved
' data. ShowModal must run first, since it binds the combos and loads the record that the save
' path writes back.
Partial Public Class frmMapDetail

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' When True, both exit and an OK close are refused unless the surname or given name combo
    ''' holds non-blank text.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmMapDetail"
    ''' <summary>
    ''' Public unsaved-change flag. This form only clears it, after loading, after a successful save
    ''' and on Cancel; the Closing handler prompts while it is True.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Record loaded by ShowModal for the main ID. FormDataGet overwrites its fields from the
    ''' controls before each save, and DetailData exposes it to the caller.
    ''' </summary>
    Private mudtImageDetail As CBLImage.ImageDetail
    Private mclsForm As frmPhoto = New frmPhoto
    Private mclsDict As CBLDictionary = New CBLDictionary
    Private menmDocType As CBLDoc.DocTypeEnum

    ''' <summary>
    ''' Dictionary datasets filled in ControlsInit; most are then bound to the combo of matching
    ''' name as its list source.
    ''' </summary>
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
    ''' <summary>
    ''' Starts as an empty DataSet and is replaced by the dictionary result in ControlsInit.
    ''' </summary>
    Public mdsStreetName As DataSet = New DataSet

#Region "Form Opening"
    'this procedure performs an initial opening required by this form

    Public ReadOnly Property DetailData() As CBLImage.ImageDetail
        Get
            ' After the dialog closes, this holds the values that were sent to the last save,
            ' because FormDataGet writes into this field first.
            Return mudtImageDetail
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
    ''' The steps run in a required order. ControlsInit must bind the combo data sources before
    ''' FormDataFill sets SelectedValue, or the selections would have no list to match. A CopyDataID
    ''' of -1 means no copy.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        Dim iCBLImage As CBLImage
        Dim iImageDetail As CBLImage.ImageDetail

        mclsForm = iForm
        ' Attaches edit handlers to the combos; the Closing handler detaches them with False once
        ' a close goes ahead.
        Call AddHandlerToComboEditBox(Me, True)

        'initialize controls
        Call ControlsInit()

        'get data from database
        iCBLImage = New CBLImage
        ' This record stays the save target even when CopyDataID brings in another record's
        ' values.
        mudtImageDetail = iCBLImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMap, iID)

        'fill the controls with DB data
        Call FormDataFill(mudtImageDetail)

        ' Clears the controls and refills them from the copy source, while mudtImageDetail keeps
        ' the iID record. For example, ShowModal(f, 12, 7) shows record 7's place and map fields,
        ' and exit saves them into record 12. Role, given name and remarks are not copied, so they
        ' stay blank.
        If CopyDataID <> -1 Then
            Call FormDataClear(Me)
            iImageDetail = iCBLImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMap, CopyDataID)
            Call FormDataFillCopy(iImageDetail)
        End If

        'set form to default state
        mblnValueChange = False

        'display form modaly
        Me.ShowDialog()

    End Sub

#End Region

#Region "Form Level Procedures"
    'the group of general procedures impacting this particular form 
    'and supporting the main form opening and form closing 

    Private Sub ControlsInit()

        'clear all data fields on the form
        FormDataClear(Me)

        'set control limitations
        txtacres.MaxLength = 10
        ' These limits only cap what the user can type; loaded values are assigned as they come
        ' from the record.
        txtlong.MaxLength = 50
        txtlat.MaxLength = 50
        txtMap.MaxLength = 50
        txtrange.MaxLength = 10
        txtsection.MaxLength = 10
        txttownship.MaxLength = 10
        txtStreetNumber.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100
        ' The custom combos take their length limit through their TextBox property; each is capped
        ' at 100 characters.
        cboCountry.TextBox.MaxLength = 100

        cboGiven.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100

        'fill combobox from dictionary
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        ' One dictionary query per list, each selected by a DictionaryModesEnum mode.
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

        ' Binds each dataset with the ID column as value and the text column as display. The
        ' given-name combo displays the AlternateGiven column.
        ComboInit(Me.cboStreetName, mdsStreetName, "StreetID", "Street")

        ComboInit(Me.cboRole, Me.mdsRole, "RoleID", "Role")
        ComboInit(Me.cboPlace, Me.mdsPlace, "PlaceID", "Place")
        ComboInit(Me.cboState, Me.mdsState, "StateID", "State")
        ComboInit(Me.cboParish, Me.mdsParish, "ParishID", "Parish")
        ComboInit(Me.cboCity, Me.mdsCity, "CityID", "City")
        ComboInit(Me.cboTownship, Me.mdsTownship, "TownshipID", "Township")
        ComboInit(Me.cboCounty, Me.mdsCounty, "CountyID", "County")
        ComboInit(Me.cboCountry, Me.mdsCountry, "CountryID", "Country")

        ComboInit(Me.cboGiven, Me.mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(Me.cboSurname, Me.mdsSurname, "SurnameID", "Surname")

    End Sub

    ''' <summary>
    ''' Loads every mapped field from the record. An ID equal to Nothing, which is 0 for a numeric
    ''' ID, sets SelectedValue to Nothing so the combo shows no selection. For example, RoleID 0
    ''' leaves the role combo empty. IIf evaluates both branches, which is harmless here because
    ''' both are plain values.
    ''' </summary>
    Private Sub FormDataFill(ByVal ImageDetail As CBLImage.ImageDetail)

        Me.cboRole.SelectedValue = IIf(ImageDetail.RoleID = Nothing, Nothing, ImageDetail.RoleID)
        Me.cboPlace.SelectedValue = IIf(ImageDetail.PlaceID = Nothing, Nothing, ImageDetail.PlaceID)
        Me.cboState.SelectedValue = IIf(ImageDetail.StateID = Nothing, Nothing, ImageDetail.StateID)
        Me.cboParish.SelectedValue = IIf(ImageDetail.ParishID = Nothing, Nothing, ImageDetail.ParishID)
        Me.cboCity.SelectedValue = IIf(ImageDetail.CityID = Nothing, Nothing, ImageDetail.CityID)
        Me.cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = Nothing, Nothing, ImageDetail.TownshipID)
        Me.cboCounty.SelectedValue = IIf(ImageDetail.CountyID = Nothing, Nothing, ImageDetail.CountyID)
        Me.cboCountry.SelectedValue = IIf(ImageDetail.CountryID = Nothing, Nothing, ImageDetail.CountryID)

        Me.cboGiven.SelectedValue = IIf(ImageDetail.GivenID = Nothing, Nothing, ImageDetail.GivenID)
        Me.cboSurname.SelectedValue = IIf(ImageDetail.SurnameID = Nothing, Nothing, ImageDetail.SurnameID)

        Me.cboStreetName.SelectedValue = IIf(ImageDetail.StreetID = 0, Nothing, ImageDetail.StreetID)

        Me.txtStreetNumber.Text = ImageDetail.StreetNo

        Me.txtacres.Text = ImageDetail.Acres
        Me.txtlat.Text = ImageDetail.Latitude
        Me.txtlong.Text = ImageDetail.Longtitude
        Me.txtMap.Text = ImageDetail.MapNo
        Me.txtrange.Text = ImageDetail.Range
        Me.txtsection.Text = ImageDetail.Section
        Me.txttownship.Text = ImageDetail.Township

        Me.txtRemarks.Text = ImageDetail.Remarks
        Me.txtPage.Text = ImageDetail.Page

    End Sub

    ''' <summary>
    ''' Same as FormDataFill except it leaves role, given name and remarks untouched. Those stay as
    ''' FormDataClear left them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal ImageDetail As CBLImage.ImageDetail)
        Me.cboPlace.SelectedValue = IIf(ImageDetail.PlaceID = Nothing, Nothing, ImageDetail.PlaceID)
        Me.cboState.SelectedValue = IIf(ImageDetail.StateID = Nothing, Nothing, ImageDetail.StateID)
        Me.cboParish.SelectedValue = IIf(ImageDetail.ParishID = Nothing, Nothing, ImageDetail.ParishID)
        Me.cboCity.SelectedValue = IIf(ImageDetail.CityID = Nothing, Nothing, ImageDetail.CityID)
        Me.cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = Nothing, Nothing, ImageDetail.TownshipID)
        Me.cboCounty.SelectedValue = IIf(ImageDetail.CountyID = Nothing, Nothing, ImageDetail.CountyID)
        Me.cboCountry.SelectedValue = IIf(ImageDetail.CountryID = Nothing, Nothing, ImageDetail.CountryID)

        Me.cboSurname.SelectedValue = IIf(ImageDetail.SurnameID = Nothing, Nothing, ImageDetail.SurnameID)

        Me.cboStreetName.SelectedValue = IIf(ImageDetail.StreetID = 0, Nothing, ImageDetail.StreetID)

        Me.txtStreetNumber.Text = ImageDetail.StreetNo

        Me.txtacres.Text = ImageDetail.Acres
        Me.txtlat.Text = ImageDetail.Latitude
        Me.txtlong.Text = ImageDetail.Longtitude
        Me.txtMap.Text = ImageDetail.MapNo
        Me.txtrange.Text = ImageDetail.Range
        Me.txtsection.Text = ImageDetail.Section
        Me.txttownship.Text = ImageDetail.Township

        Me.txtPage.Text = ImageDetail.Page
    End Sub

    ''' <summary>
    ''' Writes control values into mudtImageDetail. An empty combo text stores Nothing (0 for the
    ''' street) whatever SelectedValue holds, so erasing the text clears the ID.
    ''' </summary>
    Private Sub FormDataGet()

        mudtImageDetail.RoleID = IIf(Me.cboRole.Text.Length = 0, Nothing, Me.cboRole.SelectedValue)
        mudtImageDetail.PlaceID = IIf(Me.cboPlace.Text.Length = 0, Nothing, Me.cboPlace.SelectedValue)
        mudtImageDetail.StateID = IIf(Me.cboState.Text.Length = 0, Nothing, Me.cboState.SelectedValue)
        mudtImageDetail.ParishID = IIf(Me.cboParish.Text.Length = 0, Nothing, Me.cboParish.SelectedValue)
        mudtImageDetail.CityID = IIf(Me.cboCity.Text.Length = 0, Nothing, Me.cboCity.SelectedValue)
        mudtImageDetail.TownshipID = IIf(Me.cboTownship.Text.Length = 0, Nothing, Me.cboTownship.SelectedValue)
        mudtImageDetail.CountyID = IIf(Me.cboCounty.Text.Length = 0, Nothing, Me.cboCounty.SelectedValue)
        mudtImageDetail.CountryID = IIf(Me.cboCountry.Text.Length = 0, Nothing, Me.cboCountry.SelectedValue)

        mudtImageDetail.GivenID = IIf(Me.cboGiven.Text.Length = 0, Nothing, Me.cboGiven.SelectedValue)
        mudtImageDetail.SurnameID = IIf(Me.cboSurname.Text.Length = 0, Nothing, Me.cboSurname.SelectedValue)
        ' The typed name text is kept as well as the ID, so a name that matches no list entry is
        ' still carried in the record.
        mudtImageDetail.Surname = Me.cboSurname.Text
        mudtImageDetail.GivenName = Me.cboGiven.Text

        mudtImageDetail.StreetID = IIf(Me.cboStreetName.Text.Length = 0, 0, Me.cboStreetName.SelectedValue)
        mudtImageDetail.StreetNo = txtStreetNumber.Text

        mudtImageDetail.Acres = txtacres.Text
        mudtImageDetail.Latitude = txtlat.Text
        mudtImageDetail.Longtitude = txtlong.Text
        mudtImageDetail.MapNo = txtMap.Text
        mudtImageDetail.Range = txtrange.Text
        mudtImageDetail.Section = txtsection.Text
        mudtImageDetail.Township = txttownship.Text

        mudtImageDetail.Remarks = txtRemarks.Text
        mudtImageDetail.Page = txtPage.Text

        mudtImageDetail.Remarks = txtRemarks.Text
        mudtImageDetail.Page = txtPage.Text

        ' Stamps today's date and the current user only when IsFormDataFilled reports data on the
        ' form. Otherwise the stamp is reset to the default date and an empty user.
        If IsFormDataFilled(Me) = True Then
            mudtImageDetail.UpdateDate = Now.Date
            mudtImageDetail.UpdatedBy = gstrUserName
        Else
            mudtImageDetail.UpdateDate = GetDefDate()
            mudtImageDetail.UpdatedBy = ""
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Uses And, not AndAlso, so all three tests run; text made only of spaces counts as empty.
        ' Returning here leaves the form open for correction.
        If mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try

            'check if image/name is mandatory and provided. 
            'perform recording edits if required.

            Call DataFromFormSaved()

            ' A failed save sets DialogResult to Cancel, so OK is set only after a save that did
            ' not raise.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception

            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                        ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, MsgBoxStyle.Critical, _
                        "Error")

        Finally

            ' Runs even after an error, so the form always attempts to close. That close fires the
            ' Closing handler, which checks the unsaved flag and name rule again.
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Answering Yes to the save question cancels the close so the user can save with exit;
    ''' answering No lets the form close and drop the edits.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'check if data was altered and provide message box to save unsaved data
            If (mblnValueChange = True) Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                          "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = _
                    MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If

            ' Repeats the name rule for any close that carries an OK result, not only closes
            ' started from the exit button.
            If (Me.DialogResult = Windows.Forms.DialogResult.OK And _
                mbRequireName = True And _
                Me.cboSurname.Text.Trim = String.Empty And _
                Me.cboGiven.Text.Trim = String.Empty) Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                 "Data Entry Issue", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are detached only when the close really proceeds, so a cancelled close
            ' keeps the form fully editable.
            If e.Cancel = False Then
                Call AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception

            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                        ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, MsgBoxStyle.Critical, _
                        "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Clearing the flag first skips the unsaved-data prompt in the Closing handler, so the edits
    ''' are discarded without a question.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        mblnValueChange = False

        'close as ok
        Me.Close()

    End Sub
#End Region

#Region "Income Place Update"

    ''' <summary>
    ''' Collects the form values and writes them as a map document. On success the unsaved flag is
    ''' cleared, so the following close does not prompt.
    ''' </summary>
    Private Sub DataFromFormSaved()

        Try
            Dim iCBLImage As CBLImage
            Dim iresult As Integer

            iCBLImage = New CBLImage

            'get data from the form controls
            FormDataGet()

            ' Sends the held record, now carrying the form values, as a map document type; the
            ' returned integer is kept in iresult.
            iresult = iCBLImage.ImageDetailUpdate(CBLDoc.DocTypeEnum.dtMap, mudtImageDetail)

            'set form to default state
            mblnValueChange = False

        Catch ex As Exception

            ' Errors are reported here and not rethrown. DialogResult is left as Cancel, so
            ' btnExit does not set OK.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                     "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, _
                    "Error")
            DialogResult = DialogResult.Cancel

        End Try

    End Sub
#End Region


End Class
