' Edits one UK census record for a chosen census year and manages the people linked to it.
' ShowModal is the entry point. In add mode it saves a blank record straight away so that links
' have a document ID to attach to. In update mode it loads the stored record. In both modes it
' fills the lookup combos, the linked-people grid and the digital files view before showing the
' dialog. FormDataGet collects the controls into mudtCensus and DataManage writes it through
' CBLDoc. The exit, report and closing handlers use the action mode and the mblnValueChange flag
' to decide whether to save, keep or delete the record. The link, unlink, new-person and
' double-click handlers write links through CBLCensus and then call LinkGrid to reload the grid,
' whose layout SaveLayout and LoadLayout keep in ghtSettings.
Imports System.ComponentModel
Imports System.IO
Imports Clooz.CBLCensus
Imports Janus.Windows.GridEX

''' <summary>
''' Implementing IEsourceHoster lets OpenSource be called to create or open a source and then
''' refresh cboSource.
''' </summary>
Public Class frmUKCensus
    Implements Clooz.IEsourceHoster

    ''' <summary>
    ''' ID of the census document being edited. It stays -1 until ShowModal receives an ID or
    ''' DataManage assigns the next free ID in add mode. Link loading, linking and UpdateVitals all
    ''' key on it.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Holds the current mode. ShowModal sets it through CurrentActionType. btnExit and btnReport
    ''' switch it straight to atUpdate once the record is written, so the closing handler then
    ''' treats an added record as one to keep rather than one to discard.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' The record held by the form. FormDataGet writes into this field and returns it, so after a
    ''' save it holds what was written. btnDelete and the closing handler delete this same record.
    ''' </summary>
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' Dirty flag. DataManage writes adds and updates only while it is True. The closing handler
    ''' ORs in the digital files view's own flag before deciding whether to prompt.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Census data access used to load the link grid and to link and unlink details when btnNew
    ''' adds a person.
    ''' </summary>
    Private mclsCensus As New CBLCensus
    Private mdsLinkToBusiness As New DataSet
    ''' <summary>
    ''' Rows last bound to grdLink by LinkGrid. UpdateVitals passes them to CheckVitalUpdates, so
    ''' they reflect the grid as of its last reload.
    ''' </summary>
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Chooses which kind of record btnNew creates. The radio handlers switch it, but ControlsInit
    ''' disables radioBusiness.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum = CBLLink.LinkTypeEnum.ltDocumentToPeople
    ''' <summary>
    ''' Census year passed to ShowModal. It drives the caption, labels and hidden fields in
    ''' ControlsInit, the fixed date in FormDataGet, which detail form opens, and every CensusLink
    ''' and CensusUnLink call.
    ''' </summary>
    Private menmUKCensusType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Set once a detail form has been opened in the current grid mode. Together with
    ''' mintPrevDetailId it decides whether FillDetails is consulted for a previous detail to hand
    ''' to the next detail form. The radio handlers reset it.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' ID of the last detail opened or added, with -1 meaning none. btnUnLink resets it when that
    ''' same detail row is unlinked, so the removed row is not passed on as the previous detail.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    ''' <summary>
    ''' Stays False until ShowModal has finished setup, so the radio handlers ignore CheckedChanged
    ''' events raised while the controls are cleared and filled.
    ''' </summary>
    Private mbFormLoaded As Boolean = False

    ''' <summary>
    ''' Lookup source for all the combo data sets below. ControlsInit and OpenSource reload from it.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Lookup tables bound to the combos. cboDistrict, cboDistrict2, cboRD and cboSRD are all bound
    ''' to the single mdsDistrict table.
    ''' </summary>
    Public mdsCity As New DataSet
    Public mdsCounty As New DataSet
    Public mdsCountry As New DataSet
    Public mdsParish As New DataSet
    Public mdsSource As New DataSet
    Public mdsPlace1 As New DataSet
    Public mdsPlace3 As New DataSet
    Public mdsDistrict As New DataSet
    Public mdsVillage As New DataSet

    ''' <summary>
    ''' Grid sort state. The radio handlers set clsSortKey and htCol back to Nothing whenever the
    ''' grid mode changes.
    ''' </summary>
    Private clsSortKey As GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

    ''' <summary>
    ''' UKCensus picks the census year and DocumentID the record to edit. Add mode clears the
    ''' controls, builds a record from them and saves it at once, setting mblnValueChange True first
    ''' so that DataManage writes. The form then has a real document ID before TemplateHandle links
    ''' template people to it. Update mode loads the record and fills the controls. Delete mode
    ''' returns without showing the dialog.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal UKCensus As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As Integer = -1, Optional ByVal Year As String = "")
        mintDocumentID = DocumentID
        menmUKCensusType = UKCensus
        menmActionType = ActionType
        ' The combo handlers are attached before any control is filled. The closing handler
        ' detaches them with False, but only when the close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        Dim clsDir As CBLDoc
        Select Case ActionType

            Case frmMain.enmActionTypes.atAdd
                ControlsInit()
                ' FormDataGet runs on freshly cleared controls with the ID that was passed in (-1
                ' by default). DataManage then replaces that ID with MaxDocIDGet()+1, so a highest
                ' stored ID of 120 gives the new record 121.
                mudtCensus = FormDataGet()
                mblnValueChange = True
                Call DataManage(frmMain.enmActionTypes.atAdd, mudtCensus)
                ' The view is loaded with the ID just assigned, so files added while the dialog is
                ' open belong to this record.
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                SetCensusDate(mudtCensus.DocumentTypeID)
                ' Default country for new records. FormDataFill uses the same value when a stored
                ' record has a CountryID of 0.
                Me.cboCountry.SelectedValue = 3
                ' TemplateHandle must run after the save above because it links people to
                ' mudtCensus.ID.
                Call TemplateHandle()
                Call LinkGrid()

            Case frmMain.enmActionTypes.atUpdate
                clsDir = New CBLDoc()
                ' The record is fetched with the dtDirectory type. The census year used by the
                ' rest of the form still comes from the UKCensus argument.
                mudtCensus = clsDir.DocumentGet(CBLDoc.DocTypeEnum.dtDirectory, DocumentID)
                ' Only picture files are used. Any other file reference is blanked on the loaded
                ' copy, so it never reaches LoadView or the Shown handler.
                If mudtCensus.FileType <> "Picture" Then
                    mudtCensus.File = ""
                    mudtCensus.FileType = ""
                End If
                ' ControlsInit must run before FormDataFill so that each combo has its data source
                ' when its SelectedValue is set.
                ControlsInit()
                LinkGrid()
                FormDataFill(mudtCensus)
                SetCensusDate(mudtCensus.DocumentTypeID)
                Me.DigitalFilesView.LoadView(mudtCensus.ID, DigitalFilesView.eRefType.Document, picImage, mudtCensus.File)
                mblnValueChange = False

            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        ' The setter enables all controls and, for atAdd, clears lblUpdated.
        CurrentActionType = ActionType
        ' Sets the final dirty flag. A template-based add stays dirty, so closing it asks whether
        ' to discard. A plain add or an update starts clean, so closing an untouched plain add
        ' deletes the placeholder record without a prompt.
        If gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If
        ' Set just before ShowDialog so the radio handlers ignore every event raised during setup.
        mbFormLoaded = True
        Me.ShowDialog()

    End Sub

