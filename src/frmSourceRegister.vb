' A modal editor for one source record (document, image or register) with its digital files.
' ShowModal loads the lookup lists into the combos, fills the fields from the stored record when
' updating, then shows the dialog. Exit and Report gather the fields through FormDataGet and pass
' them to DataManage, which adds or updates through CBLDoc; Delete removes the record through
' MDelete. mudtSource holds the record being edited, menmActionType sets the mode, and
' mblnValueChange decides both whether DataManage writes anything and whether Closing asks to
' save. The new ID goes back to the caller through ShowModal's SourceID argument.
Imports Janus.Windows.GridEX
Imports System.IO
Imports System.ComponentModel
Imports Janus.Windows.EditControls

Public Class frmSourceRegister
    Inherits System.Windows.Forms.Form
    Implements IErepositoryHoster

    Private Const MODULE_NAME As String = "frmSourceRegister"

    ''' <summary>
    ''' DataManage skips add and update while this is False, and Closing prompts while it or the
    ''' digital files view's flag is True. Cancel, Delete and a successful Exit clear it before
    ''' closing so that no prompt appears. It is public, so code outside this class can raise it.
    ''' </summary>
    Public mblnValueChange As Boolean    'If any value was modified

    ''' <summary>
    ''' Set True only after Exit has saved. IsClosedOK reports it to the caller.
    ''' </summary>
    Private mblnIsClosedOK As Boolean    'If form was closed with OK or Cancel button

    ''' <summary>
    ''' Changed only through the CurrentActionType setter. That setter also enables or disables the
    ''' controls.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd

    Private menmDocType As CBLDoc.DocTypeEnum

    ''' <summary>
    ''' Holds the record being edited. FormDataGet writes into it and returns it, and Report and
    ''' Shown read its ID, document type and image from it.
    ''' </summary>
    Private mudtSource As CBLDoc.Source
    Private mclsDict As New CBLDictionary
    Private mstrImageFilePath As String
    Public mdsCity As DataSet
    Public mdsCountry As DataSet
    Public mdsState As DataSet
    Public mdsRepository As DataSet
    Public mdsName As DataSet
    Public mdsMediaType As DataSet

    ''' <summary>
    ''' Stays -1 unless DataManage adds a record. ShowModal returns this value through SourceID
    ''' after the dialog closes.
    ''' </summary>
    Private mintSourceID As Integer = -1

    ''' <summary>
    ''' In DragEventArgs.KeyState, bit value 8 means the Ctrl key is held down.
    ''' </summary>
    Private Const CtrlMask As Byte = 8

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    ''' <summary>
    ''' Order matters here. The document type is stored first, then the controls are built, the
    ''' record is loaded, the mode is set, and the dialog opens. In delete mode the method returns
    ''' before showing anything, so SourceID keeps the value the caller passed in. After an add that
    ''' saves, SourceID receives the allocated ID. Otherwise it receives -1.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, _
                                    Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, _
                                    Optional ByVal DocumentID As String = "", _
                                    Optional ByRef SourceID As Integer = -1, _
                                    Optional ByVal bCanDelete As Boolean = True)
        Dim ClsDl As CBLDoc

        ' ControlsInit reads this field to fill the document-type combo and to pick the window
        ' title, so it must be set first.
        menmDocType = DocType

        ControlsInit()
        ' Attaches the combo edit handlers. Closing detaches them, passing False, but only when
        ' the close goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'To add form focus when you going to add a new record 
        'This fix was done incase DO0001 waiting for the value change on top tab after a new record added.
        mblnValueChange = False

        'Add new record to the list of the first tab on frmSource 
        Select Case ActionType
            Case frmMain.enmActionTypes.atUpdate
                ClsDl = New CBLDoc
                mudtSource = ClsDl.SourceGet(Me.menmDocType, DocumentID)

                'Only allow the digital file to be shown if the file type is Picture
                'This view resolves a bug in a previous release of clooz where an Audio or Video file
                'was being assigned to the picture box
                If (mudtSource.FileType <> "Picture") Then
                    mudtSource.DigitalFile = ""
                    mudtSource.FileType = ""
                End If

                viewDigitalFiles.LoadView(mudtSource.SourceID, DigitalFilesView.eRefType.Source, picImage, mudtSource.DigitalFile)
                Me.FormDataFill(mudtSource)
            Case frmMain.enmActionTypes.atAdd
                ' Only the document type is preset for a new record. In add mode FormDataGet keeps
                ' this value instead of reading the combo.
                mudtSource.DocumentTypeID = DocType
                ' The reference ID is -1 because the record does not exist yet. DataManage calls
                ' SaveAll with the real ID once it has been allocated.
                viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Source, picImage)
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select

        ' The mode is set after the fields are filled. The setter enables the controls for add and
        ' update.
        Me.CurrentActionType = ActionType
        Me.txtLocation.Select()

        ' These are reset on every call, so a reused form does not report the result or ID of an
        ' earlier session.
        mblnIsClosedOK = False
        mintSourceID = -1
        btnDeleteSource.Enabled = bCanDelete
        btnDeleteSource.Visible = bCanDelete

        ' ShowDialog blocks until the form closes. Only then is mintSourceID copied out.
        ShowDialog()
        SourceID = mintSourceID

    End Sub

    ''' <summary>
    ''' Clears every control, sets input limits, loads six lookup datasets, and binds each combo to
    ''' an ID column and a display column. The creator and CD publisher combos share the same name
    ''' dataset.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        txtCollection.MaxLength = 10
        txtLocation.MaxLength = 100
        txtFile.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtItem.MaxLength = 10
        txtSourceTitle.MaxLength = 255
        txtName.MaxLength = 255
        txtSourceNo.MaxLength = 10
        txtCost.MaxLength = 10
        txtItem2.MaxLength = 10
        txtCall.MaxLength = 100
        txtRoll.MaxLength = 100
        txtCD.MaxLength = 10
        txtLabel.MaxLength = 255
        txtQuickCapture.MaxLength = 65535
        txtURL.MaxLength = 65535
        cboCreator.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboCDPublisher.TextBox.MaxLength = 100

        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsMediaType = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmMediaType)

        MCommon.ComboInit(Me.cboCountry, Me.mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(Me.cboState, Me.mdsState, "StateID", "State")
        MCommon.ComboInit(Me.cboCity, Me.mdsCity, "CityID", "City")
        MCommon.ComboInit(Me.cboCDPublisher, Me.mdsName, "NameID", "Name")
        MCommon.ComboInit(Me.cboRepository, Me.mdsRepository, "IDAR", "Repository")
        MCommon.ComboInit(Me.cboCreator, Me.mdsName, "NameID", "Name")
        MCommon.ComboInit(Me.cboMediaType, Me.mdsMediaType, "ID", "MediaType")

        ' The title is changed only for the three source document types. Any other type leaves the
        ' designer title in place.
        MCommon.DocumentTypeComboFill(Me.cboDocumentType, Me.menmDocType)
        Select Case Me.menmDocType
            Case CBLDoc.DocTypeEnum.dtSourcesDocument
                Me.Text = "Source Document"
            Case CBLDoc.DocTypeEnum.dtSourcesImage
                Me.Text = "Image"
            Case CBLDoc.DocTypeEnum.dtSourcesRegister
                Me.Text = "Register"
        End Select
    End Sub

    ''' <summary>
    ''' Copies a loaded record into the controls. A lookup ID of 0 means none and becomes Nothing,
    ''' so the combo shows no selection. For example, CityID 0 clears the city combo and CityID 12
    ''' selects the row with ID 12. FormDataGet maps an empty combo back to 0.
    ''' </summary>
    Private Sub FormDataFill(ByVal iSource As CBLDoc.Source)

        Me.cboCity.SelectedValue = IIf(iSource.CityID = 0, Nothing, iSource.CityID)
        Me.cboCountry.SelectedValue = IIf(iSource.CountryID = 0, Nothing, iSource.CountryID)
        Me.cboState.SelectedValue = IIf(iSource.StateID = 0, Nothing, iSource.StateID)
        Me.cboCDPublisher.SelectedValue = IIf(iSource.CDPublisherID = 0, Nothing, iSource.CDPublisherID)
        Me.cboCreator.SelectedValue = IIf(iSource.AuthorID = 0, Nothing, iSource.AuthorID)
        Me.cboRepository.SelectedValue = IIf(iSource.IDAR = 0, Nothing, iSource.IDAR)
        Me.cboDocumentType.SelectedValue = iSource.DocumentTypeID
        Me.cboMediaType.SelectedValue = IIf(iSource.MediaTypeID = 0, Nothing, iSource.MediaTypeID)

        txtCollection.Text = iSource.CollectionNumber
        txtLocation.Text = iSource.SourceLocation
        txtCost.Text = iSource.Cost
        txtFile.Text = iSource.FileNumber
        txtItem.Text = iSource.ItemNumber
        txtSourceTitle.Text = iSource.SourceTitle
        txtName.Text = iSource.FileOrCollectionName
        txtSourceNo.Text = iSource.SourceID
        txtItem2.Text = iSource.CDItemNumber
        txtRoll.Text = iSource.SrcRollNum
        txtCD.Text = iSource.SrcMPub
        txtCall.Text = iSource.CDCallNumber
        txtLabel.Text = iSource.SourceLabel
        txtRemarks.Text = iSource.SrcNote
        txtQuickCapture.Text = iSource.BulkCapture
        ' The year box shows CDPublYear when it has a value and falls back to Year. FormDataGet
        ' writes the box only to CDPublYear, so a record that had only Year gets that value copied
        ' into CDPublYear when saved.
        If String.IsNullOrEmpty(iSource.CDPublYear) Then
            txtYear.Text = iSource.Year
        Else
            txtYear.Text = iSource.CDPublYear
        End If
        txtCreditLine.Text = iSource.CreditLine
        txtURL.Text = iSource.Location

    End Sub

    ''' <summary>
    ''' The setter stores the mode and switches the form's controls on or off. Delete mode disables
    ''' everything except the top tab control and Cancel. The source number box is always disabled
    ''' because DataManage assigns the ID.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return Me.menmActionType
        End Get
        Set(ByVal enmActionTypeValue As frmMain.enmActionTypes)
            Select Case enmActionTypeValue
                Case frmMain.enmActionTypes.atAdd
                    Me.menmActionType = frmMain.enmActionTypes.atAdd
                    MComboFly.FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atUpdate
                    Me.menmActionType = frmMain.enmActionTypes.atUpdate
                    MComboFly.FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atDelete
                    Me.menmActionType = frmMain.enmActionTypes.atDelete
                    MComboFly.FormControlsEnabled(Me) = False
                    uitabTop.Enabled = True
                    btnCancel.Enabled = True
            End Select
            txtSourceNo.Enabled = False
        End Set
    End Property

    ''' <summary>
    ''' Both flags are cleared before Close so the Closing handler does not offer to save, and the
    ''' caller sees IsClosedOK as False. Edits are discarded.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        mblnIsClosedOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No, which is Button2. On Yes, the digital files list is
    ''' emptied, the record is deleted by its SourceID, the form switches to delete mode, and the
    ''' form closes with IsClosedOK False.
    ''' </summary>
    Private Sub btnDeleteSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSource.Click
        'When one deletes a record, remove it from the list on frmSource, not close it.
        Try
            If MessageBox.Show("Are you sure you want to delete this source?", "Delete Source", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                mblnValueChange = False
                Me.viewDigitalFiles.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, Me.mudtSource)
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                mblnIsClosedOK = False
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Resets every control and the files list, then replaces mudtSource with a variable that was
    ''' never assigned, which is the default value of CBLDoc.Source.
    ''' </summary>
    Public Sub FormDataClear()
        Dim audtEmptySource As CBLDoc.Source

        MCommon.FormDataClear(Me)
        Me.viewDigitalFiles.ClearList()
        Me.mudtSource = audtEmptySource
    End Sub

    ''' <summary>
    ''' Add and update write only when mblnValueChange is True, so saving an unchanged form does
    ''' nothing. Delete always runs. In add mode with a current maximum ID of 41, the new record
    ''' gets SourceID 42 and FilingRef 42. mintSourceID and gintLastAddedRecordId are also set to
    ''' 42, and the digital files are saved under 42.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes, ByRef iSource As CBLDoc.Source)
        Dim ClsDl As CBLDoc

        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    ClsDl = New CBLDoc
                    ' The new ID is computed here as the current maximum plus one rather than
                    ' being returned by the insert. FilingRef is set to the same number.
                    iSource.SourceID = ClsDl.MaxSourceCloozeIDGet() + 1
                    iSource.LegacyID = 0 'Reset it
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = gstrUserName
                    iSource.FilingRef = iSource.SourceID
                    mintSourceID = iSource.SourceID
                    ClsDl.SourceManage(frmMain.enmActionTypes.atAdd, iSource)
                    gintLastAddedRecordId = mintSourceID
                    ' The files are saved only after the record is stored, so that they reference
                    ' an ID that exists.
                    Me.viewDigitalFiles.SaveAll(iSource.SourceID)
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    ClsDl = New CBLDoc
                    ' An update with SourceID 0 is refused with a message, and nothing is written.
                    If iSource.SourceID = 0 Then
                        MsgBox("Document ID is empty, can't save record.", MsgBoxStyle.Exclamation, "Error")
                        Exit Sub
                    End If
                    ClsDl.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                End If
            Case frmMain.enmActionTypes.atDelete
                MDelete.DeleteSourceByID(iSource.SourceID)
        End Select

    End Sub

    ''' <summary>
    ''' Does nothing in delete mode. Otherwise a Source Title is required. The record is then saved,
    ''' both change flags are cleared so Closing does not prompt, and the form closes with an OK
    ''' result.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim audtSource As CBLDoc.Source

        Try

            If Me.menmActionType <> frmMain.enmActionTypes.atDelete Then
                If Me.txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", , "Invalid Entry")
                    Exit Sub
                End If
                audtSource = Nothing
                audtSource = FormDataGet()
                DataManage(menmActionType, audtSource)
                mblnValueChange = False
                viewDigitalFiles.ValueChange = False
                mblnIsClosedOK = True
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the trimmed control values into mudtSource and returns it. Add mode keeps the preset
    ''' document type, while update mode reads the combo. Each lookup is stored as 0 when its combo
    ''' text is empty. IIf evaluates both branches, so SelectedValue is read even in that case.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source
        mudtSource.DocumentTypeID = IIf(Me.menmActionType = frmMain.enmActionTypes.atAdd, _
                                        mudtSource.DocumentTypeID, _
                                           Me.cboDocumentType.SelectedValue)
        mudtSource.UpdateDate = Now.Date
        mudtSource.UpdatedBy = gstrUserName
        mudtSource.CollectionNumber = txtCollection.Text.Trim
        mudtSource.SourceLocation = txtLocation.Text.Trim
        mudtSource.Cost = txtCost.Text.Trim
        mudtSource.FileNumber = txtFile.Text.Trim
        mudtSource.ItemNumber = txtItem.Text.Trim
        mudtSource.SourceTitle = txtSourceTitle.Text.Trim
        mudtSource.FileOrCollectionName = txtName.Text.Trim
        mudtSource.CDCallNumber = txtCall.Text.Trim
        mudtSource.CDItemNumber = txtItem2.Text.Trim
        mudtSource.SrcRollNum = txtRoll.Text.Trim
        mudtSource.SrcMPub = txtCD.Text.Trim
        mudtSource.SourceLabel = txtLabel.Text.Trim
        mudtSource.SrcNote = txtRemarks.Text.Trim
        mudtSource.BulkCapture = Me.txtQuickCapture.Text.Trim
        mudtSource.CDPublYear = Me.txtYear.Text.Trim
        mudtSource.CreditLine = Me.txtCreditLine.Text.Trim
        mudtSource.Location = Me.txtURL.Text.Trim
        mudtSource.CityID = IIf(Me.cboCity.Text.Length = 0, 0, Me.cboCity.SelectedValue)
        mudtSource.CountryID = IIf(Me.cboCountry.Text.Length = 0, 0, Me.cboCountry.SelectedValue)
        mudtSource.StateID = IIf(Me.cboState.Text.Length = 0, 0, Me.cboState.SelectedValue)
        mudtSource.CDPublisherID = IIf(Me.cboCDPublisher.Text.Length = 0, 0, Me.cboCDPublisher.SelectedValue)
        mudtSource.AuthorID = IIf(Me.cboCreator.Text.Length = 0, 0, Me.cboCreator.SelectedValue)
        mudtSource.LegacySrcAuthor = IIf(Me.cboCreator.Text.Length = 0, Nothing, Me.cboCreator.SelectedValue)
        'Bug fix (prevents the wrong author name being saved)
        mudtSource.IDAR = IIf(Me.cboRepository.Text.Length = 0, 0, Me.cboRepository.SelectedValue)
        mudtSource.MediaTypeID = IIf(Me.cboMediaType.Text.Length = 0, 0, Me.cboMediaType.SelectedValue)

        'Value change was always set to true, if to open a record in Edit and click Exit button with no changes to data, value change will be True. It was wrong.
        If mudtSource.DigitalFile <> viewDigitalFiles.PreferredImage Then mblnValueChange = True
        mudtSource.DigitalFile = viewDigitalFiles.PreferredImage
        ' A non-empty path marks the record as a picture. An empty path leaves FileType as it was.
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) Then mudtSource.FileType = "Picture"

        Try
            ' A thumbnail is built, with 100 passed as the size argument, only for a picture whose
            ' file exists. If building fails, the user sees a message, the previous thumbnail
            ' stays, and the save continues.
            If ((mudtSource.FileType = "Picture") And (File.Exists(mudtSource.DigitalFile) = True)) Then mudtSource.Thumbnail = cDBImage.CreateThumbnailBytes(mudtSource.DigitalFile, 100)
        Catch ex As Exception
            MsgBox("Image file '" & mudtSource.DigitalFile & "' is inaccessible or wrong format.")
        End Try

        Return mudtSource

    End Function

    ''' <summary>
    ''' The form's own change flag is combined with the files view's flag. Answering Yes cancels the
    ''' close so the user can press Exit to save. Answering No lets the form close, and in add mode
    ''' the files list is also cleared if files were changed. The combo handlers are removed only
    ''' when the close is not cancelled, matching their registration in ShowModal.
    ''' </summary>
    Private Sub frmSourceRegister_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            mblnValueChange = mblnValueChange Or Me.viewDigitalFiles.ValueChange
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf _
                & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                Else
                    If Me.viewDigitalFiles.ValueChange And Me.menmActionType = frmMain.enmActionTypes.atAdd Then
                        viewDigitalFiles.ClearList()
                    End If
                End If
            End If
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnRepository_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' -1 makes OpenRepository open the repository form in add mode.
        OpenRepository(-1)
    End Sub

    ''' <summary>
    ''' If there are unsaved changes and the form is not in delete mode, the record is saved first,
    ''' with the same Source Title check as Exit. The saved record is kept and the mode switches to
    ''' update, so a later Exit updates it rather than adding a second copy. The report path is then
    ''' chosen by document type, and other types open no report.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim audtSource As CBLDoc.Source
        Dim aFrmPrintView As frmReportView

        Try
            If (mblnValueChange = True) And Me.menmActionType <> frmMain.enmActionTypes.atDelete = True Then
                If Me.txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", , "Invalid Entry")
                    Exit Sub
                End If
                audtSource = Nothing
                audtSource = FormDataGet()
                DataManage(menmActionType, audtSource)
                Me.mudtSource = audtSource
                Me.CurrentActionType = frmMain.enmActionTypes.atUpdate
                mblnValueChange = False
            End If

            ' The Finally block restores the default cursor on every path, including after an
            ' error.
            Me.Cursor = Cursors.WaitCursor
            aFrmPrintView = New frmReportView

            Select Case Me.mudtSource.DocumentTypeID
                Case CBLDoc.DocTypeEnum.dtSourcesDocument
                    aFrmPrintView.ShowSourceReport("Sources\Document", Me.mudtSource.SourceID)
                Case CBLDoc.DocTypeEnum.dtSourcesImage
                    aFrmPrintView.ShowSourceReport("Sources\Image", Me.mudtSource.SourceID)
                Case CBLDoc.DocTypeEnum.dtSourcesRegister
                    aFrmPrintView.ShowSourceReport("Sources\Register", Me.mudtSource.SourceID)
            End Select

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive membership test over a format list. For example, "Text" matches "text". An
    ''' empty list returns False.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats() As String) As Boolean
        ' Convert to lowercase.
        ftype = ftype.ToLower

        ' Check all registered formats to see whether there is a match.
        For Each s As String In formats
            If ftype = s.ToLower Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Takes the first dropped format found, checking StringFormat, then UnicodeText, then Text.
    ''' Into an empty box the text is placed as is. Otherwise it is appended after a CrLf, so "abc"
    ''' followed by a drop of "def" becomes "abc", a line break, then "def".
    ''' </summary>
    Private Sub txtQuickCapture_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop
        Try
            Dim bFile As Boolean = False
            If (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString()
                    bFile = True
                Else : Me.txtQuickCapture.Text = Me.txtQuickCapture.Text + vbCrLf + e.Data.GetData(DataFormats.StringFormat).ToString()
                    bFile = True
                End If
            ElseIf (e.Data.GetDataPresent(DataFormats.UnicodeText)) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    bFile = True
                Else : Me.txtQuickCapture.Text = Me.txtQuickCapture.Text + vbCrLf & e.Data.GetData(DataFormats.UnicodeText)
                    bFile = True
                End If
            ElseIf (e.Data.GetDataPresent(DataFormats.Text)) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    bFile = True
                Else : Me.txtQuickCapture.Text = Me.txtQuickCapture.Text + vbCrLf & e.Data.GetData(DataFormats.Text)
                    bFile = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the drag effect the cursor shows. A URL drop gets Link. For string or text data,
    ''' holding Ctrl gives Copy, and otherwise the first permitted effect among Copy, Link and Move
    ''' is used. When no branch sets Effect, it keeps the value supplied by Windows Forms.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragEnter
        Dim allowedEffect As DragDropEffects = e.AllowedEffect

        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            If (allowedEffect And DragDropEffects.All) = DragDropEffects.All Then
                e.Effect = DragDropEffects.All
            ElseIf (allowedEffect And Not DragDropEffects.None) Then
                e.Effect = DragDropEffects.Copy
            ElseIf (allowedEffect And Not DragDropEffects.None) Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent("UniformResourceLocator", e.Data.GetFormats) Then
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (allowedEffect And DragDropEffects.Copy) Then
                e.Effect = DragDropEffects.Copy
            ElseIf (allowedEffect And DragDropEffects.Link) Then
                e.Effect = DragDropEffects.Link
            ElseIf (allowedEffect And DragDropEffects.Move) Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf (getDataPresent(DataFormats.Text, e.Data.GetFormats) Or getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats)) Then
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (allowedEffect And DragDropEffects.Copy) Then
                e.Effect = DragDropEffects.Copy
            ElseIf (allowedEffect And DragDropEffects.Link) Then
                e.Effect = DragDropEffects.Link
            ElseIf (allowedEffect And DragDropEffects.Move) Then
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub

    ''' <summary>
    ''' The image is shown only after the form is visible, and only for a picture with a path.
    ''' ShowModal has already blanked the path for any other file type.
    ''' </summary>
    Private Sub frmSourceRegister_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'Display image when form shows
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) And mudtSource.FileType = "Picture" Then
            viewDigitalFiles.PictureShow(mudtSource.DigitalFile)
        End If
    End Sub

    ''' <summary>
    ''' Implements IErepositoryHoster. iID is converted to Integer, and a value that cannot be
    ''' converted raises an error that the Catch reports. -1 opens the repository form in add mode,
    ''' and any other value opens it in update mode. After an OK close with an ID that is not -1,
    ''' the repository list is reloaded, rebound, and set to that ID. The repository form is then
    ''' closed and released.
    ''' </summary>
    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Dim frmRepos As frmRepository
        Dim intId As Integer
        Try
            intId = iID
            frmRepos = New frmRepository
            If intId = -1 Then
                frmRepos.ShowModal(frmMain.enmActionTypes.atAdd, intId, False)
            Else
                frmRepos.ShowModal(frmMain.enmActionTypes.atUpdate, intId, False)
            End If
            If frmRepos.IsClosedOK And intId > -1 Then
                Me.mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                MCommon.ComboInit(Me.cboRepository, Me.mdsRepository, "IDAR", "Repository")
                Me.cboRepository.SelectedValue = intId
            End If
            frmRepos.Close()
            frmRepos = Nothing
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                 "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                 "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Moves focus to the text box of the newly selected bottom tab, so typing goes there without
    ''' an extra click.
    ''' </summary>
    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        If Me.UiTabPageCapture.Selected Then
            Me.txtQuickCapture.Focus()
        ElseIf Me.UiTabPageRemarks.Selected Then
            Me.txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same focus rule when focus enters the tab control, because selecting a tab does
    ''' not fire when the tab is already selected.
    ''' </summary>
    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        If Me.UiTabPageCapture.Selected Then
            Me.txtQuickCapture.Focus()
        ElseIf Me.UiTabPageRemarks.Selected Then
            Me.txtRemarks.Focus()
        End If
    End Sub
End Class
