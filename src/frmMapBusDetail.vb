''' <summary>
''' Dialog that edits the map and address detail of a business record of the dtMapBus type.
''' ShowModal turns on the combo fly-outs, loads the dictionary lists into the combo boxes, reads
''' the record through CBLImage and fills the controls, and can then replace the place fields with
''' those of a second record before it blocks in ShowDialog. Pressing Exit runs DataFromFormSaved,
''' which copies the controls back into mudtImageDetail through FormDataGet and writes the record
''' with ImageDetailUpdate. The Closing handler can keep the form open for unsaved changes or a
''' missing required name, and it removes the fly-out handlers only when the close goes ahead.
''' DetailData gives the caller the edited record after the dialog returns.
''' </summary>
Public Class frmMapBusDetail
#Region " Variables "
    ''' <summary>
    ''' When True, both btnExit_Click and the Closing handler refuse to finish while the name box
    ''' (txtAKA) is blank.
    ''' </summary>
    Private mbRequireName As Boolean = False
#End Region

#Region "Constants"
    Private Const MODULE_NAME As String = "frmMapBusDetail"
#End Region

#Region " Variables "

    ' tracks whether the form data was changed
    Public mblnValueChange As Boolean
    ' ImageDetail structure for Busines data.
    Private mudtImageDetail As CBLImage.ImageDetail
    Private mclsForm As New frmPhoto 'autonew
    Private mclsDict As New CBLDictionary
    Private menmDocType As CBLDoc.DocTypeEnum


    ' data from People data dictioniaries
    Public mdsOccupation As DataSet
    Public mdsRole As DataSet
    Public mdsPlace As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    ''' <summary>
    ''' This starts as a New instance, but ControlsInit replaces it with the dictionary result.
    ''' </summary>
    Public mdsStreetName As New DataSet
#End Region

#Region "Properties"

    ''' <summary>
    ''' Business detail data edited in this form.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLImage.ImageDetail
        Get
            ' Holds the values from the last FormDataGet, so after a successful Exit it reflects
            ' what was saved. After Cancel it still holds the record as it was loaded.
            Return mudtImageDetail
        End Get
    End Property

    ''' <summary>
    ''' The caller sets this before the dialog closes. btnExit_Click and the Closing handler both
    ''' read it through mbRequireName.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