#Region "** DATA MANIPULATING **"

    ''' <summary>
    ''' Shows the census night for the year as fixed text and leaves it blank for any type not
    ''' listed. GetUKCensusDate stores the same dates on the record as day, month and year.
    ''' </summary>
    Private Sub SetCensusDate(ByVal DocumentType As CBLDoc.DocTypeEnum)
        Select Case DocumentType
            Case CBLDoc.DocTypeEnum.dtUK1841Census
                lblDate.Text = "6 June 1841"
            Case CBLDoc.DocTypeEnum.dtUK1851Census
                lblDate.Text = "30 March 1851"
            Case CBLDoc.DocTypeEnum.dtUK1861Census
                lblDate.Text = "7 April 1861"
            Case CBLDoc.DocTypeEnum.dtUK1881Census
                lblDate.Text = "3 April 1881"
            Case CBLDoc.DocTypeEnum.dtUK1871Census
                lblDate.Text = "2 April 1871"
            Case CBLDoc.DocTypeEnum.dtUK1891Census
                lblDate.Text = "5 April 1891"
            Case CBLDoc.DocTypeEnum.dtUK1901Census
                lblDate.Text = "31 March 1901"
            Case CBLDoc.DocTypeEnum.dtUK1911Census
                lblDate.Text = "2 April 1911"
            Case Else
                lblDate.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the people linked to this document and rebinds grdLink. LoadLayout first applies any
    ''' saved layout. Only when none was saved does this method build columns from the data and set
    ''' their visibility, headers and widths, the Details check box (1 for true, 0 for false) and a
    ''' sort by Page, Order, Surname and Given Name. The fetch always asks for "People", whatever
    ''' menmGridMode holds.
    ''' </summary>
    Private Sub LinkGrid()

        Call LoadLayout()
        mdsLinkToPeople = mclsCensus.CensusLinkDataGet(menmUKCensusType, mintDocumentID, "People")
        With Me.grdLink
            ' When no table comes back, the grid keeps its previous binding.
            If mdsLinkToPeople.Tables.Count > 0 Then
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Page,Order,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                    GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Page,Order,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", "ID,Alt. ID,Page,Order,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    SetPeopleGridColumnWidth(Me.grdLink, True, 2, "Order")
                    SortGridByColumn(Me.grdLink, "Page,Order,Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                End If

                ' Removes only the first selected item so the rebound grid does not open with a
                ' row selected. btnLink and btnNew then select the row they want.
                If .SelectedItems.Count Then
                    .SelectedItems.Remove(.SelectedItems.Item(0))
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes Directory through CBLDoc. Add and update do nothing unless mblnValueChange is True,
    ''' while delete always runs. Directory is ByRef, so the ID set in add mode reaches the caller's
    ''' variable, for example mudtCensus in ShowModal.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Directory As CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsDir As New CBLDoc()
                    ' The new ID is the current maximum plus one. mintDocumentID is kept in step
                    ' so that later link, layout and sync calls use the same ID.
                    mintDocumentID = clsDir.MaxDocIDGet() + 1
                    Directory.ID = mintDocumentID
                    clsDir.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    gintLastAddedRecordId = mintDocumentID
                End If

            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim clsDir As New CBLDoc()
                    clsDir.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If

            Case frmMain.enmActionTypes.atDelete
                Dim clsDir As New CBLDoc()
                clsDir.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select
    End Sub

    ''' <summary>
    ''' Clears every control, caps text lengths, rereads the lookup tables and binds them to the
    ''' combos, then adapts the caption and fields to the census year. The year suffix is appended
    ''' to the caption the form already has.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        Me.txtPersonalFileID.MaxLength = 100
        Me.txtPiece.MaxLength = 10
        Me.txtRDNo.MaxLength = 10
        Me.txtSRDNo.MaxLength = 10
        Me.txtED.MaxLength = 50
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboVillage.TextBox.MaxLength = 100
        Me.cboParish.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100
        Me.cboDistrict.TextBox.MaxLength = 100
        Me.cboDistrict2.TextBox.MaxLength = 100
        Me.cboVillage.TextBox.MaxLength = 100
        Me.cboRD.TextBox.MaxLength = 100
        Me.cboSRD.TextBox.MaxLength = 100

        ' The lookups are reread on each call, so entries added elsewhere appear when the form
        ' opens.
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsVillage = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmVillage)

        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(cboDistrict, mdsDistrict, "DistrictID", "District")
        ComboInit(cboDistrict2, mdsDistrict, "DistrictID", "District")
        ComboInit(cboVillage, mdsVillage, "VillageID", "Village")
        ComboInit(cboRD, mdsDistrict, "DistrictID", "District")
        ComboInit(cboSRD, mdsDistrict, "DistrictID", "District")
        ' Resets the default caption before the year switch, since only the 1841 case changes it.
        Me.Label10.Text = "Archive Ref Piece"
        ' Each listed year sets Label11 to its archive class prefix. Every year from 1841 to 1901
        ' hides the two number boxes txtRDNo and txtSRDNo and their labels. 1841 also hides
        ' cboDistrict2 and Label8, and 1911 keeps every field. A type not listed leaves the
        ' caption and fields unchanged.
        Select Case menmUKCensusType
            Case CBLDoc.DocTypeEnum.dtUK1841Census
                Me.Text = Me.Text & " - 1841"
                Me.Label10.Text = "Archive Ref Piece/Book"
                Me.Label11.Text = "HO 107/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
                Me.Label8.Visible = False
                Me.cboDistrict2.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1851Census
                Me.Text = Me.Text & " - 1851"
                Me.Label11.Text = "HO 107/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1861Census
                Me.Text = Me.Text & " - 1861"
                Me.Label11.Text = "RG 9/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1871Census
                Me.Text = Me.Text & " - 1871"
                Me.Label11.Text = "RG 10/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1881Census
                Me.Text = Me.Text & " - 1881"
                Me.Label11.Text = "RG 11/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1891Census
                Me.Text = Me.Text & " - 1891"
                Me.Label11.Text = "RG 12/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1901Census
                Me.Text = Me.Text & " - 1901"
                Me.Label11.Text = "RG 13/"
                Me.Label16.Visible = False
                Me.Label17.Visible = False
                Me.txtRDNo.Visible = False
                Me.txtSRDNo.Visible = False
            Case CBLDoc.DocTypeEnum.dtUK1911Census
                Me.Text = Me.Text & " - 1911"
                Me.Label11.Text = "RG 14/"
        End Select
        ' With business linking disabled, the grid stays in people mode.
        Me.radioBusiness.Enabled = False

    End Sub

    ''' <summary>
    ''' Clears every control and the picture box. btnDelete calls it before closing.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        picImage.Image = Nothing

    End Sub

    ''' <summary>
    ''' Copies a stored record into the controls. A zero ID means none and leaves the combo empty,
    ''' except for country, which falls back to the same default value ShowModal uses. Place1ID goes
    ''' to cboDistrict2 and TitleID to cboSource, matching FormDataGet. The last-updated line
    ''' appears only when UpdatedBy has text.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)

        Me.cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        Me.cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        Me.cboCountry.SelectedValue = IIf(Directory.CountryID = 0, 3, Directory.CountryID)
        Me.cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)
        Me.cboVillage.SelectedValue = IIf(Directory.VillageID = 0, Nothing, Directory.VillageID)
        Me.cboParish.SelectedValue = IIf(Directory.ParishID = 0, Nothing, Directory.ParishID)
        Me.cboDistrict2.SelectedValue = IIf(Directory.Place1ID = 0, Nothing, Directory.Place1ID)
        Me.cboDistrict.SelectedValue = IIf(Directory.DistrictID = 0, Nothing, Directory.DistrictID)
        Me.cboRD.SelectedValue = IIf(Directory.RegDID = 0, Nothing, Directory.RegDID)
        Me.cboSRD.SelectedValue = IIf(Directory.SubRDID = 0, Nothing, Directory.SubRDID)
        Me.txtPersonalFileID.Text = Directory.PersonalFileID
        Me.txtPiece.Text = Directory.OS
        Me.txtDescription.Text = Directory.Description
        Me.txtED.Text = Directory.ED
        Me.txtRDNo.Text = Directory.RegDNo
        Me.txtSRDNo.Text = Directory.SubRDNo
        If Directory.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If

    End Sub

    ''' <summary>
    ''' Does the reverse of FormDataFill: an empty combo text stores 0, and any other text stores
    ''' the combo's SelectedValue. It writes into mudtCensus and returns it, so a call such as
    ''' DataManage(…, FormDataGet) saves the very record the form holds. It also stamps the fixed
    ''' census date, the preferred picture with its thumbnail, today's date and the current user.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document

        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = Me.txtPersonalFileID.Text
        mudtCensus.OS = Me.txtPiece.Text
        mudtCensus.Description = Me.txtDescription.Text
        mudtCensus.ED = Me.txtED.Text
        mudtCensus.RegDNo = Me.txtRDNo.Text
        mudtCensus.SubRDNo = Me.txtSRDNo.Text
        ' The test is on the displayed text, so clearing a combo's text is how a place or source
        ' is removed from the record.
        mudtCensus.CityID = IIf(Me.cboCity.Text.Length = 0, 0, Me.cboCity.SelectedValue)
        mudtCensus.CountyID = IIf(Me.cboCounty.Text.Length = 0, 0, Me.cboCounty.SelectedValue)
        mudtCensus.CountryID = IIf(Me.cboCountry.Text.Length = 0, 0, Me.cboCountry.SelectedValue)
        mudtCensus.VillageID = IIf(Me.cboVillage.Text.Length = 0, 0, Me.cboVillage.SelectedValue)
        mudtCensus.ParishID = IIf(Me.cboParish.Text.Length = 0, 0, Me.cboParish.SelectedValue)
        mudtCensus.TitleID = IIf(Me.cboSource.Text.Length = 0, 0, Me.cboSource.SelectedValue)
        mudtCensus.Place1ID = IIf(Me.cboDistrict2.Text.Length = 0, 0, Me.cboDistrict2.SelectedValue)
        mudtCensus.DistrictID = IIf(Me.cboDistrict.Text.Length = 0, 0, Me.cboDistrict.SelectedValue)
        mudtCensus.RegDID = IIf(Me.cboRD.Text.Length = 0, 0, Me.cboRD.SelectedValue)
        mudtCensus.SubRDID = IIf(Me.cboSRD.Text.Length = 0, 0, Me.cboSRD.SelectedValue)
        mudtCensus.DocumentTypeID = menmUKCensusType
        ' Day, Month and Year come from the census type, never from a control.
        Call GetUKCensusDate(menmUKCensusType, mudtCensus.Day, mudtCensus.Month, mudtCensus.Year)
        ' A changed preferred image marks the record dirty even when no field was edited. Because
        ' FormDataGet is evaluated as an argument before DataManage checks the flag, that change
        ' is still written.
        If mudtCensus.File <> Me.DigitalFilesView.PreferredImage Then
            mblnValueChange = True
        End If
        mudtCensus.File = Me.DigitalFilesView.PreferredImage
        ' FileType is set only when a file is present, so an empty preferred image leaves the
        ' earlier FileType in place.
        If Not String.IsNullOrEmpty(mudtCensus.File) Then mudtCensus.FileType = "Picture"

        ' A thumbnail is built, with 100 passed to CreateThumbnailBytes, only for a picture file
        ' that exists on disk. If the image cannot be read, a message is shown and the record is
        ' still returned without a new thumbnail.
        Try
            If mudtCensus.FileType = "Picture" And File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If

        Catch ex As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName

        Return mudtCensus

    End Function

#End Region

#Region "** FORM CONTROL HANDLING **"

    ''' <summary>
    ''' The setter changes menmActionType and the controls together. Add and update enable
    ''' everything, while delete disables everything except btnCancel. Any other value leaves both
    ''' unchanged.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    Me.FormControlsEnabled = True
                    Me.lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True

                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter reads only txtPiece.Enabled. The setter walks the form's top-level Controls
    ''' collection, so controls inside containers follow their container's Enabled state.
    ''' </summary>
    Private Property FormControlsEnabled() As Boolean
        Get
            Return Me.txtPiece.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim ctlControl As New Control()
            For Each ctlControl In Me.Controls
                ctlControl.Enabled = Value
            Next

        End Set
    End Property

#End Region

#Region "** FORM EVENT HANDLING **"

    ''' <summary>
    ''' Asks for confirmation, then clears the digital files list and deletes the record. The flag
    ''' is cleared and the mode set to atDelete before closing, so the closing handler neither
    ''' prompts nor saves.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                FormDataClear()
                CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Saves and closes. It does nothing in delete mode. Optional settings warn about an empty or
    ''' already used Personal File #, and answering No returns to the form without saving.
    ''' GetPFNCount receives both the trimmed typed value and the value currently stored on the
    ''' record.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Select Case menmActionType
            Case frmMain.enmActionTypes.atDelete
                Return

        End Select

        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                If CBool(ghtSettings("Warn for missing PFN")) = True AndAlso Me.txtPersonalFileID.Text = "" Then
                    Dim Result As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & _
                                                                    "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If Result = DialogResult.No Then
                        Exit Sub
                    End If
                End If

                If CBool(ghtSettings("Warn for dupl PFN")) = True Then
                    Dim cls As New CBLDoc
                    Dim dupl As Integer = cls.GetPFNCount(Me.txtPersonalFileID.Text.Trim, Me.mudtCensus.PersonalFileID)
                    If dupl > 0 Then
                        Dim Result As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & _
                                                                    "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                        If Result = DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' The order matters. The grid layout is saved first. The mode becomes atUpdate so
                ' an added record is kept on close. The form data is written only if something
                ' changed. Linked vitals are synced, and both dirty flags are cleared so the
                ' closing handler does not prompt again.
                SaveLayout()
                menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(menmActionType, FormDataGet)
                UpdateVitals()
                mblnValueChange = False
                Me.DigitalFilesView.ValueChange = False
                Me.Close()
            End If

        Catch ex As OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Clears link list
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The close still passes through the closing handler, which may ask to save an updated
        ' record or to discard an added one.
        ClearLinkSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Decides what happens to the record on every close. Update mode with changes asks whether to
    ''' save. A Yes repeats the Personal File # warnings, and a No to either warning cancels the
    ''' close, while a No to the save question closes without saving. Add mode with changes asks
    ''' whether to discard: Yes deletes the record, No keeps the form open. Add mode without changes
    ''' deletes the record silently, and delete mode just closes.
    ''' </summary>
    Private Sub frmDirectorys_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try
            ' Edits in the digital files view count as changes even when no field was edited.
            mblnValueChange = mblnValueChange Or Me.DigitalFilesView.ValueChange
            If CurrentActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, _
                        "Unsaved Data") = MsgBoxResult.Yes Then
                        'CAUSE TO SAVE:
                        If CBool(ghtSettings("Warn for missing PFN")) = True AndAlso Me.txtPersonalFileID.Text = "" Then
                            Dim Result As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & _
                                                                        "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                            If Result = DialogResult.No Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If

                        If CBool(ghtSettings("Warn for dupl PFN")) = True Then
                            Dim cls As New CBLDoc
                            Dim dupl As Integer = cls.GetPFNCount(Me.txtPersonalFileID.Text.Trim, Me.mudtCensus.PersonalFileID)
                            If dupl > 0 Then
                                Dim Result As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & _
                                                                            "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                If Result = DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' This is the same save sequence as btnExit. The mode is not changed
                        ' because it is already atUpdate.
                        SaveLayout()

                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                        UpdateVitals()
                    End If
                End If

            ElseIf CurrentActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                'CAUSE TO CANCEL:
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    ' The files list is cleared before the record is deleted, in the same order
                    ' btnDelete uses.
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    e.Cancel = True
                End If
            ElseIf CurrentActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                ' An untouched add is deleted, so opening and closing the form removes the record
                ' ShowModal created.
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If

            'after closing

            If Not e.Cancel Then
                ' The combo handlers are detached only when the form actually closes, so a
                ' cancelled close keeps them for further editing.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As OleDb.OleDbException
            ' Errors are reported. A failed save in update mode keeps the dialog open.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            If CurrentActionType = frmMain.enmActionTypes.atUpdate Then e.Cancel = True

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Shows frmLink over all people and links each chosen ID to this document. It then reloads the
    ''' grid and selects the row of the first chosen person. LinkIDs is a comma-separated list, so
    ''' "12,40" makes two CensusLink calls and selects person 12.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click

        Try
            Dim frmLink As New frmLink
            Dim dsCensusLink As New DataSet
            Dim clsCensLink As New CBLCommon
            Dim clsCens As New CBLCensus
            Dim intResult As Integer
            Dim I As String
            dsCensusLink = clsCensLink.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
            frmLink.ShowModal(dsCensusLink, "", "", "People")

            Dim strTemp() As String
            Dim GridRow As GridEXRow
            If frmLink.LinkIDs.Length > 0 Then
                strTemp = frmLink.LinkIDs.Split(",")
                For Each I In strTemp
                    intResult = clsCens.CensusLink(menmUKCensusType, mudtCensus.ID, CInt(I), "People")
                Next
            End If
            LinkGrid()

            If frmLink.LinkIDs.Length > 0 Then
                For Each GridRow In grdLink.GetRows()
                    ' strTemp is read only inside this guard, which requires LinkIDs to be
                    ' non-empty, so it was assigned by the Split above.
                    If GridRow.Cells("PersonID").Value = strTemp(0) Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(GridRow.Position)
                        grdLink.Row = GridRow.Position
                        Exit For
                    End If
                Next
                grdLink.Select()
            End If

            ' The picker form and the data set are disposed before a collection is forced.
            frmLink.Dispose()
            frmLink = Nothing
            dsCensusLink.Dispose()
            dsCensusLink = Nothing
            clsCens = Nothing
            clsCensLink = Nothing

            GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Unlinks the selected row using its ID column, which is the link ID, not PersonID. Nothing
    ''' happens when no row is selected. The grid is reloaded afterwards.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click

        Try
            Dim clsCens As CBLCensus
            Dim clsCensLink As New CBLCommon
            clsCens = New CBLCensus()
            Dim dsCensusLink As New DataSet
            If grdLink.SelectedItems.Count = 0 Then Exit Sub
            Dim intID As Integer = grdLink.GetRow.Cells("ID").Value
            If mintPrevDetailId = intID Then
                mintPrevDetailId = -1
            End If
            Dim I As Integer = clsCens.CensusUnLink(menmUKCensusType, intID)
            LinkGrid()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Opens the year's detail form for the current row, captioned with the Given Name then the
    ''' Surname. The 1861, 1871 and 1881 census types all use frm1871UKDetail. Afterwards the grid
    ''' is reloaded so the Details check box reflects any change, and the row position is restored.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click

        Dim previous As Integer = -1
        Dim nextone As Boolean = False

        If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then
            Dim intDetailId As Integer = grdLink.GetRow.Cells("ID").Value
            Dim intCurrentRow As Integer = grdLink.Row
            Dim strCaption As String = grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value
            ' Details holds 0 or 1, as set up in LinkGrid, so nextone is True when the row has no
            ' details yet.
            nextone = Not CBool(grdLink.GetRow.Cells("Details").Value)

            ' FillDetails is consulted only for a row without details, that differs from the last
            ' detail opened, once a detail form has been opened in this mode. If it returns True,
            ' the last detail ID is passed as previous; otherwise -1 is passed.
            If nextone AndAlso intDetailId <> mintPrevDetailId AndAlso mblnWasOpened = True Then
                If FillDetails() Then
                    previous = mintPrevDetailId
                End If
            End If
            Select Case menmUKCensusType
                Case CBLDoc.DocTypeEnum.dtUK1841Census
                    Dim frmUKDetail As New frm1841UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1851Census
                    Dim frmUKDetail As New frm1851UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1861Census
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1871Census
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1881Census
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1891Census
                    Dim frmUKDetail As New frm1891UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1901Census
                    Dim frmUKDetail As New frm1901UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)

                Case CBLDoc.DocTypeEnum.dtUK1911Census
                    Dim frmUKDetail As New frm1911UKDetail() With {.Text = strCaption}
                    frmUKDetail.ShowModal(Me, intDetailId, previous)
            End Select

            ' Records this row as the last detail opened so the next double-click or new person
            ' can offer it as the previous detail.
            mblnWasOpened = True
            mintPrevDetailId = intDetailId
            LinkGrid()
            grdLink.Row = intCurrentRow

        End If

    End Sub

    ''' <summary>
    ''' -1 tells OpenSource to create a new source.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSource.Click

        OpenSource(-1)

    End Sub

    ''' <summary>
    ''' Writes the census day, month and year into the ByRef arguments, and FormDataGet passes the
    ''' record's Day, Month and Year fields. The values match SetCensusDate, so dtUK1851Census gives
    ''' "30", 3 and "1851". The function returns no value.
    ''' </summary>
    Private Function GetUKCensusDate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByRef sDate As String, ByRef MonthID As Integer, ByRef Year As String)

        Select Case DocumentType
            Case CBLDoc.DocTypeEnum.dtUK1841Census
                sDate = "6"
                MonthID = "6"
                Year = "1841"
            Case CBLDoc.DocTypeEnum.dtUK1851Census
                sDate = "30"
                MonthID = "3"
                Year = "1851"
            Case CBLDoc.DocTypeEnum.dtUK1861Census
                sDate = "7"
                MonthID = "4"
                Year = "1861"
            Case CBLDoc.DocTypeEnum.dtUK1881Census
                sDate = "3"
                MonthID = "4"
                Year = "1881"
            Case CBLDoc.DocTypeEnum.dtUK1871Census
                sDate = "2"
                MonthID = "4"
                Year = "1871"
            Case CBLDoc.DocTypeEnum.dtUK1891Census
                sDate = "5"
                MonthID = "4"
                Year = "1891"
            Case CBLDoc.DocTypeEnum.dtUK1901Census
                sDate = "31"
                MonthID = "3"
                Year = "1901"
            Case CBLDoc.DocTypeEnum.dtUK1911Census
                sDate = "2"
                MonthID = "4"
                Year = "1911"
            Case Else
                sDate = ""
                MonthID = ""
                Year = ""
        End Select

    End Function

    ''' <summary>
    ''' When template mode is on, pre-fills the new record from global template values: digital
    ''' files, Personal File #, source (0 means none) and one link per template person ID. It
    ''' depends on mudtCensus.ID having been set by the save in ShowModal. It sets mblnValueChange
    ''' True in every case, and ShowModal then sets the final value.
    ''' </summary>
    Private Sub TemplateHandle()

        If gblnUseTemplate Then
            Me.DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            txtPersonalFileID.Text = gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)
            Dim clsCensus As New CBLCensus
            If gaintTemplateLinkedPeople IsNot Nothing Then
                Dim intResult As Integer
                For Each intID As Integer In gaintTemplateLinkedPeople
                    intResult = clsCensus.CensusLink(menmUKCensusType, mudtCensus.ID, intID, "People")
                Next
            End If
        End If
        mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Writes pending changes first so the report reads current data, switching to update mode so
    ''' the record is kept when the form closes. The flag is cleared even when nothing was written.
    ''' The wait cursor is reset on the error path as well.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click

        Try
            If mblnValueChange Then
                menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
            End If
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New frmReportView()
            frmReport.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Creates a blank person, links it to this census and opens the year's detail form with
    ''' RequireName set. OK copies the entered surname and given name onto the person. Any other
    ''' result unlinks the detail and deletes the person, undoing both steps. The grid is then
    ''' reloaded and the new detail row selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click

        Try
            Dim clsCensLink As New CBLCommon
            Dim clsLink As New CBLLink
            Dim clsPeople As New CBLPeople
            Dim clsBusiness As New CBLBusiness
            Dim intResult As Integer
            Dim intDetailID As Integer
            Dim intPreviousDetailId As Integer = -1
            Dim strCaption As String
            Dim personData As CBLPeople.Person
            Dim businessData As CBLBusiness.Business

            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    personData = New CBLPeople.Person()
                    With personData
                        .Surname = ""
                        .Given = ""
                        .Prefix = ""
                        .Suffix = ""
                        .AltSurnames = ""
                        .MarriedNames = ""
                        .BirthYear = ""
                        .MarriageYear = ""
                        .DeathYear = ""
                        .SortBirth = ""
                        .SortDeath = ""
                        .SortMarriage = ""
                        .Remarks = ""
                        ' The new person's ID is the current maximum plus one, so a highest ID of
                        ' 500 gives 501.
                        .PersonID = clsPeople.MaxIDGet() + 1
                        .UpdateDate = Now.Date
                        .UpdatedBy = gstrUserName
                    End With
                    clsPeople.PersonAdd(personData)

                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    businessData = New CBLBusiness.Business
                    businessData.BusinessID = clsBusiness.MaxIDGet() + 1
                    businessData.UpdateDate = Now.Date
                    businessData.UpdatedBy = gstrUserName
                    clsBusiness.BusinessAdd(businessData)
            End Select

            ' CensusLink returns the new detail's ID through intDetailID. The detail form, the
            ' undo path and the row selection below all use it.
            intResult = mclsCensus.CensusLink(menmUKCensusType, mudtCensus.ID, personData.PersonID, "People", intDetailID)
            strCaption = "New Person (Census)"

            ' Uses the same previous-detail rule as grdLink_DoubleClick, without the Details test,
            ' since a new detail has none.
            If intDetailID <> mintPrevDetailId AndAlso mblnWasOpened = True Then
                If FillDetails() Then
                    intPreviousDetailId = mintPrevDetailId
                End If
            End If

            Select Case menmUKCensusType
                Case CBLDoc.DocTypeEnum.dtUK1841Census
                    Dim frmUKDetail As New frm1841UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    ' DialogResult is read after ShowModal returns, and only OK keeps the new
                    ' person. Each year below repeats this pattern with its own form.
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        ' Only a kept person becomes the previous detail for the next add or
                        ' double-click.
                        mintPrevDetailId = intDetailID
                    Else
                        ' Unlinks first and then deletes the person, reversing the order in which
                        ' they were created.
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtUK1851Census
                    Dim frmUKDetail As New frm1851UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtUK1861Census
                    ' 1861 shares frm1871UKDetail, as it does in the double-click handler.
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtUK1871Census
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If

                Case CBLDoc.DocTypeEnum.dtUK1881Census
                    ' 1881 also uses frm1871UKDetail.
                    Dim frmUKDetail As New frm1871UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If


                Case CBLDoc.DocTypeEnum.dtUK1891Census
                    Dim frmUKDetail As New frm1891UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If


                Case CBLDoc.DocTypeEnum.dtUK1901Census
                    Dim frmUKDetail As New frm1901UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If


                Case CBLDoc.DocTypeEnum.dtUK1911Census
                    Dim frmUKDetail As New frm1911UKDetail() With {.Text = strCaption}
                    frmUKDetail.RequireName = True
                    frmUKDetail.ShowModal(Me, intDetailID, intPreviousDetailId)
                    frmUKDetail.RequireName = False
                    If frmUKDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                        personData.Surname = frmUKDetail.DetailData.Surname
                        personData.Given = frmUKDetail.DetailData.GivenName
                        clsPeople.PersonUpdate(personData)
                        mblnWasOpened = True
                        mintPrevDetailId = intDetailID
                    Else
                        intResult = mclsCensus.CensusUnLink(menmUKCensusType, intDetailID)
                        clsPeople.PersonDelete(personData.PersonID.ToString)
                    End If
            End Select

            ' Reloads so the new row appears, then selects it by its ID column. Both loop branches
            ' test the same column.
            LinkGrid()

            Dim GridRow As GridEXRow
            For Each GridRow In grdLink.GetRows()
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople AndAlso GridRow.Cells("ID").Value = intDetailID Then
                    grdLink.SelectedItems.Clear()
                    grdLink.SelectedItems.Add(GridRow.Position)
                    grdLink.Row = GridRow.Position
                    Exit For
                ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness AndAlso GridRow.Cells("ID").Value = intDetailID Then
                    grdLink.SelectedItems.Clear()
                    grdLink.SelectedItems.Add(GridRow.Position)
                    grdLink.Row = GridRow.Position
                    Exit For
                End If
            Next
            ' Moves focus to the grid so the selection is visible.
            grdLink.Select()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

