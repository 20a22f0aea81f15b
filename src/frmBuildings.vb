' Edits one building document record and the people or businesses linked to it. ShowModal either
' inserts a blank record at once or loads an existing one, then fills combos from dictionary
' datasets, binds the link grid and shows the dialog. FormDataGet copies the controls into
' mudtBuilding, and DataManage writes that record through CBLDoc only while mblnValueChange is
' set. Form_Closing uses menmActionType and mblnValueChange to save, delete the blank added
' record, or cancel the close. The grid shows people or businesses according to menmGridMode, and
' each mode keeps its own column layout in ghtSettings through SaveLayout and LoadLayout.
Imports Janus.Windows.GridEX

Partial Public Class frmBuildings
    Implements IEsourceHoster

#Region "Form declaration"
    Private Const MODULE_NAME As String = "frmBuildings"

    ''' <summary>
    ''' Key of the record being edited. In add mode DataManage sets it to the highest document ID
    ''' plus one. Every link query and every Link call in this form uses it as the document side.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Current mode. btnExit and btnReport switch it to update after saving, so Form_Closing then
    ''' treats an added record as kept rather than as a blank to delete.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes
    ''' <summary>
    ''' Working copy of the record. FormDataGet writes the control values into it, and cmdHistorical
    ''' replaces it with the record returned by the info form.
    ''' </summary>
    Private mudtBuilding As CBLDoc.Document
    ''' <summary>
    ''' Dirty flag. It gates the add and update branches of DataManage and is combined with
    ''' DigitalFilesView.ValueChange in Form_Closing. It is public, so code outside this form can
    ''' also set it.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mclsCensus As New CBLCensus
    Private mdsLink As New DataSet
    ''' <summary>
    ''' Chooses people or business links. It drives the link dataset, the column set, the layout
    ''' key, the picker view and which detail form opens.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum
    Private mstrYear As String
    Private mclsLink As New CBLLink
    ''' <summary>
    ''' Stays False until just before ShowDialog, so radio CheckedChanged events raised while the
    ''' form is being set up are ignored.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    Private menmDocType As CBLDoc.DocTypeEnum
    '-- "wasOpened" indicates whether detail form was opened in given form session (even for other grid element)
    Private mblnWasOpened As Boolean
    '-- last clicked detail id
    Private mintPrevDetailId As Integer = -1
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary datasets that back the combos. ControlsInit reloads all of them each time the
    ''' form opens, and OpenSource reloads mdsSource after a source is edited.
    ''' </summary>
    Public mdsSource As New DataSet
    Public mdsCity As New DataSet
    Public mdsCounty As New DataSet
    Public mdsTownship As New DataSet
    Public mdsState As New DataSet
    Public mdsCountry As New DataSet
    Public mdsStyle As New DataSet
    Public mdsStreet As New DataSet
    Private Enum StreetModeEnum
        smAdd = 1
        smUpdate = 2
    End Enum
    Private mintStreetID As Integer
    Private mstrStreet As String = ""
    Private mstrStreetNo As String = ""
    Private mstrFormerStreetName As String = ""
    Private mblnComboInsertUpdate As Boolean
    Private mblnNewStreet As Boolean
    ''' <summary>
    ''' Sort key and column table are cleared whenever the grid mode switches, so no sort state
    ''' carries over from one column set to the other.
    ''' </summary>
    Private clsSortKey As GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

#End Region