#End Region
#Region " Methods and functions "

    ''' <summary>
    ''' show modal this document detail form with consideration of document type
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        ' The caller's form replaces the instance created when this form was constructed.
        mclsForm = iForm 'autonew 

        'Turn On The Combo Flys 
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' The combos must be loaded before FormDataFill, because SelectedValue can only pick a
        ' value that is in a combo's bound list.
        ControlsInit()

        ' get image detail data
        Dim cImage As New CBLImage
        ' The record is read with the dtMapBus type, and DataFromFormSaved writes it back with the
        ' same type.
        mudtImageDetail = cImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMapBus, iID)

        ' build form with data from row
        FormDataFill(mudtImageDetail)

        'Optional CopyDataID is the person.dataID for a the person to use
        'as data for this document. Used for coping data from a selected
        'person.
        If CopyDataID <> -1 Then

            ' Clearing first means the fields that FormDataFillCopy does not set (role, remarks
            ' and name) stay blank instead of keeping the iID record's values. mudtImageDetail
            ' still holds the iID record, so a later save sends the copied values with that
            ' record.
            MCommon.FormDataClear(Me)

            Dim mudtDetailCopy As CBLImage.ImageDetail
            mudtDetailCopy = cImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMapBus, CopyDataID)
            FormDataFillCopy(mudtDetailCopy)

        End If

        ' Reset after all filling so that values put in by the code count as unchanged when the
        ' Closing handler checks this flag.
        mblnValueChange = False
        ' Blocks until the form closes; the caller can then read DialogResult and DetailData.
        Me.ShowDialog()

    End Sub


    ''' <summary>
    ''' set max length for textboxes and load the combo lists
    ''' </summary>
    Private Sub ControlsInit()

        ' Clears the controls before the limits and lists are applied, so the form starts empty
        ' before any record is filled in.
        MCommon.FormDataClear(Me)


        Me.txtAKA.MaxLength = 100
        Me.txtlong.MaxLength = 50
        Me.txtlat.MaxLength = 50
        Me.txtMap.MaxLength = 50
        Me.txtrange.MaxLength = 10
        Me.txtsection.MaxLength = 10
        Me.txttownship.MaxLength = 10
        Me.txtStreetNumber.MaxLength = 10

        ' Remarks allows up to 65535 characters, far more than the other fields.
        Me.txtRemarks.MaxLength = 65535
        Me.txtPage.MaxLength = 100
        Me.txtacres.MaxLength = 10

        ' The combos take typed text through their inner TextBox, so the length limit is set
        ' there.
        Me.cboStreetName.TextBox.MaxLength = 100
        Me.cboRole.TextBox.MaxLength = 100
        Me.cboPlace.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cboParish.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboTownship.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100

        ' get occupation data from dictionary
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        ' prepare data for combo boxes
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ' Each ComboInit call pairs a combo with its dataset and with an ID column and a name
        ' column of that dataset.
        MCommon.ComboInit(Me.cboStreetName, Me.mdsStreetName, "StreetID", "Street")

        MCommon.ComboInit(Me.cboRole, Me.mdsRole, "RoleID", "Role")
        MCommon.ComboInit(Me.cboPlace, Me.mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(Me.cboState, Me.mdsState, "StateID", "State")
        MCommon.ComboInit(Me.cboParish, Me.mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(Me.cboCity, Me.mdsCity, "CityID", "City")
        MCommon.ComboInit(Me.cboTownship, Me.mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(Me.cboCounty, Me.mdsCounty, "CountyID", "County")
        MCommon.ComboInit(Me.cboCountry, Me.mdsCountry, "CountryID", "Country")

    End Sub


    ''' <summary>
    ''' Populates the form with the place data copied from another record.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal ImageDetail As CBLImage.ImageDetail)

        ' Only place and address fields are copied. An empty string ID becomes Nothing, so the
        ' combo is left with no selection instead of being set to an empty value.
        Me.cboPlace.SelectedValue = IIf(ImageDetail.PlaceID = vbNullString, Nothing, ImageDetail.PlaceID)
        Me.cboState.SelectedValue = IIf(ImageDetail.StateID = vbNullString, Nothing, ImageDetail.StateID)
        Me.cboParish.SelectedValue = IIf(ImageDetail.ParishID = vbNullString, Nothing, ImageDetail.ParishID)
        Me.cboCity.SelectedValue = IIf(ImageDetail.CityID = vbNullString, Nothing, ImageDetail.CityID)
        Me.cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = vbNullString, Nothing, ImageDetail.TownshipID)
        Me.cboCounty.SelectedValue = IIf(ImageDetail.CountyID = vbNullString, Nothing, ImageDetail.CountyID)
        Me.cboCountry.SelectedValue = IIf(ImageDetail.CountryID = vbNullString, Nothing, ImageDetail.CountryID)
        ' StreetID is tested against Nothing rather than vbNullString. This matches FormDataGet,
        ' which writes 0 when the street combo is empty.
        Me.cboStreetName.SelectedValue = IIf(ImageDetail.StreetID = Nothing, Nothing, ImageDetail.StreetID)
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
    ''' Populates the form with Busines data found in the Business record.
    ''' </summary>
    Private Sub FormDataFill(ByVal ImageDetail As CBLImage.ImageDetail)

        ' Unlike the copy, this fills every field, including role, remarks and the name box.
        Me.cboRole.SelectedValue = IIf(ImageDetail.RoleID = vbNullString, Nothing, ImageDetail.RoleID)
        Me.cboPlace.SelectedValue = IIf(ImageDetail.PlaceID = vbNullString, Nothing, ImageDetail.PlaceID)
        Me.cboState.SelectedValue = IIf(ImageDetail.StateID = vbNullString, Nothing, ImageDetail.StateID)
        Me.cboParish.SelectedValue = IIf(ImageDetail.ParishID = vbNullString, Nothing, ImageDetail.ParishID)
        Me.cboCity.SelectedValue = IIf(ImageDetail.CityID = vbNullString, Nothing, ImageDetail.CityID)
        Me.cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = vbNullString, Nothing, ImageDetail.TownshipID)
        Me.cboCounty.SelectedValue = IIf(ImageDetail.CountyID = vbNullString, Nothing, ImageDetail.CountyID)
        Me.cboCountry.SelectedValue = IIf(ImageDetail.CountryID = vbNullString, Nothing, ImageDetail.CountryID)
        Me.cboStreetName.SelectedValue = IIf(ImageDetail.StreetID = Nothing, Nothing, ImageDetail.StreetID)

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

        ' The business name lives in txtAKA; the RequireName checks look at this box.
        Me.txtAKA.Text = ImageDetail.Name

    End Sub

    ''' <summary>
    ''' Gets the Busines data from the form fields.
    ''' </summary>
    Private Sub FormDataGet()


        ' A combo with empty text is stored as Nothing whatever its SelectedValue holds; otherwise
        ' the selected ID is taken.
        mudtImageDetail.RoleID = IIf(Me.cboRole.Text.Length = 0, Nothing, Me.cboRole.SelectedValue)
        mudtImageDetail.PlaceID = IIf(Me.cboPlace.Text.Length = 0, Nothing, Me.cboPlace.SelectedValue)
        mudtImageDetail.StateID = IIf(Me.cboState.Text.Length = 0, Nothing, Me.cboState.SelectedValue)
        mudtImageDetail.ParishID = IIf(Me.cboParish.Text.Length = 0, Nothing, Me.cboParish.SelectedValue)
        mudtImageDetail.CityID = IIf(Me.cboCity.Text.Length = 0, Nothing, Me.cboCity.SelectedValue)
        mudtImageDetail.TownshipID = IIf(Me.cboTownship.Text.Length = 0, Nothing, Me.cboTownship.SelectedValue)
        mudtImageDetail.CountyID = IIf(Me.cboCounty.Text.Length = 0, Nothing, Me.cboCounty.SelectedValue)
        mudtImageDetail.CountryID = IIf(Me.cboCountry.Text.Length = 0, Nothing, Me.cboCountry.SelectedValue)
        ' Street uses 0 as its empty marker, not Nothing, which is the form FormDataFill tests
        ' for.
        mudtImageDetail.StreetID = IIf(Me.cboStreetName.Text.Length = 0, 0, Me.cboStreetName.SelectedValue)
        mudtImageDetail.StreetNo = Me.txtStreetNumber.Text
        mudtImageDetail.Acres = Me.txtacres.Text
        mudtImageDetail.Latitude = Me.txtlat.Text
        mudtImageDetail.Longtitude = Me.txtlong.Text
        mudtImageDetail.MapNo = Me.txtMap.Text
        mudtImageDetail.Range = Me.txtrange.Text
        mudtImageDetail.Section = Me.txtsection.Text
        mudtImageDetail.Township = Me.txttownship.Text

        mudtImageDetail.Remarks = Me.txtRemarks.Text
        mudtImageDetail.Page = Me.txtPage.Text

        mudtImageDetail.Name = Me.txtAKA.Text

        mudtImageDetail.Remarks = Me.txtRemarks.Text
        mudtImageDetail.Page = Me.txtPage.Text
        ' If any data is filled in, today's date with no time part and the current user are
        ' recorded. A blank form gets the default date and an empty user instead.
        If MCommon.IsFormDataFilled(Me) Then
            mudtImageDetail.UpdateDate = Now.Date
            mudtImageDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtImageDetail.UpdateDate = MCommon.GetDefDate
            mudtImageDetail.UpdatedBy = ""
        End If
    End Sub