#Region "** RADIO CONTROLS **"

    ''' <summary>
    ''' Ignored until ShowModal has finished setup. The layout is saved before the switch so column
    ''' changes are kept. Previous-detail tracking and sort state are reset because they belonged to
    ''' the other mode.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged

        If Not mbFormLoaded Then
            Exit Sub
        End If

        If radioPeople.Checked Then
            'Call grid layout save fun
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors radioPeople_CheckedChanged for business mode.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged

        If Not mbFormLoaded Then
            Exit Sub
        End If

        If radioBusiness.Checked Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            LinkGrid()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows the stored picture once the form is visible. Non-picture references were blanked when
    ''' the record was loaded, so only pictures reach PictureShow.
    ''' </summary>
    Private Sub frmUKCensus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Not String.IsNullOrEmpty(mudtCensus.File) And mudtCensus.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(mudtCensus.File)
        End If
    End Sub

#End Region

#Region "** SUPPORT **"

    ''' <summary>
    ''' Passes the linked-people rows and the record to CSyncExport.CheckVitalUpdates for this
    ''' document. btnExit and the closing handler call it after a save, but btnReport does not.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim clsExp As New CSyncExport(mintDocumentID, CSyncExport.SyncExportType.Document, menmUKCensusType, Nothing, False, True, 0)
        clsExp.CheckVitalUpdates(mdsLinkToPeople, mudtCensus)
        clsExp = Nothing
    End Sub

    ''' <summary>
    ''' Stores grdLink's layout, XML-encoded, under one key shared by every UK census year.
    ''' ClearLinkSettings runs first. An existing entry is removed, and the settings saved, before
    ''' the new value is added. Add would fail on an existing key, so the removal is needed.
    ''' SettingsSave is not called after the new value is added.
    ''' </summary>
    Private Sub SaveLayout()
        ClearLinkSettings()
        Dim strKey As String = "LinkGrid UK Censuses"
        Dim strSerialization As String = grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strKey) Then
            ghtSettings.Remove(strKey)
            SettingsSave(ghtSettings)
        End If
        strSerialization = EncodeXMLString(strSerialization)
        ghtSettings.Add(strKey, strSerialization)
    End Sub

    ''' <summary>
    ''' Resets the current layout, then, if the shared key holds a non-empty value, decodes it and
    ''' makes it the grid's only layout. LinkGrid depends on CurrentLayout staying Nothing when no
    ''' layout was saved, because that is how it knows to build the columns from data. The grid
    ''' options at the end are applied in both cases.
    ''' </summary>
    Private Sub LoadLayout()

        Me.grdLink.CurrentLayout = Nothing

        Dim strKey As String = "LinkGrid UK Censuses"
        Dim strSerialization As String = ""

        If strKey <> "" Then
            If ghtSettings.ContainsKey(strKey) Then
                strSerialization = ghtSettings(strKey)
                If strSerialization <> "" Then

                    strSerialization = DecodeXMLString(strSerialization)

                    Dim grdlayout As New GridEXLayout
                    grdlayout.LayoutString = strSerialization
                    Me.grdLink.Layouts.Clear()
                    Me.grdLink.Layouts.Add(grdlayout)
                    Me.grdLink.CurrentLayout = grdlayout

                End If
            End If
        End If

        With grdLink
            .CellToolTip = Janus.Windows.GridEX.CellToolTip.MaximumDisplay
            .GroupByBoxVisible = False
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            .HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
            .TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        End With
    End Sub

    ''' <summary>
    ''' An iID of -1 opens frmSources to create a new source. Any other value fetches that source
    ''' and lets its DocumentTypeID choose the editing form. After a successful create or edit, the
    ''' source lookup is reread and rebound to cboSource and the source is selected.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource

        Dim iKey As Integer
        Try
            ' iID is converted implicitly, so a value that cannot become an Integer fails here and
            ' is reported by the catch.
            iKey = iID
            If iKey = -1 Then
                Dim frmSource As New frmSources()
                'New source
                frmSource.ShowModal(iKey)
                ' iKey is checked after ShowModal. It stays -1, and the combo is left alone,
                ' unless that call changes it.
                If iKey > -1 Then
                    'If user pressed cancel - don't update dictionary
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = iKey
                End If

            Else
                Dim blnClosedOK As Boolean = False
                Dim iVal As Long
                iVal = iKey
                ' The shared command's parameters are cleared so that none remain from an earlier
                ' query.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim paramsArray As New ArrayList
                Dim paramID As New OleDb.OleDbParameter("SourceID", iKey)
                paramsArray.Add(paramID)

                'Open spot to update source diary
                Dim ds As DataSet = gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, paramsArray)
                ' Only the first row is read, so an ID with no matching source fails here and is
                ' reported by the catch. A DocumentTypeID of 0 is replaced with 97 before the
                ' switch.
                Dim DocumentType As Long = ds.Tables(0).Rows(0)("DocumentTypeID")
                If DocumentType = 0 Then DocumentType = 97

                ' The image, document and register types all open frmSourceRegister. A type not
                ' listed opens nothing and leaves blnClosedOK False, so the combo is not
                ' refreshed.
                Select Case DocumentType
                    Case CBLDoc.DocTypeEnum.dtSourcesBook
                        Dim frmSourceBook As New frmSourceBook
                        frmSourceBook.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceBook.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                        Dim frmSourceCertificate As New frmSourceCertificate
                        frmSourceCertificate.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceCertificate.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesImage
                        Dim frmSourceChurch As New frmSourceRegister
                        frmSourceChurch.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceChurch.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesDocument
                        Dim frmSourceCivil As New frmSourceRegister
                        frmSourceCivil.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceCivil.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesRegister
                        Dim frmSourceReg As New frmSourceRegister
                        frmSourceReg.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceReg.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesJournal
                        Dim frmSourceJournal As New frmSourceJournal
                        frmSourceJournal.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceJournal.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                        Dim frmSourceNewspaper As New frmSourceNewspaper
                        frmSourceNewspaper.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceNewspaper.IsClosedOK
                    Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Dim frmSourceWeb As New frmSourceWeb
                        frmSourceWeb.ShowModal(frmMain.enmActionTypes.atUpdate, DocumentType, iVal, 0, True)
                        blnClosedOK = frmSourceWeb.IsClosedOK
                End Select

                If blnClosedOK And iVal > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = iKey
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
            ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Focuses the description box when its tab becomes the selected one.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(sender As Object, e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If uitabDesc.Selected Then
            Me.txtDescription.Focus()
        End If
    End Sub

#End Region

End Class
