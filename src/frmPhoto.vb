Option Explicit On

Imports Janus.Windows.GridEX
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Interaction
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Modal editor for one image record of type map, photo or source document, plus the grid of people
''' or businesses linked to it. In add mode the record is inserted as soon as the form opens and
''' removed again if the add is abandoned.
''' </summary>
Public Class frmPhoto

    Implements IEsourceHoster
    ''' <summary>
    ''' ID of the image being edited; GridFill loads links for this ID.
    ''' </summary>
    Private mintImageID As Integer
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    Private mudtImage As CBLImage.ImageStruct 'Current image record.
    Public mblnValueChange As Boolean
    Dim mclsLink As New CBLLink
    Private mclsImage As New CBLImage 'Instance to work with images
    Private mdsLinkToBusiness As New DataSet
    Private mdsLinkToPeople As New DataSet
    Dim menmGridMode As CBLLink.LinkTypeEnum
    Private menmDocType As CBLDoc.DocTypeEnum
    Dim mblnWasOpened As Boolean
    ''' <summary>
    ''' Link ID of the detail form opened last; -1 means none. It is passed on as the previous ID to
    ''' the next detail form.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    ''' <summary>
    ''' Gate for the radio CheckedChanged handlers; set only at the end of ShowModal.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' Set by TextChanged on the file box and cleared once the text has been processed, so
    ''' ResetPhoto runs once per edit.
    ''' </summary>
    Private mbTextChanged As Boolean = False
    Private mclsDict As New CBLDictionary 'Class Instance for working with the Dictionary.
    Public mdsSource As New DataSet 'Single Instance of SourceTitle DataSet.
    Public mdsEvent As New DataSet 'Single Instance of Event DataSet.
    Public mdsSubject As New DataSet 'Single Instance of Subject DataSet.
    ''' <summary>
    ''' Bit 8 of DragEventArgs.KeyState is the Ctrl key.
    ''' </summary>
    Private Const CtrlMask As Byte = 8
    ''' <summary>
    ''' -1 means no record; Cancel on an add sets it back to -1.
    ''' </summary>
    Private mLastPhotoID As Integer
    Private mLastDocType As CBLDoc.DocTypeEnum
    'Used for storing the type of file, "Picture", "Website", "Document".
    Private mstrFileType As String

#Region "ShowModal"
    ''' <summary>
    ''' AllowLinks False disables the link controls. ActionType decides whether a blank record is
    ''' inserted now (atAdd) or the stored one is loaded (atUpdate). The call blocks until the
    ''' dialog closes.
    ''' </summary>
    Public Sub ShowModal(ByVal DocType As CBLDoc.DocTypeEnum, ByVal ActionType As frmMain.enmActionTypes, Optional ByVal ImageID As Integer = -1, Optional ByVal AllowLinks As Boolean = True)

        menmDocType = DocType
        mintImageID = ImageID
        menmActionType = ActionType

        ' Paired with the call in the Closing handler that removes the handlers again.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        mLastDocType = CBLDoc.DocTypeEnum.dtNothing
        mLastPhotoID = -1

        UiGroupBox2.Enabled = AllowLinks
        radioBusiness.Enabled = AllowLinks
        radioPeople.Enabled = AllowLinks
        btnLink.Enabled = AllowLinks
        btnNew.Enabled = AllowLinks

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd

                If DocType = CBLDoc.DocTypeEnum.dtMapBus Or DocType = CBLDoc.DocTypeEnum.dtPhotoBus Then
                    radioBusiness.Checked = True
                    ' In add mode a business document type turns the Business radio back on, even
                    ' when AllowLinks is False.
                    radioBusiness.Enabled = True
                    menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness
                Else
                    menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople
                End If

                ' Clearing first means the record inserted below is built from empty controls, not
                ' from whatever an earlier use of the form left behind.
                ControlsInit()
                mudtImage = FormDataGet()
                ' DataManage inserts on atAdd only while mblnValueChange is True. This flag has to
                ' be set before the call, or no record is created and the links made later have no
                ' image to point at.
                mblnValueChange = True
                ' The add runs before the dialog is shown, so a blank record exists in the
                ' database while the user edits. DataManage takes the struct ByRef and writes the
                ' new PhotoFileID into it, and TemplateHandle and GridFill rely on that ID. Cancel
                ' and the Closing handler delete this record again if the add is abandoned.
                Me.DataManage(frmMain.enmActionTypes.atAdd, mudtImage)
                ' Runs after the insert because the template links need mudtImage.PhotoFileID to
                ' hold the new ID. Template text put into the controls here is not in the stored
                ' row until a later update.
                TemplateHandle()
                GridFill()
            Case frmMain.enmActionTypes.atUpdate
                Dim objPhoto As New CBLImage
                ' The record is read before ControlsInit clears the form; FormDataFill writes it
                ' back afterwards.
                mudtImage = objPhoto.ImageGet(menmDocType, ImageID)
                'set the radio buttons
                If DocType = CBLDoc.DocTypeEnum.dtMapBus Or DocType = CBLDoc.DocTypeEnum.dtPhotoBus Then
                    radioBusiness.Checked = True
                    menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness
                Else
                    menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople
                End If

                ControlsInit()
                GridFill()
                mblnValueChange = False
                FormDataFill(mudtImage)
            Case frmMain.enmActionTypes.atDelete
                ' A delete request returns here without showing the form or deleting anything.
                Exit Sub
        End Select

        ' For atAdd the setter also blanks lblUpdated; for atUpdate it keeps the text FormDataFill
        ' wrote.
        Me.CurrentActionType = ActionType

        ' This overrides the value set in the Select above, including the True that TemplateHandle
        ' sets. In add mode without a template the flag ends False, so a plain close deletes the
        ' blank record without asking. With a template, the Closing handler asks before
        ' discarding.
        If MResearchLogTemplate.gblnUseTemplate AndAlso ActionType = frmMain.enmActionTypes.atAdd Then
            mblnValueChange = True
        Else
            mblnValueChange = False
        End If

        ' The radio CheckedChanged handlers do nothing until this is True. Setting
        ' radioBusiness.Checked above therefore does not trigger SaveLayout or a second GridFill.
        mbFormLoaded = True

        Me.ShowDialog()

    End Sub
#End Region

#Region "ImageStruct Property"
    '**************************************************************************************************************
    ' Read-only Property ImageStruct
    '************************************************************************************************************** 
    Public ReadOnly Property ImageStruct() As CBLImage.ImageStruct
        Get
            ImageStruct = mudtImage
        End Get
    End Property

#End Region 'ImageStruct Property

#Region "LastPhotoID Property"
    '**************************************************************************************************************
    ' Read-only Property LastPhotoID
    '**************************************************************************************************************
    Public ReadOnly Property LastPhotoID() As Integer
        Get
            ' Value recorded by the last DataManage call, or -1 when nothing was recorded or an
            ' add was cancelled.
            LastPhotoID = mLastPhotoID
        End Get
    End Property

