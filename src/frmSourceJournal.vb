' Edits one journal-type source record in a modal dialog. A caller runs ShowModal, which fills the
' dictionary-backed combo boxes through ControlsInit and, for an update, loads the record and its
' digital files before ShowDialog blocks. The save, report and delete buttons read the controls
' into the shared mudtSource through FormDataGet and pass it to DataManage, which writes through
' CBLDoc or MDelete according to the action. Unsaved changes are tracked in two places:
' mblnValueChange and the digital-files view's ValueChange flag. The Closing handler merges the
' two to decide whether to prompt. The caller learns the outcome from IsClosedOK and from the
' ByRef SourceID that ShowModal fills once the dialog ends.
Option Explicit On
Imports System.ComponentModel
Imports Janus.Windows.UI.Tab
Imports System.Data.SqlClient

''' <summary>
''' Implements IErepositoryHoster so that the repository button and other hosted views can open the
''' repository editor through OpenRepository.
''' </summary>
Public Class frmSourceJournal
    Implements IErepositoryHoster

    Private Const MODULE_NAME = "frmSourceJournal"

#Region "Varibles Division"
    ''' <summary>
    ''' Dirty flag. It is cleared after loading and after each save. DataManage writes adds and
    ''' updates only while it is True, and the Closing handler ORs it with the digital-files view's
    ''' flag.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Changed only through CurrentActionType, so the enabled state of the controls always follows
    ''' the mode.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    Private menmDocType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Becomes True only after a save through btnExit. Cancel and delete both leave it False.
    ''' </summary>
    Private mblnIsClosedOK As Boolean
    ' Current Source data:
    Private mudtSource As CBLDoc.Source
    Private mclsDict As CBLDictionary = New CBLDictionary
    Private mstrImageFilePath As String
    ' Combobox datasources
    Public mdsCity As DataSet
    Public mdsCountry As DataSet
    Public mdsState As DataSet
    Public mdsRepository As DataSet
    Public mdsName As DataSet
    Public mdsMediaType As DataSet

    Private mintSourceID As Integer = -1  'to store sourceid for reports 
    ''' <summary>
    ''' DragEventArgs.KeyState sets bit 8 while the Ctrl key is held down.
    ''' </summary>
    Private Const CtrlMask As Byte = 8
#End Region

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    ''' <summary>
    ''' Order matters here. ControlsInit must bind the combos before FormDataFill can select values
    ''' in them, and CurrentActionType runs after loading so that the final enabled state wins.
    ''' DocumentID is passed through CInt, so an update needs numeric text. After ShowDialog
    ''' returns, SourceID receives mintSourceID, which only the add path sets. Updates and cancels
    ''' therefore hand back -1.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As String = "", Optional ByRef SourceID As Integer = -1, Optional ByVal bCanDelete As Boolean = True)
        Dim objCbL As CBLDoc
        menmDocType = DocType
        ControlsInit()
        'Add Handlers for ComboEditBox
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' For adds, FormDataGet keeps this type instead of reading cboDocumentType.
                mudtSource.DocumentTypeID = DocType
                ' A new source has no ID yet, so the view starts with -1. DataManage calls SaveAll
                ' once the real ID exists.
                viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Source, picImage, Nothing)

            Case frmMain.enmActionTypes.atUpdate
                objCbL = New CBLDoc
                mudtSource = objCbL.SourceGet(menmDocType, CInt(DocumentID))
                ' Any reference that is not a picture is blanked. The Shown handler and
                ' FormDataGet therefore only ever compare and display picture files.
                If mudtSource.FileType <> "Picture" Then
                    mudtSource.DigitalFile = ""
                    mudtSource.FileType = ""
                End If
                viewDigitalFiles.LoadView(mudtSource.SourceID, DigitalFilesView.eRefType.Source, picImage, mudtSource.DigitalFile)

                Me.FormDataFill(mudtSource)

            Case frmMain.enmActionTypes.atDelete
                ' The delete action returns before anything is shown. mintSourceID is not reset
                ' and SourceID keeps the caller's value.
                Exit Sub

        End Select

        Me.CurrentActionType = ActionType

        ' Cleared after filling, so values set while loading do not count as user edits.
        mblnValueChange = False
        Me.txtLocation.Select()
        mblnIsClosedOK = False
        mintSourceID = -1
        Me.btnDelete.Enabled = bCanDelete
        Me.btnDelete.Visible = bCanDelete
        ' Blocks until the form closes. Only after that is mintSourceID copied into SourceID.
        Me.ShowDialog()
        SourceID = mintSourceID
        Return
    End Sub

    ''' <summary>
    ''' Clears every control and caps the text lengths. It then re-queries all six dictionary
    ''' datasets on every call, so entries added elsewhere appear the next time the form opens.
    ''' Publisher and creator both list from the same name dataset.
    ''' </summary>
    Private Sub ControlsInit()
        Dim form As Form = Me
        Call MCommon.FormDataClear(form)
        txtArticleTitle.MaxLength = 255
        txtLocation.MaxLength = 100
        txtVolume.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtCall.MaxLength = 255
        txtSourceTitle.MaxLength = 255
        txtSourceNo.MaxLength = 10
        txtCost.MaxLength = 10
        txtYear.MaxLength = 10
        txtItem2.MaxLength = 100
        txtCall2.MaxLength = 100
        txtRoll.MaxLength = 10
        txtCD.MaxLength = 10
        txtLabel.MaxLength = 255
        txtQuickCapture.MaxLength = 65535
        txtURL.MaxLength = 65535

        'Setting Max Length For Data Entry
        Me.cboCreator.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCDPublisher.TextBox.MaxLength = 100
        
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsMediaType = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmMediaType)

        Call MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        Call MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        Call MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")

        Call MCommon.ComboInit(cboCDPublisher, mdsName, "NameID", "Name")
        Call MCommon.ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
        Call MCommon.ComboInit(cboCreator, mdsName, "NameID", "Name")
        Call MCommon.ComboInit(cboMediaType, mdsMediaType, "ID", "MediaType")

        Call MCommon.MonthComboFill(cboMonth)
        ' Depends on menmDocType, which ShowModal assigns before calling this method.
        Call MCommon.DocumentTypeComboFill(cboDocumentType, menmDocType)

        Me.Text = "Journal"
    End Sub

    ''' <summary>
    ''' A stored ID of 0 means "none". It is mapped to Nothing so the combo shows no selection.
    ''' FormDataGet reverses this by turning empty combo text back into 0. For example, CityID 0
    ''' becomes Nothing, the combo stays blank, and 0 is saved again.
    ''' </summary>
    Private Sub FormDataFill(ByVal iSource As CBLDoc.Source)
        cboCity.SelectedValue = IIf(iSource.CityID = 0, Nothing, iSource.CityID)

        cboCountry.SelectedValue = IIf(iSource.CountryID = 0, Nothing, iSource.CountryID)
        cboState.SelectedValue = IIf(iSource.StateID = 0, Nothing, iSource.StateID)
        cboCDPublisher.SelectedValue = IIf(iSource.CDPublisherID = 0, Nothing, iSource.CDPublisherID)
        cboCreator.SelectedValue = IIf(iSource.AuthorID = 0, Nothing, iSource.AuthorID)

        cboRepository.SelectedValue = IIf(iSource.IDAR = 0, Nothing, iSource.IDAR)
        cboMonth.SelectedValue = IIf(iSource.PublMonth = 0, Nothing, iSource.PublMonth)
        ' The document type is set with no zero check, because it is always expected to be
        ' present.
        cboDocumentType.SelectedValue = iSource.DocumentTypeID
        cboMediaType.SelectedValue = IIf(iSource.MediaTypeID = 0, Nothing, iSource.MediaTypeID)

        Me.txtLocation.Text = iSource.SourceLocation
        Me.txtCost.Text = iSource.Cost
        Me.txtSourceTitle.Text = iSource.SourceTitle
        ' The number shown here is read-only, because the CurrentActionType setter always disables
        ' this box.
        Me.txtSourceNo.Text = iSource.SourceID
        Me.txtCall.Text = iSource.SrcCallNum
        Me.txtCall2.Text = iSource.CDCallNumber
        Me.txtItem2.Text = iSource.CDItemNumber

        Me.txtRoll.Text = iSource.SrcRollNum
        Me.txtCD.Text = iSource.SrcMPub
        Me.txtLabel.Text = iSource.SourceLabel
        Me.txtRemarks.Text = iSource.SrcNote
        Me.txtArticleTitle.Text = iSource.ArticleTitle
        Me.txtYear.Text = iSource.Year
        Me.txtVolume.Text = iSource.VolumeNumber
        Me.txtQuickCapture.Text = iSource.BulkCapture
        Me.txtCreditLine.Text = iSource.CreditLine
        Me.txtURL.Text = iSource.Location
        Me.txtCDPublYear.Text = iSource.CDPublYear

    End Sub

#Region " Public Properties"
    ''' <summary>
    ''' Delete mode disables every control, then re-enables the tab strip and Cancel so the user can
    ''' still browse and leave. Whatever the value, txtSourceNo ends up disabled. A value outside
    ''' the three cases leaves menmActionType unchanged.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    ' Enable Form controls:
                    MComboFly.FormControlsEnabled(Me) = True

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    ' Enable Form controls:
                    MComboFly.FormControlsEnabled(Me) = True

                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    ' Disable Form controls:
                    MComboFly.FormControlsEnabled(Me) = False
                    Me.uitabTop.Enabled = True
                    Me.btnCancel.Enabled = True
            End Select
            Me.txtSourceNo.Enabled = False

        End Set
    End Property
#End Region

#Region "Controls Events:"
    ''' <summary>
    ''' Clearing the flag does not silence the Closing prompt on its own, because Closing also
    ''' checks the digital-files view's ValueChange.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        mblnIsClosedOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, the attached file list is cleared and the record is deleted by ID. The
    ''' form then switches to delete mode and closes with IsClosedOK False, so the caller cannot
    ''' tell a delete from a cancel through that property. Button2 makes "No" the default answer.
    ''' </summary>
    Private Sub btnDeleteSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show("Are you sure you want to delete this source?", "Delete Source", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                mblnValueChange = False
                viewDigitalFiles.ClearList()
                Call DataManage(frmMain.enmActionTypes.atDelete, mudtSource)
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                mblnIsClosedOK = False
                Me.Close()
            End If
        Catch ex As Exception
            ' Reports the type and method where the exception was raised, taken from the
            ' exception's TargetSite.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Resets both the controls and the backing structure, so a following FormDataGet starts from
    ''' empty values.
    ''' </summary>
    Public Sub FormDataClear()
        Dim form As Form = Me
        Call MCommon.FormDataClear(form)
        mudtSource = New CBLDoc.Source

    End Sub

    ''' <summary>
    ''' iSource is ByRef so the caller sees the ID assigned on add. Add and update write only while
    ''' mblnValueChange is True. Delete runs without that check.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes, ByRef iSource As CBLDoc.Source)
        Dim objCbL As CBLDoc
        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    objCbL = New CBLDoc
                    ' The new ID is computed here as the current maximum plus one. For example,
                    ' with a maximum of 41 the new source becomes 42, and FilingRef also becomes
                    ' 42.
                    iSource.SourceID = objCbL.MaxSourceCloozeIDGet + 1
                    iSource.LegacyID = Nothing
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = MCommon.gstrUserName
                    iSource.FilingRef = iSource.SourceID

                    ' Kept so ShowModal can return the new ID to its caller.
                    mintSourceID = iSource.SourceID

                    objCbL.SourceManage(frmMain.enmActionTypes.atAdd, iSource)
                    gintLastAddedRecordId = mintSourceID
                    ' Runs after SourceManage so that the digital files are stored against an ID
                    ' that already exists.
                    viewDigitalFiles.SaveAll(iSource.SourceID)

                End If

            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    objCbL = New CBLDoc
                    ' Comparing with Nothing tests for the type's default value, so an unset ID is
                    ' refused before any update.
                    If iSource.SourceID = Nothing Then
                        MsgBox("Document ID is empty, can't save record.", MsgBoxStyle.Exclamation, "Error")
                        ' Exit Select only leaves this Select. The calling handler carries on
                        ' exactly as it does after a save.
                        Exit Select
                    End If
                    objCbL.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                End If

            Case frmMain.enmActionTypes.atDelete
                MDelete.DeleteSourceByID(iSource.SourceID)

        End Select
    End Sub

    ''' <summary>
    ''' Save-and-close. In delete mode the click does nothing. A blank source title stops the save
    ''' and keeps the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then

                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", MsgBoxStyle.OkOnly, "Invalid Entry")
                    Exit Sub
                End If

                Dim udtDoc As New CBLDoc.Source
                udtDoc = FormDataGet()

                DataManage(menmActionType, udtDoc)

                ' Both dirty flags are cleared before Close, so the Closing handler lets the form
                ' go without prompting.
                mblnValueChange = False
                viewDigitalFiles.ValueChange = False
                mblnIsClosedOK = True
                ' Setting DialogResult on a form shown with ShowDialog also ends the modal loop.
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Copies the control values into the mudtSource field and returns it. For adds it keeps the
    ''' type ShowModal stored; otherwise it reads the type from the combo. A combo with empty text
    ''' yields 0, and any other text yields its SelectedValue.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source

        mudtSource.DocumentTypeID = IIf(menmActionType = frmMain.enmActionTypes.atAdd, mudtSource.DocumentTypeID, _
                                       cboDocumentType.SelectedValue)

        mudtSource.UpdateDate = Now.Date
        mudtSource.UpdatedBy = MCommon.gstrUserName
        mudtSource.SourceLocation = txtLocation.Text.Trim
        mudtSource.Cost = txtCost.Text.Trim
        mudtSource.CreditLine = txtCreditLine.Text.Trim
        mudtSource.SourceTitle = txtSourceTitle.Text.Trim
        mudtSource.CDCallNumber = txtCall2.Text.Trim
        mudtSource.CDItemNumber = txtItem2.Text.Trim

        mudtSource.SrcRollNum = txtRoll.Text.Trim
        mudtSource.SrcMPub = txtCD.Text.Trim
        mudtSource.SourceLabel = txtLabel.Text.Trim
        mudtSource.SrcNote = txtRemarks.Text.Trim
        mudtSource.ArticleTitle = txtArticleTitle.Text.Trim
        mudtSource.Year = txtYear.Text.Trim
        mudtSource.VolumeNumber = txtVolume.Text.Trim
        mudtSource.SrcCallNum = txtCall.Text.Trim
        mudtSource.BulkCapture = txtQuickCapture.Text.Trim
        mudtSource.Location = txtURL.Text.Trim
        mudtSource.CDPublYear = txtCDPublYear.Text.Trim

        mudtSource.CityID = IIf(Me.cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtSource.CountryID = IIf(Me.cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue)
        mudtSource.StateID = IIf(Me.cboState.Text.Length = 0, 0, cboState.SelectedValue)
        mudtSource.CDPublisherID = IIf(Me.cboCDPublisher.Text.Length = 0, 0, cboCDPublisher.SelectedValue)
        mudtSource.AuthorID = IIf(Me.cboCreator.Text.Length = 0, 0, cboCreator.SelectedValue)
        mudtSource.IDAR = IIf(Me.cboRepository.Text.Length = 0, 0, cboRepository.SelectedValue)
        mudtSource.PublMonth = IIf(Me.cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtSource.MediaTypeID = IIf(Me.cboMediaType.Text.Length = 0, 0, cboMediaType.SelectedValue)

        ' Compared before the overwrite below, so changing only the preferred picture still marks
        ' the record dirty and lets DataManage save it.
        If mudtSource.DigitalFile <> viewDigitalFiles.PreferredImage Then
            mblnValueChange = True
        End If

        mudtSource.DigitalFile = viewDigitalFiles.PreferredImage

        ' An empty preferred image leaves FileType at whatever value it already had.
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) Then
            mudtSource.FileType = "Picture"
        End If

        Try
            ' And evaluates both sides. File.Exists returns False for an empty or missing path, so
            ' no thumbnail is made and no exception is raised.
            If (mudtSource.FileType = "Picture") And IO.File.Exists(mudtSource.DigitalFile) Then
                mudtSource.Thumbnail = cDBImage.CreateThumbnailBytes(mudtSource.DigitalFile, 100)
            End If
        Catch ex As Exception
            ' A thumbnail failure only shows a message. The structure is still returned and the
            ' save goes ahead without a new thumbnail.
            MsgBox("Image file '" & mudtSource.DigitalFile & "' is inaccessible or wrong format.")
        End Try

        Return mudtSource

    End Function

    ''' <summary>
    ''' Choosing Yes does not save anything. It cancels the close so the user can press the save
    ''' button. Choosing No discards changes, and for a new source it also clears the files attached
    ''' in the view, because no record exists to hold them.
    ''' </summary>
    Private Sub frmSourceJournal_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Folds the digital-files view's own flag into the form's flag, so picture changes
            ' alone also trigger the prompt.
            mblnValueChange = mblnValueChange Or viewDigitalFiles.ValueChange

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & _
                              "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                    Exit Sub

                ElseIf (viewDigitalFiles.ValueChange And (menmActionType = frmMain.enmActionTypes.atAdd)) Then
                    viewDigitalFiles.ClearList()
                End If
            End If

            If Not e.Cancel Then
                ' Removes the combo handlers that ShowModal added, and only when the form really
                ' closes. A cancelled close keeps them attached.
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnRepository_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' An ID of -1 asks OpenRepository to create a new repository.
        OpenRepository(-1)
    End Sub

    ''' <summary>
    ''' Unsaved changes are saved first, with the same title check as the save button, so that the
    ''' report reads current data. For example, after an add assigns ID 42, the form switches to
    ''' update mode. A later save then updates record 42 instead of inserting record 43.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click


        Try
            Dim frm As frmReportView

            If mblnValueChange And Not (menmActionType = frmMain.enmActionTypes.atDelete) Then
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", MsgBoxStyle.OkOnly, "Invalid Entry")
                    Exit Sub
                End If

                Dim udtDoc As New CBLDoc.Source
                udtDoc = FormDataGet()

                DataManage(menmActionType, udtDoc)
                ' Keeps mudtSource holding the ID that DataManage assigned, which the report call
                ' below then uses.
                mudtSource = udtDoc
                Me.CurrentActionType = frmMain.enmActionTypes.atUpdate

                mblnValueChange = False
            End If


            Cursor = Cursors.WaitCursor
            frm = New frmReportView
            frm.ShowSourceReport("Sources\Journal", mudtSource.SourceID)

        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Finally always restores the cursor, whether the report opened or failed.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Performs a case-insensitive membership test on format names. An empty formats array returns
    ''' False.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats() As String) As Boolean
        ftype = ftype.ToLower()
        For Each s As String In formats
            If (ftype = s.ToLower()) Then Return True
        Next s
        Return False
    End Function

    ''' <summary>
    ''' Only the first text format present is used, in the order string, Unicode, plain text.
    ''' Dropped text is appended on a new line when the box already has content, so earlier captures
    ''' are kept.
    ''' </summary>
    Private Sub txtQuickCapture_DragDrop(ByVal sender As Object, _
                     ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop
        Try
            Dim fDroped As Boolean = False


            ' Handle the StringFormat data type.
            If e.Data.GetDataPresent(DataFormats.StringFormat) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString
                    fDroped = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.StringFormat).ToString
                    fDroped = True
                End If

            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    fDroped = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.UnicodeText)
                    fDroped = True
                End If

            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    fDroped = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.Text)
                    fDroped = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                 "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                 "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the drop effect for files, URLs and text. If no branch assigns Effect, it stays None
    ''' and Windows Forms does not raise DragDrop. File and URL drops are accepted here, but
    ''' DragDrop inserts something only if the data also carries a text format.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragEnter

        ' See what effects the source allows.
        Dim AllowedEffect As DragDropEffects = e.AllowedEffect


        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            If (AllowedEffect And DragDropEffects.All) = _