#Region "Form Public Methods"

    ''' <summary>
    ''' The call order matters. The record must exist, with its ID in mintDocumentID, before the
    ''' files view, TemplateHandle and LinkGrid use that ID. The dialog opens only after all loading
    ''' is done. Delete mode returns without showing anything.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")
        mintDocumentID = DocumentID
        menmDocType = DocType
        menmActionType = ActionType
        ' Registers the combo edit handlers for this form. Form_Closing removes them again, but
        ' only when the close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType

            Case Clooz.frmMain.enmActionTypes.atAdd
                ' Add mode always starts on the people grid.
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                ControlsInit()
                ' ControlsInit has just cleared the controls, so this reads an empty record whose
                ' lookup IDs are all 0 because every combo text is blank.
                mudtBuilding = FormDataGet()
                ' Must be True here, because the add branch of DataManage does nothing otherwise.
                ' The blank record is inserted now so the document has an ID for files and links.
                mblnValueChange = True
                DataManage(frmMain.enmActionTypes.atAdd, mudtBuilding)
                Me.DigitalFilesView.LoadView(mudtBuilding.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtBuilding.File)
                TemplateHandle()
                LinkGrid()

            Case Clooz.frmMain.enmActionTypes.atUpdate
                Dim objBuilding As New CBLDoc
                mudtBuilding = objBuilding.DocumentGet(CBLDoc.DocTypeEnum.dtBuilding, DocumentID)
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                ' A stored file that is not a picture is dropped from the working copy, so Shown
                ' does not try to display it and FormDataGet compares against an empty file name.
                If mudtBuilding.FileType <> "Picture" Then
                    mudtBuilding.File = ""
                    mudtBuilding.FileType = ""
                End If
                ' ControlsInit runs before FormDataFill because the combos need their data sources
                ' before their SelectedValue can be set.
                ControlsInit()
                LinkGrid()
                Me.DigitalFilesView.LoadView(mudtBuilding.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtBuilding.File)
                FormDataFill(mudtBuilding)
                mblnValueChange = False

            Case Clooz.frmMain.enmActionTypes.atDelete
                Exit Sub

        End Select

        ' The setter enables the controls, and in add mode it also clears the "last updated"
        ' label.
        Me.CurrentActionType = ActionType
        ' Overrides every earlier value of the flag. With a template the form starts dirty.
        ' Without one an added record starts clean, so closing it straight away deletes the blank
        ' row in Form_Closing without asking.
        If gblnUseTemplate = True Then mblnValueChange = True Else mblnValueChange = False

        ' From here on a radio change reloads the grid.
        mbFormLoaded = True
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Scales the picture box width to match the image's aspect ratio at the box's current height.
    ''' For an 800×600 image in a box 150 high, the ratio is 600/150 = 4, so the width becomes 800/4
    ''' = 200. Any failure shows a message naming the file.
    ''' </summary>
    Private Sub PictureShow(ByVal FilePath As String)
        Try
            Dim mimImage As Image = Image.FromFile(FilePath)
            Dim mdecHRatio As Decimal = mimImage.Height / picImage.Height
            picImage.SizeMode = PictureBoxSizeMode.StretchImage
            picImage.Width = mimImage.Width / mdecHRatio
            picImage.Image = mimImage
        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Close raises Form_Closing, which decides whether to save, delete or keep the form open.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#Region "Form Private Methods"

#End Region

#Region "Public Form Events"

    ''' <summary>
    ''' Save-and-close. It checks the street fields, saves the grid layout, updates the record and
    ''' closes without prompting.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim intOrigActionType As frmMain.enmActionTypes = Me.menmActionType

        Try
            If Me.menmActionType = Clooz.frmMain.enmActionTypes.atDelete Then Exit Sub
            ' A former street name is rejected when no current street is entered. The save is
            ' abandoned and the form stays open.
            If Me.cbmStreet.Text = "" And Me.txtFormerStreetName.Text <> "" Then
                MessageBox.Show("You entered Former Street Name but didn't filled Current Street name. Can't save record.", "Invalid entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            SaveLayout()
            ' Switching to update first means the record ShowModal inserted in add mode is updated
            ' rather than added again. Form_Closing then sees an update with no changes and closes
            ' quietly.
            Me.menmActionType = frmMain.enmActionTypes.atUpdate
            ' FormDataGet runs before DataManage as the argument, so if it detects a new preferred
            ' image its change to mblnValueChange is already in effect when DataManage tests the
            ' flag.
            Me.DataManage(Me.menmActionType, FormDataGet)
            mblnValueChange = False
            ' Both flags are cleared because Form_Closing ORs them, and either one would trigger
            ' the unsaved-data prompt.
            Me.DigitalFilesView.ValueChange = False
            Me.Close()

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                      "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                      "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the record through CBLDoc. Add and update only act when mblnValueChange is True,
    ''' while delete always acts. Document is ByRef, so when the field mudtBuilding is passed, the
    ''' new ID assigned on add lands in that field.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Document As CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange = True Then
                    Dim objDoc As New CBLDoc
                    ' The new key is the current maximum plus one. With a highest document ID of
                    ' 41, the record is stored as 42, and 42 is also published in
                    ' gintLastAddedRecordId.
                    mintDocumentID = objDoc.MaxDocIDGet + 1
                    Document.ID = mintDocumentID
                    objDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Document)
                    gintLastAddedRecordId = mintDocumentID
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange = True Then
                    Dim objDoc As New CBLDoc
                    objDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Document)
                End If
            Case frmMain.enmActionTypes.atDelete
                Dim objDoc As New CBLDoc
                objDoc.DocumentManage(frmMain.enmActionTypes.atDelete, Document)
        End Select

    End Sub

    ''' <summary>
    ''' Rebinds the link grid for the current mode. LoadLayout runs first. If a saved layout was
    ''' applied, CurrentLayout is set and the structure, caption and sort setup below is skipped. If
    ''' the mode is neither people nor business, the grid is not rebound.
    ''' </summary>
    Private Sub LinkGrid()
        LoadLayout()

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            ' Rows are the links of this document, so for a newly added record the grid starts
            ' empty unless a template added links.
            mdsLink = mclsLink.LinkDataGet(CBLLink.LinkTypeEnum.ltDocumentToPeople, Me.mintDocumentID)

            With Me.grdLink
                .SetDataBinding(mdsLink, mdsLink.Tables(0).TableName)
                ' Runs only when no saved layout exists for this mode, which is the first time or
                ' after the layout setting was removed.
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    '-- set captions and sorting order for columns
                    GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                                      "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    '-- set "Details" column to have check boxes with custom values (0 and 1), otherwise they will be represented
                    '-- as 1 and -1 (CBLink.ItemDetailExists() function expects 0 or 1 as "details exist" value).
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    SetPeopleGridColumnWidth(grdLink, True, 0, "Line")
                    ' Default order is by surname and then given name. A saved layout replaces it.
                    SortGridByColumn(grdLink, "Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            End With

        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            mdsLink = mclsLink.LinkDataGet(CBLLink.LinkTypeEnum.ltDocumentToBusiness, Me.mintDocumentID)

            With Me.grdLink
                .SetDataBinding(mdsLink, mdsLink.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    '-- set captions and sorting order for columns
                    GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                    GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                                      "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                    '-- set "Details" column to have check boxes with custom values (0 and 1), otherwise they will be represented
                    '-- as 1 and -1 (CBLink.ItemDetailExists() function expects 0 or 1 as "details exist" value).
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    SetBusinessGridColumnWidth(grdLink, True, 0, "Line")
                    SortGridByColumn(grdLink, "Business/Organization Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            End With
        End If

        'avoid the selection of the first row. If we're coming from a first save, selection of first row is not wanted
        If grdLink.SelectedItems.Count <> 0 Then grdLink.SelectedItems.Remove(Me.grdLink.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Clears the form, caps input lengths, reloads every dictionary list and binds the combos. It
    ''' runs on both add and update, before any values are filled in.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' Length caps on the free-text boxes. The combo boxes get their caps through their TextBox
        ' below.
        Me.txtPersonalFileID.MaxLength = 50
        Me.txtFormerStreetName.MaxLength = 255
        Me.txtStreetNumber.MaxLength = 50
        Me.txtYearBuilt.MaxLength = 50

        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cbmStreet.TextBox.MaxLength = 100
        Me.cboStyle.TextBox.MaxLength = 100
        Me.cboTownship.TextBox.MaxLength = 100

        '-- set primary key for street combo binding 
        Dim pk(0) As DataColumn

        ' The street list is fetched separately because the multi-column combo is bound directly
        ' to its table by ComboBind rather than through ComboInit.
        Me.mdsStreet = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreet)
        pk(0) = Me.mdsStreet.Tables(0).Columns("StreetID")
        Me.mdsStreet.Tables(0).PrimaryKey = pk

        Me.mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        Me.mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        Me.mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        Me.mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        Me.mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        Me.mdsStyle = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmType)
        Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)

        ComboInit(Me.cboCity, Me.mdsCity, "CityID", "City")
        ComboInit(Me.cboCountry, Me.mdsCountry, "CountryID", "Country")
        ComboInit(Me.cboCounty, Me.mdsCounty, "CountyID", "County")
        ComboInit(Me.cboState, Me.mdsState, "StateID", "State")
        ComboInit(Me.cboStyle, Me.mdsStyle, "TypeID", "Type")
        ComboInit(Me.cboTownship, Me.mdsTownship, "TownshipID", "Township")
        ' The source combo uses a shared column-name constant instead of a literal column name.
        ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)

        ' Sorting and autocomplete are turned off for the multi-column street combo.
        Me.cbmStreet.DropDownList.AutomaticSort = False
        Me.cbmStreet.AutoComplete = False

        ComboBind(Me.cbmStreet)
    End Sub

    ''' <summary>
    ''' Copies a loaded record into the controls. A lookup ID of 0 means none and clears the combo
    ''' through Nothing. FormDataGet maps a blank combo back to 0, so an empty field survives a load
    ''' and save unchanged.
    ''' </summary>
    Private Sub FormDataFill(ByVal Building As CBLDoc.Document)

        Me.cboCity.SelectedValue = IIf(Building.CityID = 0, Nothing, Building.CityID)
        Me.cboCountry.SelectedValue = IIf(Building.CountryID = 0, Nothing, Building.CountryID)
        Me.cboCounty.SelectedValue = IIf(Building.CountyID = 0, Nothing, Building.CountyID)
        Me.cboState.SelectedValue = IIf(Building.StateID = 0, Nothing, Building.StateID)
        ' The street combo is multi-column, so it is set through Value, which matches StreetID,
        ' the ValueMember set in ComboBind.
        Me.cbmStreet.Value = IIf(Building.StreetID = 0, Nothing, Building.StreetID)

        Me.cboStyle.SelectedValue = IIf(Building.TypeID = 0, Nothing, Building.TypeID)
        Me.cboTownship.SelectedValue = IIf(Building.TownshipID = 0, Nothing, Building.TownshipID)
        ' The source combo is stored in the record's TitleID field.
        Me.cboSource.SelectedValue = IIf(Building.TitleID = 0, Nothing, Building.TitleID)

        Me.txtPersonalFileID.Text = Building.PersonalFileID
        ' The former street name is not part of the record. It is read from the FormerStreetName
        ' column of the selected street row, and stays blank when no street matched.
        If Not Microsoft.VisualBasic.IsNothing(Me.cbmStreet.SelectedItem) Then
            Me.txtFormerStreetName.Text = Me.cbmStreet.SelectedItem.row.item("FormerStreetName")
        Else
            Me.txtFormerStreetName.Text = ""
        End If
        Me.txtYearBuilt.Text = Building.Year
        ' The street number is kept in the record's Extra1 field.
        Me.txtStreetNumber.Text = Building.Extra1
        Me.txtDescription.Text = Building.Description
        ' The label is set only when UpdatedBy is non-empty, so a record with no editor leaves the
        ' label as ControlsInit cleared it.
        If Building.UpdatedBy.Length > 0 Then Me.lblUpdated.Text = "Last Updated By: " & Building.UpdatedBy & " " & Building.UpdateDate


    End Sub

    ''' <summary>
    ''' Writes the control values into the field mudtBuilding and returns it, so after any call the
    ''' field already reflects the form. It also stamps the date and user on every call, even when
    ''' nothing will be saved.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        mudtBuilding.ID = Me.mintDocumentID
        mudtBuilding.PersonalFileID = Me.txtPersonalFileID.Text
        mudtBuilding.Year = Me.txtYearBuilt.Text
        mudtBuilding.Extra1 = Me.txtStreetNumber.Text
        mudtBuilding.Description = Me.txtDescription.Text

        ' A blank combo text gives 0 regardless of any stale selection. IIf evaluates both
        ' branches, so SelectedValue, and GetValue for the street, are read even when the text is
        ' blank; only the result is chosen by the test.
        mudtBuilding.CityID = IIf(Me.cboCity.Text.Length = 0, 0, Me.cboCity.SelectedValue)
        mudtBuilding.CountryID = IIf(Me.cboCountry.Text.Length = 0, 0, Me.cboCountry.SelectedValue)
        mudtBuilding.CountyID = IIf(Me.cboCounty.Text.Length = 0, 0, Me.cboCounty.SelectedValue)
        mudtBuilding.StateID = IIf(Me.cboState.Text.Length = 0, 0, Me.cboState.SelectedValue)
        ' The street ID comes from the StreetID column of the drop-down's current row, not from
        ' the combo's displayed text.
        mudtBuilding.StreetID = IIf(Me.cbmStreet.Text.Length = 0, 0, Me.cbmStreet.DropDownList.GetValue("StreetID"))
        mudtBuilding.TypeID = IIf(Me.cboStyle.Text.Length = 0, 0, Me.cboStyle.SelectedValue)
        mudtBuilding.TownshipID = IIf(Me.cboTownship.Text.Length = 0, 0, Me.cboTownship.SelectedValue)
        mudtBuilding.TitleID = IIf(Me.cboSource.Text.Length = 0, 0, Me.cboSource.SelectedValue)
        ' Takes the document type passed to ShowModal, which is dtNothing when the caller omitted
        ' it.
        mudtBuilding.DocumentTypeID = menmDocType

        ' The comparison is made before the file name is overwritten, so choosing a different
        ' preferred image marks the form dirty even when no text changed.
        If mudtBuilding.File <> Me.DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtBuilding.File = Me.DigitalFilesView.PreferredImage
        ' A non-empty file is always marked as a picture. An empty file leaves FileType as it was.
        If Not String.IsNullOrEmpty(mudtBuilding.File) Then mudtBuilding.FileType = "Picture"

        Try
            ' A thumbnail is rebuilt only when the picture file exists. If building it fails, a
            ' message is shown, the previous thumbnail value is kept and the rest of the record is
            ' still returned.
            If mudtBuilding.FileType = "Picture" And System.IO.File.Exists(mudtBuilding.File) Then
                mudtBuilding.Thumbnail = cDBImage.CreateThumbnailBytes(mudtBuilding.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtBuilding.File & "' is inaccessible or wrong format.")
        End Try

        mudtBuilding.UpdateDate = Now.Date
        mudtBuilding.UpdatedBy = gstrUserName

        Return mudtBuilding
    End Function

    ''' <summary>
    ''' Clears the controls through the shared helper, and also the picture, which that helper call
    ''' does not reset here.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        'clear image
        Me.picImage.Image = Nothing
    End Sub

    ''' <summary>
    ''' Setting the mode also sets control availability. Add and update enable everything. Delete
    ''' disables every control except Cancel and clears the "last updated" label.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return Me.menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    Me.menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    Me.lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    Me.menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True

                Case frmMain.enmActionTypes.atDelete
                    Me.menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    Me.btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter uses the personal file ID box as the indicator. The setter walks only the form's
    ''' direct child controls, and controls nested in containers follow their parent's Enabled
    ''' state.
    ''' </summary>
    Private Property FormControlsEnabled As Boolean
        Get
            Return Me.txtPersonalFileID.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim iControl As Windows.Forms.Control = New Windows.Forms.Control
            For Each iControl In Me.Controls
                iControl.Enabled = Value
            Next
        End Set
    End Property


    ''' <summary>
    ''' After the user confirms, it clears the attached files and deletes the record. It then drops
    ''' the dirty flag and switches to delete mode, so Form_Closing, which handles only update and
    ''' add, neither prompts nor deletes again.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtBuilding)
                mblnValueChange = False
                FormDataClear()
                CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker for the current mode and links each chosen ID to this document. LinkIDs is
    ''' a comma-separated list, so "12,40" gives two Link calls. The grid is then reloaded and the
    ''' row whose PersonID or BusinessID matches the first ID, 12, is selected.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Dim iLinkID As String()

        Try

            Dim frmLink As New frmLink
            Dim ds As New DataSet
            Dim objCommon As New CBLCommon
            Dim objCensus As New CBLCensus

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ds = objCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                frmLink.ShowModal(ds, "", "", "People")

            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                ds = objCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                frmLink.ShowModal(ds, "", "", "Business")
            End If

            Dim iSelectedLinkID As String
            ' An empty LinkIDs string, for example when the picker was closed without a choice,
            ' links nothing, but the grid is still reloaded.
            If frmLink.LinkIDs.Length > 0 Then
                iLinkID = frmLink.LinkIDs.Split(","c)
                For Each iSelectedLinkID In iLinkID
                    Dim objLink As New CBLLink
                    Dim intReturnCode As Integer

                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        ' Each picked ID goes through CInt, so a non-numeric entry raises an
                        ' exception; it is reported by the Catch below, after any earlier IDs were
                        ' already linked.
                        intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToPeople, Me.mintDocumentID, CInt(iSelectedLinkID), -1)
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, Me.mintDocumentID, CInt(iSelectedLinkID), -1)
                    End If
                Next
            End If
            LinkGrid()

            If frmLink.LinkIDs.Length > 0 Then
                Dim gridRow As Janus.Windows.GridEX.GridEXRow
                For Each gridRow In grdLink.GetRows
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        If gridRow.Cells.Item("PersonID").Value = iLinkID(0) Then
                            'found!
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(gridRow.Position)
                            grdLink.Row = gridRow.Position
                            Exit For
                        End If
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        If gridRow.Cells.Item("BusinessID").Value = iLinkID(0) Then
                            'found!
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(gridRow.Position)
                            grdLink.Row = gridRow.Position
                            Exit For
                        End If
                    End If
                Next
                grdLink.Select()
            End If
            ' The picker form and dataset are disposed and a garbage collection is forced after
            ' each link session.
            frmLink.Dispose()
            frmLink = Nothing
            ds.Dispose()
            ds = Nothing
            objCensus = Nothing
            objCommon = Nothing
            System.GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the link in the grid's current row. The row's link ID comes from the "ID" column,
    ''' not the person or business ID. Only that one row is unlinked even when several rows are
    ''' selected, and the grid is then reloaded.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Dim intReturnCode As Integer
        Dim objLink As CBLLink

        Try
            Dim objCommon As New CBLCommon
            Dim objCensus As New CBLCensus
            Dim ds As New DataSet

            ' With no selected row nothing is unlinked and the grid is not reloaded.
            If grdLink.SelectedItems.Count = 0 Then Exit Sub

            objLink = New CBLLink
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                intReturnCode = objLink.UnLink(CBLLink.LinkTypeEnum.ltDocumentToPeople, CInt(grdLink.GetRow.Cells.Item("ID").Value), -1)
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                intReturnCode = objLink.UnLink(CBLLink.LinkTypeEnum.ltDocumentToBusiness, CInt(grdLink.GetRow.Cells.Item("ID").Value), -1)
            End If
            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the detail form for the current link row, titled with the person's name or the
    ''' business name. The user may copy data from the last detail opened. The Details flag is
    ''' refreshed by reloading the grid, and the cursor returns to the same row index.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim intPrevPrevID As Integer = -1
        Dim blnOpenNew As Boolean = False

        If grdLink.RowCount > 0 And Not (grdLink.GetRow Is Nothing) Then
            Dim intID As Integer = CInt(grdLink.GetRow.Cells.Item("ID").Value)
            Dim ivRow As Integer = grdLink.Row
            Dim istrValue As String
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                istrValue = grdLink.GetRow.Cells.Item("Given Name").Value & Space(1) & grdLink.GetRow.Cells.Item("Surname").Value
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                istrValue = grdLink.GetRow.Cells.Item("Business/Organization Name").Value
            End If
            ' Details holds 0 or 1, as set up in LinkGrid, so blnOpenNew is True only for a link
            ' that has no detail data yet.
            blnOpenNew = Not CBool(grdLink.GetRow.Cells.Item("Details").Value)
            'figure out what to do.
            'if the currently selected grid item has already been opened then don't ask to change
            'values on the screen. If the currently selected item is not open then ask to change values to the previous values.
            If blnOpenNew AndAlso intID <> mintPrevDetailId AndAlso mblnWasOpened Then
                If MsgBox("Do you want to fill the detail form with the previous data?", vbYesNo, "Copy Data") = MsgBoxResult.Yes Then
                    intPrevPrevID = mintPrevDetailId
                End If
            End If

            If grdLink.RowCount > 0 And menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                Dim frmBuildingPeople As New frmBuildingPeopleDetail
                frmBuildingPeople.Text = istrValue
                frmBuildingPeople.ShowModal(Me, intID, intPrevPrevID)
            End If

            If grdLink.RowCount > 0 And menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                Dim frmBuildingBusiness As New frmBuildingBusinessDetail
                frmBuildingBusiness.Text = istrValue
                frmBuildingBusiness.ShowModal(Me, intID, intPrevPrevID)
            End If
            ' Remembers that a detail form was opened in this mode and which link it was. The
            ' radio handlers reset the first value when the mode changes.
            mblnWasOpened = True
            mintPrevDetailId = intID

            ' The grid is reloaded so a changed Details flag shows. The row is restored by its
            ' position index, which points at a different link if the reload changed the order.
            LinkGrid()
            grdLink.Row = ivRow
        End If
    End Sub

    ''' <summary>
    ''' Decides what closing means. Update with changes asks to save, and No still closes. Add with
    ''' changes asks to discard: Yes deletes the blank record inserted by ShowModal, No keeps the
    ''' form open. Add without changes deletes that record silently. Delete mode does nothing.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim intOrigActionType As Clooz.frmMain.enmActionTypes

        Try
            ' Changes made only in the files view also count as unsaved data.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange
            If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange = True Then
                    If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                              "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        SaveLayout()
                        DataManage(frmMain.enmActionTypes.atUpdate, Me.FormDataGet)
                    End If
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = True Then
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtBuilding)
                Else
                    ' Cancelling the close keeps the form open, and the combo handlers stay
                    ' registered.
                    e.Cancel = True
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                DataManage(frmMain.enmActionTypes.atDelete, mudtBuilding)
            End If

            ' Handlers are removed only when the form really closes, to pair with the registration
            ' in ShowModal. A failed save lands in a Catch, which shows a message while the close
            ' still goes ahead.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False) 'remove handlers

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' -1 asks OpenSource to create a new source rather than open an existing one.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        OpenSource(-1)
    End Sub

    ''' <summary>
    ''' Binds the street combo to the street table. StreetID is the hidden value member, and Street
    ''' is the text shown. FormerStreetName stays in the drop-down because FormDataFill reads it
    ''' from the selected row.
    ''' </summary>
    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
        With cbmStreet
            .DataSource = Me.mdsStreet.Tables(0)
            .DropDownList.RetrieveStructure()
            .DisplayMember = "Street"
            .ValueMember = "StreetID"
            .DropDownList.Columns("StreetID").Visible = False
            .DropDownList.Columns("StreetNo").Position = 0
            .DropDownList.Columns("StreetNo").Visible = False
            .DropDownList.Columns("Street").Position = 1
            .DropDownList.Columns("FormerStreetName").Position = 2
        End With


    End Sub

    ''' <summary>
    ''' Opens the building info form on the current record. Whatever Building it exposes afterwards
    ''' becomes the working copy, so its fields go out with the next save. This handler does not set
    ''' mblnValueChange.
    ''' </summary>
    Private Sub cmdHistorical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistorical.Click
        Try
            Dim frmBuildingInfo As New frmBuildingInfo
            frmBuildingInfo.ShowModal(Me, frmMain.enmActionTypes.atUpdate, mudtBuilding)

            mudtBuilding = frmBuildingInfo.Building

        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the global template to a newly added record: files, personal file ID, source, and
    ''' people and business links. The links are written at once against mintDocumentID, so the
    ''' record must already have been inserted. ShowModal sets mblnValueChange again afterwards from
    ''' gblnUseTemplate.
    ''' </summary>
    Private Sub TemplateHandle()
        'if template is used:
        If gblnUseTemplate = True Then

            'copy images and other files
            Me.DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)

            'copy Personal File Id
            Me.txtPersonalFileID.Text = gstrTemplatePersonalFileID

            'copy source
            Me.cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            'copy linked people gaintTemplateLinkedPeople
            'copy linked business gaintTemplateLinkedBusiness
            Dim objLink As New CBLLink
            Dim intReturnCode As Integer
            Dim intLinkID As Integer
            Dim intLinkedPeople As Integer()
            Dim intLinkedBusiness As Integer()

            ' A template with no people or business array links nothing of that kind.
            If gaintTemplateLinkedPeople IsNot Nothing Then
                intLinkedPeople = gaintTemplateLinkedPeople
                For Each intLinkID In intLinkedPeople
                    intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToPeople, Me.mintDocumentID, CStr(intLinkID), -1)
                Next
            End If

            If gaintTemplateLinkedBusiness IsNot Nothing Then
                intLinkedBusiness = gaintTemplateLinkedBusiness
                For Each intLinkID In intLinkedBusiness
                    intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, Me.mintDocumentID, CStr(intLinkID), -1)
                Next
            End If


        End If
        'otherwise don't do anything but
        mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Saves pending changes, then opens the building report for the current grid mode. Saving
    ''' switches the mode to update, so an added record is then kept on close instead of deleted.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim intOrigActionType As frmMain.enmActionTypes

        Try
            'if current screen contents arent saved, then save before printing
            If mblnValueChange = True Then
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                Me.DataManage(frmMain.enmActionTypes.atUpdate, Me.FormDataGet)
            End If
            ' Cleared even when nothing was saved, so closing after printing does not prompt.
            mblnValueChange = False

            'build choices screen
            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New frmReportView()

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                ' The business grid picks the business report path. Every other mode picks the
                ' people report path.
                frmReport.ShowBuildingReport(mudtBuilding.ID, CInt(mudtBuilding.DocumentTypeID), "Buildings\Building\Business")
            Else
                frmReport.ShowBuildingReport(mudtBuilding.ID, CInt(mudtBuilding.DocumentTypeID), "Buildings\Building\People")
            End If

            ' The cursor is restored on both the normal path and the error path.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Creates a blank person or business, links it to this document and opens its detail form,
    ''' which requires a name. OK copies the entered name into the new record and saves it. Cancel
    ''' unlinks it and deletes the record, so nothing is left behind.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Dim blnOpenNew As Boolean = False
        Dim intPrevPrevID As Integer = -1
        Try
            Dim objCommon As New CBLCommon
            Dim objLink As New CBLLink
            Dim objSQLPeople As New CBLPeople
            Dim objSQLBusiness As New CBLBusiness
            Dim udtPerson As CBLPeople.Person
            Dim udtBusiness As CBLBusiness.Business
            Dim intID As Integer
            Dim strName As String
            Dim intReturnCode As Integer


            Select Case Me.menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    udtPerson = New CBLPeople.Person
                    udtPerson.Surname = ""
                    udtPerson.Given = ""
                    udtPerson.Prefix = ""
                    udtPerson.Suffix = ""
                    ' The new person's key is the highest person ID plus one, stored as a string.
                    udtPerson.PersonID = CStr(objSQLPeople.MaxIDGet + 1)
                    udtPerson.UpdateDate = Now.Date
                    udtPerson.UpdatedBy = gstrUserName
                    objSQLPeople.PersonAdd(udtPerson)

                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    udtBusiness = New CBLBusiness.Business
                    udtBusiness.BusinessID = CStr(objSQLBusiness.MaxIDGet + 1)
                    udtBusiness.UpdateDate = Now.Date
                    udtBusiness.UpdatedBy = gstrUserName
                    objSQLBusiness.BusinessAdd(udtBusiness)
            End Select

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ' The link ID is computed as the highest link ID plus one before Link runs. That
                ' value then serves as the new link's ID for the detail form, the unlink on cancel
                ' and the row search. For example, a maximum of 57 gives 58.
                intID = MaxIDGet("tblPeopleFileLink", "ID") + 1
                intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToPeople, Me.mintDocumentID, udtPerson.PersonID, -1)
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                intID = MaxIDGet("tblBusinessFileLink", "ID") + 1
                intReturnCode = objLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, Me.mintDocumentID, udtBusiness.BusinessID, -1)
            End If

            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                strName = "New Person Link (Building)"
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                strName = "New Business Link (Building)"
            End If

            ' Same copy prompt as in the double-click handler, but without the Details check,
            ' since a new link never has details.
            If intID <> mintPrevDetailId AndAlso mblnWasOpened Then
                If MsgBox("Do you want to fill the detail form with the previous data?", vbYesNo, "Copy Data") = MsgBoxResult.Yes Then
                    intPrevPrevID = mintPrevDetailId
                End If
            End If

            Select Case Me.menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    Dim frmBuildingPeople As New frmBuildingPeopleDetail
                    frmBuildingPeople.Text = strName
                    frmBuildingPeople.RequireName = True
                    frmBuildingPeople.ShowModal(Me, intID, intPrevPrevID)
                    ' The name requirement is switched off again once the dialog returns.
                    frmBuildingPeople.RequireName = False

                    If frmBuildingPeople.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtPerson.Surname = frmBuildingPeople.DetailData.Surname
                        udtPerson.Given = frmBuildingPeople.DetailData.GivenName
                        objSQLPeople.PersonUpdate(udtPerson)
                        mblnWasOpened = True
                        mintPrevDetailId = intID
                    Else
                        ' The link is undone with the same predicted link ID, and then the person
                        ' created above is deleted.
                        intReturnCode = objLink.UnLink(Me.menmGridMode, intID, -1)
                        objSQLPeople.PersonDelete(udtPerson.PersonID.ToString())
                    End If
                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    Dim frmBuildingBusiness As New frmBuildingBusinessDetail
                    frmBuildingBusiness.Text = strName
                    frmBuildingBusiness.RequireCompanyName = True
                    frmBuildingBusiness.ShowModal(Me, intID, intPrevPrevID)
                    frmBuildingBusiness.RequireCompanyName = False

                    If frmBuildingBusiness.DialogResult = Windows.Forms.DialogResult.OK Then
                        udtBusiness.BusinessName = frmBuildingBusiness.DetailData.Name
                        objSQLBusiness.BusinessUpdate(udtBusiness)
                        mblnWasOpened = True
                        mintPrevDetailId = intID
                    Else
                        intReturnCode = objLink.UnLink(Me.menmGridMode, intID, -1)
                        objSQLBusiness.BusinessDelete(udtBusiness.BusinessID.ToString())
                    End If

            End Select
            ' After the reload, the row with the new link ID is selected. After a cancel no row
            ' matches, so the selection is left as it was.
            LinkGrid()

            Dim gridRow As Janus.Windows.GridEX.GridEXRow
            For Each gridRow In grdLink.GetRows
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                    If gridRow.Cells.Item("ID").Value = intID Then
                        'found!
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(gridRow.Position)
                        grdLink.Row = gridRow.Position
                        Exit For
                    End If
                ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    If gridRow.Cells.Item("ID").Value = intID Then
                        'found!
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(gridRow.Position)
                        grdLink.Row = gridRow.Position
                        Exit For
                    End If
                End If
            Next
            grdLink.Select()

        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Switches the grid to people. The outgoing mode's layout is saved first, because SaveLayout
    ''' keys the layout by the current menmGridMode. The copy prompt is reset so a detail from the
    ''' other mode is never offered.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If mbFormLoaded = False Then Exit Sub

        If radioPeople.Checked = True Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the people handler for business links.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If mbFormLoaded = False Then Exit Sub

        If radioBusiness.Checked = True Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If
    End Sub

    ''' <summary>
    ''' The stored picture is shown only after the form is visible, and only when the record has a
    ''' file marked as a picture.
    ''' </summary>
    Private Sub frmBuildings_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If (Not String.IsNullOrEmpty(mudtBuilding.File)) And mudtBuilding.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(mudtBuilding.File)
        End If
    End Sub

    'save settings (funcs LoadLayout and SaveLayout differentiate)
    Private Sub SaveLayout()
        ' The key depends on the grid mode, so people and business layouts are stored separately.
        ' The old entry is removed and the settings are saved before the encoded new layout is
        ' added to ghtSettings, because Hashtable.Add throws on an existing key.
        Dim strLayoutString As String
        Dim strKey As String

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strKey = "LinkGrid Buildings"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strKey = "LinkGrid Buildings Business"
        End If

        strLayoutString = Me.grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strKey) Then
            ghtSettings.Remove(strKey)
            SettingsSave(ghtSettings)
        End If
        strLayoutString = EncodeXMLString(strLayoutString)
        ghtSettings.Add(strKey, strLayoutString)
    End Sub

    ''' <summary>
    ''' Clears the current layout first, so LinkGrid's "no layout" check rebuilds the columns when
    ''' nothing is stored. A stored layout is decoded and becomes the grid's only layout. The grid
    ''' behaviour settings at the end are applied on every call.
    ''' </summary>
    Private Sub LoadLayout()
        Me.grdLink.CurrentLayout = Nothing

        Dim strLayoutString As String
        Dim strKey As String

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strKey = "LinkGrid Buildings"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strKey = "LinkGrid Buildings Business"
        End If

        ' In Visual Basic a Nothing string compares equal to "", so a mode that is neither people
        ' nor business skips loading.
        If strKey <> "" Then
            If ghtSettings.ContainsKey(strKey) Then
                strLayoutString = ghtSettings.Item(strKey)
                If strLayoutString <> "" Then
                    strLayoutString = DecodeXMLString(strLayoutString)
                    Dim tmpLayout As New GridEXLayout
                    tmpLayout.LayoutString = strLayoutString
                    Me.grdLink.Layouts.Clear()
                    Me.grdLink.Layouts.Add(tmpLayout)
                    Me.grdLink.CurrentLayout = tmpLayout
                End If
            End If
        End If
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.DisplayCurrentColumnError
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = InheritableBoolean.True
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation

    End Sub

    ''' <summary>
    ''' Moves focus into the description box when its tab is selected.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If uitabDesc.Selected Then
            Me.txtDescription.Focus()
        End If
    End Sub

