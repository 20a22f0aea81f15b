' Runs a modal dialog that adds, edits or deletes a website source record. ShowModal sets up the
' controls, loads an existing record through CBLDoc when updating, then blocks in ShowDialog. Save
' and Report copy the controls into the shared mudtSource through FormDataGet and write it through
' DataManage, which calls CBLDoc or MDelete. mblnValueChange, together with the digital files
' view's own ValueChange flag, decides whether DataManage writes anything and whether closing
' prompts about unsaved data. Drag handlers fill the URL and quick-capture boxes from dropped
' text.
Imports Janus.Windows.GridEX
Imports System.IO

Public Class frmSourceWeb
    Implements IErepositoryHoster

    Private Const MODULE_NAME As String = "frmSourceNewspaper"

    ''' <summary>
    ''' Gates every add or update in DataManage and triggers the unsaved-data prompt in the Closing
    ''' handler. ShowModal resets it after loading, so filling the controls does not count as a
    ''' change. FormDataGet sets it when the preferred image differs from the stored one.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Set True only on the Save path in btnExit_Click. Cancel, delete and a plain close leave it
    ''' False.
    ''' </summary>
    Private mblnIsClosedOK As Boolean

    ''' <summary>
    ''' Changed only through CurrentActionType, which also enables or disables the form's controls
    ''' to match the mode.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    Private menmDocType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Record being edited. SourceGet fills it on update, and FormDataGet writes the controls into
    ''' it and returns it, so the returned value and this field hold the same data.
    ''' </summary>
    Private mudtSource As CBLDoc.Source
    Private mclsDict As New CBLDictionary

    Private mstrImageFilePath As String
    Public mdsCity As DataSet
    Public mdsCountry As DataSet
    Public mdsState As DataSet
    Public mdsRepository As DataSet
    Public mdsName As DataSet
    Public mdsCreator As DataSet

    ''' <summary>
    ''' Stays -1 unless DataManage adds a record. ShowModal hands this value back through its ByRef
    ''' SourceID after the dialog closes.
    ''' </summary>
    Private mintSourceID As Integer = -1
    Private mstrFileType As String

    ''' <summary>
    ''' Bit 8 of DragEventArgs.KeyState reports the Ctrl key, so a set bit means Ctrl is held during
    ''' the drag.
    ''' </summary>
    Private Const CtrlMask As Byte = 8

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    ''' <summary>
    ''' In delete mode it returns before anything is shown. For update, DocumentID goes through
    ''' CInt, so it must be numeric. State flags are reset only after the record is loaded, and
    ''' SourceID is written back only after ShowDialog returns.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As String = "", Optional ByRef SourceID As Integer = -1, Optional ByVal bCanDelete As Boolean = True)
        menmDocType = DocType
        ControlsInit()
        AddHandlerToComboEditBox(Me, True)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                mudtSource.DocumentTypeID = DocType
                ' A new record has no ID yet, so the view is opened with -1 and its files are
                ' saved later by DataManage once the ID exists.
                viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Source, picImage, Nothing)
            Case frmMain.enmActionTypes.atUpdate
                Dim clsDoc As New CBLDoc
                mudtSource = clsDoc.SourceGet(menmDocType, CInt(DocumentID))
                ' Only picture files are kept on the record. Any other file reference is blanked
                ' before the view loads it. FormDataGet later marks the type as "Picture" whenever
                ' a preferred image is set.
                If mudtSource.FileType <> "Picture" Then
                    mudtSource.DigitalFile = ""
                    mudtSource.FileType = ""
                End If
                viewDigitalFiles.LoadView(mudtSource.SourceID, DigitalFilesView.eRefType.Source, picImage, mudtSource.DigitalFile)
                FormDataFill(mudtSource)
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select
        ' Runs after FormDataFill so the mode's enable/disable state is applied to already-filled
        ' controls.
        CurrentActionType = ActionType
        mblnValueChange = False
        mblnIsClosedOK = False
        mintSourceID = -1
        btnDelete.Enabled = bCanDelete
        btnDelete.Visible = bCanDelete
        ShowDialog()
        SourceID = mintSourceID
    End Sub

    ''' <summary>
    ''' Must run before FormDataFill, because the author, month and document-type combos need their
    ''' lists loaded before SelectedValue can pick an item.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtArticleTitle.MaxLength = 255
        txtURL.MaxLength = 65535
        txtSourceTitle.MaxLength = 255
        txtSourceNo.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtDay.MaxLength = 10
        txtYear.MaxLength = 10
        txtQuickCapture.MaxLength = 65535
        cboAuthor.TextBox.MaxLength = 100

        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        MonthComboFill(cboMonth)
        ComboInit(cboAuthor, mdsName, "NameID", "Name")
        DocumentTypeComboFill(cboDocumentType, menmDocType)
        Me.Text = "Website"
    End Sub

    Private Sub FormDataFill(ByVal iSource As CBLDoc.Source)
        ' A stored ID of 0 means no author or month, so the combo is left with no selection
        ' instead of searching for 0.
        cboAuthor.SelectedValue = IIf(iSource.AuthorID = 0, Nothing, iSource.AuthorID)
        cboMonth.SelectedValue = IIf(iSource.PublMonth = 0, Nothing, iSource.PublMonth)
        cboDocumentType.SelectedValue = iSource.DocumentTypeID
        txtURL.Text = iSource.URL
        txtSourceTitle.Text = iSource.SourceTitle
        txtSourceNo.Text = iSource.SourceID
        txtRemarks.Text = iSource.SrcNote
        txtArticleTitle.Text = iSource.ArticleTitle
        txtYear.Text = iSource.Year
        txtDay.Text = iSource.PublDay
        txtQuickCapture.Text = iSource.BulkCapture
        txtCreditLine.Text = iSource.CreditLine
        txtSourceLabel.Text = iSource.SourceLabel 'SourceLabel
        mstrFileType = iSource.FileType
    End Sub

    ''' <summary>
    ''' The setter enables every control for add and update. Delete disables them all and then
    ''' re-enables only Cancel. The source number box is always disabled because DataManage assigns
    ''' the ID.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    MComboFly.FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    MComboFly.FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    MComboFly.FormControlsEnabled(Me) = False
                    btnCancel.Enabled = True
            End Select
            txtSourceNo.Enabled = False
        End Set
    End Property

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        mblnIsClosedOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button. The digital file list is cleared before
    ''' the record is deleted, and the value flag is cleared so the Closing handler does not offer
    ''' to save the form's edits.
    ''' </summary>
    Private Sub btnDeleteSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show("Are you sure you want to delete this source?", "Delete Source", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                Exit Sub
            End If
            mblnValueChange = False
            Me.viewDigitalFiles.ClearList()
            DataManage(frmMain.enmActionTypes.atDelete, mudtSource)
            CurrentActionType = frmMain.enmActionTypes.atDelete
            mblnIsClosedOK = False
            Me.Close()
        Catch ex As Exception
            ' Names the method that threw, using the exception's TargetSite, so the message shows
            ' the type and member where the failure happened.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the controls and replaces mudtSource with a fresh record, so later FormDataGet calls
    ''' start from empty fields.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        mudtSource = New CBLDoc.Source
    End Sub

    ''' <summary>
    ''' Add and update write only when mblnValueChange is True. Otherwise they do nothing. Delete
    ''' always runs. iSource is ByRef, so the ID and audit fields set on add are visible to the
    ''' caller.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes, ByRef iSource As CBLDoc.Source)
        Dim clsDoc As CBLDoc

        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    clsDoc = New CBLDoc
                    ' The new ID is one above the current maximum. For example, a maximum of 41
                    ' gives 42, which is also used for FilingRef and returned to ShowModal's
                    ' caller.
                    iSource.SourceID = clsDoc.MaxSourceCloozeIDGet + 1
                    iSource.LegacyID = Nothing
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = MCommon.gstrUserName
                    iSource.FilingRef = iSource.SourceID
                    mintSourceID = iSource.SourceID
                    clsDoc.SourceManage(frmMain.enmActionTypes.atAdd, iSource)
                    gintLastAddedRecordId = mintSourceID
                    ' Files are saved after SourceManage, so they attach to the ID of the record
                    ' that now exists.
                    viewDigitalFiles.SaveAll(iSource.SourceID)
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    '---- Just to make sure the SourceID > 0 -----
                    clsDoc = New CBLDoc
                    ' An ID of 0 means the record was never loaded or saved, so the update is
                    ' refused with a message.
                    If iSource.SourceID = 0 Then
                        MsgBox("Document ID is empty, can't save record.", MsgBoxStyle.Exclamation, "Error")
                        Exit Sub
                    End If
                    clsDoc.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                End If
            Case frmMain.enmActionTypes.atDelete
                MDelete.DeleteSourceByID(iSource.SourceID)
        End Select
    End Sub

    ''' <summary>
    ''' Does nothing in delete mode. Otherwise it needs a source title, saves, and clears both
    ''' change flags before Close so the Closing handler does not prompt again.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", , "Invalid Entry")
                    Exit Sub
                End If
                Dim udtSource As New CBLDoc.Source
                udtSource = FormDataGet()
                DataManage(menmActionType, udtSource)
                mblnValueChange = False
                Me.viewDigitalFiles.ValueChange = False
                mblnIsClosedOK = True
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' In add mode the document type comes from ShowModal's DocType, not from the combo. An empty
    ''' author or month combo stores Nothing.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source
        With mudtSource
            .DocumentTypeID = CType(IIf(menmActionType = frmMain.enmActionTypes.atAdd, mudtSource.DocumentTypeID, cboDocumentType.SelectedValue), CBLDoc.DocTypeEnum)
            .UpdateDate = Now.Date
            .UpdatedBy = MCommon.gstrUserName
            .URL = txtURL.Text.Trim
            .SourceTitle = txtSourceTitle.Text.Trim
            .SrcNote = txtRemarks.Text.Trim
            .ArticleTitle = txtArticleTitle.Text.Trim
            .Year = txtYear.Text.Trim
            .PublDay = txtDay.Text.Trim

            .BulkCapture = txtQuickCapture.Text.Trim
            .CreditLine = Me.txtCreditLine.Text.Trim
            .SourceLabel = txtSourceLabel.Text.Trim

            .AuthorID = IIf(cboAuthor.Text.Length = 0, Nothing, cboAuthor.SelectedValue)
            .LegacySrcAuthor = CStr(IIf(cboAuthor.Text.Length = 0, Nothing, cboAuthor.SelectedValue))

            .PublMonth = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)
            ' Must come before the DataManage call that follows FormDataGet, since a changed image
            ' alone is enough to allow the write.
            If .DigitalFile <> viewDigitalFiles.PreferredImage Then
                mblnValueChange = True
            End If

            .DigitalFile = viewDigitalFiles.PreferredImage
            If Not String.IsNullOrEmpty(.DigitalFile) Then
                .FileType = "Picture"
            End If
            ' A thumbnail failure only shows a message. The record is still returned and saved,
            ' just without a new thumbnail.
            Try
                ' File.Exists returns False for a missing or empty path, so the thumbnail is built
                ' only for a picture file present on disk, scaled with the value 100.
                If .FileType = "Picture" And File.Exists(.DigitalFile) Then
                    .Thumbnail = cDBImage.CreateThumbnailBytes(.DigitalFile, 100)
                End If
            Catch ex As Exception
                MsgBox("Image file '" & mudtSource.DigitalFile & "' is inaccessible or wrong format.")
            End Try

            FormDataGet = mudtSource
        End With
    End Function


    ''' <summary>
    ''' Choosing Yes cancels the close and leaves the form open so the user can press Save, because
    ''' this handler does not save anything itself. Choosing No in add mode clears the file list so
    ''' unsaved attachments are discarded.
    ''' </summary>
    Private Sub frmSourceWeb_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            mblnValueChange = (mblnValueChange Or viewDigitalFiles.ValueChange)
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", _
                    MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                Else
                    If viewDigitalFiles.ValueChange And menmActionType = frmMain.enmActionTypes.atAdd Then
                        viewDigitalFiles.ClearList()
                    End If
                End If
            End If
            ' Combo handlers are detached only when the close really proceeds, so a cancelled
            ' close keeps them working.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved changes are written first, using the same title rule as Save, so the report reads
    ''' current data. The cursor is restored in Finally on both the success and error paths.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            If mblnValueChange And Not (menmActionType = frmMain.enmActionTypes.atDelete) Then
                If txtSourceTitle.Text = "" Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", , "Invalid Entry")
                    Exit Sub
                End If
                Dim udtSource As New CBLDoc.Source
                udtSource = FormDataGet()
                DataManage(menmActionType, udtSource)
                ' DataManage set the new SourceID on udtSource ByRef. Copying it back keeps
                ' mudtSource carrying that ID for the report.
                mudtSource = udtSource
                ' After a first save, switching to update makes a later Save update this record
                ' instead of adding another with a new ID.
                CurrentActionType = frmMain.enmActionTypes.atUpdate
                mblnValueChange = False
            End If
            Me.Cursor = Cursors.WaitCursor

            Dim frmReport As New frmReportView
            frmReport.ShowSourceReport("Sources\Website", mudtSource.SourceID)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Accepts only text. Ctrl forces Copy. Otherwise the allowed effect is copied only when it
    ''' equals exactly Copy, Link or Move, so a combined mask such as Copy or Move leaves Effect
    ''' unchanged.
    ''' </summary>
    Private Sub txtURL_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtURL.DragEnter
        Dim myEffect As DragDropEffects = e.AllowedEffect

        ' Dragging over a sttuctured drop target.  Here we implement mutually
        ' exclusive drop targets based on which key is pressed.

        If (e.Data.GetDataPresent(DataFormats.Text)) Then

            If ((e.KeyState And CtrlMask) = CtrlMask) Then
                e.Effect = DragDropEffects.Copy

            ElseIf (myEffect = DragDropEffects.Copy) Then
                e.Effect = DragDropEffects.Copy

            ElseIf (myEffect = DragDropEffects.Link) Then
                e.Effect = DragDropEffects.Link

            ElseIf (myEffect = DragDropEffects.Move) Then
                e.Effect = DragDropEffects.Move

            End If

        End If
    End Sub

    Private Function DetermineType(ByVal path As String) As String
        If path.ToLower.StartsWith("http://") OrElse path.ToLower.StartsWith("https://") Then
            Return "Website"
        Else
            If File.Exists(path) Then
                Dim strExt As String = ""
                strExt = System.IO.Path.GetExtension(path).ToUpper
                If strExt = ".BMP" Or strExt = ".JPG" Or strExt = ".JPEG" Or strExt = ".GIF" Or strExt = ".PNG" Or strExt = ".TIF" Or strExt = ".WMF" Then
                    Return "Picture"
                Else
                    Return "Document"
                End If
            Else
                MessageBox.Show("Invalid file path or web address", "Digital Files Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return ""
            End If
        End If
    End Function

    Private Sub txtURL_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtURL.DragDrop
        Try
            If e.Data.GetDataPresent(DataFormats.Text) Then
                ' The text is put in the box even when DetermineType returns "" for an unknown
                ' path.
                Dim fileName As String = CStr(e.Data.GetData(DataFormats.Text))
                mstrFileType = DetermineType(fileName)
                txtURL.Text = fileName
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Case-insensitive membership test over the formats offered by a drag. It returns False for an
    ''' empty array.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats() As String) As Boolean
        ftype = ftype.ToLower
        For Each format As String In formats
            If (ftype = format.ToLower) Then
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Prefers StringFormat, then UnicodeText, then Text. A drop on empty text replaces it, and
    ''' otherwise it is appended on a new line. For example, "abc" plus a drop of "def" gives "abc",
    ''' a line break, then "def".
    ''' </summary>
    Private Sub txtQuickCapture_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop

        Try
            Dim eventreturn As Boolean = False

            If e.Data.GetDataPresent(DataFormats.StringFormat) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString
                    eventreturn = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text + vbCrLf + e.Data.GetData(DataFormats.StringFormat).ToString
                    eventreturn = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    eventreturn = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbCrLf & e.Data.GetData(DataFormats.UnicodeText)
                    eventreturn = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                If txtQuickCapture.Text = String.Empty Then
                    txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    eventreturn = True
                Else
                    txtQuickCapture.Text = txtQuickCapture.Text & vbCrLf & e.Data.GetData(DataFormats.Text)
                    eventreturn = True
                End If
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' For file drops it chooses All only when every effect is allowed, otherwise Copy whenever any
    ''' effect is allowed. URL data gets Link. Plain text follows the Ctrl-then-allowed-effect order
    ''' using bit tests, so combined masks still pick Copy first.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragEnter
        Dim myEffect As DragDropEffects = e.AllowedEffect

        ' Dragging over a sttuctured drop target.  Here we implement mutually
        ' exclusive drop targets based on which key is pressed.

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If (((myEffect And DragDropEffects.All) = DragDropEffects.All)) Then
                e.Effect = DragDropEffects.All
            ElseIf (((myEffect And -1) <> 0)) Then
                e.Effect = DragDropEffects.Copy
            ElseIf (((myEffect And -1) <> 0)) Then
                e.Effect = DragDropEffects.Move
            End If
        Else
            If getDataPresent("UniformResourceLocator", e.Data.GetFormats) Then
                e.Effect = DragDropEffects.Link
            ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
                If (((e.KeyState And CtrlMask) = CtrlMask)) Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (((myEffect And DragDropEffects.Copy) <> 0)) Then
                    e.Effect = DragDropEffects.Copy
                ElseIf (((myEffect And DragDropEffects.Link) <> 0)) Then
                    e.Effect = DragDropEffects.Link
                ElseIf (((myEffect And DragDropEffects.Move) <> 0)) Then
                    e.Effect = DragDropEffects.Move
                End If
            Else
                If getDataPresent(DataFormats.Text, _
                                    e.Data.GetFormats) Or getDataPresent(DataFormats.UnicodeText, _
                                    e.Data.GetFormats) Then
                    If (((e.KeyState And CtrlMask) = CtrlMask)) Then
                        e.Effect = DragDropEffects.Copy
                    ElseIf (((myEffect And DragDropEffects.Copy) <> 0)) Then
                        e.Effect = DragDropEffects.Copy
                    ElseIf (((myEffect And DragDropEffects.Link) <> 0)) Then
                        e.Effect = DragDropEffects.Link
                    ElseIf (((myEffect And DragDropEffects.Move) <> 0)) Then
                        e.Effect = DragDropEffects.Move
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtURL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.DoubleClick
    End Sub

    ''' <summary>
    ''' The picture is shown only once the form is visible, and only for a stored record whose file
    ''' is marked as a picture.
    ''' </summary>
    Private Sub frmSourceWeb_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) And mudtSource.FileType = "Picture" Then
            viewDigitalFiles.PictureShow(mudtSource.DigitalFile)
        End If
    End Sub

    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
    End Sub


    ''' <summary>
    ''' Moves focus into the text box on the selected tab so typing can start at once. The Enter
    ''' handler below does the same when the tab control gains focus.
    ''' </summary>
    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        If UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the date fields with today's day and year, and selects the month combo entry whose
    ''' index equals the current month number, for example index 3 in March.
    ''' </summary>
    Private Sub UiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click
        txtDay.Text = Now.Day.ToString
        txtYear.Text = Now.Year.ToString
        Me.cboMonth.SelectedIndex = Now.Month
    End Sub
End Class
