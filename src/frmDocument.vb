' Edits one stored document record of a chosen type and the people or business records linked to
' it. ShowModal stores the type, action and ID; for an add it inserts a row at once under the next
' free ID so that links and files have a real ID to point at, and for an update it loads the
' stored row. In both cases it fills the link grid and shows the form modally. The save button,
' the closing handler and the report button each gather control values through FormDataGet and
' write them through DataManage. The closing handler deletes a new row that the user abandons.
' Shared fields carry state between handlers: menmGridMode chooses people or business links,
' mblnValueChange decides whether to prompt and write, and mintPrevDetailId with mblnWasOpened
' decides when a detail form is offered the previous row's data.
Option Explicit On


Imports Clooz.CBLLink


Partial Public Class frmDocument
    Implements Clooz.IEsourceHoster

#Region "Declarations"
    Const MODULE_NAME As String = "frmDocuments"
    ''' <summary>
    ''' Current mode of the form. It starts as add, and the save and report buttons switch it to
    ''' update after writing, so that later writes update the inserted row and the closing handler
    ''' no longer treats the record as a new one to delete.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' In-memory record. FormDataGet writes the control values into it and returns it, FormDataFill
    ''' reads from it, and the two radio click handlers write its All field directly.
    ''' </summary>
    Private mudtDocument As CBLDoc.Document
    ''' <summary>
    ''' Dirty flag read by DataManage, the closing handler and the report button. FormDataGet raises
    ''' it when the preferred image changes, TemplateHandle raises it, and the closing handler also
    ''' ORs in the digital-file view's own flag.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Link helper that GridFill uses to load business links for this document.
    ''' </summary>
    Private mclsLink As New CBLLink
    ''' <summary>
    ''' Last business-link data bound to the grid by GridFill.
    ''' </summary>
    Private mdsLinkToBusiness As New DataSet
    ''' <summary>
    ''' Last people-link data bound to the grid by GridFill; UpdateVitals also passes it on, so it
    ''' holds whatever the most recent people-mode fill loaded.
    ''' </summary>
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Selects which link set the grid shows and which branch the link, unlink, new and edit
    ''' handlers take. The radio buttons switch it, and CurrentActionType resets it to people for
    ''' add and update.
    ''' </summary>
    Private menmGridMode As LinkTypeEnum = LinkTypeEnum.ltDocumentToPeople
    ''' <summary>
    ''' Document type chosen in ShowModal. It drives the title, the event name, which fields are
    ''' visible, the grid columns and which detail form opens.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum
    Private mstrImageFilePath As String
    ''' <summary>
    ''' Document key. On update it is the passed ID; on add it stays at the passed value (the -1
    ''' default) until DataManage assigns the next free ID. GridFill queries the links with it.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Set only at the end of ShowModal, so that the radio CheckedChanged handlers ignore changes
    ''' made while the controls are still being cleared and filled.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' Link ID of the grid row whose detail form was opened last from the grid.
    ''' </summary>
    Private mintDetailID As Integer = -1
    ''' <summary>
    ''' True once a detail form has been opened in the current grid mode. Switching mode clears it,
    ''' and the copy-previous-data offer is made only while it is set.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' Link ID of the last detail form opened, or -1 for none. It is passed to the next detail form
    ''' as the source of copied data, and unlinking that same row resets it to -1.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    ''' <summary>
    ''' Event name for the document type, set in ControlsInit. CheckDocumentEvent matches it against
    ''' the EventType text in the event dictionary, so it must equal that text exactly.
    ''' </summary>
    Private mstrEventName As String
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Source dictionary data behind cboSource. It is reloaded in ControlsInit and after a source
    ''' is added or edited.
    ''' </summary>
    Public mdsSource As New DataSet
    ''' <summary>
    ''' Event dictionary data behind cboEvent. It is reloaded when CheckDocumentEvent adds a missing
    ''' event name.
    ''' </summary>
    Public mdsEvent As New DataSet
    Private mdsMonth As New DataSet
    ''' <summary>
    ''' Sort key for the link grid. The radio handlers clear it, together with htCol, when the grid
    ''' mode switches, so that no sort state carries over between the people and business grids.
    ''' </summary>
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable
#End Region

    ''' <summary>
    ''' Only the designer controls are built here. All data setup happens in ShowModal, which sets
    ''' the type, the record and the grid mode before the form is shown.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Public Method"

    ''' <summary>
    ''' Entry point. DocumentID matters only for updates. For an add the record is created and
    ''' written before the dialog appears; for a delete the method returns without showing anything.
    ''' </summary>
    Public Sub ShowModal(ByVal DocType As CBLDoc.DocTypeEnum, ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocumentID As Integer = -1)
        menmDocType = DocType
        mintDocumentID = DocumentID
        menmActionType = ActionType

        ' Registers the combo edit-box handlers. The closing handler removes them with False once
        ' a close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' Clears the controls and loads the combos before FormDataGet reads them, so the
                ' new record starts from empty values.
                ControlsInit()
                ' Captures the blank record. Its ID is still mintDocumentID at this point, which
                ' DataManage replaces just below.
                mudtDocument = FormDataGet()
                If Me.menmDocType <> CBLDoc.DocTypeEnum.dtGenericDocument Then
                    ' Types other than generic get a fixed event chosen by type; ControlsInit
                    ' hides the event combo for them.
                    CheckDocumentEvent(mudtDocument)
                End If
                ' Raised so that DataManage actually inserts the row, since its add branch does
                ' nothing while the flag is false.
                mblnValueChange = True
                DataManage(frmMain.enmActionTypes.atAdd, mudtDocument)
                ' Uses the ID just assigned by DataManage, so files attached here belong to the
                ' inserted row.
                Me.DigitalFilesView.LoadView(mudtDocument.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtDocument.File)
                ' Template links need mudtDocument.ID, which is why this call comes after the
                ' insert.
                TemplateHandle()
                ' A new record defaults to sent, which stores All as False.
                Me.radSent.Checked = True
                Me.radReceived.Checked = False
            Case frmMain.enmActionTypes.atUpdate
                Dim clsDoc As New CBLDoc
                mudtDocument = clsDoc.DocumentGet(DocType, DocumentID)
                ' For a file reference that is not a picture, the file and its type are blanked in
                ' memory. The Shown handler then displays nothing, and FormDataGet compares the
                ' preferred image against an empty string.
                If Me.mudtDocument.FileType <> "Picture" Then
                    Me.mudtDocument.File = ""
                    Me.mudtDocument.FileType = ""
                End If
                ' ControlsInit has to run before FormDataFill, because it clears the controls and
                ' loads the combo data that the SelectedValue assignments depend on.
                ControlsInit()
                FormDataFill(mudtDocument)
                Me.DigitalFilesView.LoadView(mudtDocument.ID, DigitalFilesView.eRefType.Document, Me.picImage, mudtDocument.File)
                mblnValueChange = False
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        ' The setter enables the controls, resets the grid to people links and fills the grid.
        Me.CurrentActionType = ActionType
        ' The final flag is true only for a template-based add. A plain add that is closed
        ' untouched therefore falls into the closing handler's silent-delete branch instead of the
        ' discard prompt.
        If gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            Me.mblnValueChange = False
        End If
        ' From here on, radio toggles by the user switch the grid mode.
        mbFormLoaded = True

        ' Blocks until the form closes; saving and discarding are done in the button and closing
        ' handlers.
        Me.ShowDialog()
    End Sub


    ''' <summary>
    ''' Writes the record. Add and update write only while mblnValueChange is set, and delete always
    ''' runs. Document is ByRef, so the ID assigned on add reaches the caller's variable; the add
    ''' branch is reached only from ShowModal, with the mudtDocument field.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As Clooz.frmMain.enmActionTypes, ByRef Document As Clooz.CBLDoc.Document)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim clsDoc As New CBLDoc
                    ' The next ID is the current maximum plus one. For example, a highest ID of 41
                    ' gives 42, which is kept in mintDocumentID and published in
                    ' gintLastAddedRecordId.
                    Me.mintDocumentID = clsDoc.MaxDocIDGet + 1
                    Document.ID = Me.mintDocumentID
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atAdd, Document)
                    gintLastAddedRecordId = Me.mintDocumentID
                End If
            Case frmMain.enmActionTypes.atUpdate
                ' Callers pass FormDataGet as the argument, and it is evaluated before this check,
                ' so a changed picture alone is enough to cause the write.
                If Me.mblnValueChange Then
                    Dim clsDoc As New CBLDoc
                    clsDoc.DocumentManage(frmMain.enmActionTypes.atUpdate, Document)
                End If
            ' Used by the delete button and by the closing handler to remove a new row the user
            ' abandons.
            Case frmMain.enmActionTypes.atDelete
                Dim clsDoc As New CBLDoc
                clsDoc.DocumentManage(frmMain.enmActionTypes.atDelete, Document)
        End Select
    End Sub

    ''' <summary>
    ''' Resets the form for the current type. It clears every control, sets text limits, loads the
    ''' source and event dictionaries and the months into their combos, then sets the title and
    ''' event name and shows the fields the type uses.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me)
        Me.cboEvent.TextBox.MaxLength = 100
        Me.txtPersonalFileID.MaxLength = 100
        Me.txtYear.MaxLength = 10
        Me.txtDay.MaxLength = 10
        Me.txtShipName.MaxLength = 100
        Me.txtDepPort.MaxLength = 100
        Me.txtArPort.MaxLength = 100
        ' The dictionaries are reloaded on every call, so the combos reflect entries added
        ' elsewhere.
        Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        Me.mdsEvent = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEvent)

        ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(Me.cboEvent, Me.mdsEvent, "IDET", "EventType")
        MonthComboFill(Me.cboMonth)

        ' The title and the event name can differ. For example, Voters' List searches the event
        ' dictionary for "Voting", and Funeral/Burial Record searches for "Burial".
        Select Case Me.menmDocType
            Case CBLDoc.DocTypeEnum.dtIrishTithe
                Me.Text = "Irish Tithe Applotment"
                mstrEventName = "Irish Tithe Applotment"
            Case CBLDoc.DocTypeEnum.dtIrishValuation
                Me.Text = "Irish Valuation"
                mstrEventName = "Irish Valuation"
            Case CBLDoc.DocTypeEnum.dtTaxRecord
                Me.Text = "Tax"
                mstrEventName = "Tax"
            Case CBLDoc.DocTypeEnum.dtVotersList
                Me.Text = "Voters' List"
                mstrEventName = "Voting"
            Case CBLDoc.DocTypeEnum.dtGenericDocument
                Me.Text = "Document"
                mstrEventName = ""
            Case CBLDoc.DocTypeEnum.dtBirthRecord
                Me.Text = "Birth Record"
                mstrEventName = "Birth"
            Case CBLDoc.DocTypeEnum.dtCorrespondence
                Me.Text = "Correspondence"
                mstrEventName = "Correspondence"
            Case CBLDoc.DocTypeEnum.dtDeathRecord
                Me.Text = "Death Record"
                mstrEventName = "Death"
            Case CBLDoc.DocTypeEnum.dtDeed
                Me.Text = "Deed"
                mstrEventName = "Deed"
            Case CBLDoc.DocTypeEnum.dtFuneralRecord
                Me.Text = "Funeral/Burial Record"
                mstrEventName = "Burial"
            Case CBLDoc.DocTypeEnum.dtMarriageRecord
                Me.Text = "Marriage Record"
                mstrEventName = "Marriage"
            Case CBLDoc.DocTypeEnum.dtNaturalization
                Me.Text = "Naturalization"
                mstrEventName = "Naturalization"
            Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                Me.Text = "Passenger List, Early"
                mstrEventName = "Passenger List Early"
            Case CBLDoc.DocTypeEnum.dtPassengerListLater
                Me.Text = "Passenger List, Later"
                mstrEventName = "Passenger List Late"
            Case CBLDoc.DocTypeEnum.dtSSDI
                Me.Text = "SSDI"
                mstrEventName = "SSDI"
        End Select

        ' These blocks only make controls visible. Any field they do not touch keeps its designer
        ' visibility.
        If Me.menmDocType = CBLDoc.DocTypeEnum.dtCorrespondence Then
            Me.radSent.Visible = True
            Me.radReceived.Visible = True
        End If

        If Me.menmDocType = CBLDoc.DocTypeEnum.dtPassengerListEarly Or Me.menmDocType = CBLDoc.DocTypeEnum.dtPassengerListLater Then
            Me.lblArPort.Visible = True
            Me.lblDepPort.Visible = True
            Me.lblShipName.Visible = True
            Me.txtShipName.Visible = True
            Me.txtDepPort.Visible = True
            Me.txtArPort.Visible = True
        End If

        ' Birth, death and marriage records reuse the ship-name box, labelled "Document #".
        ' FormDataFill and FormDataGet map that box to Extra7 for these types.
        If Me.menmDocType = CBLDoc.DocTypeEnum.dtBirthRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtDeathRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
            Me.lblShipName.Text = "Document #"
            Me.lblShipName.Visible = True
            Me.txtShipName.Visible = True
        End If

        ' Only generic documents let the user pick an event. For the other types,
        ' CheckDocumentEvent fixes it when the record is added.
        If Me.menmDocType <> CBLDoc.DocTypeEnum.dtGenericDocument Then
            Me.cboEvent.Visible = False
            Me.lblEvent.Visible = False
        End If

        ' Business linking is turned off for the first list and on for tax and generic documents.
        ' dtDeed is in neither list, so for a deed the button keeps its designer state.
        Select Case Me.menmDocType
            Case CBLDoc.DocTypeEnum.dtIrishValuation, _
            CBLDoc.DocTypeEnum.dtIrishTithe, _
            CBLDoc.DocTypeEnum.dtVotersList, _
            CBLDoc.DocTypeEnum.dtBirthRecord, _
            CBLDoc.DocTypeEnum.dtCorrespondence, _
            CBLDoc.DocTypeEnum.dtDeathRecord, _
            CBLDoc.DocTypeEnum.dtFuneralRecord, _
            CBLDoc.DocTypeEnum.dtMarriageRecord, _
            CBLDoc.DocTypeEnum.dtNaturalization, _
            CBLDoc.DocTypeEnum.dtPassengerListEarly, _
            CBLDoc.DocTypeEnum.dtPassengerListLater, _
            CBLDoc.DocTypeEnum.dtSSDI
                Me.radioBusiness.Enabled = False
            Case CBLDoc.DocTypeEnum.dtTaxRecord, _
            CBLDoc.DocTypeEnum.dtGenericDocument
                Me.radioBusiness.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Used by the delete button just before it closes the form. The closing handler then sees the
    ''' delete action and writes nothing.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        Me.mudtDocument = Nothing

    End Sub
    ''' <summary>
    ''' Copies a loaded record into the controls. A stored 0 for the event, source or month is shown
    ''' as no selection; for example, Month 0 gives Nothing and Month 3 selects value 3. FormDataGet
    ''' reverses this by turning empty combo text back into 0.
    ''' </summary>
    Private Sub FormDataFill(ByVal Document As CBLDoc.Document)
        Me.cboEvent.SelectedValue = IIf(Document.EventID = 0, Nothing, Document.EventID)
        Me.cboSource.SelectedValue = IIf(Document.TitleID = 0, Nothing, Document.TitleID)
        Me.cboMonth.SelectedValue = IIf(Document.Month = 0, Nothing, Document.Month)
        Me.txtPersonalFileID.Text = Document.PersonalFileID
        Me.txtYear.Text = Document.Year
        Me.txtDay.Text = Document.Day
        Me.txtShipName.Text = Document.ShipName
        ' For vital records the shared box shows Extra7 instead of the ship name.
        If Me.menmDocType = CBLDoc.DocTypeEnum.dtBirthRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtDeathRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
            Me.txtShipName.Text = Document.Extra7
        End If
        Me.txtDepPort.Text = Document.DepPort
        Me.txtArPort.Text = Document.ArPort
        Me.txtDescription.Text = Document.Description
        ' All stores the direction: True means received and False means sent.
        Me.radReceived.Checked = Document.All
        Me.radSent.Checked = Not Document.All

        ' UpdatedBy must not be Nothing here, because its Length is read directly. The label shows
        ' only when a user name is stored.
        If Document.UpdatedBy.Length > 0 Then
            Me.lblUpdated.Text = "Last Updated By: " & Document.UpdatedBy & " " & Document.UpdateDate
        End If

    End Sub

    ''' <summary>
    ''' Copies the controls into mudtDocument and returns it. It also raises mblnValueChange when
    ''' the picture changed, builds a thumbnail and stamps the update date and user. It is called
    ''' once at the start of an add, on the cleared controls, and again on every save.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        ' The ID comes from mintDocumentID, so once the add has inserted the row, later saves keep
        ' that same ID.
        Me.mudtDocument.ID = Me.mintDocumentID
        Me.mudtDocument.PersonalFileID = Me.txtPersonalFileID.Text
        Me.mudtDocument.Year = Me.txtYear.Text
        Me.mudtDocument.Day = Me.txtDay.Text
        Me.mudtDocument.ShipName = Me.txtShipName.Text
        Me.mudtDocument.DepPort = Me.txtDepPort.Text
        Me.mudtDocument.ArPort = Me.txtArPort.Text

        Me.mudtDocument.Description = Me.txtDescription.Text


        ' Vital records keep the box's text in Extra7 and store an empty ship name.
        If Me.menmDocType = CBLDoc.DocTypeEnum.dtBirthRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtDeathRecord Or _
           Me.menmDocType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
            Me.mudtDocument.Extra7 = Me.txtShipName.Text
            Me.mudtDocument.ShipName = ""
        End If

        ' Empty combo text becomes 0, otherwise the selected value is used; for example, a month
        ' showing value 3 stores 3. IIf evaluates both branches, so SelectedValue is read even
        ' when the text is empty, and only the chosen result goes through CInt.
        Me.mudtDocument.Month = CInt(IIf(Me.cboMonth.Text.Length = 0, 0, Me.cboMonth.SelectedValue))
        Me.mudtDocument.TitleID = CInt(IIf(Me.cboSource.Text.Length = 0, 0, Me.cboSource.SelectedValue))
        Me.mudtDocument.EventID = CInt(IIf(Me.cboEvent.Text.Length = 0, 0, Me.cboEvent.SelectedValue))
        Me.mudtDocument.All = Me.radReceived.Checked
        Me.mudtDocument.DocumentTypeID = Me.menmDocType

        ' A change of preferred image counts as an edit, so a new picture alone triggers the save
        ' or the unsaved-data prompt.
        If Me.mudtDocument.File <> Me.DigitalFilesView.PreferredImage Then
            mblnValueChange = True
        End If

        Me.mudtDocument.File = Me.DigitalFilesView.PreferredImage
        ' Any preferred image marks the record as a picture. An empty one leaves FileType as it
        ' was.
        If Not String.IsNullOrEmpty(Me.mudtDocument.File) Then
            Me.mudtDocument.FileType = ("Picture")
        End If

        Try
            ' And evaluates both sides. The thumbnail is built only when the file exists, and any
            ' failure shows a message, after which the record is returned without a new thumbnail.
            If Me.mudtDocument.FileType = ("Picture") And IO.File.Exists(Me.mudtDocument.File) Then
                Me.mudtDocument.Thumbnail = cDBImage.CreateThumbnailBytes(Me.mudtDocument.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & Me.mudtDocument.File & "' is inaccessible or wrong format.")
        End Try

        ' Only the date part is stored, together with the current user.
        Me.mudtDocument.UpdateDate = Now.Date
        Me.mudtDocument.UpdatedBy = gstrUserName

        Return Me.mudtDocument

    End Function

    ''' <summary>
    ''' The setter puts the form into a mode. Add and update enable the controls, reset the grid to
    ''' people links and refill it, and add also blanks the updated-by label. Delete disables
    ''' everything except Cancel and leaves the grid as it is.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    menmGridMode = LinkTypeEnum.ltDocumentToPeople
                    Me.FormControlsEnabled = True
                    Me.lblUpdated.Text = ""
                    GridFill()
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    Me.FormControlsEnabled = True
                    menmGridMode = LinkTypeEnum.ltDocumentToPeople
                    GridFill()
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    Me.FormControlsEnabled = False
                    Me.btnCancel.Enabled = True
                    Me.lblUpdated.Text = ""
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter reports txtYear's state as the state of the whole form. The setter walks only the
    ''' top-level Controls collection; controls inside containers follow their parent's Enabled
    ''' state in Windows Forms.
    ''' </summary>
    Private Property FormControlsEnabled() As Boolean
        Get
            Return Me.txtYear.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim xi As System.Windows.Forms.Control = New Control
            For Each xi In Me.Controls
                xi.Enabled = Value
            Next xi
        End Set
    End Property


    ''' <summary>
    ''' After confirmation, clears the attached files, deletes the record and closes the form. The
    ''' flag is cleared and the action set to delete first, so the closing handler neither prompts
    ''' nor deletes again.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete document record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete record.") = MsgBoxResult.Yes Then
                DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, Me.mudtDocument)
                mblnValueChange = False

                Me.FormDataClear()
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete

                Me.Close()
            End If
        Catch ex As Exception
            ' Error report built from the exception's TargetSite, giving the declaring type and
            ' method name; the other handlers use the same pattern.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Save-and-close. Two optional warnings, for an empty Personal File # and for one already in
    ''' use, can each stop the save and leave the form open. Otherwise it saves the grid layout,
    ''' writes the record as an update, checks vital updates and closes with OK.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim actionType As frmMain.enmActionTypes = Me.menmActionType
        Try
            If Me.menmActionType <> frmMain.enmActionTypes.atDelete Then
                ' ghtSettings is a Hashtable, so a missing key yields Nothing, which CBool turns
                ' into False and so turns the warning off.
                If CBool(MSettings.ghtSettings("Warn for missing PFN")) Then
                    If Me.txtPersonalFileID.Text = "" Then
                        Dim msgResult As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & ControlChars.NewLine & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        If msgResult = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                If CBool(MSettings.ghtSettings("Warn for dupl PFN")) Then
                    Dim iIDLink As Integer
                    Dim Ignore As Integer = 0
                    If menmActionType = frmMain.enmActionTypes.atUpdate Then
                        Ignore = 1
                    End If
                    Dim clsDoc As New CBLDoc
                    ' Counts other uses of the trimmed entered number, passing the stored number
                    ' as well; any count above 0 raises the duplicate warning.
                    iIDLink = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, mudtDocument.PersonalFileID)
                    If iIDLink > 0 Then
                        Dim msgResult As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & ControlChars.NewLine & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        If msgResult = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                SaveLayout()

                ' Switching to update before the write makes it an update of the row inserted in
                ' ShowModal. It also stops the closing handler from deleting that row as an
                ' abandoned add.
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                Me.DataManage(Me.menmActionType, Me.FormDataGet)
                ' Runs after the write, so the vital-record check sees the saved document.
                Me.UpdateVitals()
                mblnValueChange = False
                ' Both flags are cleared, so the closing handler, which now sees the update
                ' action, finds nothing unsaved and does not prompt.
                Me.DigitalFilesView.ValueChange = False
                ' Set once saved: setting it runs the Closing handler at once on a modal form.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch oEx As System.Data.OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & oEx.TargetSite.ReflectedType.Name & "." & oEx.TargetSite.Name & ControlChars.NewLine & "Description: " & oEx.Message, MsgBoxStyle.Critical, "Error")
        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Closing hands over to the Closing handler, which decides whether to prompt, save or delete.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Decides what a close does, based on the action and the combined dirty flag. For an update
    ''' with changes it offers to save, applying the same warnings as the save button. For a dirty
    ''' add it offers to discard, and answering No keeps the form open. A clean add is deleted
    ''' silently, and the delete action does nothing. Setting e.Cancel keeps the form open.
    ''' </summary>
    Private Sub frmDocuments_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Edits to the attached files also count as unsaved changes.
            mblnValueChange = mblnValueChange Or DigitalFilesView.ValueChange
            If Me.menmActionType = frmMain.enmActionTypes.atUpdate Then
                If Me.mblnValueChange = True Then
                    ' Answering No here closes the form without writing.
                    Dim iAnswer As Integer = CInt(MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data"))
                    If iAnswer = MsgBoxResult.Yes Then
                        If CBool(MSettings.ghtSettings("Warn for missing PFN")) Then
                            If Me.txtPersonalFileID.Text = "" Then
                                Dim msgResult As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & ControlChars.NewLine & "Do you want to save the record without any value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                                If msgResult = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        If CBool(MSettings.ghtSettings("Warn for dupl PFN")) Then
                            Dim iIDLink As Integer
                            Dim Ignore As Integer = 0
                            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                                Ignore = 1
                            End If
                            Dim clsDoc As New CBLDoc
                            iIDLink = clsDoc.GetPFNCount(Me.txtPersonalFileID.Text.Trim, mudtDocument.PersonalFileID)
                            If iIDLink > 0 Then
                                Dim msgResult As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & ControlChars.NewLine & "Do you want to save the record with the duplicate value?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                                If msgResult = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        SaveLayout()

                        Me.DataManage(frmMain.enmActionTypes.atUpdate, Me.FormDataGet)
                        Me.UpdateVitals()
                    End If
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                Dim iAnswer As Integer = CInt(MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel"))
                If iAnswer = MsgBoxResult.Yes Then
                    DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtDocument)
                Else
                    e.Cancel = True
                End If

            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                ' A new record that was never changed is removed, so opening an add and closing it
                ' leaves no row behind. Adds already saved have been switched to update and do not
                ' reach here.
                DataManage(frmMain.enmActionTypes.atDelete, mudtDocument)
            End If
            ' The combo handlers are removed only when the form really closes, matching the
            ' registration in ShowModal.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)

        Catch oEx As System.Data.OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & oEx.TargetSite.ReflectedType.Name & "." & oEx.TargetSite.Name & ControlChars.NewLine & "Description: " & oEx.Message, MsgBoxStyle.Critical, "Error")
        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Links existing people or businesses. frmLink returns the chosen IDs as a comma-separated
    ''' string, and each is linked to this document. The grid is then refilled and the first chosen
    ''' ID selected; for example, "12,15" adds two links and selects the row with PersonID 12.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Try
            Dim frmTemp As New frmLink
            Dim i As Integer
            Dim aLinkIDs() As String
            Dim s As String
            Dim clsCensus As CBLCensus
            Dim rw As Janus.Windows.GridEX.GridEXRow
            Dim clsCommon As New CBLCommon
            Dim dsTemp As New DataSet
            Dim clsLink As New CBLLink

            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    ' The pick list is a view of all people or businesses available for linking.
                    dsTemp = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmTemp.ShowModal(dsTemp, "", "", "People")
                Case LinkTypeEnum.ltDocumentToBusiness
                    dsTemp = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmTemp.ShowModal(dsTemp, "", "", "Business")
                Case Else

            End Select

            If frmTemp.LinkIDs.Length > 0 Then
                aLinkIDs = frmTemp.LinkIDs.Split(","c)
                For Each s In aLinkIDs
                    Select Case Me.menmGridMode
                        Case LinkTypeEnum.ltDocumentToPeople
                            clsCensus = New CBLCensus()
                            ' People links go through the census link call with the document type.
                            ' Business links use the generic link call with the grid mode as the
                            ' link type.
                            i = clsCensus.CensusLink(Me.menmDocType, mudtDocument.ID, CInt(s), "People", -1)
                        Case LinkTypeEnum.ltDocumentToBusiness
                            i = clsLink.Link(Me.menmGridMode, mudtDocument.ID, CInt(s), -1)
                        Case Else
                            Exit Select
                    End Select
                Next
            End If

            ' The grid is refilled even when nothing was chosen.
            GridFill()

            If frmTemp.LinkIDs.Length > 0 Then
                For Each rw In Me.grdLink.GetRows
                    If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                        ' The cell value is compared with the string ID under late binding, and
                        ' the first matching row becomes the current and only selected row.
                        If rw.Cells("PersonID").Value = aLinkIDs(0) Then
                            Me.grdLink.SelectedItems.Clear()
                            Me.grdLink.SelectedItems.Add(rw.Position)
                            Me.grdLink.Row = rw.Position
                            Exit For
                        End If
                    ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                        If rw.Cells("BusinessID").Value = aLinkIDs(0) Then
                            Me.grdLink.SelectedItems.Clear()
                            Me.grdLink.SelectedItems.Add(rw.Position)
                            Me.grdLink.Row = rw.Position
                            Exit For
                        End If
                    End If
                Next
                Me.grdLink.Select()
            End If

            ' Releases the picker and its data, then forces a garbage collection.
            frmTemp.Dispose()
            frmTemp = Nothing
            dsTemp.Dispose()
            dsTemp = Nothing
            clsLink = Nothing
            clsCommon = Nothing
            System.GC.Collect()

        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the link behind the current grid row. The ID column is the link row's key, not the
    ''' person's or business's. If that link was the last one opened, it is forgotten, so that no
    ''' later detail form is offered data from a removed link.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            If Me.grdLink.SelectedItems.Count > 0 Then
                Dim iIDLinkUnLink As Integer
                iIDLinkUnLink = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                If Me.mintPrevDetailId = iIDLinkUnLink Then
                    Me.mintPrevDetailId = -1
                End If
                Me.UnLinkRecord(iIDLinkUnLink)
            End If
            ' UnLinkRecord has already refilled the grid; this refill also runs when no row was
            ' selected.
            GridFill()

        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the current link row. The form class is chosen by document type,
    ''' and the grid mode decides between the people and business sets. Afterwards the row is
    ''' remembered as the previous detail, and the grid is refilled with the cursor position
    ''' restored.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim iIDLink As Integer
        Dim iIDPrevious As Integer = -1
        Dim bExists As Boolean = False
        Try

            Dim iGridPos As Integer
            Dim strFullName As String

            iGridPos = Me.grdLink.Row

            If Me.grdLink.RowCount > 0 And Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                If Not Me.grdLink.GetRow Is Nothing Then
                    iIDLink = CInt(grdLink.GetRow.Cells("ID").Value)
                    Me.mintDetailID = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                    strFullName = CStr(Me.grdLink.GetRow.Cells("Given Name").Value & Space(1) & Me.grdLink.GetRow.Cells("Surname").Value)
                    ' bExists is true when the Details checkbox is 0, meaning the row has no
                    ' details yet. Only such a row can be offered data copied from the previous
                    ' one; for example, Details 1 leaves iIDPrevious at -1.
                    bExists = Not CBool(Me.grdLink.GetRow.Cells("Details").Value)

                    If bExists Then
                        ' The offer is made only when a different row was opened earlier in this
                        ' grid mode; reopening the same row never asks.
                        If iIDLink <> Me.mintPrevDetailId Then
                            If Me.mblnWasOpened Then
                                If MsgBox("Do you want to fill the detail form with the previous data?", MsgBoxStyle.YesNo, "Copy Data") = MsgBoxResult.Yes Then
                                    iIDPrevious = Me.mintPrevDetailId
                                End If
                            End If
                        End If
                    End If

                    Select Case Me.menmDocType
                        Case CBLDoc.DocTypeEnum.dtIrishTithe
                            Dim frm As New frmTitheDetail
                            frm.Text = strFullName
                            ' Each detail form gets this form as owner, the link ID to edit, and
                            ' the link ID to copy from, or -1 for none.
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtIrishValuation
                            Dim frm As New frmValuationDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtTaxRecord
                            Dim frm As New frmTaxDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtVotersList
                            Dim frm As New frmVoterDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtGenericDocument
                            Dim frm As New frmDocumentDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtBirthRecord
                            Dim frm As New frmBirthDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtCorrespondence
                            Dim frm As New frmCorrDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtDeathRecord
                            Dim frm As New frmDeathDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtDeed
                            Dim frm As New frmDeedDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtFuneralRecord
                            Dim frm As New frmBurialDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtMarriageRecord
                            Dim frm As New frmMarriageDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtNaturalization
                            Dim frm As New frmNaturalizeDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                            Dim frm As New frmPassengerEarlyDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtPassengerListLater
                            Dim frm As New frmPassengerDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtSSDI
                            Dim frm As New frmSSDIDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                    End Select
                    ' This row becomes the previous detail, whether or not its form saved
                    ' anything.
                    Me.mblnWasOpened = True
                    Me.mintPrevDetailId = iIDLink
                End If
            End If

            If Me.grdLink.RowCount > 0 And Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                If Not Me.grdLink.GetRow Is Nothing Then
                    Me.mintDetailID = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                    iIDLink = CInt(Me.grdLink.GetRow.Cells("ID").Value)
                    strFullName = CStr(Me.grdLink.GetRow.Cells("Business/Organization Name").Value)
                    ' For businesses the copy decision comes from FillDetails instead of the
                    ' inline message.
                    If iIDLink <> Me.mintPrevDetailId Then
                        If Me.mblnWasOpened Then
                            If FillDetails() Then
                                iIDPrevious = Me.mintPrevDetailId
                            End If

                        End If
                    End If
                    ' Business detail forms exist only for deeds, generic documents and tax
                    ' records. For other types nothing opens, but the row is still recorded as
                    ' opened.
                    Select Case Me.menmDocType
                        Case CBLDoc.DocTypeEnum.dtDeed
                            Dim frm As New frmDeedBusDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, Me.mintDetailID, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtGenericDocument
                            Dim frm As New frmDocumentBusDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, Me.mintDetailID, iIDPrevious)
                        Case CBLDoc.DocTypeEnum.dtTaxRecord
                            Dim frm As New frmTaxBusDetail
                            frm.Text = strFullName
                            frm.ShowModal(Me, iIDLink, iIDPrevious)
                    End Select
                    Me.mblnWasOpened = True
                    Me.mintPrevDetailId = iIDLink
                End If
            End If
            ' Refilling rebinds the grid and resets its position, so the row index saved earlier
            ' is put back afterwards.
            GridFill()
            Me.grdLink.Row = iGridPos

        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


    ''' <summary>
    ''' Deletes one link by its link-row ID. People links go through the census unlink call with the
    ''' document type, and business links through the generic unlink call. The return value is not
    ''' checked, and the grid is refilled afterwards.
    ''' </summary>
    Private Sub UnLinkRecord(ByVal iIDLinkUnLink As Integer)
        Try
            Dim iRetval As Integer
            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    Dim clsCensus As New CBLCensus
                    iRetval = clsCensus.CensusUnLink(Me.menmDocType, iIDLinkUnLink)
                Case LinkTypeEnum.ltDocumentToBusiness
                    Dim clsLink As New CBLLink
                    iRetval = clsLink.UnLink(Me.menmGridMode, iIDLinkUnLink, -1)
            End Select

            GridFill()
        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the link grid for the current mode. A stored layout is loaded first; if there is
    ''' none, the columns are built from the data, limited to a visible set with short captions, the
    ''' Details column is turned into a checkbox, and the grid is sized and sorted. At the end the
    ''' first selected item is removed, so no row starts highlighted.
    ''' </summary>
    Private Sub GridFill()

        Dim strSort As String = ""
        LoadLayout()

        Select Case menmDocType
            Case CBLDoc.DocTypeEnum.dtIrishValuation
            Case CBLDoc.DocTypeEnum.dtTaxRecord
            Case CBLDoc.DocTypeEnum.dtIrishTithe
            Case CBLDoc.DocTypeEnum.dtVotersList
        End Select

        If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
            Dim clsCensus As New CBLCensus
            ' Queries with mintDocumentID, which for an add is the ID assigned by DataManage in
            ' ShowModal.
            mdsLinkToPeople = clsCensus.CensusLinkDataGet(Me.menmDocType, mintDocumentID, "People")
            Dim newDocGrid As Integer = 0
            With Me.grdLink

                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)
                ' CurrentLayout is Nothing only when LoadLayout found no stored layout for this
                ' mode. Otherwise the stored layout governs the columns and the sort, and this
                ' block is skipped.
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    Select Case Me.menmDocType
                        Case CBLDoc.DocTypeEnum.dtIrishValuation, _
                        CBLDoc.DocTypeEnum.dtTaxRecord, _
                        CBLDoc.DocTypeEnum.dtIrishTithe, _
                        CBLDoc.DocTypeEnum.dtVotersList
                            ' The column list and the caption list are paired by position, so they
                            ' need the same count and order; for example, "Birth/Baptism Date" is
                            ' shown as "Birth Date".
                            GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Page,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Page,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                            "ID,Alt. ID,Page,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            strSort = "Page,Surname"
                            ' newDocGrid tells SetPeopleGridColumnWidth which of the three column
                            ' sets built here is present: 1 with Page, 2 with Page and Line, and 0
                            ' for the rest.
                            newDocGrid = 1
                        Case CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                        CBLDoc.DocTypeEnum.dtPassengerListLater
                            GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                            "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            ' Both passenger-list types end up with the same sort order.
                            If Me.menmDocType = CBLDoc.DocTypeEnum.dtPassengerListLater Then
                                strSort = "Page,Line,Surname,Given Name"
                            Else
                                strSort = "Page,Line,Surname,Given Name"
                            End If
                            newDocGrid = 2
                        Case Else
                            GridColumnsVisibilitySet(Me.grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                            GridColumnsHeaderSubstitute(Me.grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", _
                            "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                            strSort = "Surname,Given Name"

                    End Select
                    'Change the column type of the Details column to checkbox
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    ' The Details field holds 0 or 1, so these map it onto the checkbox states.
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    SetPeopleGridColumnWidth(Me.grdLink, True, newDocGrid, "Line")
                    SortGridByColumn(Me.grdLink, strSort, Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            End With
        ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
            Me.mdsLinkToBusiness = Me.mclsLink.LinkDataGet(Me.menmGridMode, mintDocumentID)
            With Me.grdLink
                .SetDataBinding(Me.mdsLinkToBusiness, Me.mdsLinkToBusiness.Tables(0).TableName)
                If .CurrentLayout Is Nothing Then
                    .RetrieveStructure()
                    Select Case menmDocType
                        Case CBLDoc.DocTypeEnum.dtTaxRecord
                            GridColumnsVisibilitySet(Me.grdLink, "BusinessID,Alternate ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                            GridColumnsHeaderSubstitute(Me.grdLink, "BusinessID,Alternate ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                            "ID,Alt. ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                            strSort = "Page,Business/Organization Name"
                        Case Else
                            GridColumnsVisibilitySet(Me.grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                            GridColumnsHeaderSubstitute(Me.grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", _
                            "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                            strSort = "Business/Organization Name"
                    End Select
                    'Change the column type of the Details column to checkbox
                    .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    .AutoSizeColumns()
                    ' Only tax records have the Page column in the business grid, which is why
                    ' they get a different width setting.
                    If menmDocType = CBLDoc.DocTypeEnum.dtTaxRecord Then
                        SetBusinessGridColumnWidth(Me.grdLink, True, 1, "Line")
                    Else
                        SetBusinessGridColumnWidth(Me.grdLink, True, 0, "Line")
                    End If

                    SortGridByColumn(Me.grdLink, strSort, Janus.Windows.GridEX.SortOrder.Ascending)
                End If
            End With
        End If

        ' Only the first selected item is removed.
        If Me.grdLink.SelectedItems.Count > 0 Then
            Me.grdLink.SelectedItems.Remove(Me.grdLink.SelectedItems(0))
        End If

    End Sub


    ''' <summary>
    ''' Sets both buttons explicitly and writes the direction straight into the record, so All is
    ''' correct even before FormDataGet runs. Received stores True.
    ''' </summary>
    Private Sub radReceived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReceived.Click
        Me.radReceived.Checked = True
        Me.radSent.Checked = False
        Me.mudtDocument.All = Me.radReceived.Checked
    End Sub

    ''' <summary>
    ''' Sent stores All as False.
    ''' </summary>
    Private Sub radSent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSent.Click
        Me.radSent.Checked = True
        Me.radReceived.Checked = False
        Me.mudtDocument.All = Me.radReceived.Checked
    End Sub

    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        ' -1 asks OpenSource to create a new source instead of editing one.
        OpenSource(-1)

    End Sub

    ''' <summary>
    ''' Sets the record's event from the type's event name. It takes the first event dictionary row
    ''' whose EventType equals mstrEventName, treating NULL as empty. If none matches, it adds the
    ''' name to the dictionary, reads the new ID, and reloads the event data and combo so the new ID
    ''' can be selected. It needs mdsEvent and mstrEventName from ControlsInit.
    ''' </summary>
    Private Sub CheckDocumentEvent(ByRef Document As CBLDoc.Document)
        Dim rw As DataRow
        Dim strEvent As String
        Dim iEventID As Integer = -1
        For Each rw In Me.mdsEvent.Tables(0).Rows
            strEvent = CStr(IIf(IsDBNull(rw("EventType")), "", rw("EventType")))
            If strEvent = Me.mstrEventName Then
                iEventID = CInt(rw("IDET"))
                Exit For
            End If
        Next
        If iEventID > -1 Then
            Document.EventID = iEventID
            ' Shows the chosen event in the combo, which ControlsInit hides for these types.
            Me.cboEvent.SelectedValue = iEventID
        Else
            Dim clsDict As New CBLDictionary
            Dim astrNewEvent() As String = {mstrEventName}
            clsDict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmEvent, -1, astrNewEvent)
            ' The new event's ID is read right after the insert.
            iEventID = CloozIdentityGet()
            Document.EventID = iEventID
            Me.mdsEvent = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEvent)
            ' The combo must be rebound before SelectedValue can find the newly added ID.
            ComboInit(Me.cboEvent, Me.mdsEvent, "IDET", "EventType")
            Me.cboEvent.SelectedValue = iEventID
        End If
    End Sub

    ''' <summary>
    ''' Applies the global template when it is on. It copies the template's digital files, Personal
    ''' File # and source, and links the template's people to this document; template businesses are
    ''' linked only for deeds and generic documents. The links need mudtDocument.ID, so this must
    ''' run after the insert. The dirty flag is raised whether or not a template is used.
    ''' </summary>
    Private Sub TemplateHandle()
        If gblnUseTemplate Then
            Me.DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            Me.txtPersonalFileID.Text = gstrTemplatePersonalFileID
            ' A template source of 0 means no selection.
            Me.cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            Dim iPeopleID As Integer
            Dim clsCens As New CBLCensus
            Dim iRet As Integer
            Dim iIDLink As Integer

            If Not gaintTemplateLinkedPeople Is Nothing Then
                For Each iPeopleID In gaintTemplateLinkedPeople
                    iRet = clsCens.CensusLink(menmDocType, mudtDocument.ID, iPeopleID, "People", -1)
                Next
            End If

            If Not gaintTemplateLinkedBusiness Is Nothing Then
                If Me.menmDocType = CBLDoc.DocTypeEnum.dtDeed Or _
                    Me.menmDocType = CBLDoc.DocTypeEnum.dtGenericDocument Then
                    Dim iBusinessID As Integer
                    Dim clsLink As New CBLLink
                    For Each iBusinessID In gaintTemplateLinkedBusiness
                        iIDLink = clsLink.Link(LinkTypeEnum.ltDocumentToBusiness, mudtDocument.ID, _
                            CStr(iBusinessID), -1)
                    Next
                End If
            End If
        End If
        Me.mblnValueChange = True
    End Sub

    ''' <summary>
    ''' Saves any pending changes as an update, then opens the census report for this document. The
    ''' save switches the action to update, so a new record is no longer deleted on close. Generic
    ''' documents and deeds pick the people or business report by grid mode; other types pass an
    ''' empty path. The cursor is restored on both the normal and the error path.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            If mblnValueChange Then
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                Me.DataManage(frmMain.enmActionTypes.atUpdate, Me.FormDataGet)
            End If
            ' Cleared even when nothing was written.
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor

            Dim frm As New frmReportView
            If Me.mudtDocument.DocumentTypeID = CBLDoc.DocTypeEnum.dtGenericDocument Or _
               Me.mudtDocument.DocumentTypeID = CBLDoc.DocTypeEnum.dtDeed Then
                If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                    frm.ShowCensusReport(Me.mudtDocument.ID, Me.mudtDocument.DocumentTypeID, "Documents\Generic\People", frmReportView.ReportTypeEnum.Person)
                ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                    frm.ShowCensusReport(Me.mudtDocument.ID, Me.mudtDocument.DocumentTypeID, "Documents\Generic\Business", frmReportView.ReportTypeEnum.Person)
                End If
            Else
                frm.ShowCensusReport(Me.mudtDocument.ID, Me.mudtDocument.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Creates a blank person or business, links it, and opens the type's detail form with a name
    ''' required. OK copies the entered name back into the new record. Cancel removes the link and
    ''' deletes the new record, so no nameless entry remains. The grid is then refilled and the new
    ''' link row selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            Dim iIDLink As Integer
            Dim i As Integer

            Dim iIDPrevious As Integer = -1

            Dim clsCommon As New CBLCommon
            Dim clsCensus As New CBLCensus
            Dim clsLink As New CBLLink
            Dim clsPeople As New CBLPeople
            Dim clsBusiness As New CBLBusiness

            Dim udtPerson As New CBLPeople.Person
            Dim udtBusiness As New CBLBusiness.Business

            Dim strDisplayName As String

            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    udtPerson.Surname = ""
                    udtPerson.Given = ""
                    udtPerson.Prefix = ""
                    udtPerson.Suffix = ""
                    ' The new person's ID is the current maximum plus one, as text; for example,
                    ' 500 gives "501".
                    udtPerson.PersonID = (clsPeople.MaxIDGet + 1).ToString
                    udtPerson.UpdateDate = Now.Date
                    udtPerson.UpdatedBy = gstrUserName
                    clsPeople.PersonAdd(udtPerson)
                Case LinkTypeEnum.ltDocumentToBusiness
                    udtBusiness.BusinessID = (clsBusiness.MaxIDGet + 1).ToString
                    udtBusiness.UpdateDate = Now.Date
                    udtBusiness.UpdatedBy = gstrUserName
                    clsBusiness.BusinessAdd(udtBusiness)
            End Select

            Select Case Me.menmGridMode
                Case LinkTypeEnum.ltDocumentToPeople
                    ' In the people branch iIDLink is assigned nowhere else in this method, so the
                    ' detail form below opens only if this call leaves it above zero.
                    i = clsCensus.CensusLink(Me.menmDocType, mudtDocument.ID, udtPerson.PersonID, "People", iIDLink)
                Case LinkTypeEnum.ltDocumentToBusiness
                    ' The business link ID is predicted as the link table's current maximum ID
                    ' plus one, read before the link is inserted; for example, 80 gives 81.
                    iIDLink = MCommon.MaxIDGet("tblBusinessFileLink", "ID") + 1
                    i = clsLink.Link(Me.menmGridMode, mudtDocument.ID, udtBusiness.BusinessID, menmDocType)
            End Select

            If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                strDisplayName = "New Person (Document)"
            ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                strDisplayName = "New Business (Document)"
            End If
            ' The new row can be offered the previous detail's data only when a detail form was
            ' already opened in this grid mode, and FillDetails decides.
            If iIDLink <> Me.mintPrevDetailId Then
                If Me.mblnWasOpened Then

                    If FillDetails() Then
                        iIDPrevious = Me.mintPrevDetailId
                    End If

                End If
            End If

            If iIDLink > 0 And Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                Select Case Me.menmDocType
                    Case CBLDoc.DocTypeEnum.dtIrishTithe
                        Dim frm As New frmTitheDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        ' Every case below repeats this pattern with its own detail form.
                        ' RequireName is switched on only while the form is shown.
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        ' On OK the detail form's surname and given name are written to the blank
                        ' person created above, and this link becomes the previous detail.
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtIrishValuation
                        Dim frm As New frmValuationDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtTaxRecord
                        Dim frm As New frmTaxDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtVotersList
                        Dim frm As New frmVoterDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtGenericDocument
                        Dim frm As New frmDocumentDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If

                    Case CBLDoc.DocTypeEnum.dtBirthRecord
                        Dim frm As New frmBirthDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtCorrespondence
                        Dim frm As New frmCorrDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtDeathRecord
                        Dim frm As New frmDeathDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtDeed
                        Dim frm As New frmDeedDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtFuneralRecord
                        Dim frm As New frmBurialDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtMarriageRecord
                        Dim frm As New frmMarriageDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtNaturalization
                        Dim frm As New frmNaturalizeDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                        Dim frm As New frmPassengerEarlyDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtPassengerListLater
                        Dim frm As New frmPassengerDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtSSDI
                        Dim frm As New frmSSDIDetail
                        frm.Text = strDisplayName
                        frm.RequireName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPerson.Surname = frm.DetailData.Surname
                            udtPerson.Given = frm.DetailData.GivenName
                            clsPeople.PersonUpdate(udtPerson)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsCensus.CensusUnLink(Me.menmDocType, iIDLink)
                            clsPeople.PersonDelete(udtPerson.PersonID.ToString)
                        End If
                End Select

            End If

            ' Same pattern for businesses, limited to deeds, generic documents and tax records.
            ' The business name comes from the detail data's AKA field.
            If iIDLink > 0 And Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                Select Case Me.menmDocType
                    Case CBLDoc.DocTypeEnum.dtDeed
                        Dim frm As New frmDeedBusDetail
                        frm.Text = strDisplayName
                        frm.RequireCompanyName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireCompanyName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtBusiness.BusinessName = frm.DetailData.AKA
                            clsBusiness.BusinessUpdate(udtBusiness)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsLink.UnLink(Me.menmGridMode, iIDLink, -1)
                            clsBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtGenericDocument
                        Dim frm As New frmDocumentBusDetail
                        frm.Text = strDisplayName
                        frm.RequireCompanyName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireCompanyName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtBusiness.BusinessName = frm.DetailData.AKA
                            clsBusiness.BusinessUpdate(udtBusiness)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsLink.UnLink(Me.menmGridMode, iIDLink, -1)
                            clsBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtTaxRecord
                        Dim frm As New frmTaxBusDetail
                        frm.Text = strDisplayName
                        frm.RequireCompanyName = True
                        frm.ShowModal(Me, iIDLink, iIDPrevious)
                        frm.RequireCompanyName = False
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtBusiness.BusinessName = frm.DetailData.AKA
                            clsBusiness.BusinessUpdate(udtBusiness)
                            Me.mblnWasOpened = True
                            Me.mintPrevDetailId = iIDLink
                        Else
                            i = clsLink.UnLink(Me.menmGridMode, iIDLink, -1)
                            clsBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                End Select
                ' These run after any case, including a cancelled one whose link was just removed.
                Me.mblnWasOpened = True
                Me.mintPrevDetailId = iIDLink
            End If
            ' Refilling rebinds the grid, and the row whose link ID matches the new link is then
            ' made current and selected.
            GridFill()
            Dim rw As Janus.Windows.GridEX.GridEXRow
            For Each rw In Me.grdLink.GetRows
                If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
                    If rw.Cells("ID").Value = iIDLink Then
                        Me.grdLink.SelectedItems.Clear()
                        Me.grdLink.SelectedItems.Add(rw.Position)
                        Me.grdLink.Row = rw.Position
                        Exit For
                    End If
                ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
                    If rw.Cells("ID").Value = iIDLink Then
                        Me.grdLink.SelectedItems.Clear()
                        Me.grdLink.SelectedItems.Add(rw.Position)
                        Me.grdLink.Row = rw.Position
                        Exit For
                    End If
                End If
            Next
            Me.grdLink.Select()
        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Ignored during setup. Otherwise the current layout is saved under the old mode's name before
    ''' switching, the previous-detail state and the sort state are reset, and the grid is refilled
    ''' with the people layout.
    ''' </summary>
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If Not mbFormLoaded Then Exit Sub
        If radioPeople.Checked Then
            Me.SaveLayout()
            menmGridMode = LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the people handler, for the business grid.
    ''' </summary>
    Private Sub radioBusiness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If Not mbFormLoaded Then Exit Sub
        If radioBusiness.Checked Then
            SaveLayout()
            menmGridMode = LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False ' Switch(CheckedChanged)ing groups should nullify detail form apearance
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If

    End Sub

    ''' <summary>
    ''' Shows the stored picture once the form is visible. For updates, non-picture files were
    ''' already blanked in ShowModal, and both conditions are evaluated because And is used.
    ''' </summary>
    Private Sub frmDocument_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(Me.mudtDocument.File) And Me.mudtDocument.FileType = "Picture" Then
            Me.DigitalFilesView.PictureShow(Me.mudtDocument.File)
        End If
    End Sub

    ''' <summary>
    ''' Passes the people links last loaded by GridFill, together with the record, to the sync
    ''' exporter's vital-update check for this document. It is called after each save.
    ''' </summary>
    Private Sub UpdateVitals()
        Dim clsSynch As New CSyncExport(Me.mintDocumentID, CSyncExport.SyncExportType.Document, Me.menmDocType, Nothing, False, True, 0)
        clsSynch.CheckVitalUpdates(Me.mdsLinkToPeople, Me.mudtDocument)
        clsSynch = Nothing
    End Sub

    ''' <summary>
    ''' Stores the grid layout for the current mode in the shared settings table under a per-mode
    ''' key. An existing entry is removed first, because Hashtable.Add fails on a duplicate key.
    ''' SettingsSave runs after that removal and before the Add, so the new string exists only in
    ''' the in-memory table here.
    ''' </summary>
    Private Sub SaveLayout()
        ' ClearLinkSettings runs before the layout is read.
        Call ClearLinkSettings()
        Dim strLayoutName As String
        Dim strLayout As String
        If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
            strLayoutName = "LinkGrid Documents"
        ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
            strLayoutName = "LinkGrid Documents Business"
        End If
        strLayout = Me.grdLink.GetLayout.LayoutString
        If MSettings.ghtSettings.ContainsKey(strLayoutName) Then
            MSettings.ghtSettings.Remove(strLayoutName)
            SettingsSave(MSettings.ghtSettings)
        End If
        ' The layout string is encoded before it is stored, and LoadLayout decodes it.
        strLayout = EncodeXMLString(strLayout)
        MSettings.ghtSettings.Add(strLayoutName, strLayout)
    End Sub

    ''' <summary>
    ''' Loads the stored layout for the current mode, or leaves CurrentLayout as Nothing so that
    ''' GridFill builds the columns itself. The fixed grid behaviour below is applied after any
    ''' layout, so a stored layout cannot change it.
    ''' </summary>
    Private Sub LoadLayout()
        Me.grdLink.CurrentLayout = Nothing

        Dim strLayoutName As String
        Dim strLayout As String
        If Me.menmGridMode = LinkTypeEnum.ltDocumentToPeople Then
            strLayoutName = "LinkGrid Documents"
        ElseIf Me.menmGridMode = LinkTypeEnum.ltDocumentToBusiness Then
            strLayoutName = "LinkGrid Documents Business"
        End If
        If strLayoutName <> "" AndAlso MSettings.ghtSettings.ContainsKey(strLayoutName) Then
            strLayout = CStr(MSettings.ghtSettings(strLayoutName))
            If strLayout <> "" Then
                strLayout = DecodeXMLString(strLayout)
                Dim lay As New Janus.Windows.GridEX.GridEXLayout
                lay.LayoutString = strLayout
                ' A layout string that is not empty replaces every layout on the grid, leaving a
                ' single current one.
                Me.grdLink.Layouts.Clear()
                Me.grdLink.Layouts.Add(lay)
                Me.grdLink.CurrentLayout = lay
            End If
        End If
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.Show
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
    End Sub

#Region "Public Events"
    ''' <summary>
    ''' Opens a source editor. -1 opens the new-source form; any other ID looks up the source's
    ''' DocumentTypeID and opens the matching editor. When the editor closes with OK, the source
    ''' combo is reloaded and the source selected.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements Clooz.IEsourceHoster.OpenSource
        Try
            Dim oidSource As Integer = CInt(iID)
            If oidSource = -1 Then
                Dim frm As New frmSources
                ' The combo refresh below runs only if oidSource is above -1 after this call.
                frm.ShowModal(oidSource)
                If oidSource > -1 Then
                    Me.mdsSource = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = oidSource
                End If
            Else
                Dim bRet As Boolean = False
                Dim lvDefID As Long = oidSource
                Dim alParams As ArrayList
                ' The shared command's parameters are cleared before this query's single parameter
                ' is passed.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                alParams = New ArrayList()
                Dim slPara As New OleDb.OleDbParameter("SourceID", oidSource)
                alParams.Add(slPara)
                Dim dsSource As DataSet = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams), DataSet)
                ' Reads the first result row, so the source ID must exist.
                Dim lSourceType As Long = CLng(dsSource.Tables(0).Rows(0).Item("DocumentTypeID"))
                ' A stored type of 0 is handled as 97, which opens the register editor.
                If lSourceType = 0 Then lSourceType = 97


                ' 97, 98 and 101 share the register editor. Any value not listed opens nothing and
                ' leaves bRet False, so the combo is not refreshed.
                Select Case lSourceType
                    Case 95
                        Dim frm As New frmSourceBook
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 96
                        Dim frm As New frmSourceCertificate
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 97
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 98
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 101
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 99
                        Dim frm As New frmSourceJournal
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 100
                        Dim frm As New frmSourceNewspaper
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                    Case 102
                        Dim frm As New frmSourceWeb
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, lSourceType, lvDefID, 0, True)
                        bRet = frm.IsClosedOK
                End Select

                If bRet And lvDefID > -1 Then
                    Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, Me.mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = oidSource
                End If
            End If
        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & ControlChars.NewLine & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the focus to the description box whenever its tab is selected.
    ''' </summary>
    Private Sub uitabFileDesc_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabFileDesc.SelectedTabChanged
        If Me.uitabDesc.Selected Then
            Me.txtDescription.Focus()
        End If
    End Sub

#End Region

#End Region
End Class