#End Region

#Region "IESourceHoster Implementation"
    ''' <summary>
    ''' An ID of -1 opens the source form to create a new source. Any other ID is looked up to get
    ''' its DocumentTypeID, and the matching source editor opens in update mode. When the editor
    ''' reports it closed OK, the source list is reloaded and the same source reselected, so edits
    ''' to its name show in the combo.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try
            Dim intID As Integer = CInt(iID)
            'if id is blank id then add a new source jounal
            If intID = -1 Then
                Dim frmSources As New frmSources()
                frmSources.ShowModal(intID)

                If intID > -1 Then

                    Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intID
                End If
            Else
                'figure out what type of source you want to call

                Dim blnRefresh As Boolean = False
                Dim lngID As Long = intID
                ' The shared command's parameters are cleared before this query's parameters are
                ' built.
                MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim arrParams As New ArrayList
                Dim prmLookUp As New OleDb.OleDbParameter("SourceID", intID)
                arrParams.Add(prmLookUp)
                Dim ds As DataSet = CType(MCommon.gclsDAClooz.SPExecute("qrySourceGetByID", _
                                                                           COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                                                                           arrParams), DataSet)
                ' Reads the first returned row. An unknown source ID returns no row, raises an
                ' exception and is reported by the Catch.
                Dim lngDocType As Long = ds.Tables(0).Rows(0).Item("DocumentTypeID")

                ' A zero type is replaced with the fixed value 97 before the match below.
                If lngDocType = 0 Then lngDocType = 97
                ' A type matching none of these cases opens no form and leaves blnRefresh False.
                Select Case lngDocType
                    Case CBLDoc.DocTypeEnum.dtSourcesBook
                        Dim frmSourceBook As New frmSourceBook
                        frmSourceBook.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceBook.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                        Dim frmSourceCertificate As New frmSourceCertificate
                        frmSourceCertificate.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceCertificate.IsClosedOK

                    ' Register, document and image sources all use the same register form.
                    Case CBLDoc.DocTypeEnum.dtSourcesRegister
                        Dim frmSourceRegister As New frmSourceRegister
                        frmSourceRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceRegister.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesDocument
                        Dim frmSourceRegister As New frmSourceRegister
                        frmSourceRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceRegister.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesImage
                        Dim frmSourceRegister As New frmSourceRegister
                        frmSourceRegister.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceRegister.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesJournal
                        Dim frmSourceJournal As New frmSourceJournal
                        frmSourceJournal.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceJournal.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                        Dim frmSourceNewspaper As New frmSourceNewspaper
                        frmSourceNewspaper.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceNewspaper.IsClosedOK

                    Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Dim frmSourceWeb As New frmSourceWeb
                        frmSourceWeb.ShowModal(frmMain.enmActionTypes.atUpdate, CType(lngDocType, CBLDoc.DocTypeEnum), CStr(lngID), 0, True)
                        blnRefresh = frmSourceWeb.IsClosedOK
                End Select
                ' The dictionary is reloaded before reselecting, so the combo shows the source as
                ' the editor left it.
                If blnRefresh = True And lngID > -1 Then

                    Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intID
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: " & PROJECT_NAME & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region

End Class
