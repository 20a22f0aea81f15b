' Drives the editor for directory-style documents (farm, population, religious, school, tax,
' voters' list and the Irish tithe and valuation records) and for the grid of people or businesses
' linked to them. ShowModal loads or creates the CBLDoc.Document, fills the dictionary combos and
' the link grid, then shows the form. For an add, the record is inserted at once so that links can
' use its ID, and closing an add that was never saved deletes it again. FormDataGet copies the
' controls back into the record and DataManage writes it through CBLDoc. The People and Business
' radio buttons switch menmGridMode, which chooses the link source, the detail forms and the saved
' grid layout, and they flip menmDocType between the plain and business type variants.
#Region "Imports"
Imports System.Data.OleDb
Imports Clooz.CBLDoc
Imports Clooz.CBLLink
Imports Janus.Windows.GridEX
Imports Clooz.MComboFly
Imports Clooz.CSyncExport
Imports System.IO
#End Region

''' <summary>
''' Implements IEsourceHoster so that source forms can be opened from this editor; OpenSource does
''' the work.
''' </summary>
Public Class frmDirectory
    Implements IEsourceHoster

    Private Enum DirectoryModeEnum
        dmNotDefined
        dmFarm
        dmPopulation
        dmReligious
        dmSchoolBusiness
    End Enum
    ''' <summary>
    ''' ID of the document being edited and the key for every link read and write. On an add,
    ''' DataManage sets it to MaxDocIDGet + 1.
    ''' </summary>
    Private mintDocumentID As Int32
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' The record this form edits. DocumentGet loads it on update and FormDataGet rebuilds it from
    ''' the controls; it is passed ByRef to DataManage and CheckDocumentEvent so their changes reach
    ''' it.
    ''' </summary>
    Private mudtDirectory As CBLDoc.Document
    ''' <summary>
    ''' Unsaved-changes flag. Template handling, new-detail creation and a changed image set it, and
    ''' saves clear it. The Closing handler ORs in DigitalFilesView.ValueChange before deciding
    ''' whether to prompt.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' CBLLink instance that GridFill uses to read business links.
    ''' </summary>
    Private mclsLink As New CBLLink
    Private mdsLinkToBusiness As DataSet
    Private mdsLinkToPeople As DataSet
    ''' <summary>
    ''' People or business mode of the link grid. It chooses the link data, the detail forms, the
    ''' grid layout key and the meaning of menmDocType.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum
    Private menmDirectoryMode As DirectoryModeEnum
    ''' <summary>
    ''' Current document type. In business mode, population and farm are held as dtDirBusPopulation
    ''' and dtDirBusFarm; in people mode they are held as the plain types. The radio handlers and
    ''' FormDataGet switch it, and GridFill filters link rows on it.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum
    Private mblnDataDetalCopied As Boolean = False
    ''' <summary>
    ''' True once a detail form has been opened in the current grid mode. Together with
    ''' mintPrevDetailId it decides whether the copy-previous-data offer is made. Both radio
    ''' handlers reset it.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' ID cell of the last link row whose detail form was opened or created, or -1 for none.
    ''' Unlinking that row resets it, so the removed row's data is not offered for copying.
    ''' </summary>
    Private mintPrevDetailId As Int32 = -1
    ''' <summary>
    ''' Event name looked up in the Event dictionary. ControlsInit sets it from the document type,
    ''' so ControlsInit must run before CheckDocumentEvent.
    ''' </summary>
    Private mstrEventName As String
    ''' <summary>
    ''' Event dictionary ID for this document, or -1 until one is found or created. FormDataGet
    ''' stores it as EventID and turns any value of 0 or less into 0.
    ''' </summary>
    Private mintEventID As Integer = -1
    ''' <summary>
    ''' Stays False until ShowModal has finished loading, so the radio CheckedChanged handlers
    ''' ignore any changes raised during setup.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' Dictionary access reused for every combo, source and event lookup.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary datasets that ControlsInit binds to the combos. OpenSource reloads mdsSource
    ''' after a source has been created or edited.
    ''' </summary>
    Public mdsCity As DataSet
    Public mdsState As DataSet
    Public mdsCountry As DataSet
    Public mdsSource As DataSet
    Public mdsCounty As DataSet
    Public mdsTownship As DataSet
    Public mdsEvent As New DataSet
    ''' <summary>
    ''' Grid sort state. clsSortKey and htCol are set to Nothing on every mode switch, so the other
    ''' grid does not inherit them.
    ''' </summary>
    Private clsSortKey As GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

    ''' <summary>
    ''' Entry point: stores the type, action and ID, prepares the form for that action, then shows
    ''' it modally. An add builds a record from the cleared controls, attaches the event, inserts
    ''' it, applies any template and fills the grid. An update loads the stored record and fills the
    ''' controls from it. A delete action returns without showing the form.
    ''' </summary>
    Public Shadows Sub ShowModal(ByVal DocType As CBLDoc.DocTypeEnum, _
                                 ByVal ActionType As frmMain.enmActionTypes, _
                                 Optional ByVal DocumentID As Int32 = -1)

        menmDocType = DocType
        mintDocumentID = DocumentID
        menmActionType = ActionType
        ' Fly combo
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                menmGridMode = LinkTypeEnum.ltDocumentToPeople
                ControlsInit()
                ' FormDataGet needs ControlsInit to have run first. The record it returns holds
                ' EventID 0, because mintEventID is still -1 and -1 maps to 0.
                mudtDirectory = FormDataGet()
                ' Replaces that EventID with the dictionary ID for mstrEventName before the insert
                ' below.
                CheckDocumentEvent(mudtDirectory)
                ' Forced True so that DataManage actually inserts. The record must exist before
                ' TemplateHandle and the grid link people or businesses to its ID.
                mblnValueChange = True
                DataManage(frmMain.enmActionTypes.atAdd, mudtDirectory)
                DigitalFilesView.LoadView(Me.mudtDirectory.ID, DigitalFilesView.eRefType.Document, picImage, Me.mudtDirectory.File)
                ' Runs after the insert because the template links use mudtDirectory.ID and
                ' mintDocumentID.
                Me.TemplateHandle()
                GridFill()


            Case frmMain.enmActionTypes.atUpdate
                Dim Directory As CBLDoc = New CBLDoc()
                mudtDirectory = Directory.DocumentGet(DocTypeEnum.dtDirectory, DocumentID)

                ' check the filetype from the Document. If it's an URL or other type then
                ' clear the file because the filecontrol can't handle other types of files
                ' other than picture
                If Me.mudtDirectory.FileType <> "Picture" Then
                    Me.mudtDirectory.File = ""
                    Me.mudtDirectory.FileType = ""
                End If

                'Set the grid mode as people
                menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                DigitalFilesView.LoadView(Me.mudtDirectory.ID, DigitalFilesView.eRefType.Document, picImage, Me.mudtDirectory.File)

                ' ControlsInit clears the form and binds the dictionary combos, and FormDataFill
                ' then selects values in them. In the reverse order the combos would have no data
                ' sources when their values are set.
                ControlsInit()
                GridFill()
                mblnValueChange = False
                FormDataFill(mudtDirectory)

            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select
        ' The setter also enables every control and, for an add, blanks lblUpdated.
        Me.CurrentActionType = ActionType
        ' Final setting of the dirty flag after all loading steps. An add with a template stays
        ' dirty, so closing asks before discarding it; any other open starts clean. With the flag
        ' False, closing an untouched add deletes the inserted record silently.
        If MResearchLogTemplate.gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If

        ' The radio handlers react only from here on.
        mbFormLoaded = True
        ' Blocks until the form closes; the Closing handler does the final save or cleanup.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the document through CBLDoc. Add and update write only when mblnValueChange is set,
    ''' while delete always runs. Directory is ByRef, so the new ID set during an add reaches the
    ''' caller's record.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, _
                           ByRef Directory As CBLDoc.Document)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim Doc As CBLDoc = New CBLDoc()
                    ' The new ID is the current maximum plus one, so a highest ID of 41 gives 42.
                    ' mintDocumentID takes the same value, so links and GridFill use it.
                    mintDocumentID = Doc.MaxDocIDGet() + 1
                    Directory.ID = mintDocumentID
                    Doc.DocumentManage(frmMain.enmActionTypes.atAdd, Directory)
                    ' Publishes the new ID through the global last-added value.
                    gintLastAddedRecordId = mintDocumentID
                End If

            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim Doc As CBLDoc = New CBLDoc()
                    Doc.DocumentManage(frmMain.enmActionTypes.atUpdate, Directory)
                End If

            ' Used by Delete and by closing an add that was discarded or left untouched.
            Case frmMain.enmActionTypes.atDelete
                Dim Doc1 As CBLDoc = New CBLDoc()
                Doc1.DocumentManage(frmMain.enmActionTypes.atDelete, Directory)
        End Select
    End Sub

    ''' <summary>
    ''' Clears every control, loads the six location and source dictionaries plus the Event
    ''' dictionary, binds the combos, limits input lengths, and sets the caption and event name for
    ''' the document type.
    ''' </summary>
    Private Sub ControlsInit()
        ' Init citys' dataset
        MCommon.FormDataClear(Me)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        ' Event Dictionary's dataset to get proper Event based on study
        mdsEvent = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEvent)

        ' Each combo is bound to its dictionary by an ID column and a display column. FormDataFill
        ' and FormDataGet go through SelectedValue, so the ID column is what gets stored.
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)

        ' Show only "People" button for Religious and School Directories
        If menmDocType = DocTypeEnum.dtDirSchool Or menmDocType = DocTypeEnum.dtDirReligious Then
            ' Business links are not offered for school or religious directories, so the grid
            ' stays in people mode for them.
            radioBusiness.Enabled = False
        End If

        ' Check the input length
        txtPersonalFileID.MaxLength = 255
        txtYear.MaxLength = 10
        cboCity.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100

        ' Load current document type and set the coresponding value to the Event Name
        Select Case menmDocType
            ' Business variants share the caption and event name of their plain type. Types not
            ' listed here leave the caption and mstrEventName unchanged.
            Case DocTypeEnum.dtDirFarm, DocTypeEnum.dtDirBusFarm
                Me.Text = "Directory-Farm"
                mstrEventName = "Directory-Farm"
            Case DocTypeEnum.dtDirPopulation, DocTypeEnum.dtDirBusPopulation
                Me.Text = "Directory-Population"
                mstrEventName = "Directory-Population"
            Case DocTypeEnum.dtDirReligious
                Me.Text = "Directory-Religious"
                mstrEventName = "Directory-Religious"
            Case DocTypeEnum.dtDirSchool
                Me.Text = "Directory-School"
                mstrEventName = "Directory-School"
            Case DocTypeEnum.dtTaxRecord
                Me.Text = "Tax"
                mstrEventName = "Tax"
            Case DocTypeEnum.dtVotersList
                Me.Text = "Voters' List"
                mstrEventName = "Voters' List"
            Case DocTypeEnum.dtIrishTithe
                Me.Text = "Irish Tithe Applotment"
                mstrEventName = "Irish Tithe Applotment"
            Case DocTypeEnum.dtIrishValuation
                Me.Text = "Irish Valuation"
                mstrEventName = "Irish Valuation"
        End Select
    End Sub

    ''' <summary>
    ''' Clears every control and also the picture box; Delete uses it before closing.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        picImage.Image = Nothing
    End Sub

    ''' <summary>
    ''' Copies a loaded record into the controls. An ID of 0 means no value, so the combo gets
    ''' Nothing and shows no selection. For mintEventID, Nothing converts to 0 as an Integer, so a
    ''' record without an event keeps 0, and FormDataGet writes that back unchanged.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)
        'Load the combos
        ''Find the ID in the City dictionary, and display it in the combo
        cboCity.SelectedValue = _
            IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        ''Find the ID in the Country dictionary, and display it in the combo
        cboCountry.SelectedValue = _
            IIf(Directory.CountryID = 0, Nothing, Directory.CountryID)
        ''Find the ID in the County dictionary, and display it in the combo
        cboCounty.SelectedValue = _
            IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        ''Find the ID in the Township dictionary, and display it in the combo
        cboTownship.SelectedValue = _
            IIf(Directory.TownshipID = 0, Nothing, Directory.TownshipID)
        ''Find the ID in the Source dictionary, and display it in the combo
        cboSource.SelectedValue = _
            IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)
        ''Find the ID in the State dictionary, and display it in the combo
        cboState.SelectedValue = _
            IIf(Directory.StateID = 0, Nothing, Directory.StateID)
        ''Find the ID in the Event dictionary
        mintEventID = _
            IIf(Directory.EventID = 0, Nothing, Directory.EventID)


        'Fill fields with data
        txtPersonalFileID.Text = Directory.PersonalFileID
        txtYear.Text = Directory.Year
        txtDescription.Text = Directory.Description

        ' The label is set only when the record names an editor; otherwise it keeps its current
        ' text.
        If Directory.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtDirectory and returns it for DataManage. Empty combo text maps
    ''' to ID 0, the same no-value rule FormDataFill reads. It marks the form dirty when the
    ''' preferred image differs from the stored file, builds a thumbnail for an existing picture
    ''' file, and stamps the date and user.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        'transform bus doc type to reg doc type, because
        'the gui consideres bus doc type as reg doc types
        'by remove gui distinquishing, we eliminate a lot of code
        Dim enmDocType As CBLDoc.DocTypeEnum = menmDocType
        Select Case menmDocType
            ' The saved record always gets the plain type. In people mode the mapping is also kept
            ' in menmDocType, so later saves and grid fills see the plain type.
            Case DocTypeEnum.dtDirBusPopulation
                enmDocType = DocTypeEnum.dtDirPopulation
            Case DocTypeEnum.dtDirBusFarm
                enmDocType = DocTypeEnum.dtDirFarm
        End Select
        ' In business mode the Bus variant stays in menmDocType, because GridFill's row filter,
        ' the business detail forms and new business links all rely on it.
        If menmGridMode = LinkTypeEnum.ltDocumentToPeople Then menmDocType = enmDocType
        'Fill supplied Directory with data
        mudtDirectory.ID = mintDocumentID
        mudtDirectory.PersonalFileID = txtPersonalFileID.Text
        mudtDirectory.Year = txtYear.Text
        mudtDirectory.Description = txtDescription.Text
        ' The text length decides, not SelectedValue: a combo with empty text yields 0 whatever
        ' SelectedValue holds.
        mudtDirectory.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtDirectory.CountryID = IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue)
        mudtDirectory.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtDirectory.TownshipID = IIf(cboTownship.Text.Length = 0, 0, cboTownship.SelectedValue)
        mudtDirectory.StateID = IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue)
        mudtDirectory.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)
        ' A mintEventID of -1 (never found) and one of 0 both store 0.
        mudtDirectory.EventID = IIf(mintEventID <= 0, 0, mintEventID)
        ' For example, a form in business mode that holds dtDirBusFarm stores dtDirFarm here,
        ' while menmDocType stays dtDirBusFarm.
        mudtDirectory.DocumentTypeID = enmDocType


        ' If a file is choosen or alterd by the user, set the value change variable to true
        If Me.mudtDirectory.File <> DigitalFilesView.PreferredImage Then
            Me.mblnValueChange = True
        End If
        ' Assign the file path to the documents file property
        Me.mudtDirectory.File = DigitalFilesView.PreferredImage
        ' set the file type
        If Not String.IsNullOrEmpty(Me.mudtDirectory.File) Then
            Me.mudtDirectory.FileType = "Picture"
        End If

        ' Try to create a thumbnail - this may throw if location or file type is wrong
        Try
            ' The thumbnail is rebuilt on every save when the picture file exists. A missing file
            ' skips this step and the old thumbnail stays.
            If (Me.mudtDirectory.FileType = "Picture") And (File.Exists(Me.mudtDirectory.File)) Then ' we assume that thumbnail has been updated, even though it may be the same. So check is done twice
                Me.mudtDirectory.Thumbnail = cDBImage.CreateThumbnailBytes(Me.mudtDirectory.File, 100)
            End If
        Catch ex As Exception
            ' The failure is reported but does not stop the save; the record keeps its previous
            ' thumbnail.
            MsgBox("Image file '" + Me.mudtDirectory.File + "' is inaccessible or wrong format.")
        End Try


        ' Date only, because Now.Date drops the time of day.
        mudtDirectory.UpdateDate = Now.Date
        mudtDirectory.UpdatedBy = gstrUserName
        Return mudtDirectory
    End Function

    ''' <summary>
    ''' Setting the action also sets which controls are available. Add and update enable every
    ''' control; delete disables them all and then re-enables Cancel. Add and delete also blank the
    ''' last-updated label.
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
                    lblUpdated.Text = ""
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    btnCancel.Enabled = True
                    lblUpdated.Text = ""
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Reports txtYear.Enabled as the overall state. The setter walks only the form's top-level
    ''' controls, and child controls follow their container's Enabled state.
    ''' </summary>
    Private Property FormControlsEnabled() As Boolean
        Get
            Return txtYear.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim ctrl As New Control
            For Each ctrl In Me.Controls
                ctrl.Enabled = Value
            Next
        End Set
    End Property


    ''' <summary>
    ''' After confirmation, removes the pictures, deletes the record and its links, clears the flag
    ''' and switches to delete mode before closing. In delete mode the Closing handler matches
    ''' neither its update branch nor its add branch, so it does not prompt or delete again.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete directory record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete record.") = MsgBoxResult.Yes Then
                ' Clear the picImage box and remove the reference to the file
                DigitalFilesView.ClearList()
                ' The delete branch of DataManage runs whatever mblnValueChange holds.
                DataManage(frmMain.enmActionTypes.atDelete, mudtDirectory)
                mblnValueChange = False
                FormDataClear()
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                "Description: " & ex.Message, _
                MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Saves and closes. It first runs the optional missing and duplicate Personal File # warnings
    ''' governed by ghtSettings; answering No returns and leaves the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim enmOldActionType As frmMain.enmActionTypes = Me.menmActionType

        Try
            ' In delete mode the button does nothing.
            If menmActionType <> frmMain.enmActionTypes.atDelete Then

                ' If the Personal File # is empty
                If ghtSettings("Warn for missing PFN") Then
                    ' Only an exactly empty field triggers this warning, whereas the duplicate
                    ' check below trims the entry.
                    If txtPersonalFileID.Text = "" Then
                        Dim Result As DialogResult = _
                            MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & _
                                "Do you want to save the record without any value?", _
                                "Warning", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Warning)
                        If Result = System.Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If


                ' If the Personal File # is already exist in the DB
                If ghtSettings("Warn for dupl PFN") Then
                    Dim intDirID As Integer = 0
                    If menmActionType = frmMain.enmActionTypes.atUpdate Then
                        intDirID = 1
                    End If

                    ' GetPFNCount receives the trimmed entry and the Personal File # currently
                    ' held in mudtDirectory. Any count above zero raises the duplicate warning.
                    Dim DirThis As New CBLDoc
                    Dim intCount As Integer = _
                        DirThis.GetPFNCount(txtPersonalFileID.Text.Trim, mudtDirectory.PersonalFileID)
                    If intCount > 0 Then
                        Dim Result As DialogResult = _
                            MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & _
                                "Do you want to save the record with the duplicate value?", _
                                "Warning", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Warning)
                        If Result = System.Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' Stores the grid layout under the current mode's key before saving.
                Me.SaveLayout()
                ' Switching to update makes DataManage update the record already inserted at open
                ' for an add, and keeps the Closing handler from deleting it.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' The update is written only when mblnValueChange is set. FormDataGet is evaluated
                ' first, as the argument, and can itself set the flag for a changed image.
                DataManage(Me.menmActionType, Me.FormDataGet())
                ' Runs after the write and passes CSyncExport the people-link data and the record
                ' just built.
                UpdateVitals()
                ' Both flags are cleared so that the Closing handler raised by Close below finds
                ' nothing unsaved.
                mblnValueChange = False
                DigitalFilesView.ValueChange = False
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        Catch ex As OleDbException
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, _
                        MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, _
                        MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Closes without saving directly. The Closing handler still offers to save unsaved update
    ''' changes, and it discards or removes an added record.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        MCommon.ClearLinkSettings()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Last chance to save or clean up; image changes count as edits through
    ''' DigitalFilesView.ValueChange. An update with changes asks, reruns the Personal File #
    ''' warnings (No cancels the close) and saves. An add with changes asks whether to discard, then
    ''' either deletes the inserted record and its pictures or cancels the close. An add without
    ''' changes deletes it silently.
    ''' </summary>
    Private Sub frmDirectorys_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            mblnValueChange = mblnValueChange Or DigitalFilesView.ValueChange
            If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        ' If the Personal File # is empty
                        If ghtSettings("Warn for missing PFN") Then
                            If txtPersonalFileID.Text = "" Then
                                Dim Result As DialogResult = _
                                    MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & _
                                        "Do you want to save the record without any value?", _
                                        "Warning", MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Warning)
                                If Result = System.Windows.Forms.DialogResult.No Then
                                    ' Cancelling the close keeps the form open with its data
                                    ' intact.
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' If the Personal File # is already exist in the DB
                        If ghtSettings("Warn for dupl PFN") Then
                            Dim intThisDirID As Integer = 0
                            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                                intThisDirID = 1
                            End If
                            Dim DirThis As New CBLDoc
                            Dim intCount As Integer = _
                                DirThis.GetPFNCount(txtPersonalFileID.Text.Trim, mudtDirectory.PersonalFileID)
                            If intCount > 0 Then
                                Dim Result As DialogResult = _
                                    MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & _
                                        "Do you want to save the record with the duplicate value?", _
                                        "Warning", MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Warning)
                                If Result = System.Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' The same save sequence as btnExit_Click, without resetting the flags,
                        ' since the form is closing anyway.
                        Me.SaveLayout()
                        Me.DataManage(frmMain.enmActionTypes.atUpdate, Me.FormDataGet())
                        UpdateVitals()
                    End If
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                If MsgBox("Discard all data on this form?", _
                    MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    ' Clear the picImage box and remove the reference to the file
                    Me.DigitalFilesView.ClearList()
                    ' The record was inserted in ShowModal, so discarding it means deleting it.
                    DataManage(frmMain.enmActionTypes.atDelete, mudtDirectory)
                Else
                    e.Cancel = True
                End If
            ElseIf Me.menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                ' Nothing was entered, so the record inserted at open is removed without asking.
                DataManage(frmMain.enmActionTypes.atDelete, mudtDirectory)
            End If

            ' The ComboFly handlers added in ShowModal are detached only when the form really
            ' closes; a cancelled close keeps them.
            If Not e.Cancel Then
                'Remove Combo Fly
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As OleDbException
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, _
                        MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, _
                        MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmLink on the people or business pick list, links each chosen ID to this document,
    ''' refills the grid and selects the row of the first chosen ID. People links go through
    ''' CBLCensus.CensusLink with the current doc type. Business links go through CBLLink.Link with
    ''' the Bus-variant type held in business mode.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Try
            Dim LinkArray() As String
            Dim frmLink As New frmLink
            Dim CLLCommon As New CBLCommon
            Dim CLLLinks As New CBLLink
            Dim dmvResults As DataSet
            Dim intResult As Integer
            Dim strPeopleID, strBusinessID As String
            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    dmvResults = CLLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmLink.ShowModal(dmvResults, "", "", "People")
                    Dim imprt As New CBLCensus
                    If frmLink.LinkIDs.Length > 0 Then
                        ' LinkIDs is a comma-separated list. For example, "12,40" creates two
                        ' links, and LinkArray(0), "12", later picks the row to select.
                        LinkArray = frmLink.LinkIDs.Split(",")
                        For Each strPeopleID In LinkArray
                            ' CInt followed by CStr normalises each entry, so " 40" is passed as
                            ' "40".
                            intResult = imprt.CensusLink(menmDocType, CStr(Me.mudtDirectory.ID), CStr(CInt(strPeopleID)), "People", -1)
                        Next
                    End If
                Case LinkTypeEnum.ltDocumentToBusiness
                    dmvResults = CLLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmLink.ShowModal(dmvResults, "", "", "Business")
                    If frmLink.LinkIDs.Length > 0 Then
                        LinkArray = frmLink.LinkIDs.Split(",")
                        For Each strBusinessID In LinkArray

                            intResult = CLLLinks.Link(LinkTypeEnum.ltDocumentToBusiness, _
                                            mintDocumentID, CInt(strBusinessID), _
                                            Me.menmDocType)
                        Next
                    End If

            End Select

            GridFill()

            ' LinkArray was filled under this same condition, so it is always set when it is read
            ' below.
            If frmLink.LinkIDs.Length > 0 Then
                'select the first linked record
                Dim rowItem As GridEXRow
                'New method was used to go through the records to avoid indexing out of bound error in combo: grd.GetRows(0).
                For Each rowItem In grdLink.GetRows
                    If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                        ' Matches on the PersonID column because LinkIDs holds the chosen people's
                        ' IDs; business mode matches on BusinessID for the same reason.
                        If rowItem.Cells("PersonID").Value = LinkArray(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(rowItem.Position)
                            grdLink.Row = rowItem.Position
                            Exit For
                        End If
                    ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                        If rowItem.Cells("BusinessID").Value = LinkArray(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(rowItem.Position)
                            grdLink.Row = rowItem.Position
                            Exit For
                        End If
                    End If

                Next
                grdLink.Select()

            End If

            'Dispose of objects
            frmLink.Dispose()
            frmLink = Nothing
            ' The pick-list dataset and the link form are released before the forced collection.
            dmvResults.Dispose()
            dmvResults = Nothing
            CLLLinks = Nothing
            CLLCommon = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, _
                   MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row's link using its ID cell, through CensusUnLink with the doc type in
    ''' people mode and through CBLLink.UnLink in business mode. It does nothing when no row is
    ''' selected, and refills the grid afterwards.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click

        Try
            Dim CLLCommon As New CBLCommon
            Dim CLLLinks As New CBLLink
            Dim dmvLinks As New DataSet
            Dim intResult As Integer
            Dim intBusinessID, intPeopleID As Integer
            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    If Me.grdLink.SelectedItems.Count = 0 Then Exit Sub
                    Dim imprt As New CBLCensus
                    intPeopleID = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                    ' When the removed row was the last detail opened, resetting to -1 withdraws
                    ' it from the copy-previous offer.
                    If Me.mintPrevDetailId = intPeopleID Then
                        Me.mintPrevDetailId = -1
                    End If
                    intResult = imprt.CensusUnLink(Me.menmDocType, _
                        CInt(Me.grdLink.GetRow.Cells("ID").Value))
                Case LinkTypeEnum.ltDocumentToBusiness
                    If Me.grdLink.SelectedItems.Count = 0 Then Exit Sub
                    intBusinessID = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                    If Me.mintPrevDetailId = intBusinessID Then
                        Me.mintPrevDetailId = -1
                    End If
                    intResult = CLLLinks.UnLink(LinkTypeEnum.ltDocumentToBusiness, _
                                                CInt(Me.grdLink.GetRow.Cells("ID").Value), _
                                                -1)
            End Select

            GridFill()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, _
                   MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form that matches the mode and doc type for the current row. It passes the
    ''' row's ID and, when the user agrees, the previous row's ID so that row's data can be copied.
    ''' Afterwards it records this row as the previous one, refills the grid and restores the row
    ''' position.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        'If the form is empty - don't open anything

        Dim intPreviousId As Integer = -1
        Dim intID As Integer
        Dim mblnAsk As Boolean = False

        ' Needs at least one row and a current row.
        If grdLink.RowCount > 0 And grdLink.GetRow() Is Nothing = False Then
            'Creates detail form and passes the correct ID as parameter
            Dim intRow As Integer = grdLink.Row
            If menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                intID = CInt(grdLink.GetRow.Cells("ID").Value)
                Dim strName As String = grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value
                ' Details is the 0/1 checkbox column set up in GridFill. The copy offer is made
                ' only for rows that have no details yet.
                mblnAsk = Not CBool(grdLink.GetRow.Cells("Details").Value)

                ' Asks only when this row differs from the last one opened in this mode. For
                ' example, opening row ID 15 right after row ID 15 skips the question.
                If mblnAsk AndAlso (intID <> mintPrevDetailId) AndAlso mblnWasOpened Then
                    If MsgBox("Do you want to fill the detail form with the previous data?", MsgBoxStyle.YesNo, "Copy Data") = MsgBoxResult.Yes Then
                        intPreviousId = mintPrevDetailId
                    End If
                End If


                ' People mode holds plain types, and each one here has its own people detail form.
                Select Case Me.menmDocType
                    Case DocTypeEnum.dtDirFarm
                        Dim frmDir As New frmDirectoryDetailFarm
                        frmDir.Text = strName
                        frmDir.ShowModal(Me, intID, intPreviousId)

                    Case DocTypeEnum.dtDirPopulation
                        Dim frmDir As New frmDirectoryDetail
                        frmDir.Text = strName
                        frmDir.ShowModal(Me, intID, intPreviousId)

                    Case DocTypeEnum.dtDirReligious
                        Dim frmDir As New frmDirectoryDetailReligious
                        frmDir.Text = strName
                        frmDir.ShowModal(Me, intID, intPreviousId)

                    Case DocTypeEnum.dtDirSchool
                        Dim frmDir As New frmDirectoryDetailSchool
                        frmDir.Text = strName
                        frmDir.ShowModal(Me, intID, intPreviousId)

                    Case DocTypeEnum.dtTaxRecord
                        Dim frmDir As New frmTaxDetail
                        frmDir.Text = strName
                        frmDir.ShowModal(Me, intID, intPreviousId)
                End Select

                mblnWasOpened = True
                mintPrevDetailId = intID
            ElseIf menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                intID = CInt(grdLink.GetRow.Cells("ID").Value)
                Dim strName As String = grdLink.GetRow.Cells("Business/Organization Name").Value

                ' In business mode FillDetails decides whether previous data is copied, instead of
                ' the Details column.
                If (intID <> mintPrevDetailId) AndAlso mblnWasOpened AndAlso FillDetails() Then
                    intPreviousId = mintPrevDetailId
                End If

                ' Business mode matches the Bus variants held in menmDocType, plus tax records.
                Select Case Me.menmDocType
                    Case DocTypeEnum.dtDirBusFarm
                        Dim frmDirBus As New frmDirectoryBusDetailFarm
                        frmDirBus.Text = strName
                        frmDirBus.ShowModal(Me, intID, intPreviousId)
                    Case DocTypeEnum.dtDirBusPopulation
                        Dim frmDirBus As New frmDirectoryBusDetail
                        frmDirBus.Text = strName
                        frmDirBus.ShowModal(Me, intID, intPreviousId)
                    Case DocTypeEnum.dtTaxRecord
                        Dim frmTax As New frmTaxBusDetail
                        frmTax.Text = strName
                        frmTax.ShowModal(Me, intID, intPreviousId)
                End Select

                mblnWasOpened = True
                mintPrevDetailId = intID

            End If

            'Get the links again
            GridFill()
            ' Restores the row that was opened, because GridFill rebinds the grid.
            grdLink.Row = intRow

        End If
    End Sub
    ''' <summary>
    ''' An ID of -1 tells OpenSource to create a new source.
    ''' </summary>
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        Me.OpenSource(-1)
    End Sub
    ''' <summary>
    ''' Reloads the linked rows for the current mode and binds them to grdLink. LoadLayout first
    ''' applies any saved layout; only when none exists is the structure built here, with visible
    ''' columns, headers, the Details checkbox, widths and a sort by page and then name. A row
    ''' filter limits rows to menmDocType, and the previous row index is restored, clamped to the
    ''' last row.
    ''' </summary>
    Private Sub GridFill()
        'Loads the linked records to a grid
        Dim strFilter As String = ""
        Dim intOldRow As Integer
        LoadLayout()
        ' Read before rebinding so the position can be restored at the end.
        intOldRow = grdLink.Row

        If menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
            Dim imprt As New CBLCensus
            ' Reads the people links for this document ID and doc type. The row filter below then
            ' keeps only rows whose DocumentTypeID equals menmDocType.
            mdsLinkToPeople = imprt.CensusLinkDataGet(menmDocType, CStr(Me.mintDocumentID), "People")

            grdLink.SetDataBinding(mdsLinkToPeople.Tables(0).DefaultView, "")
            ' Nothing here means LoadLayout found no saved layout for this mode.
            If grdLink.CurrentLayout Is Nothing Then
                Dim g As GridEX = grdLink
                g.RetrieveStructure()
                MCommon.GridColumnsVisibilitySet(grdLink, _
                "PersonID,Alternate ID,Page,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                MCommon.GridColumnsHeaderSubstitute(grdLink, _
                    "PersonID,Alternate ID,Page,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                    "ID,Alt. ID,Page,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                'Sort by page
                strFilter = "Page,Surname,Given Name"

                g.RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                ' Details stores 0 or 1, and these mappings show it as a checkbox;
                ' grdLink_DoubleClick reads the value with CBool.
                g.RootTable.Columns("Details").CheckBoxFalseValue = 0
                g.RootTable.Columns("Details").CheckBoxTrueValue = 1
                g = Nothing

                'Format columns
                SetPeopleGridColumnWidth(grdLink, True, 1, "Line")
                SortGridByColumn(grdLink, strFilter, Janus.Windows.GridEX.SortOrder.Ascending)

            End If
            'run row filter- defined document type
            Dim strRowFilter As String = "DocumentTypeID=" & menmDocType
            ' The filter uses the enum's numeric value, so the people and business views of one
            ' document show the links stored under the plain and Bus-variant types respectively.
            mdsLinkToPeople.Tables(0).DefaultView.RowFilter = strRowFilter

        ElseIf menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
            ' Business links are read from CBLLink by document ID, and the same DocumentTypeID
            ' filter then applies.
            mdsLinkToBusiness = mclsLink.LinkDataGet(LinkTypeEnum.ltDocumentToBusiness, mintDocumentID)
            grdLink.SetDataBinding(mdsLinkToBusiness.Tables(0).DefaultView, "")
            If grdLink.CurrentLayout Is Nothing Then
                grdLink.RetrieveStructure()
                MCommon.GridColumnsVisibilitySet(grdLink, _
                "BusinessID,Alternate ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                MCommon.GridColumnsHeaderSubstitute(grdLink, _
                    "BusinessID,Alternate ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                    "ID,Alt. ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                'Sort by page
                strFilter = "Page,Business/Organization Name"

                With grdLink.RootTable.Columns("Details")
                    .ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .CheckBoxFalseValue = 0
                    .CheckBoxTrueValue = 1

                End With

                SetBusinessGridColumnWidth(grdLink, True, 1, "Line")
                SortGridByColumn(grdLink, strFilter, Janus.Windows.GridEX.SortOrder.Ascending)
            End If
            'run row filter- defined document type
            Dim strRowFilter As String = "DocumentTypeID=" & menmDocType
            mdsLinkToBusiness.Tables(0).DefaultView.RowFilter = strRowFilter

        End If

        If grdLink.SelectedItems.Count > 0 Then
            ' Removes one leftover selection after the refill.
            grdLink.SelectedItems.Remove(grdLink.SelectedItems(0))
        End If

        If grdLink.RowCount > 0 Then
            ' Clamps the row: an old row 7 with 5 rows left selects row 4, while an old row 2
            ' stays at 2.
            grdLink.Row = IIf(intOldRow > grdLink.RowCount - 1, grdLink.RowCount - 1, intOldRow)
        End If

    End Sub

    ''' <summary>
    ''' Finds the Event dictionary entry whose EventType equals mstrEventName and stores its IDET as
    ''' the document's EventID and in mintEventID. If no entry matches, it adds one, takes the
    ''' identity that MComboFly.CloozIdentityGet reports, and reloads mdsEvent so later lookups see
    ''' the new entry. Null EventType values compare as empty strings.
    ''' </summary>
    Private Sub CheckDocumentEvent(ByRef Document As CBLDoc.Document)
        ' Check if the document's Event is exists in the Event Dictionary
        Dim drsRecord As DataRow
        Dim intEventId As Integer = -1
        For Each drsRecord In mdsEvent.Tables(0).Rows
            Dim EventName As String = IIf(IsDBNull(drsRecord("EventType")), "", drsRecord("EventType"))
            If EventName = mstrEventName Then
                intEventId = CInt(drsRecord("IDET"))
                ' The first match wins when several entries share the name.
                Exit For
            End If
        Next
        If intEventId > -1 Then
            ' If find the coresponding event add it to the document
            Document.EventID = intEventId
            ' Keep the found eventID
            mintEventID = intEventId
        Else
            ' If no proper eventID in the dictionary
            ' Create an Event Dictionary entry
            Dim cdico As New CBLDictionary
            cdico.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmEvent, -1, New String() {mstrEventName})
            ' Get the last added dictionary entry ID
            intEventId = MComboFly.CloozIdentityGet()
            ' Add it to the document
            Document.EventID = intEventId
            ' Refresh the Dictionary dataset to be able to add the eventID
            mdsEvent = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEvent)
            ' Keep the created eventID
            mintEventID = intEventId
        End If
    End Sub

    ''' <summary>
    ''' Applies the research-log template when gblnUseTemplate is on: digital files, Personal File
    ''' #, source, and links to the template's people and businesses. It must run after the document
    ''' is inserted, because the links use its ID. It always leaves the form marked dirty.
    ''' </summary>
    Private Sub TemplateHandle()
        If MResearchLogTemplate.gblnUseTemplate Then
            DigitalFilesView.InsertCollection(MResearchLogTemplate.gcollectTemplateDigitalFiles)
            txtPersonalFileID.Text = MResearchLogTemplate.gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(MResearchLogTemplate.gintTemplateSourceID = 0, Nothing, MResearchLogTemplate.gintTemplateSourceID)
            If Not MResearchLogTemplate.gaintTemplateLinkedPeople Is Nothing Then
                Dim imprt As New CBLCensus
                Dim intPeopleID, intResult As Integer
                For Each intPeopleID In MResearchLogTemplate.gaintTemplateLinkedPeople
                    ' People links use menmDocType, which holds the plain type in people mode.
                    intResult = imprt.CensusLink(menmDocType, CStr(Me.mudtDirectory.ID), CStr(intPeopleID), "People", -1)
                Next
            End If
            Dim CLLLinks As New CBLLink
            If Not MResearchLogTemplate.gaintTemplateLinkedBusiness Is Nothing Then
                Dim intBusinessID, intResult As Integer
                'Business or farm business
                If Me.menmDocType = DocTypeEnum.dtDirPopulation Or Me.menmDocType = DocTypeEnum.dtDirFarm _
                    Or Me.menmDocType = DocTypeEnum.dtTaxRecord Then
                    ' FormDataGet has already turned Bus variants into plain types, so these
                    ' checks also cover documents opened as business population or farm. The
                    ' links take the Bus variant, the type the business grid shows.
                    Dim enmBusDocType As CBLDoc.DocTypeEnum = Me.menmDocType
                    Select Case Me.menmDocType
                        Case DocTypeEnum.dtDirPopulation
                            enmBusDocType = DocTypeEnum.dtDirBusPopulation
                        Case DocTypeEnum.dtDirFarm
                            enmBusDocType = DocTypeEnum.dtDirBusFarm
                    End Select
                    For Each intBusinessID In MResearchLogTemplate.gaintTemplateLinkedBusiness
                        intResult = CLLLinks.Link(LinkTypeEnum.ltDocumentToBusiness, _
                           mintDocumentID, intBusinessID, enmBusDocType)
                    Next
                End If
            End If
        End If
        ' Set even without a template; ShowModal then recomputes the flag from gblnUseTemplate.
        Me.mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Saves any pending changes as an update, then shows the census-style person report for this
    ''' document.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            'Save the form first
            If mblnValueChange Then
                ' From here on the record counts as saved, so closing no longer deletes an added
                ' record.
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())
            End If

            Me.mblnValueChange = False

            Me.Cursor = Cursors.WaitCursor
            Dim frmRpt As New frmReportView
            ' The stored DocumentTypeID is always the plain type, so in business mode population
            ' and farm are mapped back to their Bus variants for the report. Every other case uses
            ' the stored type.
            If Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness And Me.mudtDirectory.DocumentTypeID = CBLDoc.DocTypeEnum.dtDirPopulation Then
                'Population business
                frmRpt.ShowCensusReport(Me.mudtDirectory.ID, DocTypeEnum.dtDirBusPopulation, "", frmReportView.ReportTypeEnum.Person)
            ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness And Me.mudtDirectory.DocumentTypeID = CBLDoc.DocTypeEnum.dtDirFarm Then
                'Farm business
                frmRpt.ShowCensusReport(Me.mudtDirectory.ID, DocTypeEnum.dtDirBusFarm, "", frmReportView.ReportTypeEnum.Person)
            Else
                frmRpt.ShowCensusReport(Me.mudtDirectory.ID, Me.mudtDirectory.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message, _
            MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the business layout under its own key before switching, turns Bus variants back into
    ''' plain types, forgets the previously opened detail and the sort state, and refills the grid
    ''' from the people links.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If Not mbFormLoaded Then Exit Sub
        If radioPeople.Checked Then
            SaveLayout()
            menmGridMode = LinkTypeEnum.ltDocumentToPeople

            Select Case menmDocType
                Case DocTypeEnum.dtDirBusPopulation
                    menmDocType = DocTypeEnum.dtDirPopulation
                Case DocTypeEnum.dtDirBusFarm
                    menmDocType = DocTypeEnum.dtDirFarm
            End Select
            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of radioPeople_CheckedChanged. It saves the people layout and maps population and
    ''' farm to their Bus variants, while other types such as tax records keep their type. It then
    ''' resets the previous-detail and sort state and refills from the business links.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If Not mbFormLoaded Then Exit Sub
        If radioBusiness.Checked Then
            SaveLayout()
            menmGridMode = LinkTypeEnum.ltDocumentToBusiness
            Select Case menmDocType
                Case DocTypeEnum.dtDirPopulation
                    menmDocType = DocTypeEnum.dtDirBusPopulation
                Case DocTypeEnum.dtDirFarm
                    menmDocType = DocTypeEnum.dtDirBusFarm
            End Select
            mblnWasOpened = False

            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub

    ''' <summary>
    ''' Creates a blank person or business with the next free ID, links it to this document, and
    ''' opens the detail form with a name required. OK copies the entered name back into the person
    ''' or business record; any other result removes the link and deletes the temporary record. The
    ''' grid is then refilled and the new link's row is selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim CLLCommon As New CBLCommon
            Dim CLLLinks As New CBLLink
            Dim CLLCensus As New CBLCensus
            Dim CLLPeople As New CBLPeople
            Dim CLLBusiness As New CBLBusiness
            Dim intResult As Integer
            Dim intLinkID As Integer
            Dim strSubTitle As String
            Dim dtrPeople As CBLPeople.Person
            Dim dtrBusiness As CBLBusiness.Business
            Dim intPreviousId As Integer = -1


            ' First create blank people or business record
            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    dtrPeople = New CBLPeople.Person
                    dtrPeople.Surname = ""
                    dtrPeople.Given = ""
                    dtrPeople.Prefix = ""
                    dtrPeople.Suffix = ""
                    ' The next ID is the maximum plus one, so a highest person ID of 120 gives
                    ' 121.
                    dtrPeople.PersonID = CLLPeople.MaxIDGet() + 1
                    dtrPeople.UpdateDate = Now.Date
                    dtrPeople.UpdatedBy = gstrUserName
                    CLLPeople.PersonAdd(dtrPeople)
                Case LinkTypeEnum.ltDocumentToBusiness
                    dtrBusiness = New CBLBusiness.Business
                    dtrBusiness.BusinessID = CLLBusiness.MaxIDGet() + 1
                    dtrBusiness.UpdateDate = Now.Date
                    dtrBusiness.UpdatedBy = gstrUserName
                    CLLBusiness.BusinessAdd(dtrBusiness)
            End Select
            'Second create link between document and the newly created record
            If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                ' intLinkID starts at 0 and is passed to CensusLink. Its value after the call is
                ' what the detail form, the unlink on cancel and the row selection use.
                intResult = CLLCensus.CensusLink(Me.menmDocType, CStr(Me.mudtDirectory.ID), dtrPeople.PersonID, "People", intLinkID)
            ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                ' The business link's ID is taken as the highest ID in tblBusinessFileLink plus
                ' one, worked out before Link adds the row. The detail form, the unlink on cancel
                ' and the row selection all use it.
                intLinkID = (MCommon.MaxIDGet("tblBusinessFileLink", "ID") + 1)
                intResult = CLLLinks.Link(LinkTypeEnum.ltDocumentToBusiness, _
                    Me.mintDocumentID, dtrBusiness.BusinessID, Me.menmDocType)
            End If

            'Finally open the detail form
            Me.mblnValueChange = True
            If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                strSubTitle = "New Person (Census Substitute)"
            ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                strSubTitle = "New Business (Census Substitute)"
            End If
            ' The same previous-detail rule as the double-click path for business rows; here
            ' FillDetails decides for both modes.
            If intLinkID <> Me.mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                intPreviousId = mintPrevDetailId
            End If

            If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                Select Case Me.menmDocType
                    Case DocTypeEnum.dtDirFarm
                        Dim frmDetail As New frmDirectoryDetailFarm
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireName = True
                        ' RequireName is raised only while the dialog is open.
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireName = False
                        ' Only OK keeps the new person, and the surname and given name entered on
                        ' the detail form are copied into the people record.
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrPeople.Surname = frmDetail.DetailData.Surname
                            dtrPeople.Given = frmDetail.DetailData.GivenName
                            CLLPeople.PersonUpdate(dtrPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created people record
                            intResult = CLLCensus.CensusUnLink(Me.menmDocType, intLinkID)
                            ' Cancelling undoes both steps: the link is removed by its ID, then
                            ' the temporary person is deleted by PersonID.
                            CLLPeople.PersonDelete(dtrPeople.PersonID.ToString())
                        End If

                    Case DocTypeEnum.dtDirPopulation
                        Dim frmDetail As New frmDirectoryDetail
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrPeople.Surname = frmDetail.DetailData.Surname
                            dtrPeople.Given = frmDetail.DetailData.GivenName
                            CLLPeople.PersonUpdate(dtrPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created people record
                            intResult = CLLCensus.CensusUnLink(Me.menmDocType, intLinkID)
                            CLLPeople.PersonDelete(dtrPeople.PersonID.ToString())
                        End If

                    Case DocTypeEnum.dtDirReligious
                        Dim frmDetail As New frmDirectoryDetailReligious
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrPeople.Surname = frmDetail.DetailData.Surname
                            dtrPeople.Given = frmDetail.DetailData.GivenName
                            CLLPeople.PersonUpdate(dtrPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created people record
                            intResult = CLLCensus.CensusUnLink(Me.menmDocType, intLinkID)
                            CLLPeople.PersonDelete(dtrPeople.PersonID.ToString())
                        End If

                    Case DocTypeEnum.dtDirSchool
                        Dim frmDetail As New frmDirectoryDetailSchool
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrPeople.Surname = frmDetail.DetailData.Surname
                            dtrPeople.Given = frmDetail.DetailData.GivenName
                            CLLPeople.PersonUpdate(dtrPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created people record
                            intResult = CLLCensus.CensusUnLink(Me.menmDocType, intLinkID)
                            CLLPeople.PersonDelete(dtrPeople.PersonID.ToString())
                        End If

                    Case DocTypeEnum.dtTaxRecord
                        Dim frmDetail As New frmTaxDetail
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrPeople.Surname = frmDetail.DetailData.Surname
                            dtrPeople.Given = frmDetail.DetailData.GivenName
                            CLLPeople.PersonUpdate(dtrPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created people record
                            intResult = CLLCensus.CensusUnLink(Me.menmDocType, intLinkID)
                            CLLPeople.PersonDelete(dtrPeople.PersonID.ToString())
                        End If

                End Select
            ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                Select Case Me.menmDocType
                    Case DocTypeEnum.dtDirBusFarm
                        Dim frmDetail As New frmDirectoryBusDetailFarm
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireCompanyName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireCompanyName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            ' The business record's name is taken from the detail form's AKA
                            ' value.
                            dtrBusiness.BusinessName = frmDetail.DetailData.AKA
                            CLLBusiness.BusinessUpdate(dtrBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created business record
                            intResult = CLLLinks.UnLink(Me.menmGridMode, intLinkID, -1)
                            ' The unlink passes the grid mode as the link type, together with the
                            ' link ID worked out before Link.
                            CLLBusiness.BusinessDelete(dtrBusiness.BusinessID.ToString())
                        End If

                    Case DocTypeEnum.dtDirBusPopulation
                        Dim frmDetail As New frmDirectoryBusDetail
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireCompanyName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireCompanyName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrBusiness.BusinessName = frmDetail.DetailData.AKA
                            CLLBusiness.BusinessUpdate(dtrBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created business record
                            intResult = CLLLinks.UnLink(Me.menmGridMode, intLinkID, -1)
                            CLLBusiness.BusinessDelete(dtrBusiness.BusinessID.ToString())
                        End If

                    Case DocTypeEnum.dtTaxRecord
                        Dim frmDetail As New frmTaxBusDetail
                        frmDetail.Text = strSubTitle
                        frmDetail.RequireCompanyName = True
                        frmDetail.ShowModal(Me, intLinkID, intPreviousId) 'no subtitle for directories
                        frmDetail.RequireCompanyName = False
                        If frmDetail.DialogResult = Windows.Forms.DialogResult.OK Then
                            dtrBusiness.BusinessName = frmDetail.DetailData.AKA
                            CLLBusiness.BusinessUpdate(dtrBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            'Remove link and tempoarily created business record
                            intResult = CLLLinks.UnLink(Me.menmGridMode, intLinkID, -1)
                            CLLBusiness.BusinessDelete(dtrBusiness.BusinessID.ToString())
                        End If

                End Select
            End If


            'Get the links again
            GridFill()
            Dim rowItem As GridEXRow
            'this is the best way to go though the rows to avoid index-out-of-bound error: grd.GetRows.
            For Each rowItem In grdLink.GetRows
                If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                    ' Selects the new row by its ID cell, the same value that was passed to the
                    ' detail form.
                    If rowItem.Cells("ID").Value = intLinkID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowItem.Position)
                        grdLink.Row = rowItem.Position
                        Exit For
                    End If
                ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                    If rowItem.Cells("ID").Value = intLinkID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowItem.Position)
                        grdLink.Row = rowItem.Position
                        Exit For
                    End If

                End If

            Next
            ' Moves focus to the grid so the selected row is ready for keyboard use.
            grdLink.Select()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, _
                   MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored picture once the form is visible, and only for a non-empty file of type
    ''' Picture; on update, other file types were cleared at load.
    ''' </summary>
    Private Sub frmDirectory_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        'If we have a file to display
        If Not String.IsNullOrEmpty(mudtDirectory.File) And mudtDirectory.FileType = "Picture" Then
            DigitalFilesView.PictureShow(mudtDirectory.File)
        End If

    End Sub

    ''' <summary>
    ''' After a save, passes the document ID, its type, the last loaded people-link data and the
    ''' current record to CSyncExport.CheckVitalUpdates.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim ImportExport As New CSyncExport(Me.mintDocumentID, CSyncExport.SyncExportType.Document, Me.menmDocType, Nothing, False, True, 0)
        ImportExport.CheckVitalUpdates(Me.mdsLinkToPeople, Me.mudtDirectory)
        ImportExport = Nothing
    End Sub

    ''' <summary>
    ''' Stores the grid's layout string, XML-encoded, in ghtSettings under a key chosen by grid
    ''' mode. An existing entry is removed and the settings are saved before the new string is
    ''' added. Callers run it before changing mode, so the layout lands under the mode it belongs
    ''' to.
    ''' </summary>
    Private Sub SaveLayout()
        Dim strSettingCode As String, strLayout As String
        ClearLinkSettings()

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strSettingCode = "LinkGrid Substitutes"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strSettingCode = "LinkGrid Substitutes Business"
        End If
        strLayout = grdLink.GetLayout.LayoutString
        If ghtSettings.ContainsKey(strSettingCode) Then
            ghtSettings.Remove(strSettingCode)
            MSettings.SettingsSave(ghtSettings)
        End If
        strLayout = MCommon.EncodeXMLString(strLayout)
        ghtSettings.Add(strSettingCode, strLayout)
    End Sub
    ''' <summary>
    ''' Resets the grid layout, then applies the saved layout for the current mode, decoded with
    ''' DecodeXMLString to reverse SaveLayout's encoding. If none is stored, CurrentLayout stays
    ''' Nothing, which tells GridFill to build the grid structure. The fixed grid options at the end
    ''' are applied on every call.
    ''' </summary>
    Private Sub LoadLayout()
        Dim strSettingCode As String, strLayout As String
        grdLink.CurrentLayout = Nothing
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strSettingCode = "LinkGrid Substitutes"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strSettingCode = "LinkGrid Substitutes Business"
        End If
        If Not strSettingCode = "" Then
            If ghtSettings.ContainsKey(strSettingCode) Then
                strLayout = CType(ghtSettings(strSettingCode), String)
                If Not strLayout = "" Then
                    'conver symbols back
                    strLayout = MCommon.DecodeXMLString(strLayout)
                    'load layout
                    Dim layoutOptions As New GridEXLayout
                    layoutOptions.LayoutString = strLayout
                    grdLink.Layouts.Clear()
                    grdLink.Layouts.Add(layoutOptions)
                    grdLink.CurrentLayout = layoutOptions
                End If
            End If
        End If
        grdLink.CellToolTip = CellToolTip.Show
        grdLink.GroupByBoxVisible = False
        grdLink.AllowEdit = InheritableBoolean.True
        grdLink.HideSelection = HideSelection.Highlight
        grdLink.TabKeyBehavior = TabKeyBehavior.NextControl
    End Sub

#Region " ISourceHoster implementation "

    ''' <summary>
    ''' An ID of -1 opens frmSources to create a source and rebinds the source combo when an ID
    ''' above -1 results. Any other ID looks up the source's DocumentTypeID with qrySourceGetByID
    ''' and opens the matching source form. If that form closed OK, the source dictionary is
    ''' reloaded and the ID reselected. Errors are reported in the shared error box.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Dim intID As Integer
        Try
            intID = CInt(iID)
            If intID = -1 Then
                Dim frmSource As New frmSources
                frmSource.ShowModal(intID)
                If intID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = intID
                End If
            Else
                Dim isUpdated As Boolean = False
                Dim lngSourceID As Long = CLng(intID)
                Dim arParam As ArrayList
                Dim param As OleDbParameter
                ' Clears any parameters left on the shared command before this query.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                arParam = New ArrayList()
                param = New OleDbParameter("SourceID", intID)
                arParam.Add(param)
                Dim dmsResult As DataSet = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arParam), DataSet)
                Dim lngDocTypeID As Long = CLng(dmsResult.Tables(0).Rows(0)("DocumentTypeID"))
                ' A type of 0 is treated as a document source (97), which opens the register form.
                If lngDocTypeID = 0 Then lngDocTypeID = DocTypeEnum.dtSourcesDocument
                Select Case lngDocTypeID
                    Case DocTypeEnum.dtSourcesBook 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceBook
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesCertificate 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceCertificate
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesRegister 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceRegister
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    ' Document and image sources use the register form too.
                    Case DocTypeEnum.dtSourcesDocument  'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceRegister
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesImage   'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceRegister
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesJournal 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceJournal
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesNewspaper 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceNewspaper
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                    Case DocTypeEnum.dtSourcesWebsite 'Creates detail form and passes the correct ID as parameter
                        Dim source As New frmSourceWeb
                        source.ShowModal(2, lngDocTypeID, lngSourceID, 0, True)
                        isUpdated = source.IsClosedOK
                End Select
                ' Refreshes the source combo only when the source form closed OK, so a cancelled
                ' edit leaves the combo as it was.
                If (isUpdated And lngSourceID > -1) Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = intID
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message, _
            MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Moves focus into the description box when the description tab is chosen.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If uitabDesc.Selected Then
            txtDescription.Focus()
        End If
    End Sub
End Class