#End Region

#Region " Controls events "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' A missing required name stops here before anything is saved, and the form stays open.
        If mbRequireName And Me.txtAKA.Text.Trim = String.Empty Then
            MessageBox.Show("A name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Try

            ' If the save fails, DataFromFormSaved shows its own message and sets DialogResult to
            ' Cancel.
            DataFromFormSaved()

            ' Keeps a Cancel set by a failed save, so the caller sees OK only after an update that
            ' did not throw.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                 "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                   vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Close runs in Finally, so a close is tried even after a failed save, and it goes
            ' through the Closing handler.
            Close()
        End Try
    End Sub


    ''' <summary>
    ''' Occurs before the form is closed, determines wheter
    ''' form will really close if there are modified data in 
    ''' screen, or modal result is Ok and a required name is missing.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            ' Answering Yes cancels the close and leaves the form open so the user can press Exit.
            ' Answering No lets the form close without saving.
            If mblnValueChange Then
                If (MsgBox("You have got unsaved data in the form." & vbNewLine & _
                            "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes) Then
                    e.Cancel = True
                End If
            End If

            ' A second check for the required name, applied to any close that reaches here with an
            ' OK result.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And Me.txtAKA.Text.Trim = String.Empty Then
                MessageBox.Show("A name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' The fly-out handlers added in ShowModal are removed only when the close goes ahead,
            ' so a cancelled close keeps them working.
            If e.Cancel = False Then
                'Turn Off The Combo FlyOuts 
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                 "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                   vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' cancel data changes and close the form.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click


        ' Clearing the flag first stops the Closing handler from asking about unsaved data.
        mblnValueChange = False

        Close()
    End Sub


    ''' <summary>
    ''' update Business data by saving them into Business record
    ''' which is passed into this child form for each docuemnt type
    ''' Buiness Organization / Government
    ''' </summary>
    Private Sub DataFromFormSaved()


        Try
            Dim cImageDetail As New CBLImage
            Dim ReturnImageID As Integer

            FormDataGet()
            ' mudtImageDetail is written back with the same dtMapBus type it was read with.
            ReturnImageID = cImageDetail.ImageDetailUpdate(CBLDoc.DocTypeEnum.dtMapBus, mudtImageDetail)
            ' This is reached only when the update did not throw.
            mblnValueChange = False 'updated the sql data


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                   vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Signals the failure to btnExit_Click, which then leaves DialogResult at Cancel.
            DialogResult = DialogResult.Cancel
        End Try

    End Sub

#End Region
End Class
