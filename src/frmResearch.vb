' Edits one research-log document record and the people or businesses linked to it, in a modal
' dialog opened through ShowModal. In add mode the record is inserted as soon as the dialog opens,
' so its ID exists for the digital-files view and for links, and the Closing handler deletes it
' again if the user leaves without saving. The form keeps the record in mudtDocument and moves it
' to and from the controls with FormDataFill and FormDataGet. DataManage adds and updates the
' record only when the mblnValueChange flag is set. The link grid shows either people or
' businesses according to menmGridMode, which the radio buttons switch, and GridFill rebinds it
' after every link change using a layout that SaveLayout and LoadLayout keep in ghtSettings under
' one key per mode.
Imports System.Data
Imports System.Data.OleDb
Imports Devart.Data.SQLite
Imports Janus.Windows.GridEX
Imports System.Windows

''' <summary>
''' The two interfaces are met by OpenSource and OpenRepository, which the source and repository
''' buttons also call with -1 to create a new entry.
''' </summary>
Public Class frmResearch
    Implements IEsourceHoster, IErepositoryHoster

    Private Const MODULE_NAME As String = "frmResearch"

    ''' <summary>
    ''' Current mode of the dialog. The Closing handler branches on it, and cmdExit_Click switches
    ''' an add to atUpdate once the record has been saved, so a close after saving no longer deletes
    ''' the record.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    ''' <summary>
    ''' The document being edited. FormDataGet writes the controls into this same variable and
    ''' returns it, and DataManage receives it ByRef, so the ID assigned on insert is kept here for
    ''' links, reports and deletion.
    ''' </summary>
    Private mudtDocument As CBLDoc.Document

    ''' <summary>
    ''' Dirty flag. It gates the add and update writes in DataManage, is set by every link change on
    ''' this form, and is OR-ed with the digital-files view's own flag when the form closes.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Shared link helper that GridFill and ShowTemplate use to read business link data.
    ''' </summary>
    Private mclsLink As New CBLLink
    Private mdsLinkToBusiness As New DataSet
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' Selects whether grdLink shows people links or business links; GridFill, linking, unlinking,
    ''' new records and the layout keys all branch on it.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum
    Private menmDocType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Document ID used by the grid queries; -1 until a record is loaded or inserted. In add mode
    ''' DataManage replaces it with the newly allocated ID.
    ''' </summary>
    Private mintDocumentID As Integer
    ''' <summary>
    ''' Stays False until ShowModal finishes its setup, so the radio-button handlers ignore check
    ''' changes made while the controls are being cleared and filled.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    ''' <summary>
    ''' Link ID of the detail form last opened from the grid or created by btnNew_Click.
    ''' </summary>
    Private mintDetailID As Integer = -1
    ''' <summary>
    ''' True once a detail form has been opened in the current grid mode. It enables the offer to
    ''' copy the previous detail and is reset when the mode changes.
    ''' </summary>
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' Link ID of the last detail form opened, or -1. It is the copy source passed to the next
    ''' detail form, and it is reset to -1 when that link is removed.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    Private mstrEventName As String
    Private mclsDict As New CBLDictionary

    ''' <summary>
    ''' Source and repository lists from the dictionary. They back the two combos and are fetched
    ''' again after a source or repository is edited.
    ''' </summary>
    Public mdsSource As New DataSet
    Public mdsEvent As New DataSet
    Public mdsRepository As DataSet
    Private mdsMonth As New DataSet
    ''' <summary>
    ''' The sort key and the column hashtable are both set to Nothing on each grid-mode change.
    ''' </summary>
    Private clsSortKey As GridEXSortKey
    Private enmSortOrder As SortOrder
    Private intColIndex As Integer
    Private htCol As Hashtable

    ''' <summary>
    ''' Entry point: stores the type, mode and ID, prepares the form for that mode and then blocks
    ''' in ShowDialog until the dialog closes. A delete request returns before the form is shown.
    ''' </summary>
    Public Sub ShowModal(ByVal DocType As CBLDoc.DocTypeEnum, ByVal ActionType As frmMain.enmActionTypes, Optional ByVal DocumentID As Integer = -1)
        'Initialize screen
        menmDocType = DocType
        mintDocumentID = DocumentID
        menmActionType = ActionType

        ' Attaches the combo edit-box handlers; the Closing handler detaches them again unless the
        ' close is cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                ' In add mode the controls are cleared first so FormDataGet reads empty values.
                ' The flag is forced True so DataManage really inserts, which gives the record an
                ' ID before anything else needs it.
                ControlsInit()
                mudtDocument = FormDataGet()
                mblnValueChange = True
                DataManage(frmMain.enmActionTypes.atAdd, mudtDocument)
                ' The digital-files view is bound to the freshly assigned ID, which is why the
                ' insert has to come before this call.
                Me.DigitalFilesView.LoadView(mudtDocument.ID, DigitalFilesView.eRefType.Document, Nothing, "")

            Case frmMain.enmActionTypes.atUpdate
                Dim clsDoc As New CBLDoc
                ' Loads the stored record. For any file type other than Picture, the File and
                ' FileType fields are blanked in memory before the form is filled.
                mudtDocument = clsDoc.DocumentGet(menmDocType, DocumentID)
                If mudtDocument.FileType <> "Picture" Then
                    mudtDocument.File = ""
                    mudtDocument.FileType = ""
                End If
                Me.DigitalFilesView.LoadView(mudtDocument.ID, DigitalFilesView.eRefType.Document, Nothing, "")
                ' ControlsInit clears all controls and loads the combos, so it must run before
                ' FormDataFill or the combos would have no items for SelectedValue to match.
                ControlsInit()
                FormDataFill(mudtDocument)
                mblnValueChange = False

            Case frmMain.enmActionTypes.atDelete
                ' Delete mode shows nothing here; deleting from the open form goes through
                ' btnDelete_Click instead.
                Exit Sub
        End Select

        ' Setting the property also enables the controls, fixes the grid to people mode and fills
        ' the grid, so it runs after the document ID is known.
        CurrentActionType = ActionType

        ' Cleared just before the dialog shows, so only changes made after this point make the
        ' form dirty.
        mblnValueChange = False
        mbFormLoaded = True
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Add and update write only when mblnValueChange is True; delete always runs. For an add, the
    ''' new ID is the current maximum document ID plus one, so a maximum of 57 gives 58. That ID is
    ''' stored in mintDocumentID, written into Document and recorded in gintLastAddedRecordId.
    ''' </summary>
    Private Sub DataManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Document As CBLDoc.Document)
        '---------------------------------------------------
        'Purpose:   Manage Documents table record.
        'Accepts:   ActionType - action type
        '           Document - document record
        '---------------------------------------------------
        Dim clsDoc As CBLDoc
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                If mblnValueChange Then
                    'Add record.
                    clsDoc = New CBLDoc
                    mintDocumentID = clsDoc.MaxDocIDGet() + 1
                    Document.ID = mintDocumentID
                    clsDoc.DocumentManage(ActionType, Document)
                    gintLastAddedRecordId = mintDocumentID
                End If
            Case frmMain.enmActionTypes.atUpdate
                If mblnValueChange Then
                    'Update record.
                    clsDoc = New CBLDoc
                    clsDoc.DocumentManage(ActionType, Document)
                End If
            Case frmMain.enmActionTypes.atDelete
                'Delete record.
                clsDoc = New CBLDoc
                clsDoc.DocumentManage(ActionType, Document)
        End Select
    End Sub

    ''' <summary>
    ''' Clears every control, applies the text length limits and reloads both dictionary combos with
    ''' fresh data from the database.
    ''' </summary>
    Private Sub ControlsInit()
        '---------------------------------------------------------
        'Purpose:   Populate dropdown list boxes.
        'Comments:  Clear form data -> clear added to form.
        '---------------------------------------------------------
        'Clear all controls.
        MCommon.FormDataClear(Me)

        'Set textbox maxlength.
        txtSearchObjective.MaxLength = 255
        txtTimePeriod.MaxLength = 50
        txtSD.MaxLength = 50
        txtDescription.MaxLength = 65535

        'Get data from the database.
        mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
        mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)

        'Load combos.
        ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
        ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
    End Sub

    ''' <summary>
    ''' Besides clearing the controls, this drops mudtDocument, so after a delete nothing on the
    ''' form still refers to the removed record.
    ''' </summary>
    Public Sub FormDataClear()
        '---------------------------------------------------------
        'Purpose:   Set controls to a default state.
        '---------------------------------------------------------
        Call MCommon.FormDataClear(Me)
        mudtDocument = Nothing
    End Sub

    Private Sub FormDataFill(ByVal Document As CBLDoc.Document)
        '---------------------------------------------------------
        'Purpose:   Fill form controls with data.
        'Accepts:   Document - user-defined data type record
        '---------------------------------------------------------
        'Populate controls.
        cboSource.SelectedValue = IIf(Document.TitleID = 0, Nothing, Document.TitleID)
        cboRepository.SelectedValue = IIf(Document.RepositoryID = 0, Nothing, Document.RepositoryID)
        txtDescription.Text = Document.Description
        ' ED is shown in the time-period box and SD in the log-ID box, and FormDataGet writes them
        ' back the same way round.
        txtTimePeriod.Text = Document.ED
        txtSD.Text = Document.SD
        txtSearchObjective.Text = Document.SearchObjective
        txtRoll.Text = Document.Roll

        'Set the update info on the form
        If Document.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Document.UpdatedBy & " " & Document.UpdateDate
        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into mudtDocument and returns it. File and FileType are always written
    ''' as empty, UpdateDate is today with no time part, and UpdatedBy is the current user.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        '---------------------------------------------------------
        'Purpose:   Get form data.
        'Returns:   Data in CBLDoc.Document user-defined type
        'Notes:     Always update mudtDocument.ID prior to calling
        '           this function.
        '---------------------------------------------------------
        mudtDocument.ID = mintDocumentID

        ' A PersonalFileID is generated once and then kept in mudtDocument, so later calls reuse
        ' it. It is also the value passed to GetPFNCount next to the log ID.
        If String.IsNullOrEmpty(mudtDocument.PersonalFileID) Then
            mudtDocument.PersonalFileID = Guid.NewGuid().ToString
        End If

        mudtDocument.File = ""
        mudtDocument.ED = txtTimePeriod.Text
        mudtDocument.SD = txtSD.Text
        mudtDocument.Description = txtDescription.Text
        mudtDocument.SearchObjective = txtSearchObjective.Text

        ' An empty combo text stores 0 whatever SelectedValue holds, matching the rule
        ' FormDataFill uses, where 0 means none.
        mudtDocument.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)
        mudtDocument.Roll = txtRoll.Text
        mudtDocument.RepositoryID = IIf(cboRepository.Text.Length = 0, 0, cboRepository.SelectedValue)

        ' The record type always follows the type given to ShowModal, not any value already stored
        ' in the record.
        mudtDocument.DocumentTypeID = menmDocType
        mudtDocument.FileType = ""
        mudtDocument.UpdateDate = Now.Date
        mudtDocument.UpdatedBy = gstrUserName

        Return mudtDocument
    End Function

    ''' <summary>
    ''' Setting this property has side effects: it switches the controls on or off, forces the grid
    ''' to people mode and refills it, and clears the update label for add and delete.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes

        Get
            Return menmActionType
        End Get
        Set(ByVal enmValue As frmMain.enmActionTypes)
            Select Case enmValue
                Case frmMain.enmActionTypes.atAdd
                    menmActionType = frmMain.enmActionTypes.atAdd
                    menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                    FormControlsEnabled = True
                    lblUpdated.Text = ""
                    GridFill()

                Case frmMain.enmActionTypes.atUpdate
                    menmActionType = frmMain.enmActionTypes.atUpdate
                    FormControlsEnabled = True
                    menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
                    GridFill()

                ' After every control is disabled, Cancel is re-enabled so the form can still be
                ' closed.
                Case frmMain.enmActionTypes.atDelete
                    menmActionType = frmMain.enmActionTypes.atDelete
                    FormControlsEnabled = False
                    btnCancel.Enabled = True
                    lblUpdated.Text = ""
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter reports only txtRoll's state. The setter walks just the form's top-level
    ''' controls; under Windows Forms, controls inside containers follow their container.
    ''' </summary>
    Private Property FormControlsEnabled() As Boolean

        Get
            Return txtRoll.Enabled
        End Get
        Set(ByVal bValue As Boolean)
            '-------------------------------------------
            'Purpose:   Set controls on form enabled or
            '           disabled depending on 
            '           caller's attitude.
            'Accepts:   bValue as boolean
            '-------------------------------------------
            Dim ctlControl As New Control
            For Each ctlControl In Me.Controls
                ctlControl.Enabled = bValue
            Next
        End Set
    End Property

    ''' <summary>
    ''' After confirmation, the list of attached digital files is cleared before the record is
    ''' deleted, then the form is reset and put into delete mode. Delete mode makes the Closing
    ''' handler skip every save and discard branch, so closing does not touch the database again.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("You are about to delete document record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete record.") = MsgBoxResult.Yes Then
                Me.DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtDocument)
                ' Clearing the flag before Close keeps any dirty state out of the closing logic.
                mblnValueChange = False

                'Clear all form data.
                FormDataClear()

                'Update applicaton toolbar and menu state.
                CurrentActionType = frmMain.enmActionTypes.atDelete

                Me.Close()
            End If

        Catch ex As Exception
            ' Errors are shown with the type and method from TargetSite plus the message, and the
            ' form stays open.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Saves and closes unless the form is in delete mode, in which case the button does nothing.
    ''' Two optional checks on the log ID in txtSD are driven by settings flags, and answering No to
    ''' either leaves the form open without saving.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim enmActionType As frmMain.enmActionTypes = menmActionType
        Dim dResult As DialogResult
        Try
            If menmActionType <> frmMain.enmActionTypes.atDelete Then
                ' The ghtSettings values are used directly as Boolean switches here.
                If ghtSettings("Warn for missing PFN") AndAlso (txtSD.Text = "") Then
                    dResult = MessageBox.Show("Warning:  You have not entered a Log ID." & vbCrLf & _
                                              "Do you want to save the record without any value?", _
                                              "Warning", _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                    If dResult = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
                If ghtSettings("Warn for dupl PFN") Then
                    Dim objDoc As New CBLDoc
                    ' GetPFNCount receives the trimmed log ID and this record's PersonalFileID;
                    ' any count above zero triggers the duplicate warning.
                    Dim intPFNCnt As Integer = objDoc.GetPFNCount(txtSD.Text.Trim, mudtDocument.PersonalFileID)
                    If intPFNCnt > 0 Then
                        'Ask whether to save the record with duplicate key.
                        dResult = MessageBox.Show("Warning:  The Log ID you have entered has already been used." & vbCrLf & _
                                               "Do you want to save the record with the duplicate value?", _
                                               "Warning", _
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                        If dResult = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' The grid layout is saved before the record, so the settings hold the layout of
                ' the mode currently shown.
                SaveLayout()
                ' An add was already inserted when the form opened, so saving it is an update.
                ' Keeping atUpdate here also stops the Closing handler from deleting the record.
                menmActionType = frmMain.enmActionTypes.atUpdate
                ' DataManage still writes only if mblnValueChange is True, so an untouched form
                ' closes without a database write.
                DataManage(menmActionType, FormDataGet)
                mblnValueChange = False
                ' Both dirty flags are cleared so the Closing handler raised by Close does not ask
                ' to save again.
                Me.DigitalFilesView.ValueChange = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As OleDbException
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Decides what happens to unsaved work on every close, including closes started by the
    ''' buttons. Update mode offers to save, add mode either discards or keeps the record, and
    ''' delete mode passes straight through. Setting e.Cancel keeps the dialog open.
    ''' </summary>
    Private Sub frmDocuments_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim dResult As DialogResult
        Try
            'Check unsaved data.
            mblnValueChange = (mblnValueChange Or Me.DigitalFilesView.ValueChange)
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    ' If the user declines to save, the form closes without writing. When the user
                    ' does want to save, the log-ID warnings below can still cancel the close.
                    If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                           "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        If ghtSettings("Warn for missing PFN") AndAlso (txtSD.Text = "") Then
                            dResult = MessageBox.Show("Warning:  You have not entered a Log ID." & vbCrLf & _
                                                      "Do you want to save the record without any value?", _
                                                      "Warning", _
                                                      MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                            If dResult = Windows.Forms.DialogResult.No Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                        If ghtSettings("Warn for dupl PFN") Then
                            Dim objDoc As New CBLDoc
                            Dim intPFNCnt As Integer = objDoc.GetPFNCount(txtSD.Text.Trim, mudtDocument.PersonalFileID)

                            If intPFNCnt > 0 Then
                                'Ask whether to save the record with duplicate key.
                                dResult = MessageBox.Show("Warning:  The Log ID you have entered has already been used." & vbCrLf & _
                                                       "Do you want to save the record with the duplicate value?", _
                                                       "Warning", _
                                                       MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                                If dResult = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        SaveLayout()
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                    End If
                End If

            ElseIf (menmActionType = frmMain.enmActionTypes.atAdd) And (mblnValueChange = True) Then
                ' An add that was changed but never saved: Yes discards it by clearing the file
                ' list and deleting the record inserted at open, and No cancels the close.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    Me.DigitalFilesView.ClearList()
                    DataManage(frmMain.enmActionTypes.atDelete, mudtDocument)
                Else
                    e.Cancel = True
                End If

            ElseIf (menmActionType = frmMain.enmActionTypes.atAdd) And (Not mblnValueChange) Then
                ' An add with no changes: the record inserted at open is deleted without asking.
                DataManage(frmMain.enmActionTypes.atDelete, mudtDocument)
            End If

            'Remove handler from edit control.
            If Not e.Cancel Then
                ' Handlers are detached only when the form really closes, since after a cancelled
                ' close the dialog is still in use.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As OleDbException
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Link People/Business to Documents.
#Region " Link People/Business to Documents. "
    ''' <summary>
    ''' Shows frmLink with all people or all businesses, then links every chosen ID to this
    ''' document: people through CBLCensus with the document type, and businesses through CBLLink.
    ''' LinkIDs is a comma-separated list, so "12,30" gives two links, and the grid then selects the
    ''' row for 12.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        'Link people/business to document or source.
        Dim saLink() As String
        Dim frmLink As frmLink
        Dim dsData As New DataSet
        Dim clsCommon As New CBLCommon
        Dim clsLink As New CBLLink

        Try
            'Initialize the Link form and get data that is represented in Left-side list.
            frmLink = New frmLink

            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    dsData = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmLink.ShowModal(dsData, "", "", "People")
                    'link people to documents
                    Dim intTransResult As Integer
                    Dim clsCensus As New CBLCensus
                    ' An empty LinkIDs means the user linked nothing, so no link calls run and the
                    ' dirty flag stays as it was.
                    If frmLink.LinkIDs.Length > 0 Then
                        saLink = frmLink.LinkIDs.Split(CType(",", Char))
                        For Each sID As String In saLink
                            intTransResult = clsCensus.CensusLink(menmDocType, mudtDocument.ID, CInt(sID), "People", -1)
                            mblnValueChange = True
                        Next
                    End If

                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    dsData = clsCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                    frmLink.ShowModal(dsData, "", "", "Business")
                    Dim intTransResult As Integer
                    If frmLink.LinkIDs.Length > 0 Then

                        'link business to documents
                        saLink = frmLink.LinkIDs.Split(CType(",", Char))
                        For Each sID As String In saLink
                            intTransResult = clsLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, mudtDocument.ID, CInt(sID), -1)
                            mblnValueChange = True
                        Next
                    End If

            End Select

            'Fill grid and set the focus on the first row of the grid.
            GridFill()
            'Focus on appropriate row in the grid
            If frmLink.LinkIDs.Length > 0 Then
                Dim rowPersonLink As GridEXRow

                ' saLink is assigned only when LinkIDs is non-empty, and this block runs under the
                ' same test, so saLink(0) is always set here.
                For Each rowPersonLink In grdLink.GetRows()
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        If rowPersonLink.Cells("PersonID").Value = saLink(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(rowPersonLink.Position)
                            grdLink.Row = rowPersonLink.Position
                            Exit For
                        End If
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        If rowPersonLink.Cells("BusinessID").Value = saLink(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(rowPersonLink.Position)
                            grdLink.Row = rowPersonLink.Position
                            Exit For
                        End If
                    End If
                Next
                grdLink.Select()
            End If

            ' The link form and the data set are released explicitly, and a garbage collection is
            ' forced before the handler returns.
            frmLink.Dispose()
            frmLink = Nothing
            dsData.Dispose()
            dsData = Nothing
            clsLink = Nothing
            clsCommon = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected grid link. If that link was the copy source for the next detail form,
    ''' mintPrevDetailId is reset so a removed link is never offered as previous data. The dirty
    ''' flag is set and the grid refilled even when nothing was selected.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try
            If grdLink.SelectedItems.Count > 0 Then
                Dim intIDtoDelete As Integer = grdLink.GetRow.Cells("ID").Value
                If mintPrevDetailId = intIDtoDelete Then
                    mintPrevDetailId = -1
                End If
                UnLinkRecord(intIDtoDelete)
            End If
            mblnValueChange = True
            GridFill()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail form for the clicked link row, passing the link ID and a copy source. The
    ''' copy source is the previous detail's link ID only when this row differs from the one opened
    ''' last, a detail form has already been opened in this grid mode and FillDetails returns True.
    ''' For people, the row must also have its Details box unchecked. Otherwise -1 is passed.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick
        Dim intIDNew As Integer = -1

        'Determine if selected record has any details, to see if the previous data should be offered
        Dim blnIsEmptyDetails As Boolean = False
        Dim intID As Integer
        Dim intRowPos As Integer
        Dim strNew As String
        Dim frmPeople As frmResearchPeople
        Dim frmBusiness As frmResearchBusiness
        Try
            intRowPos = grdLink.Row

            'Handle Link from Documents to People.
            If grdLink.RowCount > 0 And menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople AndAlso Not grdLink.GetRow() Is Nothing Then
                'Get the FileID.
                intID = grdLink.GetRow.Cells("ID").Value
                mintDetailID = grdLink.GetRow.Cells("ID").Value
                strNew = grdLink.GetRow.Cells("Given Name").Value & Space(1) & _
                            grdLink.GetRow.Cells("Surname").Value
                blnIsEmptyDetails = Not CBool(grdLink.GetRow.Cells("Details").Value)
                ' FillDetails is reached only when the earlier conditions hold, since AndAlso
                ' stops at the first False. For example, after link 12 was opened, double-clicking
                ' link 15 with Details 0 passes 12 as the copy source if FillDetails returns True.
                If blnIsEmptyDetails AndAlso intID <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                    intIDNew = mintPrevDetailId
                End If

                frmPeople = New frmResearchPeople
                frmPeople.Text = strNew
                frmPeople.ShowModal(Me, intID, intIDNew)
                ' The form that just closed becomes the previous detail for the next open.
                mblnWasOpened = True
                mintPrevDetailId = intID
            End If

            'Handle Link from Documents to Business.
            If grdLink.RowCount > 0 And menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness AndAlso Not grdLink.GetRow() Is Nothing Then
                mintDetailID = grdLink.GetRow.Cells("ID").Value
                intID = grdLink.GetRow.Cells("ID").Value
                strNew = grdLink.GetRow.Cells("Business/Organization Name").Value
                If intID <> mintPrevDetailId AndAlso mblnWasOpened AndAlso FillDetails() Then
                    intIDNew = mintPrevDetailId
                End If

                frmBusiness = New frmResearchBusiness
                frmBusiness.Text = strNew
                frmBusiness.ShowModal(Me, intID, intIDNew)
                mblnWasOpened = True
                mintPrevDetailId = intID
            End If

            ' The grid is refilled after the detail form closes, and the row position captured at
            ' the start is restored, since refilling rebinds the grid.
            GridFill()
            grdLink.Row = intRowPos
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' People links are removed through CBLCensus.CensusUnLink with the document type and the link
    ''' row ID, and business links through CBLLink.UnLink with the link row ID and -1. The grid is
    ''' refilled afterwards, and errors are reported rather than thrown.
    ''' </summary>
    Private Sub UnLinkRecord(ByVal iIDLinkUnLink As Integer)
        Try
            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    Dim clsCensus As New CBLCensus
                    Dim intTransResult As Integer = clsCensus.CensusUnLink(menmDocType, iIDLinkUnLink)
                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    Dim clsLinkRL As New CBLLink
                    Dim intTransResult As Integer = clsLinkRL.UnLink(CBLLink.LinkTypeEnum.ltDocumentToBusiness, iIDLinkUnLink, -1)
            End Select
            GridFill()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region


    'Grid Fill
#Region " Grid Fill "
    ''' <summary>
    ''' Reloads the link grid for the current mode from the database using mintDocumentID.
    ''' LoadLayout runs first and leaves CurrentLayout Nothing unless a saved layout exists, so the
    ''' default columns, captions, widths and sort are built only when the user has no saved layout.
    ''' </summary>
    Private Sub GridFill()
        LoadLayout()

        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            Dim clsCensus As New CBLCensus
            mdsLinkToPeople = clsCensus.CensusLinkDataGet(menmDocType, mintDocumentID, "People")

            With grdLink
                .SetDataBinding(mdsLinkToPeople, mdsLinkToPeople.Tables(0).TableName)

                If .CurrentLayout Is Nothing Then

                    'Retrieve grid structure.
                    .RetrieveStructure()

                    'Set grid Column visible.
                    GridColumnsVisibilitySet(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", Nothing)

                    'Set Grid columns names.
                    GridColumnsHeaderSubstitute(grdLink, "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details", "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details")
                    ' Details is shown as a check box over 0 and 1 values; grdLink_DoubleClick
                    ' reads the same cell with CBool.
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1
                    'Set Grid columns width.
                    MCommon.SetPeopleGridColumnWidth(grdLink, True, 0, "Line")

                    'Sort grid.
                    MCommon.SortGridByColumn(grdLink, "Surname,Given Name", SortOrder.Ascending)

                End If
            End With

        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            ' Business links come through the shared mclsLink instance, while people links come
            ' through a new CBLCensus with the document type.
            mdsLinkToBusiness = mclsLink.LinkDataGet(CBLLink.LinkTypeEnum.ltDocumentToBusiness, mintDocumentID)
            With grdLink
                .SetDataBinding(mdsLinkToBusiness, mdsLinkToBusiness.Tables(0).TableName)

                If .CurrentLayout Is Nothing Then
                    'Retrieve grid structure.
                    .RetrieveStructure()
                    'Set grid Column visible.
                    MCommon.GridColumnsVisibilitySet(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", Nothing)

                    'Set Grid columns names.
                    MCommon.GridColumnsHeaderSubstitute(grdLink, "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details", "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details")
                    .RootTable.Columns("Details").ColumnType = ColumnType.CheckBox
                    .RootTable.Columns("Details").CheckBoxFalseValue = 0
                    .RootTable.Columns("Details").CheckBoxTrueValue = 1

                    'Set Grid columns width.
                    MCommon.SetBusinessGridColumnWidth(grdLink, True, 0, "Line")

                    'Sort grid.
                    MCommon.SortGridByColumn(grdLink, "Business/Organization Name", SortOrder.Ascending)
                End If
            End With
        End If
        'Remove the automatic selection of the item in the grid.
        If grdLink.SelectedItems.Count > 0 Then
            ' Binding selects a row automatically, so the first selected item is removed and
            ' nothing looks picked until the user chooses.
            grdLink.SelectedItems.Remove(grdLink.SelectedItems(0))
        End If
    End Sub


#End Region


    'Load Research Log Template.
#Region " Load Research Log Template "
    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        ' The source button opens an empty source editor by calling OpenSource with -1.
        OpenSource(-1)
    End Sub

    ''' <summary>
    ''' Lets the user pick a document type in frmTemplate. If the dialog closes with OK, this
    ''' record's source, digital-file links, personal file number and linked people and business IDs
    ''' are copied into global template variables before OpenTemplate is called. gblnUseTemplate is
    ''' True only for the duration of that call.
    ''' </summary>
    Private Sub ShowTemplate()
        Dim enmDocType As CBLDoc.DocTypeEnum

        Dim clsTemplate As New frmTemplate
        clsTemplate.ShowDialog()
        If clsTemplate.IsClosedOK Then
            enmDocType = clsTemplate.DocumentType
            'Clear Template Variables...
            gblnUseTemplate = True
            ' An empty source selection becomes 0, the same value the document fields use for
            ' none.
            gintTemplateSourceID = IIf(cboSource.SelectedValue Is Nothing, 0, cboSource.SelectedValue)
            gcollectTemplateDigitalFiles = Me.DigitalFilesView.FileLinks
            gstrTemplatePersonalFileID = txtRoll.Text

            'Push Linked People
            Dim dr As DataRow
            Dim intRow As Integer
            Dim cCensus As New CBLCensus
            ' Links are read again from the database rather than taken from the grid, so both
            ' people and businesses are captured whichever mode the grid shows.
            mdsLinkToPeople = cCensus.CensusLinkDataGet(menmDocType, mintDocumentID, "People")
            If mdsLinkToPeople.Tables(0).Rows.Count > 0 Then
                intRow = 0
                ' The array is sized to the row count, so 3 linked people give indexes 0 to 2.
                ' With no rows, the global is set to Nothing instead of an empty array.
                ReDim gaintTemplateLinkedPeople(mdsLinkToPeople.Tables(0).Rows.Count - 1)
                For Each dr In mdsLinkToPeople.Tables(0).Rows

                    gaintTemplateLinkedPeople(intRow) = dr("PersonID")
                    intRow += 1
                Next dr
            Else
                gaintTemplateLinkedPeople = Nothing
            End If

            'Push Linked Business
            mdsLinkToBusiness = mclsLink.LinkDataGet(CBLLink.LinkTypeEnum.ltDocumentToBusiness, mintDocumentID)
            If mdsLinkToBusiness.Tables(0).Rows.Count > 0 Then
                ReDim gaintTemplateLinkedBusiness(mdsLinkToBusiness.Tables(0).Rows.Count - 1)
                Dim intRow2 As Integer = 0
                Dim dr2 As DataRow
                For Each dr2 In mdsLinkToBusiness.Tables(0).Rows

                    ' Business IDs are read from the second column by position, whereas people are
                    ' read by the PersonID column name.
                    gaintTemplateLinkedBusiness(intRow2) = dr2(1)
                    intRow2 += 1
                Next dr2
            Else
                gaintTemplateLinkedBusiness = Nothing
            End If

            'Open template
            OpenTemplate(enmDocType)
            'Force Refresh
            gblnUseTemplate = False
        End If
        ' The template dialog is closed whether or not the user confirmed.
        clsTemplate.Close()
       
    End Sub
#End Region

    'Page buttons
#Region " Page Buttons "

    'Research Log - Warn for all missing needed Fields
    Private Sub btnTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemplate.Click
        ' Before opening the template picker, checks the personal file number in txtRoll with the
        ' same settings switches the exit path uses for the log ID; answering No to either warning
        ' stops here. The record itself is not saved by this handler.
        Try
            'Check if the Personal file # exists.
            If ghtSettings("Warn for missing PFN") AndAlso (txtRoll.Text = "") Then
                Dim dResult As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbCrLf & _
                                      "Do you want to save the record without any value?", _
                                      "Warning", _
                                      MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                If dResult = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            'Check if the Personal File Number has duplicates, then let the user check before saving the record.
            If ghtSettings("Warn for dupl PFN") Then
                Dim intIsNewRecord As Integer = 0
                If menmActionType = frmMain.enmActionTypes.atUpdate Then
                    intIsNewRecord = 1
                Else
                    intIsNewRecord = 0
                End If
                Dim objDoc As New CBLDoc
                ' The duplicate count uses the trimmed personal file number and this record's
                ' PersonalFileID.
                Dim intPFNCnt As Integer = objDoc.GetPFNCount(txtRoll.Text.Trim,
                                                              mudtDocument.PersonalFileID)

                If intPFNCnt > 0 Then
                    'Ask whether to save the record with duplicate key.
                    Dim dResult As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbCrLf & _
                                           "Do you want to save the record with the duplicate value?", _
                                           "Warning", _
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                    If dResult = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            'Open the template.
            ShowTemplate()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The report reads saved data, so pending changes are written first, and a missing log ID
    ''' blocks both the save and the report. The report path follows the grid mode, business or
    ''' people.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            'Check is current record is saved, if not - show warning message
            If mblnValueChange Then
                If txtSD.Text = "" Then
                    'New record - can't be saved if log id is not entered and report data requires saved record
                    MsgBox("Please enter a Log ID.", MsgBoxStyle.OkOnly, "Invalid Entry")
                    Exit Sub
                Else
                    DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                End If

            End If

            ' Cleared even when nothing was saved here, since either the save just ran or there
            ' were no changes.
            mblnValueChange = False

            ' The catch also restores the arrow cursor, so an error while opening the report does
            ' not leave the wait cursor showing.
            Me.Cursor = Cursors.WaitCursor
            Dim frmNew As New frmReportView
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                frmNew.ShowResearchLog(mudtDocument.ID, mudtDocument.DocumentTypeID, "Research Logs\Research Log\Business")
            Else
                frmNew.ShowResearchLog(mudtDocument.ID, mudtDocument.DocumentTypeID, "Research Logs\Research Log\People")
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

    'Change grid mode.
#Region " Change grid mode. "
    Private Sub radioPeople_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioPeople.CheckedChanged
        ' Ignored until ShowModal has finished, so check changes during setup do nothing. On
        ' switching, the layout is saved under the old mode's key first, the previous-detail state
        ' and sort data are reset so nothing carries across modes, and the grid is refilled.
        If Not mbFormLoaded Then Exit Sub
        If radioPeople.Checked = True Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub

    Private Sub radioBusiness_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioBusiness.CheckedChanged
        ' Mirror of the people handler for business links; the layout save must come before
        ' menmGridMode changes so the layout is stored under the old mode's key.
        If Not mbFormLoaded Then Exit Sub
        If radioBusiness.Checked = True Then
            SaveLayout()
            menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness
            mblnWasOpened = False
            clsSortKey = Nothing
            htCol = Nothing
            GridFill()
        End If
    End Sub
#End Region

    'Create a new linked Business or People in progress
#Region " New Linked Business or People "
    ''' <summary>
    ''' Creates a blank person or business, links it to this document and at once opens its detail
    ''' form with a name required. OK writes the entered name back to the new record. Any other
    ''' result deletes the record again, and for a business the link is removed first.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim clsCommon As New CBLCommon
        Dim clsLink As New CBLLink
        Dim clsPeople As New CBLPeople
        Dim clsBusiness As New CBLBusiness
        Dim intIDLink As Integer
        Dim intIDNew As Integer = -1
        Dim intPersonID As Integer
        Dim strPerson As String
        Dim udtBusiness As CBLBusiness.Business
        Dim udtPeople As CBLPeople.Person
        Dim clsCensus As CBLCensus
        Try
            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    udtPeople = New CBLPeople.Person
                    udtPeople.Surname = ""
                    udtPeople.Given = ""
                    udtPeople.Prefix = ""
                    udtPeople.Suffix = ""
                    ' New IDs are the current maximum plus one, so a highest PersonID of 204 gives
                    ' 205.
                    udtPeople.PersonID = clsPeople.MaxIDGet() + 1
                    udtPeople.UpdateDate = Now.Date
                    udtPeople.UpdatedBy = gstrUserName
                    clsPeople.PersonAdd(udtPeople)
                    ' intIDLink is the highest link ID plus one, computed before CensusLink
                    ' inserts the link. It is the ID handed to the detail form and searched for in
                    ' the grid afterwards.
                    intIDLink = MCommon.MaxIDGet("tblPeopleFileLinkDocument", "ID") + 1
                    strPerson = "New Person to research"
                    'link people to documents
                    Dim intTransResult As Integer
                    clsCensus = New CBLCensus
                    intTransResult = clsCensus.CensusLink(menmDocType, mudtDocument.ID, udtPeople.PersonID.ToString, "People", -1)
                    mblnValueChange = True

                    ' The copy prompt is offered only when a detail form was already opened in
                    ' this grid mode, and a Yes picks the previous link as the copy source.
                    If mblnWasOpened AndAlso MsgBox("Do you want to fill the detail form with the previous data?", MsgBoxStyle.YesNo, "Copy Data") = MsgBoxResult.Yes Then
                        intIDNew = mintPrevDetailId
                    End If

                    mintDetailID = intIDLink
                    Dim frmPeople As New frmResearchPeople
                    With frmPeople
                        .Text = strPerson
                        ' RequireName is set only for this modal call and reset afterwards.
                        .RequireName = True
                        .ShowModal(Me, intIDLink, intIDNew)
                        .RequireName = False


                        ' Only the surname and given name are copied back from the detail form to
                        ' the person record.
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            udtPeople.Surname = .DetailData.Surname
                            udtPeople.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(udtPeople)
                            mblnWasOpened = True
                            mintPrevDetailId = intIDLink
                        Else
                            ' A cancelled detail form removes the person just created.
                            clsPeople.PersonDelete(udtPeople.PersonID.ToString)
                        End If
                    End With
                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    udtBusiness = New CBLBusiness.Business
                    udtBusiness.BusinessID = clsBusiness.MaxIDGet() + 1
                    udtBusiness.UpdateDate = Now.Date
                    udtBusiness.UpdatedBy = gstrUserName
                    clsBusiness.BusinessAdd(udtBusiness)
                    ' Business links are numbered the same way, from the highest ID in
                    ' tblBusinessFileLink.
                    intIDLink = MCommon.MaxIDGet("tblBusinessFileLink", "ID") + 1
                    strPerson = "New Business to research"
                    'link Businesss to documents
                    Dim intTransResult As Integer
                    intTransResult = clsLink.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, mudtDocument.ID, udtBusiness.BusinessID, -1)
                    mblnValueChange = True

                    If mblnWasOpened AndAlso MsgBox("Do you want to fill the detail form with the previous data?", MsgBoxStyle.YesNo, "Copy Data") = MsgBoxResult.Yes Then
                        intIDNew = mintPrevDetailId
                    End If

                    mintDetailID = intIDLink
                    Dim frmBusiness As New frmResearchBusiness
                    With frmBusiness
                        .Text = strPerson
                        .RequireCompanyName = True
                        .ShowModal(Me, intIDLink, intIDNew)
                        .RequireCompanyName = False

                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            ' The business name is taken from the detail form's AKA field.
                            udtBusiness.BusinessName = .DetailData.AKA
                            clsBusiness.BusinessUpdate(udtBusiness)
                            mblnWasOpened = True
                            mintPrevDetailId = intIDLink
                        Else
                            ' The link is removed before the business, so no link points at a
                            ' deleted business.
                            clsLink.UnLink(CBLLink.LinkTypeEnum.ltDocumentToBusiness, mudtDocument.ID, udtBusiness.BusinessID)
                            clsBusiness.BusinessDelete(udtBusiness.BusinessID.ToString)
                        End If
                    End With
            End Select

            ' After the grid is refilled, the row whose link ID equals intIDLink is selected; if
            ' no row matches, the selection stays as GridFill left it.
            GridFill()

            'Locate new record.
            Dim rowPersonLink As GridEXRow

            For Each rowPersonLink In grdLink.GetRows()
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                    If rowPersonLink.Cells("ID").Value = intIDLink Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowPersonLink.Position)
                        grdLink.Row = rowPersonLink.Position
                        Exit For
                    End If
                ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    If rowPersonLink.Cells("ID").Value = intIDLink Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(rowPersonLink.Position)
                        grdLink.Row = rowPersonLink.Position
                        Exit For
                    End If
                End If
            Next
            grdLink.Select()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' saves the layout of the link grid.
    ''' </summary>
    Private Sub SaveLayout()
        ' Stores the grid layout under one key per mode, encoded with EncodeXMLString, which
        ' LoadLayout reverses with DecodeXMLString. Any old value is removed and the settings are
        ' saved, and only then is the new value added to ghtSettings, so this method leaves the
        ' new layout in memory only.
        MCommon.ClearLinkSettings()
        Dim strKey As String
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strKey = "LinkGrid Research"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strKey = "LinkGrid Research Business"
        End If
        Dim strVal As String = Me.grdLink.GetLayout.LayoutString

        If ghtSettings.ContainsKey(strKey) Then
            ghtSettings.Remove(strKey)
            SettingsSave(ghtSettings)
        End If

        strVal = EncodeXMLString(strVal)
        ghtSettings.Add(strKey, strVal)
    End Sub

    ''' <summary>
    ''' loads the layout string from the settings (if any) in the grid.
    ''' </summary>
    Private Sub LoadLayout()
        ' Resetting CurrentLayout first is what lets GridFill detect that no saved layout exists
        ' and build the default columns.
        Me.grdLink.CurrentLayout = Nothing
        Dim strKey As String
        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
            strKey = "LinkGrid Research"
        ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
            strKey = "LinkGrid Research Business"
        End If
        ' strKey is Nothing when neither mode matches, and VB compares Nothing as equal to an
        ' empty string, so no layout is loaded then. An empty stored value also leaves the
        ' defaults in place.
        If strKey <> "" Then
            'load only if the layout is present in the dictionary, if not, just leave the default settings.
            If ghtSettings.ContainsKey(strKey) Then
                Dim strVal As String = ghtSettings(strKey)
                If strVal <> "" Then
                    strVal = DecodeXMLString(strVal)
                    Dim gLayout As New GridEXLayout
                    gLayout.LayoutString = strVal
                    ' The grid keeps a single layout: the list is cleared before the decoded
                    ' layout is added and made current.
                    grdLink.Layouts.Clear()
                    grdLink.Layouts.Add(gLayout)
                    grdLink.CurrentLayout = gLayout
                End If
            End If

        End If
        'set these extra settings in both cases, since the UI designed with the grid does not properly retain 
        'them...
        'Set group box to false and data hide row to false - These should not be overridden by 
        'the user (personalization of grid)
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.ColumnCaption
        Me.grdLink.GroupByBoxVisible = False

        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextCell


    End Sub

#Region " New Repository and Source "
    ''' <summary>
    ''' An ID of -1 opens frmSources to create a source. Any other ID is looked up with the stored
    ''' query qrySourceGetByID, and its DocumentTypeID picks the editor form, with a zero type
    ''' replaced by 97 before that choice. When the editor reports IsClosedOK, the source list is
    ''' fetched again and the edited source is reselected in the combo.
    ''' </summary>
    Public Sub OpenSource(ByVal iID As Object) Implements IEsourceHoster.OpenSource
        Dim iSourceID As Integer
        Dim frm As frmSources
        Dim arParam As ArrayList
        Dim paramSource As OleDbParameter
        Dim ds As DataSet
        Dim lngSourceQualifierDocumentTypeId As Long
        Dim blnIsSaved As Boolean
        Dim lngSaveSourceId As Long

        Try
            iSourceID = CInt(iID)
            If iSourceID = -1 Then
                frm = New frmSources
                frm.ShowModal(iSourceID)
                ' The combo is refreshed only when iSourceID is above -1 after frmSources returns.
                If iSourceID > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = iSourceID
                End If
            Else
                blnIsSaved = False
                lngSaveSourceId = iSourceID
                ' The shared command's parameters are cleared first, so values from an earlier
                ' call are not sent with this query.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                arParam = New ArrayList
                paramSource = New OleDbParameter("SourceID", iSourceID)
                arParam.Add(paramSource)
                ds = CType(gclsDAClooz.SPExecute("qrySourceGetByID",
                                             COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery,
                                             arParam), DataSet)
                ' Only the first row of the result is read; the query runs by source ID.
                lngSourceQualifierDocumentTypeId = ds.Tables(0).Rows(0)("DocumentTypeID")
                If lngSourceQualifierDocumentTypeId = 0 Then
                    lngSourceQualifierDocumentTypeId = 97
                End If
                ' Types outside the dtSourcesBook to dtSourcesWebsite range, and types inside it that
                ' have no case below, open no editor and leave blnIsSaved False.
                Select Case lngSourceQualifierDocumentTypeId
                    Case CBLDoc.DocTypeEnum.dtSourcesBook To _
                         CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Select Case lngSourceQualifierDocumentTypeId
                            Case CBLDoc.DocTypeEnum.dtSourcesBook
                                Dim frmSourceBook As New frmSourceBook
                                frmSourceBook.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                        CBLDoc.DocTypeEnum.dtSourcesBook,
                                                        lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceBook.IsClosedOK
                            Case CBLDoc.DocTypeEnum.dtSourcesCertificate

                                Dim frmSourceBookHistory As New frmSourceCertificate
                                frmSourceBookHistory.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                               CBLDoc.DocTypeEnum.dtSourcesCertificate,
                                                               lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceBookHistory.IsClosedOK
                            Case CBLDoc.DocTypeEnum.dtSourcesDocument

                                ' Document, register and image sources share
                                ' frmSourceRegister, and the DocTypeEnum argument tells it which
                                ' type to edit.
                                Dim frmSourceCensus As New frmSourceRegister
                                frmSourceCensus.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                          CBLDoc.DocTypeEnum.dtSourcesDocument,
                                                          lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceCensus.IsClosedOK

                            Case CBLDoc.DocTypeEnum.dtSourcesRegister

                                Dim frmSourceRegister As New frmSourceRegister
                                frmSourceRegister.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                            CBLDoc.DocTypeEnum.dtSourcesRegister,
                                                            lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceRegister.IsClosedOK
                            Case CBLDoc.DocTypeEnum.dtSourcesImage
                                Dim frmSourceParishBookSundry As New frmSourceRegister
                                frmSourceParishBookSundry.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                                    CBLDoc.DocTypeEnum.dtSourcesImage,
                                                                    lngSaveSourceId, 0, True)
                                blnIsSaved = frmSourceParishBookSundry.IsClosedOK
                            Case CBLDoc.DocTypeEnum.dtSourcesJournal

                                Dim frmSourceJournal As New frmSourceJournal
                                frmSourceJournal.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                           CBLDoc.DocTypeEnum.dtSourcesJournal,
                                                           lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceJournal.IsClosedOK

                            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper

                                Dim frmSourceNewspaper As New frmSourceNewspaper
                                frmSourceNewspaper.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                             CBLDoc.DocTypeEnum.dtSourcesNewspaper,
                                                             lngSaveSourceId, 0, True)

                                blnIsSaved = frmSourceNewspaper.IsClosedOK
                            Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                                Dim frmSourceWeb As New frmSourceWeb
                                frmSourceWeb.ShowModal(frmMain.enmActionTypes.atUpdate,
                                                       CBLDoc.DocTypeEnum.dtSourcesWebsite,
                                                       lngSaveSourceId, 0, True)
                                blnIsSaved = frmSourceWeb.IsClosedOK
                        End Select
                End Select


                If blnIsSaved And lngSaveSourceId > -1 Then
                    mdsSource = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSource)
                    ComboInit(cboSource, mdsSource, "SourceID", CBLDictionary.SOURCE_COL_SOURCE)
                    cboSource.SelectedValue = iSourceID
                End If
            End If


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' An ID of -1 opens the repository editor to add a repository, and any other ID opens it to
    ''' update. The combo is reloaded and the repository reselected only when the editor closed with
    ''' OK and the ID is above -1. The editor is then closed and released.
    ''' </summary>
    Public Sub OpenRepository(ByVal iID As Object) Implements IErepositoryHoster.OpenRepository
        Dim iRepositoryID As Integer
        Dim fRepository As frmRepository
        Try
            iRepositoryID = CInt(iID)
            fRepository = New frmRepository

            If iRepositoryID = -1 Then
                fRepository.ShowModal(frmMain.enmActionTypes.atAdd, iRepositoryID, False)
            Else
                fRepository.ShowModal(frmMain.enmActionTypes.atUpdate, iRepositoryID, False)
            End If

            If fRepository.IsClosedOK() And iRepositoryID > -1 Then
                mdsRepository = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRepository)
                ComboInit(cboRepository, mdsRepository, "IDAR", "Repository")
                cboRepository.SelectedValue = iRepositoryID
            End If

            fRepository.Close()
            fRepository = Nothing
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnRepository_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepository.Click
        ' Opens the repository editor to add a new entry.
        OpenRepository(-1)
    End Sub

    Private Sub frmResearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The primary button of the digital-files view is hidden and disabled in the Shown event,
        ' after loading has finished.
        Me.DigitalFilesView.btnDFPrimary.Visible = False
        Me.DigitalFilesView.btnDFPrimary.Enabled = False
    End Sub

#End Region

End Class