DragDropEffects.All Then
                e.Effect = DragDropEffects.All
            ElseIf AllowedEffect <> _
                           DragDropEffects.None Then
                e.Effect = DragDropEffects.Copy
            ElseIf AllowedEffect <> _
                       DragDropEffects.None Then
                e.Effect = DragDropEffects.Move
            End If

        ElseIf (getDataPresent("UniformResourceLocator", _
                                   e.Data.GetFormats())) Then

            e.Effect = DragDropEffects.Link

        ElseIf (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
            ' Holding Ctrl forces Copy, whatever effects the drag source allows.
            If (e.KeyState And CtrlMask) = _
CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (AllowedEffect And DragDropEffects.Copy) = _
            DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (AllowedEffect And DragDropEffects.Link) = _
            DragDropEffects.Link Then
                e.Effect = DragDropEffects.Link
            ElseIf (AllowedEffect And DragDropEffects.Move) = _
                       DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            End If

        ElseIf ((getDataPresent(DataFormats.Text, _
        e.Data.GetFormats))) Or ((getDataPresent(DataFormats.UnicodeText, _
        e.Data.GetFormats))) Then
            ' Applies the same effect rules as the string branch, for sources that offer only
            ' plain or Unicode text.
            If (e.KeyState And CtrlMask) = _
CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (AllowedEffect And DragDropEffects.Copy) = _
            DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (AllowedEffect And DragDropEffects.Link) = _
            DragDropEffects.Link Then
                e.Effect = DragDropEffects.Link
            ElseIf (AllowedEffect And DragDropEffects.Move) = _
                       DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            End If

        End If

    End Sub

    ''' <summary>
    ''' The stored picture is shown only once the form is visible. It relies on ShowModal having
    ''' blanked references that are not pictures.
    ''' </summary>
    Private Sub frmSourceJournal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) And mudtSource.FileType = "Picture" Then
            viewDigitalFiles.PictureShow(mudtSource.DigitalFile)

        End If
    End Sub

    ''' <summary>
    ''' iID must convert to an Integer, or the conversion throws and the catch reports it. The value
    ''' -1 opens the editor in add mode, and any other value opens it in update mode. Only a
    ''' successful edit of an existing repository reloads the list and reselects it. After an add,
    ''' the combo keeps its old list.
    ''' </summary>
    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Try
            Dim intID As Integer = CType(iID, Integer)

            ' Edit Repository (if requested):
            Dim objrep As New frmRepository
            If intID = -1 Then
                objrep.ShowModal(frmMain.enmActionTypes.atAdd, intID, False)
            Else
                objrep.ShowModal(frmMain.enmActionTypes.atUpdate, intID, False)
            End If

            If (objrep.IsClosedOK And intID > -1) Then
                mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                MCommon.ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
                cboRepository.SelectedValue = intID
            End If
            ' The editor is closed explicitly after its modal call returns.
            objrep.Close()
            objrep = Nothing

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Moves focus to the text box on the selected page, so typing starts there immediately.
    ''' </summary>
    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same focus rule when the tab control is entered from the keyboard, not only when
    ''' the page changes.
    ''' </summary>
    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub
#End Region

End Class
