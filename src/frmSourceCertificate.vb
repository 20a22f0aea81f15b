' Provides a modal editor for a certificate source record. ShowModal binds the combos to
' dictionary data, then either loads an existing record through CBLDoc or sets the document type
' for a new one, attaches the digital-files view, and blocks in ShowDialog. The record is held in
' mudtSource: FormDataGet copies the controls into it, and DataManage adds, updates or deletes it
' through CBLDoc or MDelete. mblnValueChange, merged with the digital-files view's own flag,
' decides whether a save writes anything and whether closing asks about unsaved data. The id of a
' newly added source is passed back through ShowModal's ByRef SourceID. The form also hosts the
' repository hook, so a repository form can be opened and the combo refreshed.
Imports System.IO

Public Class frmSourceCertificate
    Implements IErepositoryHoster 'for creating repositories

    Private Const MODULE_NAME As String = "frmSourceCertificate"

    ''' <summary>
    ''' Within this class it is set True only in FormDataGet, when the preferred image differs from
    ''' the stored file. Add and update saves in DataManage write nothing while it is False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Changed only through CurrentActionType, which also enables or disables the controls to
    ''' match.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    Private menmDocType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Becomes True only after a successful save from btnExit_Click; cancel and delete leave it
    ''' False.
    ''' </summary>
    Private mblnIsClosedOK As Boolean
    ''' <summary>
    ''' FormDataFill reads this record, and FormDataGet overwrites it from the controls and returns
    ''' it.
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
    ''' Stays -1 unless an add is saved, so callers get -1 back after an update or a cancel.
    ''' </summary>
    Private mintSourceID As Integer = -1

    ''' <summary>
    ''' Compared against DragEventArgs.KeyState in txtQuickCapture_DragEnter to force a Copy effect
    ''' when that key bit is set.
    ''' </summary>
    Private Const CtrlMask As Byte = 8 'trick for making copy/paste & drag/drop different

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    ''' <summary>
    ''' For atDelete it returns at once without showing the dialog, and SourceID keeps the caller's
    ''' value. For add and update it shows the form and, after it closes, copies mintSourceID into
    ''' SourceID, e.g. 42 after a new record saved as 42, otherwise -1.
    ''' </summary>
    Public Sub ShowModal(ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal DocumentID As String = "",
                         Optional ByRef SourceID As Integer = -1,
                         Optional ByVal bCanDelete As Boolean = True)
        ' Must be set before ControlsInit, because DocumentTypeComboFill reads menmDocType.
        menmDocType = DocType
        ' Runs before FormDataFill so the combos have their data sources before SelectedValue is
        ' assigned.
        ControlsInit()
        ' Registered here and removed in the Closing handler only when the close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                mudtSource.DocumentTypeID = DocType
                'new source - load existing blobs from default folders - if any
                viewDigitalFiles.LoadViewNew(-1, DigitalFilesView.eRefType.Source, picImage, Nothing)
            Case frmMain.enmActionTypes.atUpdate
                Dim objCBL As New CBLDoc()
                mudtSource = objCBL.SourceGet(menmDocType, DocumentID)
                ' A file that is not a picture is dropped from the record, so the view, the Shown
                ' handler and FormDataGet all treat the record as having no file.
                If Not Me.mudtSource.FileType = "Picture" Then
                    Me.mudtSource.DigitalFile = ""
                    Me.mudtSource.FileType = ""
                End If
                viewDigitalFiles.LoadView(Me.mudtSource.SourceID, DigitalFilesView.eRefType.Source, picImage, mudtSource.DigitalFile)
                FormDataFill(Me.mudtSource)
            Case frmMain.enmActionTypes.atDelete
                Exit Sub
        End Select
        ' Set after the record is loaded, so enabling the controls happens on filled data; the
        ' setter also locks txtSourceNo.
        Me.CurrentActionType = ActionType
        ' Cleared after filling, so the form starts out counted as unchanged.
        mblnValueChange = False
        txtLocation.Select()
        mblnIsClosedOK = False
        ' Reset on every show, so an id from an earlier use of the form is never returned.
        mintSourceID = -1

        btnDeleteSource.Enabled = bCanDelete
        btnDeleteSource.Visible = bCanDelete
        Me.ShowDialog()
        SourceID = mintSourceID
    End Sub

    ''' <summary>
    ''' Clears every control and sets text limits, then reloads all six dictionary datasets on each
    ''' call and binds them to the combos. The publisher combo is bound to the name dictionary.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtPerson.MaxLength = 255
        txtLocation.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtCertno.MaxLength = 50
        txtSourceTitle.MaxLength = 255
        txtSourceNo.MaxLength = 10
        txtItem.MaxLength = 100
        txtCall2.MaxLength = 100
        txtRoll.MaxLength = 10
        txtCD.MaxLength = 10
        txtLabel.MaxLength = 255
        txtQuickCapture.MaxLength = 65535
        txtURL.MaxLength = 65535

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

        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboCDPublisher, mdsName, "NameID", "Name")
        ComboInit(cboMediaType, mdsMediaType, "ID", "MediaType")
        ' Depends on menmDocType, which ShowModal assigns before calling this.
        DocumentTypeComboFill(cboDocumentType, menmDocType)
        Me.Text = "Certificate"
    End Sub

    ''' <summary>
    ''' Zero ids become Nothing, so the combo shows no selection; FormDataGet reverses this by
    ''' turning empty combo text back into 0. Example: CityID 0 → no city shown → saved again as 0.
    ''' DocumentTypeID is assigned directly, without the zero check.
    ''' </summary>
    Private Sub FormDataFill(ByVal iSource As CBLDoc.Source)
        With iSource
            cboCity.SelectedValue = IIf(.CityID = 0, Nothing, .CityID)
            cboCountry.SelectedValue = IIf(.CountryID = 0, Nothing, .CountryID)
            cboState.SelectedValue = IIf(.StateID = 0, Nothing, .StateID)
            cboCDPublisher.SelectedValue = IIf(.CDPublisherID = 0, Nothing, .CDPublisherID)
            cboRepository.SelectedValue = IIf(.IDAR = 0, Nothing, .IDAR)
            cboDocumentType.SelectedValue = .DocumentTypeID
            cboMediaType.SelectedValue = IIf(.MediaTypeID = 0, Nothing, .MediaTypeID)
            txtRemarks.Text = .SrcNote
            txtPerson.Text = .PersonName
            txtLocation.Text = .SourceLocation
            txtCertno.Text = .CertificateNumber
            txtSourceTitle.Text = .SourceTitle
            ' Display only: the box is disabled by CurrentActionType, and FormDataGet never reads
            ' it back.
            txtSourceNo.Text = .SourceID
            txtItem.Text = .CDItemNumber
            txtCall2.Text = .CDCallNumber
            txtRoll.Text = .SrcRollNum
            txtCD.Text = .SrcMPub
            txtLabel.Text = .SourceLabel
            txtQuickCapture.Text = .BulkCapture
            txtCreditLine.Text = .CreditLine
            txtURL.Text = .Location
            txtCDPublYear.Text = .CDPublYear
        End With
    End Sub

    ''' <summary>
    ''' Add and update enable all controls. Delete disables them all, then re-enables the top tab
    ''' and Cancel so the user can still look and leave. Every case ends with the source number box
    ''' disabled.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    FormControlsEnabled(Me) = True
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    FormControlsEnabled(Me) = False
                    uitabTop.Enabled = True
                    btnCancel.Enabled = True
            End Select
            txtSourceNo.Enabled = False
        End Set
    End Property

    ''' <summary>
    ''' Only the form's own flag is cleared, so the Closing handler can still prompt if the
    ''' digital-files view reports changes.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        mblnIsClosedOK = False
        'Reset flags
        Me.Close()
    End Sub

    ''' <summary>
    ''' The default button is No. On Yes, the file list is cleared first, then the record is deleted
    ''' by id whatever the change flag says. The form is switched to delete mode and closed with
    ''' IsClosedOK False.
    ''' </summary>
    Private Sub btnDeleteSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteSource.Click
        Try
            Dim d As DialogResult = MessageBox.Show("Are you sure you want to delete this source?", "Delete Source",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If d = DialogResult.Yes Then
                ' Cleared so the Closing handler does not offer to save a record that was just
                ' deleted.
                Me.mblnValueChange = False
                Me.viewDigitalFiles.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtSource)
                Me.CurrentActionType = frmMain.enmActionTypes.atDelete
                Me.mblnIsClosedOK = False
                Me.Close()
            End If
        Catch oExc As Exception
            ' The message names the failing method from the exception's TargetSite; the same
            ' pattern is repeated in the other handlers.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf _
                & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name _
                & ControlChars.CrLf & "Description: " & oExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        ' Clears the held record as well as the controls, so a later FormDataGet starts from empty
        ' fields.
        mudtSource = Nothing
    End Sub

    ''' <summary>
    ''' Add and update write only when mblnValueChange is True, and delete always runs. iSource is
    ''' ByRef, so values assigned for an add reach the caller; btnReport_Click copies them back into
    ''' mudtSource.
    ''' </summary>
    Private Sub DataManage(ByVal iActionType As frmMain.enmActionTypes,
        ByRef iSource As CBLDoc.Source)
        Select Case iActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    Dim objCBL As New CBLDoc()
                    ' The new id is the current maximum plus one: a maximum of 41 gives SourceID
                    ' 42, FilingRef 42 and a returned id of 42.
                    iSource.SourceID = objCBL.MaxSourceCloozeIDGet() + 1
                    iSource.UpdateDate = Now.Date
                    iSource.UpdatedBy = gstrUserName
                    iSource.LegacyID = 0
                    iSource.FilingRef = iSource.SourceID
                    mintSourceID = iSource.SourceID
                    Call objCBL.SourceManage(frmMain.enmActionTypes.atAdd, iSource)
                    gintLastAddedRecordId = mintSourceID

                    ' Runs after SourceManage, so staged files are saved under the id that was
                    ' just stored.
                    viewDigitalFiles.SaveAll(iSource.SourceID)
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    Dim objCBL As New CBLDoc()
                    ' A zero id means no stored record to update, so the save is refused with a
                    ' message and nothing is written.
                    If iSource.SourceID = 0 Then
                        MsgBox("Document ID is empty, can't save record.",
                                MsgBoxStyle.Exclamation, "Error")
                        Exit Sub
                    End If
                    Call objCBL.SourceManage(frmMain.enmActionTypes.atUpdate, iSource)
                End If
            Case frmMain.enmActionTypes.atDelete
                ' Runs whether or not anything changed.
                MDelete.DeleteSourceByID(iSource.SourceID)
        End Select
    End Sub

    ''' <summary>
    ''' In delete mode it does nothing. Otherwise it requires a title, saves through FormDataGet and
    ''' DataManage, then clears both change flags so the Closing handler does not prompt, and closes
    ''' with DialogResult OK.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            If Me.menmActionType = frmMain.enmActionTypes.atDelete Then
                Exit Sub
            End If
            ' A VB string compared with Nothing using = matches the empty string, so an empty
            ' title blocks the save.
            If txtSourceTitle.Text = Nothing Then
                MsgBox("Please enter Source Title to save record or press Esc button to discard record.",
                            MsgBoxStyle.OkOnly, "Invalid Entry")
                Exit Sub
            End If
            Dim udtSource As CBLDoc.Source = Nothing
            udtSource = FormDataGet()
            DataManage(Me.menmActionType, udtSource)
            mblnValueChange = False
            viewDigitalFiles.ValueChange = False
            mblnIsClosedOK = True
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch oExc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf _
                & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name _
                & ControlChars.CrLf & "Description: " & oExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes straight into mudtSource and returns it rather than building a new record, so the
    ''' form's record always reflects the last read of the controls.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Source
        ' A new record keeps the type passed to ShowModal; an update takes whatever the document
        ' type combo shows.
        mudtSource.DocumentTypeID = IIf(Me.menmActionType = frmMain.enmActionTypes.atAdd, mudtSource.DocumentTypeID, Me.cboDocumentType.SelectedValue)
        mudtSource.UpdateDate = Now.Date
        mudtSource.UpdatedBy = gstrUserName
        mudtSource.SrcNote = Me.txtRemarks.Text.Trim
        mudtSource.PersonName = Me.txtPerson.Text.Trim
        mudtSource.SourceLocation = Me.txtLocation.Text.Trim
        mudtSource.CertificateNumber = Me.txtCertno.Text.Trim
        mudtSource.SourceTitle = Me.txtSourceTitle.Text.Trim
        mudtSource.CDItemNumber = Me.txtItem.Text.Trim
        mudtSource.CDCallNumber = Me.txtCall2.Text.Trim
        mudtSource.SrcRollNum = Me.txtRoll.Text.Trim
        mudtSource.SrcMPub = Me.txtCD.Text.Trim
        mudtSource.SourceLabel = Me.txtLabel.Text.Trim
        mudtSource.BulkCapture = Me.txtQuickCapture.Text.Trim
        mudtSource.CreditLine = Me.txtCreditLine.Text.Trim
        mudtSource.Location = Me.txtURL.Text.Trim
        mudtSource.CDPublYear = Me.txtCDPublYear.Text.Trim
        ' Empty combo text means no selection and is stored as 0; otherwise the bound id from
        ' SelectedValue is used.
        mudtSource.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtSource.CountryID = IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue)
        mudtSource.StateID = IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue)
        mudtSource.CDPublisherID = IIf(cboCDPublisher.Text.Length = 0, 0, cboCDPublisher.SelectedValue)
        mudtSource.IDAR = IIf(cboRepository.Text.Length = 0, 0, cboRepository.SelectedValue)
        mudtSource.MediaTypeID = IIf(cboMediaType.Text.Length = 0, 0, cboMediaType.SelectedValue)

        ' Changing the preferred image alone is enough to mark the record changed.
        If Not mudtSource.DigitalFile = viewDigitalFiles.PreferredImage Then mblnValueChange = True
        mudtSource.DigitalFile = viewDigitalFiles.PreferredImage
        ' FileType is set to "Picture" only when a file is present; an empty preferred image
        ' leaves FileType as it was.
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) Then
            mudtSource.FileType = "Picture"
        End If

        Try
            ' A thumbnail 100 is built only when the picture path exists on disk; otherwise the
            ' previous thumbnail stays.
            If mudtSource.FileType = "Picture" And System.IO.File.Exists(mudtSource.DigitalFile) Then _
                                                    mudtSource.Thumbnail = cDBImage.CreateThumbnailBytes(mudtSource.DigitalFile, 100)
        Catch ex As Exception
            ' The message is shown, but the record is still returned and saved without a new
            ' thumbnail.
            MsgBox("Image file '" + mudtSource.DigitalFile + "' is inaccessible or wrong format.")
        End Try

        Return mudtSource
    End Function

    ''' <summary>
    ''' Merges the view's change flag into the form's. Answering Yes cancels the close so the user
    ''' can save; answering No lets it close, and for a new record discards staged files. The combo
    ''' handler is removed only when the form really closes.
    ''' </summary>
    Private Sub frmSourceCertificate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            mblnValueChange = (mblnValueChange Or Me.viewDigitalFiles.ValueChange)
            If Me.mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf &
                                "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                Else
                    If Me.viewDigitalFiles.ValueChange And Me.menmActionType = frmMain.enmActionTypes.atAdd Then
                        Me.viewDigitalFiles.ClearList()
                    End If
                End If
            End If
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch oExc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf _
                & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name _
                & ControlChars.CrLf & "Description: " & oExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnRepository_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' -1 tells OpenRepository to open the repository form in add mode.
        OpenRepository(-1)
    End Sub

    ''' <summary>
    ''' If there are changes outside delete mode, the record is saved first, because the report is
    ''' run by source id. Example: a new record is saved as 42, mudtSource takes that id, and the
    ''' mode becomes update, so a later Exit updates 42 instead of adding again.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReport.Click
        Try
            If (Me.mblnValueChange And (Not (Me.menmActionType = frmMain.enmActionTypes.atDelete))) Then
                If (Me.txtSourceTitle.Text = Nothing) Then
                    MsgBox("Please enter Source Title to save record or press Esc button to discard record.", MsgBoxStyle.OkOnly, "Invalid Entry")
                    Return
                End If
                Dim oSource As CBLDoc.Source
                oSource = Nothing
                oSource = Me.FormDataGet
                Me.DataManage(Me.menmActionType, oSource)
                Me.mudtSource = oSource
                Me.CurrentActionType = frmMain.enmActionTypes.atUpdate
                Me.mblnValueChange = False
            End If
            ' The Finally block always sets the cursor back to Default, even after the Catch sets
            ' it to Arrow.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim frmReportWindow As New frmReportView
            ' With no unsaved changes, the report runs on the id already held in mudtSource.
            frmReportWindow.ShowSourceReport("Sources\Certificate", Me.mudtSource.SourceID)
            Exit Sub
        Catch oExc As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox(("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name & ControlChars.CrLf & "Description: " & oExc.Message), MsgBoxStyle.Critical, "Error")
            Exit Sub
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive exact match of one format name against a list; an empty list gives False.
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats() As String) As Boolean
        ftype = ftype.ToLower
        For Each format As String In formats
            If (ftype = format.ToLower) Then
                Return True
            End If
        Next format
        Return False
    End Function

    ''' <summary>
    ''' Checks StringFormat, then UnicodeText, then Text, and uses the first one present. Text
    ''' dropped on an empty box replaces it; otherwise it is appended after a line break, e.g. "abc"
    ''' plus "def" gives "abc", newline, "def". A drop with only file data adds nothing.
    ''' </summary>
    Private Sub txtQuickCapture_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragDrop
        Try
            Dim blnHandled As Boolean = False
            If (e.Data.GetDataPresent(DataFormats.StringFormat)) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.StringFormat).ToString
                    blnHandled = True
                Else
                    'we add info from drag & drop to existing entered info with line break 
                    Me.txtQuickCapture.Text = Me.txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.StringFormat).ToString
                    blnHandled = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.UnicodeText)
                    blnHandled = True
                Else
                    'we add info from drag & drop to existing entered info with line break 
                    Me.txtQuickCapture.Text = Me.txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.UnicodeText)
                    blnHandled = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                If Me.txtQuickCapture.Text = String.Empty Then
                    Me.txtQuickCapture.Text = e.Data.GetData(DataFormats.Text)
                    blnHandled = True
                Else
                    'we add info from drag & drop to existing entered info with line break 
                    Me.txtQuickCapture.Text = Me.txtQuickCapture.Text & ControlChars.NewLine & e.Data.GetData(DataFormats.Text)
                    blnHandled = True
                End If
            End If
        Catch oExc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf _
                & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name _
                & ControlChars.CrLf & "Description: " & oExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the drop effect from the formats offered and the effects the source allows. A URL
    ''' format gets Link. String or text data gets Copy when the CtrlMask key bit is set, otherwise
    ''' the first allowed of Copy, Link and Move.
    ''' </summary>
    Private Sub txtQuickCapture_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtQuickCapture.DragEnter
        Dim DragDropEff As DragDropEffects = e.AllowedEffect 'we should check what we can do with this drag & drop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If (DragDropEff And DragDropEffects.All) = DragDropEffects.All Then
                e.Effect = DragDropEffects.All
            ElseIf DragDropEff And DragDropEffects.Copy <> 0 Then
                e.Effect = DragDropEffects.Copy
            ElseIf DragDropEff And DragDropEffects.Move <> 0 Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent("UniformResourceLocator", e.Data.GetFormats()) Then
            'copy from browser URL
            e.Effect = DragDropEffects.Link
        ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy 'try to make copy
            ElseIf (DragDropEff And DragDropEffects.Copy) <> 0 Then
                e.Effect = DragDropEffects.Copy
            ElseIf (DragDropEff And DragDropEffects.Link) <> 0 Then
                e.Effect = DragDropEffects.Link
            ElseIf (DragDropEff And DragDropEffects.Move) <> 0 Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf getDataPresent(DataFormats.Text, e.Data.GetFormats()) Or
               getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats()) Then
            'copy from browser URL text
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy 'try to make copy
            ElseIf (DragDropEff And DragDropEffects.Copy) <> 0 Then
                e.Effect = DragDropEffects.Copy
            ElseIf (DragDropEff And DragDropEffects.Link) <> 0 Then
                e.Effect = DragDropEffects.Link
            ElseIf (DragDropEff And DragDropEffects.Move) <> 0 Then
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the form is visible and shows the stored picture only when both a file and the
    ''' "Picture" type are present.
    ''' </summary>
    Private Sub frmSourceCertificate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'show blob picture
        If Not String.IsNullOrEmpty(mudtSource.DigitalFile) And mudtSource.FileType = "Picture" Then _
                    viewDigitalFiles.PictureShow(mudtSource.DigitalFile)
    End Sub

    ''' <summary>
    ''' iID is converted to Integer; -1 opens the repository form in add mode, and any other value
    ''' opens it in update mode. The combo is refreshed only when that form closed OK and intRepoID
    ''' is not -1 after the call.
    ''' </summary>
    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Try
            Dim intRepoID As Integer = iID
            Dim frmTemp As New frmRepository
            If intRepoID = -1 Then
                frmTemp.ShowModal(frmMain.enmActionTypes.atAdd, intRepoID, False)
            Else
                frmTemp.ShowModal(frmMain.enmActionTypes.atUpdate, intRepoID, False)
            End If
            If frmTemp.IsClosedOK And intRepoID > -1 Then
                ' The whole list is reloaded and rebound before SelectedValue is set, so a newly
                ' added repository id is in the list when it is selected.
                mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")

                cboRepository.SelectedValue = intRepoID
            End If
            frmTemp.Close()
            frmTemp = Nothing
        Catch oExc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf _
                & "Source: " & oExc.TargetSite.ReflectedType.Name & "." & oExc.TargetSite.Name _
                & ControlChars.CrLf & "Description: " & oExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Moves focus to the text box of the chosen bottom tab so typing can start at once.
    ''' </summary>
    Private Sub uitabBottom_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles uitabBottom.SelectedTabChanged
        If Me.UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf Me.UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles entering the tab control without changing tab, which SelectedTabChanged does not
    ''' cover.
    ''' </summary>
    Private Sub uitabBottom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uitabBottom.Enter
        If Me.UiTabPageCapture.Selected Then
            txtQuickCapture.Focus()
        ElseIf Me.UiTabPageRemarks.Selected Then
            txtRemarks.Focus()
        End If
    End Sub

End Class