#End Region 'LastPhotoID Property


    ''' <summary>
    ''' dtNothing until DataManage has run; after that, the document type of this form.
    ''' </summary>
    Public ReadOnly Property LastDocType() As CBLDoc.DocTypeEnum
        Get
            LastDocType = mLastDocType
        End Get
    End Property

#Region "DataManage"
    '**************************************************************************************************************
    'The DataManage subroutine handles deleting, adding, or updating data
    'Date: 09/15/2008
    'Input: two parameters ActionType and ImageStruct
    'Output: Updates data in the database
    '*************************************************************************************************************
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef ImageStruct As CBLImage.ImageStruct)
        Dim objImage As New CBLImage

        ' Both values are read on entry, before the Select. On the add from ShowModal,
        ' mLastPhotoID therefore gets the ID the struct held going in (the ImageID argument, -1 by
        ' default). The new ID appears here only on the next DataManage call, such as the update
        ' made by OK.
        mLastDocType = menmDocType
        mLastPhotoID = mudtImage.PhotoFileID

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' Add and update write only when mblnValueChange is True; delete always runs.
                If mblnValueChange Then
                    ' The new ID is one more than the current maximum; for example, a maximum of
                    ' 41 gives 42. The same value goes into the struct and into mintImageID, so
                    ' GridFill and the links use it.
                    mintImageID = objImage.MaxDocIDGet() + 1
                    ImageStruct.PhotoFileID = mintImageID
                    objImage.ImageManage(frmMain.enmActionTypes.atAdd, ImageStruct)
                    ' Published through the global so other code can find the record just added.
                    gintLastAddedRecordId = mintImageID
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    objImage.ImageManage(frmMain.enmActionTypes.atUpdate, ImageStruct)
                End If
            Case frmMain.enmActionTypes.atDelete
                objImage.ImageManage(frmMain.enmActionTypes.atDelete, ImageStruct)
        End Select
    End Sub
#End Region

#Region "Controls Init"
    '**************************************************************************************************************
    'The ControlsInit subroutine resets the controls to the default setting.
    'Date: 09/15/2008
    'Input: none
    'Output: clear all controls on the frmPhoto.
    '*************************************************************************************************************
    Private Sub ControlsInit()

        ' Clears every control before limits and lists are set, so an update shows only what
        ' FormDataFill writes next.
        MCommon.FormDataClear(Me)

        txtSize.MaxLength = 50
        txtDay.MaxLength = 10
        txtPersonalFileID.MaxLength = 255
        txtYear.MaxLength = 10
        txtDescription.MaxLength = 65535
        txtDigitalFile.MaxLength = 255
        cboSubject.TextBox.MaxLength = 100
        cboEvent.TextBox.MaxLength = 100

        ' The three lists are read again on every init, so entries added elsewhere since the last
        ' open appear in the combos.
        Me.mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        Me.mdsEvent = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEvent)
        Me.mdsSubject = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSubject)

        ComboInit(Me.cboEvent, mdsEvent, "IDET", "EventType")
        ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(Me.cboSubject, mdsSubject, "SubjectID", "Subject")
        MonthComboFill(Me.cboMonth)

        ' Only these three types set a title. The business types keep the designer caption "Photo"
        ' or whatever was set before.
        If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
            Me.Text = "Map"
        ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Then
            Me.Text = "Photo"
        ElseIf menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
            Me.Text = "Document/Source Image"
        End If

    End Sub
#End Region

#Region "FormClear"
    '***************************************************************************************************************
    'The FormDataClear subroutine resets all the controls on frmPhoto to the default setting.
    'Date: 09/15/2008
    'Input: none
    'Output: clear all controls on the frmPhoto and the image.
    '***************************************************************************************************************
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me) 'Calling common routine to clear the form.
        picImage.Image = Nothing 'Clear image.
    End Sub
#End Region

#Region "FormDataFill"
    '***************************************************************************************************************
    'The FormDataFill subroutine copies values from the structure variable into the form,
    'updating its look.
    'Date: 09/15/2008
    'Input: one parameter ImageStruct
    'Output: populates form
    '***************************************************************************************************************
    Private Sub FormDataFill(ByVal Directory As CBLImage.ImageStruct)
        ' A stored ID of 0 means no choice and leaves the combo blank. FormDataGet turns blank
        ' combo text back into 0.
        cboMonth.SelectedValue = IIf(Directory.MonthID = 0, Nothing, Directory.MonthID)
        cboSource.SelectedValue = IIf(Directory.SourceID = 0, Nothing, Directory.SourceID)
        cboEvent.SelectedValue = IIf(Directory.EventID = 0, Nothing, Directory.EventID)
        cboSubject.SelectedValue = IIf(Directory.SubjectID = 0, Nothing, Directory.SubjectID)
        txtDay.Text = Directory.Day
        txtPersonalFileID.Text = Directory.PhotoFile
        ' The box shows GetShortFilePath of the stored path, and FormDataGet saves GetFullFilePath
        ' of the box. The stored value after a round trip therefore depends on these two agreeing.
        txtDigitalFile.Text = GetShortFilePath(Directory.File)
        txtYear.Text = Directory.Year
        txtDescription.Text = Directory.Description
        txtSize.Text = Directory.Size
        chkCopy.Checked = Directory.CopyChk
        chkDigital.Checked = Directory.DigitizedChk
        chkSlide.Checked = Directory.SlideChk
        chkNegative.Checked = Directory.NegChk
        chkOriginal.Checked = Directory.OriginalChk

        ' With an empty UpdatedBy the label keeps its previous text.
        If Directory.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If

        'Setting the private variable to filled value.
        mstrFileType = Directory.FileType

        ' Only pictures get a preview; websites, documents and an unknown type leave picImage as
        ' it is.
        If mstrFileType = "Picture" And txtDigitalFile.Text <> "" Then
            PictureShow(Directory.File)
        End If

    End Sub
#End Region

#Region "FormDataGet"
    '******************************************************************************************************
    'The FormDataGet function collects data from the saved values
    'and passes back to the calling application.
    'Date: 09/15/2008
    'Input: none
    'Output: returns ImageStruct
    '*********************************************************************************************************
    Private Function FormDataGet() As CBLImage.ImageStruct
        ' Writes straight into mudtImage and returns it, so calling this changes the form's
        ' current record even when the caller does not save it.
        mudtImage.PhotoFileID = mintImageID
        mudtImage.Day = txtDay.Text
        mudtImage.PhotoFile = txtPersonalFileID.Text
        mudtImage.File = GetFullFilePath(txtDigitalFile.Text.Trim)
        mudtImage.Year = txtYear.Text
        mudtImage.Description = txtDescription.Text
        mudtImage.Size = txtSize.Text
        mudtImage.CopyChk = chkCopy.Checked
        mudtImage.DigitizedChk = chkDigital.Checked
        mudtImage.SlideChk = chkSlide.Checked
        mudtImage.NegChk = chkNegative.Checked
        mudtImage.OriginalChk = chkOriginal.Checked
        ' Blank combo text maps to 0, the value FormDataFill reads as no choice.
        mudtImage.MonthID = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtImage.EventID = IIf(cboEvent.Text.Length = 0, 0, cboEvent.SelectedValue)
        mudtImage.SourceID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)
        mudtImage.SubjectID = IIf(cboSubject.Text.Length = 0, 0, cboSubject.SelectedValue)
        ' DocumentTypeID always comes from the type the form was opened with.
        mudtImage.DocumentTypeID = menmDocType
        mudtImage.FileType = mstrFileType

        Try
            ' The thumbnail is rebuilt only for an existing picture file. Otherwise Thumbnail
            ' keeps whatever value mudtImage already had.
            If mudtImage.FileType = "Picture" And File.Exists(mudtImage.File) Then
                mudtImage.Thumbnail = cDBImage.CreateThumbnailBytes(mudtImage.File, 100)
            End If
        Catch ex As Exception
            ' A failure only shows a message; the record is still returned and saved without a new
            ' thumbnail.
            MsgBox("Image file '" & mudtImage.File & "' is inaccessible or wrong format.")
        End Try

        ' Stores the date only, without the time; every call stamps the current user.
        mudtImage.UpdateDate = Now.Date
        mudtImage.UpdatedBy = gstrUserName

        Return mudtImage

    End Function
#End Region 'FormDataGet

    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal value As frmMain.enmActionTypes)
            ' Only the three known action types change anything; any other value leaves the state
            ' as it was.
            Select Case value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    FormControlsEnabled = True
                    lblUpdated.Text = ""

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    FormControlsEnabled = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    ' Only Cancel stays usable, so the user can still close the form.
                    FormControlsEnabled = False 'Disables all controls
                    btnCancel.Enabled = True
                    lblUpdated.Text = ""
            End Select
        End Set
    End Property

#Region "FormControlsEnabled"
    '*****************************************************************************************************
    'The FormControlsEnabled property enables or disables all the controls on the form.
    'Date: 09/15/2008
    'Input: boolean variable True to enable controls or False to disable controls
    'Output: Enables or disables all the controls on the form
    '*****************************************************************************************************
    Private Property FormControlsEnabled() As Boolean
        Get
            ' The year box stands in for the enabled state of the whole form.
            FormControlsEnabled = txtYear.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Dim c As New Control
            ' Walks only the form's own Controls; controls inside a group box follow their
            ' parent's Enabled state.
            For Each c In Me.Controls
                c.Enabled = Value 'Use Enabled property for all controls.
            Next
        End Set
    End Property
#End Region

#Region "Delete Button"
    '***************************************************************************************************************
    'The btnDelete_Click subroutine handles the deleting of the current photo record when the delete button is click.
    'Date: 09/15/2008
    'Input: none
    'Output: delete data from database. Reset coresspondent form
    '***************************************************************************************************************
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete photo record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete record.") = MsgBoxResult.Yes Then
                ' Uses the record as loaded or as last returned by FormDataGet, so the delete goes
                ' to that ID.
                Me.DataManage(frmMain.enmActionTypes.atDelete, mudtImage)
                ' Clearing the flag and switching to atDelete before Close makes the Closing
                ' handler skip both the save prompt and the add cleanup.
                mblnValueChange = False
                FormDataClear()
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.Close()
            End If
            'Routine error handling.
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region 'Delete Button

#Region "OK Button"
    '***************************************************************************************************************
    'The btnExit_Click subroutine handles updating the current photo record 
    'when exit button is click, then close the form.
    'Date: 09/15/2008
    'Input: none
    'Output: closes the form.
    'Comments: calls DataManage method to update existing record. Close the form.
    '***************************************************************************************************************
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim prevCase As frmMain.enmActionTypes = Me.menmActionType

        ' Each warning runs only when its option is on in settings. Answering No leaves the dialog
        ' open with nothing saved. Any count above zero triggers the duplicate warning.
        Try
            'Update the photo record.
            If menmActionType <> frmMain.enmActionTypes.atDelete Then

                'Warn for missing PFN? Verify if user has checked this option in Settings.
                If (System.Convert.ToBoolean(ghtSettings("Warn for missing PFN"))) Then
                    If txtPersonalFileID.Text = "" Then
                        'Display a dialogue asking the user to confirm save of data besides warning.
                        Dim result As DialogResult

                        result = MessageBox.Show("Warning:  You have not entered an Image ID." & Chr(13) & Chr(10) & "Do you want to save the record without any value?", _
                                                  "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                        'If user selects no, simply exit the prcedure without saving.
                        If result = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                'Warn for dupl PFN? Verify if user has checked this option in Settings.
                If (System.Convert.ToBoolean(ghtSettings("Warn for dupl PFN"))) Then
                    Dim intImageCount As Integer
                    Dim intCountFlag As Integer
                    Dim objCBLImage As CBLImage
                    intCountFlag = 0 'Ignore records with the same document id when in update mode.

                    If menmActionType = frmMain.enmActionTypes.atUpdate Then
                        intCountFlag = 1
                    End If

                    objCBLImage = New CBLImage
                    intImageCount = objCBLImage.GetPFNCount(txtPersonalFileID.Text.Trim, mudtImage.PhotoFile)

                    If intImageCount > 0 Then
                        'Display a dialogue asking the user to confirm save of data besides warning.
                        Dim result As DialogResult

                        result = MessageBox.Show("Warning:  The Image ID you have entered has already been used." & Chr(13) & Chr(10) & "Do you want to save the record with the duplicate value?", _
                                                  "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                        'If user selects no, simply exit the prcedure without saving.
                        If result = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' Stores the current grid layout under the key of the current grid mode before the
                ' record is written.
                SaveLayout()
                'Marked the current action as update so that any closing event will save data.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' The write happens only if mblnValueChange is True at this point.
                Me.DataManage(menmActionType, FormDataGet)
                ' Cleared after the write and before Close, so the Closing handler does not ask to
                ' save again. If the write throws, the flag stays set and the form stays open.
                mblnValueChange = False
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch eEX As OleDb.OleDbException
            'Database error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & eEX.TargetSite.ReflectedType.Name & "." & eEX.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + eEX.Message, MsgBoxStyle.Critical, "Error")
            'Routine error handling.
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region 'OK Button

#Region "Cancel Button"
    '***************************************************************************************************************
    'The btnCancel_Click subroutine handles undo adding new photo record
    'when the condition and close the form.
    'Date: 09/15/2008
    'Input: None
    'Output: Undo adding new record, close the form.
    '***************************************************************************************************************
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click, UiButton1.Click
        ' Only an add has a pre-inserted record to remove. Cancel on an update closes without
        ' saving here, and the Closing handler may still ask about unsaved data.
        If menmActionType = frmMain.enmActionTypes.atAdd Then
            Me.DataManage(frmMain.enmActionTypes.atDelete, mudtImage)
            mblnValueChange = False
            FormDataClear()
            ' Switching to atDelete makes the Closing handler skip the delete it would otherwise
            ' repeat for an add.
            Me.CurrentActionType = frmMain.enmActionTypes.atDelete
            ' Set after DataManage, which had just recorded the old ID, so LastPhotoID reports no
            ' record after a cancelled add.
            mLastPhotoID = -1
        End If
        Me.Close()
    End Sub
#End Region

#Region "Reset Photo"
    '***************************************************************************************************************
    'The ResetPhoto subroutine resizes and displays the
    'photo.
    'Date: 09/15/2008
    'Input: None
    'Output: Resize the photo and view it.
    'Comments: add validation for picture being empty
    '***************************************************************************************************************
    Private Sub ResetPhoto()
        ' mstrFileType is cleared below before the path is tested, so an entry whose type cannot
        ' be found leaves no file type behind.
        Dim objImage As New CBLImage
        Dim strFileType As String

        'Cleared previous selection of file type
        mstrFileType = ""

        'Calling a procedure to get the type of file selected or entered.
        txtDigitalFile.Text = txtDigitalFile.Text.Trim
        ' For a non-empty path that does not exist, DetermineType shows its own warning and
        ' returns an empty string. The Else branch below then shows a second message.
        strFileType = DetermineType(GetFullFilePath(txtDigitalFile.Text))

        'Check if a value was returned by the function.
        If strFileType <> String.Empty Then
            ' Cleared before any reload, so a document or website entry shows no thumbnail from an
            ' earlier file.
            If picImage.Image IsNot Nothing Then picImage.Image.Dispose()
            picImage.Image = Nothing
            If strFileType = "Picture" Then
                mstrFileType = strFileType
                PictureShow(GetFullFilePath(txtDigitalFile.Text))
            Else
                mstrFileType = strFileType
            End If
        Else
            ' An empty box with no picture is the normal cleared state and gets no message.
            If String.IsNullOrEmpty(txtDigitalFile.Text) And picImage.Image Is Nothing Then
            Else
                MessageBox.Show("File type could not be supported.", "Image Processing Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub
#End Region

#Region "Select"
    '******************************************************************************************************
    'The btnOpen_Click subroutine lets the user select a file
    'and displays it when it is a picture.
    'Date: 09/15/2008
    'Input: None
    'Output: Selected file path, picture preview.
    '*********************************************************************************************************
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click

        Try

            Dim objImage As New CBLImage
            Dim objOF As OpenFileDialog = New OpenFileDialog

            'Initalizing the OpenFileDialog to show the existing Selected File.
            If mstrFileType = "Picture" Or mstrFileType = "Document" Then
                ' Only a file type is a path the dialog can open; a website address is left out.
                objOF.FileName = GetFullFilePath(txtDigitalFile.Text)
            End If

            objOF.Title = "Select file"
            ' All files comes first and is the default filter, so any file can be picked;
            ' non-image extensions become Document.
            objOF.Filter = "All files (*.*)|*.*|Image Files(*.BMP;*.JPG;*.JPEG;*.PNG;*.WMF;*.GIF;*.TIF)|*.BMP;*.JPG;*.JPEG;*.PNG;*.WMF;*.GIF;*.TIF"

            'Opening the file selection dialog.
            If objOF.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim resultFilePath As String
                Dim resultType As String

                resultFilePath = objOF.FileName
                resultType = DetermineType(resultFilePath)

                If resultType <> String.Empty Then
                    If picImage.Image IsNot Nothing Then picImage.Image.Dispose()
                    picImage.Image = Nothing
                    mstrFileType = resultType
                    ' The box gets the short form while PictureShow gets the full path.
                    txtDigitalFile.Text = GetShortFilePath(resultFilePath)
                    If mstrFileType = "Picture" Then
                        'Resetting the image.
                        PictureShow(resultFilePath)
                    End If
                Else
                    MessageBox.Show("File type could not be supported.", "Image Processing Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

            ' Setting the box text raised TextChanged. Clearing the flag stops Leave and View from
            ' running ResetPhoto again on a path already handled.
            mbTextChanged = False

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region 'Select

#Region "Double Click file entry"
    '******************************************************************************************************
    'The txtDigitalFile_DoubleClick subroutine handles searching for default viewer
    'of file then display the file in viewer.
    'Date: 09/15/2008
    'Input: None
    'Output: Search for default viewer, display the file in viewer.
    'Comments: add validator for empty text entry of file selection then display the existing selected file.
    '*********************************************************************************************************
    Private Sub txtDigitalFile_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDigitalFile.DoubleClick, btnView.Click
        Try
            'Declaration Section
            Dim objImage As New CBLImage

            ' Nothing to show. The edit flag is cleared so Leave does not run ResetPhoto on an
            ' empty box.
            If txtDigitalFile.Text = "" Then
                mbTextChanged = False
                Exit Sub
            End If

            ' A typed path that Leave has not yet processed is processed now, so mstrFileType
            ' matches the text.
            If mbTextChanged Then
                Me.ResetPhoto()
                mbTextChanged = False
            End If

            'Checking if a valid file type was selected for viewing.
            If mstrFileType = "" Then
                ' A record loaded without a FileType gets its type worked out at view time.
                mstrFileType = DetermineType(GetFullFilePath(txtDigitalFile.Text))
            End If

            Select Case mstrFileType
                ' Files go through GetFullFilePath, while a website address is passed as typed.
                ' Any other type shows nothing.
                Case "Picture", "Document"
                    DisplayImage(GetFullFilePath(txtDigitalFile.Text))
                Case "Website"
                    DisplayImage(txtDigitalFile.Text)
            End Select

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region 'Double Click file entry

#Region "Picture Show"
    '***************************************************************************************************************
    'The PictureShow subroutine resizes and displays the
    'photo.
    'Date: 09/15/2008
    'Input: one parameter, imagefile
    'Output: Resize the photo and view it.
    '***************************************************************************************************************
    Private Sub PictureShow(ByVal FilePath As String)
        Dim intRatio As Double
        Dim srcImage As Image

        Try
            ' A missing picture box, an empty path or a missing file returns quietly without
            ' changing the preview.
            If picImage Is Nothing Then
                Exit Sub
            End If

            If String.IsNullOrEmpty(FilePath) Then
                Exit Sub
            End If

            If Not File.Exists(FilePath) Then
                Exit Sub
            End If


            ' Image.FromFile keeps the file open for as long as the image is alive, and the image
            ' stays in picImage until it is replaced.
            srcImage = Image.FromFile(FilePath)

            If srcImage.Height > srcImage.Width Then
                ' The longer side is fitted to the box's current size on that side. An 800x600
                ' picture in a 140x140 box gives a ratio of 800/140 = 5.71 and a box of 140x105; a
                ' 600x800 one gives 105x140. The current size is the reference, so after that
                ' 140x105 result a 600x800 picture uses height 105 and becomes 79x105.
                intRatio = CDbl(srcImage.Height) / CDbl(picImage.Height)
                picImage.Width = CInt(srcImage.Width / intRatio)
            Else
                intRatio = CDbl(srcImage.Width) / CDbl(picImage.Width)
                picImage.Height = CInt(srcImage.Height / intRatio)
            End If

            ' StretchImage draws the picture at exactly the ClientSize set next, which keeps the
            ' aspect ratio worked out above.
            picImage.SizeMode = PictureBoxSizeMode.StretchImage
            picImage.ClientSize = New Size(CInt(srcImage.Width / intRatio), CInt(srcImage.Height / intRatio))
            picImage.Image = srcImage
        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region 'Picture Show file

#Region "Close"
    '***************************************************************************************************************
    'The frmDirectorys_Closing subroutine handles updating the current photo data when the data
    'is change before closing the form.
    'Date: 09/15/2008
    'Input: None
    'Output: Update the data with current changes when closing the form.
    '***************************************************************************************************************
    Private Sub frmDirectorys_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

            ' Only an update with changes is offered a save; answering No to the question closes
            ' without saving.
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then 'If the data was changed, do updating.
                    If MsgBox("You have got unsaved data in the form." & Chr(13) & Chr(10) & "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then

                        'If there is no Photo File Entry, prompt the user with warning before closing.
                        If (System.Convert.ToBoolean(ghtSettings("Warn for missing PFN"))) Then
                            ' The same checks as the OK button. Answering No to a warning cancels
                            ' the close instead of only skipping the save.
                            If txtPersonalFileID.Text = "" Then
                                'Display a dialogue asking the user to confirm save of data besides warning.
                                Dim result As DialogResult

                                result = MessageBox.Show("Warning:  You have not entered an Image ID." & Chr(13) & Chr(10) & "Do you want to save the record without any value?", _
                                                          "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                                'If user selects no, simply exit the prcedure without saving.
                                If result = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        'Warn for dupl PFN? Verify if user has checked this option in Settings.
                        If (System.Convert.ToBoolean(ghtSettings("Warn for dupl PFN"))) Then
                            Dim intImageCount As Integer
                            Dim intCountFlag As Integer
                            Dim objCBLImage As CBLImage
                            intCountFlag = 0 'Ignore records with the same document id when in update mode.

                            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                                intCountFlag = 1
                            End If

                            objCBLImage = New CBLImage
                            intImageCount = objCBLImage.GetPFNCount(txtPersonalFileID.Text.Trim, mudtImage.PhotoFile)

                            If intImageCount > 0 Then
                                'Display a dialogue asking the user to confirm save of data besides warning.
                                Dim result As DialogResult

                                result = MessageBox.Show("Warning:  The Image ID you have entered has already been used." & Chr(13) & Chr(10) & "Do you want to save the record with the duplicate value?", _
                                                          "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                                'If user selects no, simply exit the prcedure without saving.
                                If result = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' As with OK, the layout is stored before the record is written.
                        SaveLayout()
                        Me.DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())
                    End If
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                ' Answering No keeps the form open rather than saving; saving an add goes through
                ' OK.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DataManage(frmMain.enmActionTypes.atDelete, mudtImage)
                Else
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange = False Then
                ' An add with no changes is removed without asking.
                Me.DataManage(frmMain.enmActionTypes.atDelete, mudtImage)
            End If

            ' Handlers are removed only when the close really goes ahead, so a cancelled close
            ' leaves the combos working. This pairs with the call at the top of ShowModal.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch eEX As OleDb.OleDbException
            'Database error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & eEX.TargetSite.ReflectedType.Name & "." & eEX.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + eEX.Message, MsgBoxStyle.Critical, "Error")

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub
#End Region 'Close

#Region "Link Button Clicked"
    '******************************************************************************************************
    'The btnLink_Click subroutine handles linking people and business to the the image
    'then display the people and businesses in the listview grids
    'Date: 09/15/2008
    'Input: None
    'Output: Displays grid of people and business linked to this image.
    '*********************************************************************************************************
    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click

        Dim arrID As String()

        Try
            Dim objLink As frmLink
            objLink = New frmLink
            Dim dsSelect As New DataSet
            Dim objCBL As New CBLCommon
            Dim objCBLPhoto As New CBLImage
            Dim enmDocumentType As CBLDoc.DocTypeEnum

            ' The grid mode decides whether people or businesses are offered. Source documents
            ' link as photos: dtPhoto for people and dtPhotoBus for businesses.
            Select Case Me.menmGridMode
                Case CBLLink.LinkTypeEnum.ltPhotoFileToPeople
                    dsSelect = objCBL.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                    objLink.ShowModal(dsSelect, "", "", "People")
                    If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtMap
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhoto
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhoto
                    End If

                    ' LinkIDs is a comma-separated list of IDs, each converted with CInt. A
                    ' non-numeric entry throws and the catch below reports it; the links made
                    ' before it stay.
                    If objLink.LinkIDs.Length > 0 Then
                        arrID = objLink.LinkIDs.Split(","c)
                        Dim strItem As String
                        For Each strItem In arrID
                            Dim intResult As Integer
                            'Make link between people and image
                            intResult = objCBLPhoto.Link(enmDocumentType, mudtImage.PhotoFileID, CInt(strItem))
                        Next
                    End If
                Case CBLLink.LinkTypeEnum.ltPhotoFileToBusiness
                    dsSelect = objCBL.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                    objLink.ShowModal(dsSelect, "", "", "Business")
                    If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtMapBus
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhotoBus
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhotoBus
                    End If
                    If objLink.LinkIDs.Length > 0 Then
                        arrID = objLink.LinkIDs.Split(","c)
                        Dim intResult As Integer
                        Dim strItem As String
                        For Each strItem In arrID
                            intResult = objCBLPhoto.Link(enmDocumentType, mudtImage.PhotoFileID, CInt(strItem))
                            mblnValueChange = True
                        Next
                    End If
            End Select

            Me.GridFill() ' Call procedure to update screen.

            ' After the refresh, the row of the first chosen ID is selected. The cell value is
            ' compared with the string from the list.
            If objLink.LinkIDs.Length > 0 Then
                Dim objRow As GridEXRow

                For Each objRow In grdLink.GetRows()            'Identify the added record in the grid
                    If Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                        If objRow.Cells("PersonID").Value = arrID(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(objRow.Position)
                            grdLink.Row = objRow.Position
                            Exit For
                        End If
                    ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                        If objRow.Cells("BusinessID").Value = arrID(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(objRow.Position)
                            grdLink.Row = objRow.Position
                            Exit For
                        End If
                    End If
                Next
                grdLink.Select()
            End If

            objLink.Dispose()
            objLink = Nothing
            dsSelect.Dispose()
            dsSelect = Nothing
            objCBLPhoto = Nothing
            objCBL = Nothing

            GC.Collect()

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region 'Link Button Clicked

#Region "UnLink Button"
    '******************************************************************************************************
    'The btnUnlink_Click subroutine unlinks the highlighted person or business
    'when the user picks Unlink in the link grid's context menu.
    'Date: 09/15/2008
    'Input: None
    'Output: unlinks records
    '*********************************************************************************************************
    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            ' Needs a current row; in either mode it also needs a selection.
            If grdLink.GetRow Is Nothing Then
                Exit Sub
            End If

            Dim objLink As New CBLImage
            Dim intResult As Integer
            Dim enmDocumentType As CBLDoc.DocTypeEnum

            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltPhotoFileToPeople 'Only People relationship
                    If grdLink.SelectedItems.Count = 0 Then Exit Sub
                    ' Cells("ID") reads the column keyed ID, the link row handed to UnLink. It is
                    ' not the PersonID or BusinessID column, whose header GridFill renames to ID.
                    Dim intDetailId As Integer = CInt(grdLink.GetRow.Cells("ID").Value)
                    ' The detail form opened last must not be offered as the previous ID once its
                    ' link is gone.
                    If mintPrevDetailId = intDetailId Then mintPrevDetailId = -1
                    Dim objCensus As New CBLCensus
                    'Set the document type needed for UnLink function

                    If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtMap
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhoto
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhoto
                    End If

                    intResult = objLink.UnLink(enmDocumentType, CInt(grdLink.GetRow.Cells("ID").Value))

                Case CBLLink.LinkTypeEnum.ltPhotoFileToBusiness 'Only Business relationship
                    If grdLink.SelectedItems.Count = 0 Then Exit Sub
                    Dim intDetailId As Integer = CInt(grdLink.GetRow.Cells("ID").Value)
                    If mintPrevDetailId = intDetailId Then mintPrevDetailId = -1

                    'Set the document type needed for UnLink function
                    If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtMapBus
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhotoBus
                    ElseIf menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                        enmDocumentType = CBLDoc.DocTypeEnum.dtPhotoBus
                    End If
                    intResult = objLink.UnLink(enmDocumentType, CInt(grdLink.GetRow.Cells("ID").Value))
            End Select

            ' Refills the grid so the removed link disappears.
            GridFill()

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region 'UnLink Button

#Region "Grd Link Double Click"
    '***************************************************************************************************************
    'The grdLink_DoubleClick subroutine handles opening the Business/People 
    'detail when the user double clicks the Business or People item from the grdLink grid
    'Date: 09/15/2008
    'Input: None
    'Output: Double clicking a Business or People item opens its detail form
    '***************************************************************************************************************
    Private Sub grdLink_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click
        Dim intPreviousID As Integer = -1
        Dim intNextID As Integer
        Dim blnNextRecord As Boolean = False

        If grdLink.RowCount > 0 And grdLink.GetRow IsNot Nothing Then
            intNextID = CInt(grdLink.GetRow.Cells("ID").Value)
            Dim intcurr As Integer
            intcurr = grdLink.Row
            ' Details is the 0/1 check column set up in GridFill; 0 means the row has no details
            ' yet. A previous ID is passed only when all of these hold: the row has no details, it
            ' is not the one opened last, a detail form was opened in this grid mode, and
            ' FillDetails returns True. Otherwise -1 goes to the detail form.
            blnNextRecord = Not CBool(grdLink.GetRow.Cells("Details").Value)

            'Check if subsequent records were detailed and if they had output to document
            If blnNextRecord AndAlso menmGridMode <> 129 AndAlso intNextID <> mintPrevDetailId Then
                'Check if previous record was opened and if it has finished
                If mblnWasOpened AndAlso FillDetails() Then
                    intPreviousID = mintPrevDetailId
                End If
            End If

            ' Only map and photo types have a detail form. For other types nothing opens, but the
            ' row still becomes the one opened last.
            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                Dim strDetailName As String = CStr(grdLink.GetRow.Cells("Given Name").Value & Space(1) & _
                    grdLink.GetRow.Cells("Surname").Value)
                Select Case menmDocType
                    Case CBLDoc.DocTypeEnum.dtMap
                        Dim fm As New frmMapDetail
                        fm.Text = strDetailName 'Setting the window title.
                        fm.ShowModal(Me, intNextID, intPreviousID)
                    Case CBLDoc.DocTypeEnum.dtPhoto
                        Dim fm As New frmPhotoDetail
                        fm.Text = strDetailName 'Setting the window title.
                        fm.ShowModal(Me, intNextID, intPreviousID)

                End Select
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                Dim strBusinessName As String = grdLink.GetRow.Cells("Business/Organization Name").Value
                Select Case menmDocType
                    Case CBLDoc.DocTypeEnum.dtMap
                        Dim fm As New frmMapBusDetail
                        fm.Text = strBusinessName 'Setting the window title.
                        fm.ShowModal(Me, intNextID, intPreviousID)
                    Case CBLDoc.DocTypeEnum.dtPhoto
                        Dim fm As New frmPhotoBusDetail
                        fm.Text = strBusinessName 'Setting the window title.
                        fm.ShowModal(Me, intNextID, intPreviousID)

                End Select
            End If

            mblnWasOpened = True
            mintPrevDetailId = intNextID
            ' The refresh picks up changes made in the detail form. The row is restored by
            ' position, not by ID.
            GridFill()
            grdLink.Row = intcurr

        End If
    End Sub
#End Region 'Grdlink Double Click

#Region "Source Button"
    '******************************************************************************************************
    'The btnSource_Click subroutine handles opening the frmSources form
    'Date: 09/15/2008
    'Input: None
    'Output: Opens and closes the frmSources form
    '*********************************************************************************************************
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        'Open the source form
        OpenSource(-1)

    End Sub
#End Region 'Sources Button

#Region "GridFill"
    '******************************************************************************************************
    'The GridFill subroutine handles collecting the data and building the datasource of people and businesses
    'Date: 09/15/2008
    'Input: None
    'Output: Displays grid of people and businesses
    '*********************************************************************************************************
    Private Sub GridFill()

        Dim objMedia As New CBLImage

        ' LoadLayout leaves CurrentLayout as Nothing when no layout is saved for this mode. That
        ' is what lets the blocks below build the default columns only on a first load.
        LoadLayout()

        If Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
            ' People links use the form's document type as is (source documents the photo type);
            ' business links below use the map or photo business type.
            mdsLinkToPeople = objMedia.LinkDataGet(If(Me.menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtPhoto, Me.menmDocType), mintImageID)
            'PEOPLE
            If mdsLinkToPeople.Tables.Count > 0 Then
                With grdLink
                    .SetDataBinding(mdsLinkToPeople.Tables(0).DefaultView, "")
                    'If reload the layout for the first time columns will set to visible as False
                    If .CurrentLayout Is Nothing Then
                        ' Builds the default columns only when LoadLayout found no saved layout
                        ' for this mode.
                        .RetrieveStructure()
                        GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)
                        GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                        ' Details shows as a check box stored as 0 or 1, which grdLink_DoubleClick
                        ' reads with CBool.
                        .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                        .RootTable.Columns("Details").CheckBoxFalseValue = 0
                        .RootTable.Columns("Details").CheckBoxTrueValue = 1
                        SetPeopleGridColumnWidth(grdLink, True, 0, "Line")
                        SortGridByColumn(grdLink, "Surname,Given Name", Janus.Windows.GridEX.SortOrder.Ascending)
                    End If
                End With
            End If

        ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
            'BUSINESS
            If Me.menmDocType = CBLDoc.DocTypeEnum.dtMap Or Me.menmDocType = CBLDoc.DocTypeEnum.dtMapBus Then
                ' Only map, photo and source-document types load here; source documents use the
                ' photo business links. Any other type binds whatever
                ' mdsLinkToBusiness already holds, which starts as an empty DataSet with no tables
                ' and leaves the grid unbound.
                mdsLinkToBusiness = objMedia.LinkDataGet(CBLDoc.DocTypeEnum.dtMapBus, mintImageID)
            ElseIf Me.menmDocType = CBLDoc.DocTypeEnum.dtPhoto Or Me.menmDocType = CBLDoc.DocTypeEnum.dtPhotoBus Or Me.menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                mdsLinkToBusiness = objMedia.LinkDataGet(CBLDoc.DocTypeEnum.dtPhotoBus, mintImageID)
            End If
            If mdsLinkToBusiness.Tables.Count > 0 Then
                With grdLink
                    .SetDataBinding(mdsLinkToBusiness.Tables(0).DefaultView, "")
                    'If reload the layout for the first time columns will set to visible as False
                    If .CurrentLayout Is Nothing Then
                        .RetrieveStructure()
                        GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)
                        GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                        .RootTable.Columns("Details").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                        .RootTable.Columns("Details").CheckBoxFalseValue = 0
                        .RootTable.Columns("Details").CheckBoxTrueValue = 1
                        SetBusinessGridColumnWidth(grdLink, True, 0, "Line")
                        SortGridByColumn(grdLink, "Business/Organization Name", Janus.Windows.GridEX.SortOrder.Ascending)
                    End If
                End With
            End If
        End If
        ' Removes the first selected entry left after the refill, so the grid does not open with
        ' that row highlighted.
        If grdLink.SelectedItems.Count > 0 Then
            grdLink.SelectedItems.Remove(grdLink.SelectedItems(0))
        End If

    End Sub
#End Region 'GridFill

#Region "Template Handle"
    '*********************************************************************************************
    'This method checks whether the template data options were setup by user, then fill the data into form.
    'Date: 09/15/2008
    'Input: none
    'Output: none
    '*********************************************************************************************
    Private Sub TemplateHandle()
        Dim objImage As New CBLImage
        Dim intResult As Integer
        Dim intPerson As Integer
        Dim intBusiness As Integer

        ' Template values come from globals; with no template, nothing here changes except the
        ' flag.
        If gblnUseTemplate Then
            'Image data
            txtDigitalFile.Text = GetShortFilePath(gstrTemplateDigitalFile)
            txtPersonalFileID.Text = gstrTemplatePersonalFileID
            cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            Dim objPhoto As New CBLImage
            'Link people to the image
            If Not gaintTemplateLinkedPeople Is Nothing Then
                ' People are linked with the form's own document type, businesses with the
                ' matching business type.
                For Each intPerson In gaintTemplateLinkedPeople
                    intResult = objPhoto.Link(Me.menmDocType, mudtImage.PhotoFileID, intPerson)
                Next
            End If
            'Link businesses to the image
            If Not gaintTemplateLinkedBusiness Is Nothing Then
                Dim enmBusType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtPhotoBus
                If Me.menmDocType = CBLDoc.DocTypeEnum.dtMap Or Me.menmDocType = CBLDoc.DocTypeEnum.dtMapBus Then enmBusType = CBLDoc.DocTypeEnum.dtMapBus
                For Each intBusiness In gaintTemplateLinkedBusiness
                    intResult = objPhoto.Link(enmBusType, mudtImage.PhotoFileID, intBusiness)
                Next
            End If

        End If

        ' ShowModal later replaces this value according to gblnUseTemplate.
        mblnValueChange = True

    End Sub
#End Region 'Template Handle

#Region "Report"
    '******************************************************************************************************
    'The btnReport_Click subroutine handles reading the report to be displayed for user view and printing
    'Date: 09/15/2008
    'Input: None
    'Output: Display the report
    '*********************************************************************************************************
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click

        Try
            ' Unsaved changes are written first so the report reads the stored data.
            If mblnValueChange Then
                Me.menmActionType = frmMain.enmActionTypes.atUpdate
                Me.DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet())

            End If
            ' Cleared even when nothing was written.
            mblnValueChange = False
            Me.Cursor = Cursors.WaitCursor
            Dim objFRViewer As New frmReportView
            ' The grid mode picks the People or Business report, and DocumentTypeID picks map or
            ' photo. A type matching neither test produces no report.
            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                If mudtImage.DocumentTypeID = 129 Then
                    objFRViewer.ShowSingleImageReport(mudtImage.PhotoFileID, "Images\Map\Business")
                ElseIf mudtImage.DocumentTypeID = 127 Then
                    objFRViewer.ShowSingleImageReport(mudtImage.PhotoFileID, "Images\Photo\Business")
                End If
            Else
                If mudtImage.DocumentTypeID = 129 Then
                    objFRViewer.ShowSingleImageReport(mudtImage.PhotoFileID, "Images\Map\People")
                ElseIf mudtImage.DocumentTypeID = 127 Then
                    objFRViewer.ShowSingleImageReport(mudtImage.PhotoFileID, "Images\Photo\People")
                End If
            End If
            ' The catch also resets the cursor, so an error does not leave it waiting.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

#Region "Radio Checked Changed"
    '******************************************************************************************************
    'The Radio_CheckedChanged subroutine handles switching between people and business data based on the 
    'radio button toggle
    'Date: 09/15/2008
    'Input: None
    'Output: switch between people and business
    '*********************************************************************************************************
    Private Sub radioPeople_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        If mbFormLoaded = False Then
            Exit Sub
        End If

        ' CheckedChanged fires on both radios during a switch, and only the newly checked one
        ' acts. SaveLayout runs before the mode changes because it picks its settings key from
        ' menmGridMode, so the outgoing grid is saved under its own key.
        If radioPeople.Checked Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople
            ' Resetting mblnWasOpened stops the next detail form from receiving an ID opened in
            ' the other mode.
            mblnWasOpened = False
            ' Sort state is dropped so the new grid starts from its own layout.
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub

    Private Sub radioBusiness_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        If mbFormLoaded = False Then
            Exit Sub
        End If
        ' Same order as for People: the current layout is saved under the old mode's key before
        ' menmGridMode changes.
        If radioBusiness.Checked Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub
#End Region

#Region "New Button"
    '******************************************************************************************************
    'The btnNew_Click subroutine handles adding new Business or People and link/working capability with the currrently
    'selected record
    'Date: 09/15/2008
    'Input: None
    'Output: shows new record 
    '*********************************************************************************************************
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        Try
            'Declaration Section
            Dim objCommon As New CBLCommon
            Dim objLink As New CBLImage
            Dim objPeople As New CBLPeople
            Dim objBusiness As New CBLBusiness
            Dim intDocumentType As CBLDoc.DocTypeEnum
            Dim intLinkID As Integer
            Dim intResult As Integer
            Dim intPreviousID As Integer = -1
            Dim strDetailName As String
            Dim udtPeople As CBLPeople.Person
            Dim udtBusiness As CBLBusiness.Business

            ' A blank person or business is stored first so the link and the detail form have an
            ' ID to work with. Its ID is the current maximum plus one, held as a string; a maximum
            ' of 57 gives "58".
            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                'Create need store information in table.
                udtPeople = New CBLPeople.Person
                udtPeople.Surname = ""
                udtPeople.Given = ""
                udtPeople.Prefix = ""
                udtPeople.Suffix = ""
                udtPeople.PersonID = CStr(objPeople.MaxIDGet() + 1)
                udtPeople.UpdateDate = Now.Date
                udtPeople.UpdatedBy = gstrUserName
                objPeople.PersonAdd(udtPeople)

            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                'Create need store information in table.
                udtBusiness = New CBLBusiness.Business
                udtBusiness.BusinessID = CStr(objBusiness.MaxIDGet() + 1)
                udtBusiness.UpdateDate = Now.Date
                udtBusiness.UpdatedBy = gstrUserName

                objBusiness.BusinessAdd(udtBusiness)

            End If

            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                    intDocumentType = CBLDoc.DocTypeEnum.dtMap
                ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Or menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                    intDocumentType = CBLDoc.DocTypeEnum.dtPhoto
                End If
                ' The link ID is predicted as the table maximum plus one before Link runs. The
                ' detail form, UnLink and mintPrevDetailId all use this number, so it has to match
                ' the row Link inserts. For example, a maximum of 57 gives 58.
                intLinkID = MaxIDGet("tblPeoplePhotoLink", "ID") + 1 ' Try linking data.
                intResult = objLink.Link(intDocumentType, mudtImage.PhotoFileID, udtPeople.PersonID)

            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                'Set the document type needed for Link function
                If menmDocType = CBLDoc.DocTypeEnum.dtMap Then
                    intDocumentType = CBLDoc.DocTypeEnum.dtMapBus
                ElseIf menmDocType = CBLDoc.DocTypeEnum.dtPhoto Or menmDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                    intDocumentType = CBLDoc.DocTypeEnum.dtPhotoBus
                End If
                ' Same prediction as for people, made for the business link table.
                intLinkID = MaxIDGet("tblBusinessPhotoLink", "ID") + 1
                intResult = objLink.Link(intDocumentType, mudtImage.PhotoFileID, udtBusiness.BusinessID)
            End If

            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                strDetailName = "New Person (Image)"
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                strDetailName = "New Business (Image)"
            End If

            'Check if subsequent record has information to be printed out and added to the Journal
            If intLinkID <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                ' Passed only under the same rule as in grdLink_DoubleClick, applied to the new
                ' link.
                intPreviousID = mintPrevDetailId
            End If

            If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                Select Case menmDocType
                    Case CBLDoc.DocTypeEnum.dtMap
                        Dim fm As New frmMapDetail
                        fm.Text = strDetailName 'Setting the window title.
                        ' RequireName is on only while this dialog is shown.
                        fm.RequireName = True
                        fm.ShowModal(Me, intLinkID, intPreviousID)
                        fm.RequireName = False
                        ' OK copies the names from the detail form into the person. Any other
                        ' result removes the link and the blank person, so no nameless entry stays
                        ' linked.
                        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
                            'Update person table with name.
                            udtPeople.Surname = fm.DetailData.Surname
                            udtPeople.Given = fm.DetailData.GivenName
                            objPeople.PersonUpdate(udtPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            intResult = objLink.UnLink(intDocumentType, intLinkID)
                            objPeople.PersonDelete(udtPeople.PersonID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtSourcesDocument
                        Dim fm As New frmPhotoDetail
                        fm.Text = strDetailName 'Setting the window title.
                        fm.RequireName = True
                        fm.ShowModal(Me, intLinkID, intPreviousID)
                        fm.RequireName = False
                        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPeople.Surname = fm.DetailData.Surname
                            udtPeople.Given = fm.DetailData.GivenName
                            'Update person table with name.
                            objPeople.PersonUpdate(udtPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            intResult = objLink.UnLink(intDocumentType, intLinkID)
                            objPeople.PersonDelete(udtPeople.PersonID.ToString)
                        End If
                End Select
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                Select Case menmDocType
                    Case CBLDoc.DocTypeEnum.dtMap
                        Dim fm As New frmMapBusDetail
                        fm.Text = strDetailName 'Setting the window title.
                        fm.RequireName = True
                        fm.ShowModal(Me, intLinkID, intPreviousID)
                        fm.RequireName = False
                        ' Same as for people: OK stores the name, and anything else unlinks and
                        ' deletes the blank business.
                        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
                            udtBusiness.BusinessName = fm.DetailData.Name
                            objBusiness.BusinessUpdate(udtBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            intResult = objLink.UnLink(intDocumentType, intLinkID)
                            objBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                    Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtSourcesDocument
                        Dim fm As New frmPhotoBusDetail
                        fm.Text = strDetailName 'Setting the window title.
                        fm.RequireName = True
                        fm.ShowModal(Me, intLinkID, intPreviousID)
                        fm.RequireName = False
                        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
                            'Update business table with name.
                            udtBusiness.BusinessName = fm.DetailData.Name
                            objBusiness.BusinessUpdate(udtBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intLinkID
                        Else
                            intResult = objLink.UnLink(intDocumentType, intLinkID)
                            objBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                End Select
            End If
            Me.GridFill() ' Call procedure to update screen.
            Dim objRow As GridEXRow

            For Each objRow In grdLink.GetRows()            'Identify the added record in the grid
                If Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
                    If objRow.Cells("ID").Value = intLinkID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(objRow.Position)
                        grdLink.Row = objRow.Position
                        Exit For
                    End If
                ElseIf Me.menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
                    If objRow.Cells("ID").Value = intLinkID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(objRow.Position)
                        grdLink.Row = objRow.Position
                        Exit For
                    End If
                End If
            Next

            grdLink.Select()

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region
#Region "DetermineType"
    '***************************************************************************************************************
    'The DetermineType function is used to determine what type of file was passed to it(Web site, Document, etc).
    'Date: 09/15/2008
    'Input: one parameter of type string 
    'Output: Returns a string(any of Document, Web site,etc)
    '***************************************************************************************************************
    Private Function DetermineType(ByVal strPath As String) As String
        ' An empty path returns "" without a message.
        If String.IsNullOrEmpty(strPath) Then
            Return ""
        ElseIf strPath.ToLower.StartsWith("http") Or strPath.ToLower.StartsWith("www.") Then
            ' Addresses are recognized before the file system is asked, so they need not exist on
            ' disk. The "http" prefix also covers https.
            Return "Website"
        ElseIf File.Exists(strPath) Then
            Dim strExt As String = ""
            strExt = Path.GetExtension(strPath).ToUpper
            ' The extension list matches the image filter in btnOpen. For example, C:\scans\a.jpeg
            ' is a Picture and C:\scans\a.pdf is a Document.
            If strExt = ".BMP" Or strExt = ".JPG" Or strExt = ".JPEG" Or strExt = ".GIF" Or strExt = ".PNG" Or strExt = ".TIF" Or strExt = ".WMF" Then
                Return "Picture"
            Else
                Return "Document"
            End If
        Else
            ' A path that is neither an address nor an existing file shows this warning and
            ' returns "", which callers treat as not accepted.
            MessageBox.Show("Invalid file path or web address", "Digital Files Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End If
    End Function
#End Region

#Region "Photo File Entry Drag and Drop"

#Region "Picture Drag Drop"

    Private Sub picImage_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picImage.DragDrop, txtDigitalFile.DragDrop
        Try
            'Declaration Section
            Dim objImage As New CBLImage
            Dim resultFilePath As String
            Dim resultType As String

            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim FilePaths As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
                ' Several files are processed one by one, each accepted file replacing the
                ' previous one, so the last accepted file stays.
                If FilePaths.Length > 1 Then
                    MessageBox.Show("Multiple images cannot be saved within one photo record." & vbNewLine & "Only the last image in the list will be entered.", "Image Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                For Each resultFilePath In FilePaths
                    resultType = DetermineType(resultFilePath)
                    If resultType <> "" Then
                        txtDigitalFile.Text = GetShortFilePath(resultFilePath)
                        Me.ResetPhoto()
                    End If
                Next

            ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
                ' Text drops are treated like a typed path or address.
                resultFilePath = e.Data.GetData(DataFormats.StringFormat).ToString
                resultType = DetermineType(resultFilePath)
                If resultType <> "" Then
                    txtDigitalFile.Text = GetShortFilePath(resultFilePath)
                    Me.ResetPhoto()
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                resultFilePath = CStr(e.Data.GetData(DataFormats.UnicodeText))
                resultType = DetermineType(resultFilePath)
                If resultType <> "" Then
                    txtDigitalFile.Text = GetShortFilePath(resultFilePath)
                    Me.ResetPhoto()
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                resultFilePath = CStr(e.Data.GetData(DataFormats.Text))
                resultType = DetermineType(resultFilePath)
                If resultType <> "" Then
                    txtDigitalFile.Text = GetShortFilePath(resultFilePath)
                    Me.ResetPhoto()
                End If
            End If

            ' Same reason as in btnOpen: the text set above raised TextChanged for a path already
            ' processed.
            mbTextChanged = False

        Catch ex As Exception ' Routine error handling.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Case-insensitive test of whether ftype is in formats.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats As String()) As Boolean
        ftype = ftype.ToLower()
        For Each format As String In formats
            If ftype = format.ToLower Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub picImage_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picImage.DragEnter, txtDigitalFile.DragEnter
        Dim de As DragDropEffects = e.AllowedEffect
        ' File drops get All; a browser link, in the UniformResourceLocator format, gets Link.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        ElseIf Me.getDataPresent("UniformResourceLocator", e.Data.GetFormats) Then
            e.Effect = DragDropEffects.Link
        ElseIf Me.getDataPresent(DataFormats.Text, e.Data.GetFormats) Or _
            Me.getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats) Then

            ' Holding Ctrl forces Copy.
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy
            Else
                ' AllowedEffect is compared by equality. A source offering a combination other
                ' than All, such as Copy with Move, matches none of these branches, and no effect
                ' is set here.
                If de = DragDropEffects.Copy Or de = DragDropEffects.All Then
                    e.Effect = DragDropEffects.Copy
                ElseIf de = DragDropEffects.Link Then
                    e.Effect = DragDropEffects.Link
                ElseIf de = DragDropEffects.Move Then
                    e.Effect = DragDropEffects.Move
                End If
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
            e.Effect = DragDropEffects.All
        End If

    End Sub
#End Region 'Picture Drag Drop

#Region "Text Changed"

    Private Sub txtDigitalFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDigitalFile.TextChanged
        ' Processing waits until the box is left or View is used.
        mbTextChanged = True
    End Sub

    Private Sub txtDigitalFile_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDigitalFile.Leave
        ' Runs ResetPhoto once for all typing done since the last processing.
        If mbTextChanged = True Then
            Me.ResetPhoto()
            mbTextChanged = False
        End If
    End Sub

#End Region 'Photo Text Changed

#End Region 'Photo File Entry Drag and Drop

#Region "Save layout"
    '***************************************************************************************************************
    'SaveLayout routine
    'Purpose: Save the layout of the current grid to the settings
    'Date Started: 2/22/2010
    '**************************************************************************************************************
    Private Sub SaveLayout()

        ' ClearLinkSettings runs first on every save.
        ClearLinkSettings()

        Dim strName As String
        ' One layout is kept per grid mode; the key is picked from menmGridMode at call time.
        If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
            strName = "LinkGrid Images"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
            strName = "LinkGrid Images Business"
        End If

        Dim strLayout As String
        strLayout = grdLink.GetLayout.LayoutString()

        ' The old entry is removed and the settings saved before the new value is added. This
        ' routine does not save again after the Add.
        If ghtSettings.ContainsKey(strName) Then
            ghtSettings.Remove(strName)
            SettingsSave(ghtSettings)
        End If

        ' Encoded for storage; LoadLayout decodes it with DecodeXMLString.
        strLayout = EncodeXMLString(strLayout)

        ghtSettings.Add(strName, strLayout)
    End Sub
#End Region

#Region "Load layout"
    '***************************************************************************************************************
    'LoadLayout routine
    'Purpose: Load new layout for current grid
    'Date Started: 2/22/2010
    '**************************************************************************************************************
    Private Sub LoadLayout()
        ' CurrentLayout starts as Nothing, so with no saved layout GridFill builds the default
        ' columns.
        Dim strName As String
        'If reload the layout for the first time columns will set to visible as False
        grdLink.CurrentLayout = Nothing
        If menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToPeople Then
            strName = "LinkGrid Images"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltPhotoFileToBusiness Then
            strName = "LinkGrid Images Business"
        End If

        If strName <> "" Then
            If ghtSettings.ContainsKey(strName) Then
                Dim strLayoutstring As String
                strLayoutstring = CType(ghtSettings(strName), String)
                If strLayoutstring <> "" Then
                    strLayoutstring = DecodeXMLString(strLayoutstring)
                    Dim gridLayout As New GridEXLayout()
                    gridLayout.LayoutString = strLayoutstring

                    ' Only the loaded layout is kept in the grid's list.
                    grdLink.Layouts.Clear()
                    grdLink.Layouts.Add(gridLayout)
                    grdLink.CurrentLayout = gridLayout
                End If
            End If
        End If
        ' Set after any saved layout is applied, so these options hold whatever the layout string
        ' contained.
        grdLink.CellToolTip = CellToolTip.All
        grdLink.GroupByBoxVisible = False
        grdLink.AllowEdit = InheritableBoolean.True
        grdLink.HideSelection = HideSelection.HighlightInactive
        grdLink.TabKeyBehavior = TabKeyBehavior.NextControl

    End Sub
#End Region

#Region "Open Source"
    '******************************************************************************************************
    'The OpenSource subroutine opens the appropriate source based on the SourceID passed to the
    'subroutine.
    'Date: 09/15/2008
    'Input: Object - SourceID to be opened
    'Output: Various forms
    'Comments: If Source ID is a value other than -1, open the screen based on the
    '          type of source and not just a generic form for all source types.
    '*********************************************************************************************************
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Try

            'Declaration
            Dim intID As Integer
            Dim blnReturn As Boolean

            ' iID arrives as an Object through IEsourceHoster; -1 opens an empty source form.
            intID = CType(iID, Integer)

            If intID = -1 Then
                'Insert
                Dim frmSource As New frmSources

                frmSource.ShowModal(intID)

                ' The combo is refreshed only if intID is no longer -1 once the dialog returns.
                If intID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intID
                End If
            Else
                'Update

                Dim intSourceType As Long
                blnReturn = False

                Dim lngSrcID As Long
                lngSrcID = CType(intID, Long)

                gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim arlParam As New ArrayList
                Dim dsSource As DataSet
                Dim prmSourceID As New OleDb.OleDbParameter("SourceID", intID)
                arlParam.Add(prmSourceID)
                dsSource = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arlParam), DataSet)

                ' The first row of the query is used; an ID with no row throws and is reported by
                ' the catch.
                intSourceType = CType(dsSource.Tables(0).Rows(0)("DocumentTypeID"), Long)

                If intSourceType = 0 Then
                    intSourceType = 97
                End If

                ' The source's document type picks its editor. A type not listed opens nothing and
                ' leaves the combo as it is.
                Select Case intSourceType
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesBook, Long)
                        Dim frmBook As New frmSourceBook
                        frmBook.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmBook.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesCertificate, Long)
                        Dim frmCert As New frmSourceCertificate
                        frmCert.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmCert.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesRegister, Long)
                        Dim frmCens As New frmSourceRegister
                        frmCens.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmCens.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesImage, Long)
                        Dim frmCem As New frmSourceRegister
                        frmCem.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmCem.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesDocument, Long)
                        Dim frmChurch As New frmSourceRegister
                        frmChurch.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmChurch.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesJournal, Long)
                        Dim frmJournal As New frmSourceJournal
                        frmJournal.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmJournal.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesNewspaper, Long)
                        Dim frmNewsPaper As New frmSourceNewspaper
                        frmNewsPaper.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmNewsPaper.IsClosedOK
                    Case CType(CBLDoc.DocTypeEnum.dtSourcesWebsite, Long)
                        Dim frmWeb As New frmSourceWeb
                        frmWeb.ShowModal(frmMain.enmActionTypes.atUpdate, CType(intSourceType, CBLDoc.DocTypeEnum), CStr(lngSrcID), 0, True)
                        'Obtain result of update
                        blnReturn = frmWeb.IsClosedOK
                    Case Else
                        Exit Select
                End Select

                ' The combo is reloaded and reselected only when the editor reports IsClosedOK, so
                ' an edited title shows.
                If blnReturn And lngSrcID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(Me.cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    Me.cboSource.SelectedValue = intID
                End If
            End If

        Catch ex As Exception 'Error routine
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) & "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region 'Open Source

    ''' <summary>
    ''' Sort and column state, cleared by the radio handlers when the grid mode changes.
    ''' </summary>
    Private clsSortKey As GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Dim intColIndex As Integer
    Private htCol As Hashtable


End Class
