' Runs a modal dialog that adds, edits, deletes or reviews one person record together with the
' records linked to it. PersonManage sets the action and the merge or split mode, fills the person
' view, shows the dialog, and hands mudtPerson back through its ByRef argument once the dialog
' closes. Each tab loads its grid from the database when it is selected. The link, unlink, edit,
' photo and map handlers change links and then reload the tab through tabPerson_Click. The exit,
' cancel and delete handlers set menmActionType, mblnCancel and DialogResult before closing, and
' frmBase_Closing reads those flags to save, delete the person row or keep the form open.
Imports Clooz.CBLPeople
Imports Clooz.MCommon
Imports Clooz.CBLCensus
Imports Clooz.CBLImage
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Text

''' <summary>
''' Every handler below works on the person held in mudtPerson, which is set by PersonManage before
''' the form is shown, so the form is meant to be opened through that method.
''' </summary>
Public Class frmBasePerson
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private Const MODULE_NAME As String = "frmBasePerson"

#End Region

    ''' <summary>
    ''' Sub-mode passed to CBLCommon.BaseGridFill together with bmPeople to choose which set of
    ''' linked records fills a grid. The tab loader and the edit handler use one member per tab, and
    ''' none of them uses bmVitals because the vitals tab has no grid.
    ''' </summary>
    Public Enum BasePersonModesEnum
        bmVitals = 0
        bmCensuses = 1
        bmCensusSubt = 2
        bmDocuments = 3
        bmImages = 4
        bmBuildings = 5
        bmResearchLogs = 6
        bmExternalLinks = 7
    End Enum

    ''' <summary>
    ''' Chosen through PersonManage's BPMode argument. bpEdit, the default, leaves both mode flags
    ''' False, so the form behaves as a plain add or update dialog.
    ''' </summary>
    Public Enum BasePersonProcessingEnum
        bpEdit = 0
        bpMerge = 1
        bpSplit = 2
    End Enum

    ''' <summary>
    ''' True while the person view holds edits that are not yet written. AddPerson and UpdatePerson
    ''' write to the database only when it is True, and frmBase_Closing reads it to decide whether
    ''' to prompt, save or silently delete. It is also passed into every ucPersonView.PersonGet
    ''' call.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Set only by the cancel buttons and by the Abort answers of the merge and split follow-up. In
    ''' merge or split mode it lets frmBase_Closing delete the person without asking. The add and
    ''' update branches of the closing logic ignore it.
    ''' </summary>
    Private mblnCancel As Boolean
    ''' <summary>
    ''' Set from BPMode in PersonManage and not cleared anywhere in this class. Merge mode changes
    ''' the title, disables the save-and-new button, adds the duplicate-link check and the follow-up
    ''' dialog on exit, and deletes the person on any close that did not save.
    ''' </summary>
    Private mIsMerger As Boolean = False
    ''' <summary>
    ''' Split mode is handled like merge mode, except that exit skips the duplicate-link check and
    ''' the follow-up dialog is first prepared with SetforSplit.
    ''' </summary>
    Private mIsSplit As Boolean = False
    Private mPhotoLinksCollection As PhotoLinkCollection
    Private mDocLinksCollection As DocumentLinksCollection
    ''' <summary>
    ''' Current action. Besides atAdd and atUpdate, atDelete is set after a successful save or
    ''' delete, and it acts as the marker that stops frmBase_Closing from saving, prompting or
    ''' deleting again.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes
    ''' <summary>
    ''' The person being edited. Its PersonID keys every grid fill, link, unlink, duplicate check
    ''' and report, and PersonManage writes it back to the caller's variable after the dialog
    ''' closes.
    ''' </summary>
    Private mudtPerson As CBLPeople.Person

    ''' <summary>
    ''' Entry point, and the only place the form is shown. It records the action and mode, hooks the
    ''' combo handlers, fills the view, then blocks in ShowDialog. In add mode the new row is
    ''' inserted before the dialog appears, so the link buttons have a real PersonID to use.
    ''' </summary>
    Public Sub PersonManage(ByVal ActionType As frmMain.enmActionTypes, ByRef Person As CBLPeople.Person, Optional ByVal BPMode As BasePersonProcessingEnum = BasePersonProcessingEnum.bpEdit, Optional ByRef doclinks As DocumentLinksCollection = Nothing, Optional ByRef photolinks As PhotoLinkCollection = Nothing)

        menmActionType = ActionType
        mudtPerson = Person
        If BPMode = BasePersonProcessingEnum.bpMerge Then
            mIsMerger = True
        End If
        If BPMode = BasePersonProcessingEnum.bpSplit Then
            mIsSplit = True
        End If
        ' Attaches the combo edit-box handlers to the person view. frmBase_Closing detaches them
        ' with False once a close goes ahead.
        MComboFly.AddHandlerToComboEditBox(ucPersonView, True)
        Select Case ActionType
            Case frmMain.enmActionTypes.atAdd
                With ucPersonView
                    ' Clearing first means PersonGet reads a blank person, which becomes the new
                    ' record.
                    .Clear()
                    mudtPerson = .PersonGet(mblnValueChange)
                    ' Forced True so that AddPerson actually inserts. AddPerson also assigns the
                    ' new ID, for example the highest stored PersonID 57 gives 58, and Fill then
                    ' shows that ID.
                    mblnValueChange = True
                    AddPerson(mudtPerson)
                    .Fill(mudtPerson)
                    Me.Text = "New Person"
                    ' Reset so that a new person the user never edits still counts as unchanged.
                    ' frmBase_Closing then deletes that blank row without asking.
                    mblnValueChange = False
                End With

            ' Delete shares the update path: the form opens showing the existing person, and the
            ' delete button does the removal.
            Case frmMain.enmActionTypes.atUpdate, frmMain.enmActionTypes.atDelete
                btnPerson.Enabled = True
                'Display Person Information
                With ucPersonView
                    .Clear()
                    ' The last-updated label is filled only when an updater is recorded, so it
                    ' keeps its designer text for records with an empty UpdatedBy.
                    If Person.UpdatedBy.Length > 0 Then
                        lblUpdated.Text = "Last Updated By: " & Person.UpdatedBy & " " & CStr(Person.UpdateDate)
                    End If
                    ' Fills from the Person argument, which is the same object just stored in
                    ' mudtPerson.
                    .Fill(Person)

                    Me.Text = Person.Given & Space(1) & Person.Surname
                    mblnValueChange = False

                End With
        End Select

        ' The merge and split titles replace whichever title the action set above. The
        ' save-and-new button is disabled in both modes, so the reviewed person cannot be swapped
        ' for a fresh one.
        If mIsMerger Then
            btnPerson.Enabled = False
            Me.Text = "Review of merged data for: " & Person.Given & Space(1) & Person.Surname
            MergeLabel.Visible = True
        ElseIf mIsSplit Then
            btnPerson.Enabled = False
            Me.Text = "Cloned data for: " & Person.Given & Space(1) & Person.Surname
            MergeLabel.Text = "Warning: This is cloned data. " & vbCrLf & _
                "Unlink from documents not belonging to this person."
        End If
        ' Blocks until the form closes. All saving, deleting and cancelling happens in the
        ' handlers and in frmBase_Closing while it runs.
        Me.ShowDialog()
        ' Person receives whatever mudtPerson last held. After a cancel that is the view's unsaved
        ' contents, and after a save it is the stored person.
        Person = mudtPerson

    End Sub

    ''' <summary>
    ''' Loads the grid for the selected tab. It is also the refresh routine: the link, unlink, photo
    ''' and map handlers call it directly with dummy arguments. It therefore relies only on the
    ''' selected tab and mudtPerson, never on sender.
    ''' </summary>
    Private Sub tabPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPerson.Click

        Try
            Dim oCBLCommon As New CBLCommon


            Select Case tabPerson.SelectedTab.Name
                ' Vitals are already shown in ucPersonView, so nothing is loaded here.
                Case tpVitals.Name

                Case tpCensuses.Name
                    ' Every case fills its grid with the people base mode, this tab's
                    ' BasePersonModesEnum member and the current PersonID, so the grid shows the
                    ' links as they are stored now.
                    oCBLCommon.BaseGridFill(grdCensus, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmCensuses, mudtPerson.PersonID)
                    ' Removes the first selected row after the fill, so the grid opens without
                    ' that selection. Only the first entry is removed.
                    If grdCensus.SelectedItems.Count > 0 Then grdCensus.SelectedItems.Remove(grdCensus.SelectedItems(0))

                Case tpSubst.Name
                    oCBLCommon.BaseGridFill(grdCenSubst, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmCensusSubt, mudtPerson.PersonID)
                    If grdCenSubst.SelectedItems.Count > 0 Then grdCenSubst.SelectedItems.Remove(grdCenSubst.SelectedItems(0))

                Case tpDocuments.Name
                    oCBLCommon.BaseGridFill(grdDoc, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmDocuments, mudtPerson.PersonID)
                    If grdDoc.SelectedItems.Count > 0 Then grdDoc.SelectedItems.Remove(grdDoc.SelectedItems(0))

                Case tpImages.Name
                    oCBLCommon.BaseGridFill(grdImage, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmImages, mudtPerson.PersonID)
                    ' Images are re-sorted ascending by their number column after each fill, and
                    ' research logs likewise by Log ID, so for example images 3, 1, 2 show as 1,
                    ' 2, 3.
                    MCommon.SortGridByColumn(grdImage, "Image #", Janus.Windows.GridEX.SortOrder.Ascending)
                    If grdImage.SelectedItems.Count > 0 Then grdImage.SelectedItems.Remove(grdImage.SelectedItems(0))

                Case tpBuildings.Name
                    oCBLCommon.BaseGridFill(grdBuilding, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmBuildings, mudtPerson.PersonID)
                    If grdBuilding.SelectedItems.Count > 0 Then grdBuilding.SelectedItems.Remove(grdBuilding.SelectedItems(0))

                Case tpResearch.Name
                    oCBLCommon.BaseGridFill(grdResearch, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmResearchLogs, mudtPerson.PersonID)
                    MCommon.SortGridByColumn(grdResearch, "Log ID", Janus.Windows.GridEX.SortOrder.Ascending)
                    If grdResearch.SelectedItems.Count > 0 Then grdResearch.SelectedItems.Remove(grdResearch.SelectedItems(0))

                Case tpExtLinks.Name
                    oCBLCommon.BaseGridFill(grdLinks, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmExternalLinks, mudtPerson.PersonID)
                    If grdLinks.SelectedItems.Count > 0 Then grdLinks.SelectedItems.Remove(grdLinks.SelectedItems(0))

            End Select

        Catch ex As Exception
            ' Reports the failing method through TargetSite and leaves the form open. The value 16
            ' is the Critical icon style used by the other handlers.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, 16, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Save-and-new. It writes any pending edits for the current person, then turns the form into
    ''' an add dialog for a fresh person, inserting the new row at once just as PersonManage does.
    ''' </summary>
    Private Sub PersonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPerson.Click

        Try

            ' If the current person is a freshly inserted row the user never edited, that row is
            ' removed before moving on, so the blank row is not kept.
            If menmActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                Dim objOldPerson As New CBLPeople()
                objOldPerson.PersonDelete(mudtPerson.PersonID)
            End If
            ' UpdatePerson writes only when the flag is True, so after the delete above this call
            ' does nothing.
            UpdatePerson(ucPersonView.PersonGet(mblnValueChange))

            ' From here on the form is in add mode even if it was opened for an update, so closing
            ' without edits deletes the new row.
            menmActionType = frmMain.enmActionTypes.atAdd

            With ucPersonView
                .Clear()
                mudtPerson = .PersonGet(mblnValueChange)
                mblnValueChange = True
                AddPerson(mudtPerson)
                .Fill(mudtPerson)
                ' Re-enables the controls that DeletePerson disables, since this button stays
                ' enabled after a delete.
                ControlsEnabled(True)
                Me.Text = "New Person"
                mblnValueChange = False

            End With
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts NewPerson with a freshly computed ID, stamps the audit fields and makes it the
    ''' current person. It does nothing unless mblnValueChange is True, which both callers force
    ''' just before the call.
    ''' </summary>
    Private Sub AddPerson(ByRef NewPerson As CBLPeople.Person)

        Dim lngRowsAffected As Integer

        Try
            If mblnValueChange Then
                'Insert person
                Dim oCLOOZPeople As New CBLPeople()
                ' The new ID is the highest PersonID in tblPeople plus one, converted to the
                ' string type that PersonID uses: a highest value of 57 gives "58".
                NewPerson.PersonID = CType((MCommon.MaxIDGet("tblPeople", "PersonID") + 1), String)
                ' Now.Date drops the time, so UpdateDate holds midnight of the current day.
                NewPerson.UpdateDate = Now.Date
                NewPerson.UpdatedBy = gstrUserName
                lngRowsAffected = oCLOOZPeople.PersonAdd(NewPerson)
                mudtPerson = NewPerson
                ' Publishes the new ID through the global that DeletePerson also writes.
                gintLastAddedRecordId = NewPerson.PersonID

            End If
        Catch ex As Exception
            ' Passes any failure on to the calling handler, which shows the message.
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the person after confirmation, clears the view and closes the form with DialogResult
    ''' Cancel.
    ''' </summary>
    Private Sub DeletePerson(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            Dim oCLOOZPeople As New CBLPeople()
            Dim lngRowsAffected As Integer

            ' Only a Yes answer deletes. Any other answer leaves the form as it was.
            If MsgBox("If you delete this person, you will delete all associated information" & vbCrLf & _
                  "in Clooz and ID references to other databases." & vbCrLf & _
                  "Continue? ", MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then

                lngRowsAffected = oCLOOZPeople.PersonDelete(mudtPerson.PersonID)

                ' Stores the deleted person's ID in the same global that AddPerson uses for new
                ' IDs.
                gintLastAddedRecordId = mudtPerson.PersonID
                Me.ucPersonView.Clear()
                Me.ucPersonView.btnDelete.Enabled = False
                Me.lblUpdated.Text = ""
                ' Must be set before Close so that frmBase_Closing sees atDelete. In merge or
                ' split mode it then does not try to delete the same row again, and in add mode it
                ' does not prompt.
                menmActionType = frmMain.enmActionTypes.atDelete
                ControlsEnabled(False)
                btnPerson.Enabled = True
                btnCancel.Enabled = True
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If

        Catch ex As Exception

            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Writes Person to the database only when edits are pending, then adopts it as the current
    ''' person and clears the flag. A second call with nothing newly changed is therefore a no-op.
    ''' Save-and-new, exit, print and the save prompt on close all use it.
    ''' </summary>
    Private Sub UpdatePerson(ByVal Person As CBLPeople.Person)

        Dim lngRowsAffected As Integer

        Try
            If mblnValueChange Then
                'Update person
                Dim oCLOOZPeople As New CBLPeople()
                lngRowsAffected = oCLOOZPeople.PersonUpdate(Person)
                mudtPerson = Person
                mblnValueChange = False

            End If

        Catch ex As Exception
            ' Rethrown so that ExitClick can catch an OleDbException for a duplicate Alternate ID
            ' and keep the form open.
            Throw (ex)

        End Try

    End Sub

    ''' <summary>
    ''' Decides what closing means for the current mode and action. Setting e.Cancel to True keeps
    ''' the form open; otherwise the combo handlers are detached. atDelete, which is set after any
    ''' save or delete, skips every branch.
    ''' </summary>
    Private Sub frmBase_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' Merge mode: any close not preceded by a save removes the merged person. It is
            ' removed silently when a cancel or Abort set mblnCancel, and otherwise only if the
            ' user confirms.
            If mIsMerger Then
                If menmActionType <> frmMain.enmActionTypes.atDelete Then
                    ' Because of OrElse, the question is asked only when mblnCancel is False, for
                    ' example when the window's close box is used.
                    If mblnCancel OrElse MsgBox("Cancel this merger of records for a person?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                        Dim meregePerson As New CBLPeople()
                        meregePerson.PersonDelete(mudtPerson.PersonID)
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Else
                        ' Answering No keeps the form open and the merged person in place.
                        e.Cancel = True
                    End If

                End If
            ElseIf mIsSplit Then
                ' Split mode repeats the merge rules for the cloned person.
                If menmActionType <> frmMain.enmActionTypes.atDelete Then
                    If mblnCancel OrElse MsgBox("Cancel this cloning of records for a person?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                        Dim meregePerson As New CBLPeople()
                        meregePerson.PersonDelete(mudtPerson.PersonID)
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Else
                        e.Cancel = True
                    End If

                End If

            ElseIf menmActionType = frmMain.enmActionTypes.atUpdate Then
                ' Update mode asks only when there are pending edits. No closes without saving and
                ' leaves DialogResult unchanged.
                If mblnValueChange AndAlso MsgBox("You have got unsaved data in the form." & vbCrLf & _
                "Would you like to save data?", MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then

                    UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                    ' Reports a save to the opener even though the close may have begun as a
                    ' cancel.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then

                ' Add mode with edits: Yes deletes the row inserted on open, and No keeps the form
                ' open.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, _
                          "Cancel") = MsgBoxResult.Yes Then
                    Dim meregePerson As New CBLPeople()
                    meregePerson.PersonDelete(mudtPerson.PersonID)


                Else
                    e.Cancel = True
                End If

            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                ' Add mode without edits: the row inserted on open is deleted without asking.
                Dim meregePerson As New CBLPeople()
                meregePerson.PersonDelete(mudtPerson.PersonID)

            End If

            ' Detaches the handlers only when the form is really closing, so they stay attached if
            ' a branch cancelled the close.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(ucPersonView, False)

        Catch ex As Exception
            ' An error while handling unsaved update data keeps the form open so the edits are not
            ' lost. Other failures let the close go ahead.
            If menmActionType = frmMain.enmActionTypes.atUpdate And mblnValueChange Then e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by all eight exit buttons. It saves pending edits and closes. In merge and split mode
    ''' a follow-up dialog first offers Abort, Back or Save, and Back returns without closing. After
    ''' a save, menmActionType becomes atDelete so that frmBase_Closing neither prompts nor deletes.
    ''' </summary>
    Private Sub ExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click, btnExit1.Click, btnExit2.Click, btnExit3.Click, btnExit4.Click, btnExit5.Click, btnExit6.Click, btnExit7.Click

        Try
            If mIsMerger Then
                Dim objFRMFollowup As New frmMergeFollowup
                ' A duplicate link stops the exit before the follow-up dialog is shown.
                ' ExitCheckForMultipleLinks has already displayed the warning.
                If Not ExitCheckForMultipleLinks() Then Exit Sub

                objFRMFollowup.ShowDialog()
                Select Case objFRMFollowup.MergeResult
                    Case frmMergeFollowup.ActionType.Abort
                        ' Hands the view's current contents back to PersonManage's caller,
                        ' although frmBase_Closing will then delete the row.
                        mudtPerson = ucPersonView.PersonGet(mblnValueChange)
                        ' mblnCancel makes frmBase_Closing delete the merged person without
                        ' asking, through the OrElse short circuit. The close is triggered by
                        ' Me.Close below. DialogResult is set last: where setting it runs the
                        ' Closing handler at once (Mono), the flags must already be in place.
                        mblnCancel = True
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Case frmMergeFollowup.ActionType.Back
                        ' Back leaves the form open for further review. Nothing is saved or
                        ' closed.
                        Exit Sub
                    Case frmMergeFollowup.ActionType.Save
                        ' Both action types save the same way. Any other action saves nothing.
                        Select Case menmActionType
                            Case frmMain.enmActionTypes.atAdd
                                UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                            Case frmMain.enmActionTypes.atUpdate
                                UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                        End Select
                        ' Setting the action to atDelete after saving is what stops
                        ' frmBase_Closing from deleting the merged person. The Closing handler
                        ' deletes it for any other action type. DialogResult is set after it, as
                        ' in the abort branch.
                        menmActionType = frmMain.enmActionTypes.atDelete
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select

            ElseIf mIsSplit Then
                Dim objFRMFollowup As New frmMergeFollowup
                ' Prepares the follow-up dialog for a split. This path has no duplicate-link
                ' check.
                objFRMFollowup.SetforSplit()

                objFRMFollowup.ShowDialog()

                Select Case objFRMFollowup.MergeResult
                    Case frmMergeFollowup.ActionType.Abort
                        mudtPerson = ucPersonView.PersonGet(mblnValueChange)
                        mblnCancel = True
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Case frmMergeFollowup.ActionType.Back
                        Exit Sub
                    Case frmMergeFollowup.ActionType.Save
                        Select Case menmActionType
                            Case frmMain.enmActionTypes.atAdd
                                UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                            Case frmMain.enmActionTypes.atUpdate
                                UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                        End Select
                        menmActionType = frmMain.enmActionTypes.atDelete
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                End Select

            Else
                ' Plain add or update: pending edits are saved, and UpdatePerson does nothing if
                ' nothing changed.
                Select Case menmActionType
                    Case frmMain.enmActionTypes.atAdd
                        UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                    Case frmMain.enmActionTypes.atUpdate
                        UpdatePerson(Me.ucPersonView.PersonGet(mblnValueChange))
                End Select
                ' Marks the work as done, so frmBase_Closing neither asks about unsaved data nor
                ' deletes a newly added person.
                menmActionType = frmMain.enmActionTypes.atDelete
            End If

            ' Reached only after a save or an abort. Close raises frmBase_Closing, which acts on
            ' the flags set above.
            Me.Close()
        Catch e1 As OleDbException
            ' If UpdatePerson throws, Close is never reached and menmActionType keeps its value,
            ' so the form stays open for correction. This one error code is reported as an
            ' Alternate ID already in use, and any other code gets the generic message.
            If e1.ErrorCode = -2147467259 Then
                MsgBox("Please choose another Alternate ID. The number that you have entered is already in use in this database.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Invalid Entry")
            Else
                MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & e1.TargetSite.ReflectedType.Name & "." & _
                   e1.TargetSite.Name & vbCrLf & _
                   "Description: " & e1.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by all eight cancel buttons. It copies the view into mudtPerson without saving, so
    ''' PersonManage returns the unsaved values, then sets mblnCancel and closes. frmBase_Closing
    ''' still applies its rules: in add mode the new row is deleted, in update mode pending edits
    ''' bring up the save prompt, and in merge or split mode the person is deleted without asking.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, _
        btnCancel1.Click, btnCancel2.Click, btnCancel3.Click, btnCancel4.Click, btnCancel5.Click, btnCancel6.Click, _
        btnCancel7.Click

        mudtPerson = ucPersonView.PersonGet(mblnValueChange)
        mblnCancel = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks each link table for a document or external file linked to this person more than once.
    ''' Each table is queried with the person's ID and the rows are grouped. Any group count above 1
    ''' marks a failure and adds that area's name to a message, which is shown once at the end.
    ''' Returns True when nothing is duplicated.
    ''' </summary>
    Private Function ExitCheckForMultipleLinks() As Boolean
        ' will check for multiple links of the same document type
        ' this may arise naturally, or as a result of a merge
        Dim oCom As OleDbDataReader
        Dim blnOK As Boolean = True
        Dim JustError As Integer = 0
        ' Array positions line up with the Select Case labels below, so table j and the area text
        ' for j describe the same links. The first entry is empty so that the tables start at
        ' position 1.
        Dim tbls() As String = {"", "tblPeopleFileLink", "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
                                "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", _
                                "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", "tblPeopleFileLinkUSCensus", _
                                "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                "tblPeopleFileLinkUSCensus_D", "tblSyncRecLink"}
        Dim sqlString As String = ""

        Dim errorMessage As New StringBuilder("Duplicate or conflicting links were found for this person in the following areas: " & vbCrLf)

        ' Only indices 2 through 14 are queried, so the first two entries of tbls are never
        ' checked.
        For j = 2 To 14 ' skip over building or person linking tables
            ' Position 14 is the sync table, which is matched on CloozID instead of PersonID. Its
            ' links are grouped by CloozID and SyncFileID and limited to CloozRecType 1, and the
            ' HAVING clause keeps only the groups for this person.
            If j = 14 Then
                sqlString = "SELECT Count(tblSyncRecLink.ID) AS CountOfID, tblSyncRecLink.CloozID, tblSyncRecLink.SyncFileID" & _
                                   " FROM(tblSyncRecLink) WHERE(((tblSyncRecLink.CloozRecType) = 1))" & _
                                   " GROUP BY tblSyncRecLink.CloozID, tblSyncRecLink.SyncFileID" & _
                                   " HAVING (((tblSyncRecLink.CloozID)=?))"
            Else
                ' For the file-link tables the table name is inserted with String.Format and links
                ' are counted per DocumentID. For example, tblPeopleFileLinkUKCensus with two rows
                ' for DocumentID 12 gives a count of 2.
                sqlString = String.Format("SELECT Count(tblPFL.ID) AS CountOfID, tblPFL.DocumentID" & _
                                         " FROM ({0} tblPFL)" & _
                                         " WHERE (((tblPFL.PersonID)=?))" & _
                                         " GROUP BY tblPFL.DocumentID", tbls(j))
            End If
            ' The shared global command is reused for each query, so its parameters are cleared
            ' and its connection and text are set again on every pass.
            With gclsDAClooz.mcomCommand
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .Connection = gclsDAClooz.Connection()
                .CommandText = sqlString
                ' OleDb binds ? placeholders by position, not by the @PersonID name, so this one
                ' parameter fills the one ?. PersonID is held as a string and is converted to an
                ' integer here.
                .Parameters.AddWithValue("@PersonID", CInt(mudtPerson.PersonID))
                oCom = gclsDAClooz.mcomCommand.ExecuteReader()
                While oCom.Read()
                    ' Each duplicated document adds its own line, so one area can be listed
                    ' several times: two duplicated UK documents give "UK Censuses" twice.
                    ' Positions 9 to 13 all report as US Censuses.
                    If CType(oCom(0), Integer) > 1 Then
                        blnOK = False
                        Select Case j
                            Case 1
                                errorMessage.Append("Building or Business Associations" & vbCrLf)
                            Case 2
                                errorMessage.Append("Generic Censuses" & vbCrLf)
                            Case 3
                                errorMessage.Append("Canadian Censuses" & vbCrLf)
                            Case 4
                                errorMessage.Append("Census Substitutes" & vbCrLf)
                            Case 5
                                errorMessage.Append("Documents or Records" & vbCrLf)
                            Case 6
                                errorMessage.Append("Norwegian, German, or Irish Censuses" & vbCrLf)
                            Case 7
                                errorMessage.Append("French Censuses" & vbCrLf)
                            Case 8
                                errorMessage.Append("UK Censuses" & vbCrLf)
                            Case 9, 10, 11, 12, 13
                                errorMessage.Append("US Censuses" & vbCrLf)
                            Case 14
                                errorMessage.Append("Links to external databases" & vbCrLf)

                        End Select


                    End If
                End While
                ' The reader must be closed before the shared command can run again in the next
                ' pass, because OleDb allows only one open reader per connection.
                oCom.Close()
            End With
        Next
        ' The warning appears at most once, after all tables have been checked.
        If Not blnOK Then
            errorMessage.Append(vbCrLf & "Eliminate the duplicate entries in the respective tab area before saving.")
            MessageBox.Show(errorMessage.ToString, "Duplicate Links Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return blnOK

    End Function

    ''' <summary>
    ''' Shared by six link buttons. sender.name is resolved late bound and chooses the view to list
    ''' and the label shown in frmLink. After the user picks a record, the same name chooses how the
    ''' link is stored. The current tab is reloaded either way.
    ''' </summary>
    Private Sub btnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLinkBuilding.Click, btnLinkCensus.Click, btnLinkCensusSubst.Click, btnLinkDoc.Click, btnLinkImage.Click, btnLinkResearch.Click

        Try
            Dim oCBLCommon As New CBLCommon
            Dim oCBLLink As CBLLink
            Dim Records As New DataSet
            Dim specificView As CBLCommon.enmViewTypes
            Dim objectName As String
            Dim newLink As frmLink

            Select Case sender.name

                Case btnLinkBuilding.Name
                    specificView = CBLCommon.enmViewTypes.vtBuildings
                    objectName = "Buildings"

                Case btnLinkCensus.Name
                    specificView = CBLCommon.enmViewTypes.vtAllCensuses
                    objectName = "Censuses"

                Case btnLinkCensusSubst.Name
                    specificView = CBLCommon.enmViewTypes.vtCensusSubst
                    objectName = "Substs"

                Case btnLinkDoc.Name
                    specificView = CBLCommon.enmViewTypes.vtDocuments
                    objectName = "Documents"

                Case btnLinkImage.Name
                    specificView = CBLCommon.enmViewTypes.vtImages
                    objectName = "Image"

                Case btnLinkResearch.Name
                    specificView = CBLCommon.enmViewTypes.vtResearch
                    objectName = "Researches"

            End Select

            ' Loads the candidate records for the chosen view. frmLink shows them and returns the
            ' chosen LinkID and DocumentTypeID.
            Records = oCBLCommon.ViewDataGet(specificView, CBLDoc.DocTypeEnum.dtNothing)
            newLink = New frmLink
            newLink.ShowModal(Records, "", "", objectName)

            oCBLLink = New CBLLink

            ' An empty LinkID means nothing was chosen, so no link is written.
            If newLink.LinkID.Length > 0 Then

                Select Case sender.name

                    Case btnLinkBuilding.Name
                        ' Buildings use the generic link call. Censuses, substitutes, documents
                        ' and research go through CensusLink with the "People" target, and images
                        ' go through CBLImage.Link.
                        oCBLLink.Link(CBLLink.LinkTypeEnum.ltPersonToBuilding, mudtPerson.PersonID, newLink.LinkID, -1)

                    Case btnLinkCensus.Name
                        Dim censusObj As New CBLCensus
                        ' Only census links pass their type through CensusTypeConvert, so the two
                        ' all-census types are stored as specific US census types.
                        censusObj.CensusLink(CensusTypeConvert(CInt(newLink.DocumentTypeID)), newLink.LinkID, mudtPerson.PersonID, "People", -1)

                    Case btnLinkCensusSubst.Name
                        Dim censusObj As New CBLCensus
                        censusObj.CensusLink(CInt(newLink.DocumentTypeID), newLink.LinkID, mudtPerson.PersonID, "People", -1)

                    Case btnLinkDoc.Name
                        Dim censusObj As New CBLCensus
                        censusObj.CensusLink(CInt(newLink.DocumentTypeID), newLink.LinkID, mudtPerson.PersonID, "People", -1)

                    Case btnLinkImage.Name
                        Dim imageObj As New CBLImage
                        imageObj.Link(CInt(newLink.DocumentTypeID), newLink.LinkID, mudtPerson.PersonID)

                    Case btnLinkResearch.Name
                        Dim censusObj As New CBLCensus
                        censusObj.CensusLink(CInt(newLink.DocumentTypeID), newLink.LinkID, mudtPerson.PersonID, "People", -1)

                End Select

            End If
            ' Reloads the current tab so the new link shows at once.
            tabPerson_Click(New Object, New System.EventArgs)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by seven unlink buttons. Each case requires a selected row, then removes the link
    ''' identified by the current row's ID cell, using the call that matches the kind of link; the
    ''' sync case reads ID from the data row. No confirmation is asked, and the current tab is
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub btnUnLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnLinkCensus.Click, btnUnLinkCensusSubst.Click, btnUnLinkDoc.Click, btnUnLinkImage.Click, btnUnLinkBuilding.Click, btnUnLinkResearch.Click, btnUnlinkSyncID.Click

        Try
            Dim oCBLCommon As New CBLCommon
            Dim oCBLLink As New CBLLink
            Dim Records As New DataSet
            Dim lngRowsAffected As Integer

            Select Case sender.name

                Case btnUnLinkBuilding.Name
                    ' Without a selection the user is told to select a record and nothing is
                    ' removed.
                    If grdBuilding.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    lngRowsAffected = oCBLLink.UnLink(CBLLink.LinkTypeEnum.ltPersonToBuilding, CInt(grdBuilding.GetRow.Cells("ID").Value), -1)


                Case btnUnLinkCensus.Name
                    If grdCensus.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    Dim censusObj As New CBLCensus
                    ' Census and document links are removed by their stored DocumentTypeID and
                    ' link ID. Research links always use dtResearch.
                    censusObj.CensusUnLink(CType(grdCensus.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum), _
                                           CInt(grdCensus.GetRow.Cells("ID").Value))


                Case btnUnLinkCensusSubst.Name
                    If grdCenSubst.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    lngRowsAffected = oCBLLink.UnLink(CBLLink.LinkTypeEnum.ltPersonToCensusSubst, CInt(grdCenSubst.GetRow.Cells("ID").Value), -1)
                    If grdCenSubst.GetRow Is Nothing Then Exit Sub

                Case btnUnLinkDoc.Name
                    If grdDoc.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    Dim censusObj As New CBLCensus
                    censusObj.CensusUnLink(CType(grdDoc.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum), _
                                           CInt(grdDoc.GetRow.Cells("ID").Value))
                    If grdDoc.GetRow Is Nothing Then Exit Sub

                Case btnUnLinkImage.Name
                    If grdImage.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    lngRowsAffected = oCBLLink.UnLink(CBLLink.LinkTypeEnum.ltPersonToImage, CInt(grdImage.GetRow.Cells("ID").Value), -1)
                    If grdImage.GetRow Is Nothing Then Exit Sub


                Case btnUnLinkResearch.Name
                    If grdResearch.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    Dim censusObj As New CBLCensus
                    censusObj.CensusUnLink(CBLDoc.DocTypeEnum.dtResearch, _
                                           CInt(grdResearch.GetRow.Cells("ID").Value))
                    If grdResearch.GetRow Is Nothing Then Exit Sub

                Case btnUnlinkSyncID.Name
                    If grdLinks.SelectedItems.Count = 0 Then MsgBox("Select record to delete", MsgBoxStyle.Exclamation, "Wrong action") : Exit Sub
                    Dim oCBLSyncLink As New cDB_Sync
                    ' External links are removed through cDB_Sync rather than CBLLink, using the
                    ' ID of the sync link row.
                    lngRowsAffected = CInt(oCBLSyncLink.Sync_Unlink(CInt(grdLinks.GetRow.DataRow("ID"))))
                    If grdLinks.GetRow Is Nothing Then Exit Sub


            End Select

            ' Reloads the tab so the removed row disappears.
            tabPerson_Click(New Object, New System.EventArgs)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Example: a link chosen as dtAllCensusesHeadOfHousehold is stored as dtUS1840Census, and one
    ''' chosen as dtAllCensusesEveryMember as dtUS1900Census. Every other type passes through
    ''' unchanged.
    ''' </summary>
    Private Shadows Function CensusTypeConvert(ByVal docid As CBLDoc.DocTypeEnum) As CBLDoc.DocTypeEnum
        ' map Clooz US census document IDs to virtual doc types
        Select Case docid
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                Return CBLDoc.DocTypeEnum.dtUS1840Census
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Return CBLDoc.DocTypeEnum.dtUS1900Census
            Case Else
                Return docid
        End Select

    End Function

    ''' <summary>
    ''' Enables or disables editing as a block: the person text boxes, six tab pages and four
    ''' buttons. DeletePerson turns it off after removing the person, and PersonClick turns it back
    ''' on for the new person. The vitals and external links pages are not touched.
    ''' </summary>
    Private Sub ControlsEnabled(ByVal Value As Boolean)

        'Control Tabs
        With ucPersonView
            .txtAltID.Enabled = Value
            .txtBirth.Enabled = Value
            .txtDeath.Enabled = Value
            .txtGiven.Enabled = Value
            .txtMarriage.Enabled = Value
            .txtPersonID.Enabled = Value
            .txtRemarks.Enabled = Value
            .txtSurname.Enabled = Value

        End With
        tpBuildings.Enabled = Value
        tpCensuses.Enabled = Value
        tpDocuments.Enabled = Value
        tpImages.Enabled = Value
        tpResearch.Enabled = Value
        tpSubst.Enabled = Value
        btnPerson.Enabled = Value
        btnCancel.Enabled = Value
        btnDelete.Enabled = Value
        btnExit.Enabled = Value
    End Sub

    ''' <summary>
    ''' Saves pending edits first so the report reflects what is on screen, then shows the person
    ''' report. The wait cursor is reset on both success and failure.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            UpdatePerson(ucPersonView.PersonGet(mblnValueChange))
            Dim viewer As New frmReportView
            viewer.ShowPersonReport(CInt(mudtPerson.PersonID), True, 0)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                 "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                 ex.TargetSite.Name & vbCrLf & _
                 "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Links a newly created photo or map to the person through CBLImage.Link, which takes the ID
    ''' as a string, then reloads the current tab. Errors are reported here, so the calling button
    ''' handler carries on.
    ''' </summary>
    Private Sub PerformLink(ByVal doctype As CBLDoc.DocTypeEnum, ByVal id As Integer)
        Try

            Dim oCBLLink As New CBLLink
            Dim oCBLImage As New CBLImage
            oCBLImage.Link(doctype, id.ToString, mudtPerson.PersonID)
            tabPerson_Click(New Object, New System.EventArgs)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
               "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
               ex.TargetSite.Name & vbCrLf & _
               "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the photo editor for a new photo, with -1 as the ID and the add action. A LastPhotoID
    ''' above zero is taken as a saved photo and linked; otherwise nothing is linked. The tab is
    ''' reloaded in both cases.
    ''' </summary>
    Private Sub btnAddPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPhoto.Click
        Dim frm As New frmPhoto

        frm.ShowModal(CBLDoc.DocTypeEnum.dtPhoto, frmMain.enmActionTypes.atAdd, -1, False)
        If frm.LastPhotoID > 0 Then PerformLink(CBLDoc.DocTypeEnum.dtPhoto, frm.LastPhotoID)
        tabPerson_Click(New Object, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Works like btnAddPhoto_Click but creates and links a map.
    ''' </summary>
    Private Sub btnAddMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMap.Click
        Dim frm As New frmPhoto

        frm.ShowModal(CBLDoc.DocTypeEnum.dtMap, frmMain.enmActionTypes.atAdd, -1, False)
        If frm.LastPhotoID > 0 Then PerformLink(CBLDoc.DocTypeEnum.dtMap, frm.LastPhotoID)
        tabPerson_Click(New Object, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Chooses the icon in the Link cell from the row's SyncFileType: 2 gives image 1, 3 gives 4, 4
    ''' gives 2 and 5 gives 3. A value of 1, or any other value, keeps the default 0. Only record
    ''' rows are changed.
    ''' </summary>
    Private Sub grdLinks_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdLinks.LoadingRow

        ' set the appropriate vendor image for the record's file type
        If e.Row.RowType = RowType.Record Then
            Dim fileType As Integer = CInt(e.Row.DataRow("SyncFileType"))
            e.Row.Cells("Link").ImageIndex = 0
            Select Case fileType
                Case 1
                Case 3
                    e.Row.Cells("Link").ImageIndex = 4
                Case 2
                    e.Row.Cells("Link").ImageIndex = 1
                Case 4
                    e.Row.Cells("Link").ImageIndex = 2
                Case 5
                    e.Row.Cells("Link").ImageIndex = 3
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor form in update mode for the grid's current row, chosen by the selected tab
    ''' and the row's DocumentTypeID. It returns quietly for an empty grid or when there is no
    ''' current row, and it refuses a selection of several rows. It does not refresh the grid;
    ''' toolstripmenuitemEdit_Click does that after it returns.
    ''' </summary>
    Private Sub ProcessEditItem(ByRef grid As GridEX)
        ' used when bringing up an edit of a selected item in a grid
        Dim lngID As Long
        Dim intDocTypeID As Long
        Dim strFileID As String
        Dim objfrm As Object
        Dim intIndex As Integer = grid.FirstRow

        If grid.RowCount = 0 Then Exit Sub
        If grid.GetRow Is Nothing Then Exit Sub

        If grid.SelectedItems.Count > 1 Then
            MessageBox.Show("Only one item can be edited at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        intIndex = grid.Row

        Try

            Dim oCBLCommon As New CBLCommon

            Select Case tabPerson.SelectedTab.Name

                Case tpCensuses.Name
                    lngID = grid.GetRow.Cells("DocumentID").Value
                    intDocTypeID = grid.GetRow.Cells("DocumentTypeID").Value
                    ' Numeric type IDs are grouped, and each group opens one country's census form
                    ' with the document ID; for example, type 44 opens frmGermanyCensus. A type
                    ' that is not listed opens nothing.
                    Select Case intDocTypeID

                        Case 3, 103, 104
                            Dim frm0000All As New frm0000All
                            frm0000All.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 22, 23, 24, 25, 26, 27, 28, 139
                            Dim frmUKCensus As New frmUKCensus
                            frmUKCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43
                            Dim frmFranceCensus As New frmFranceCensus
                            frmFranceCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 44
                            Dim frmGermanyCensus As New frmGermanyCensus
                            frmGermanyCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 45, 46
                            Dim frmIrishCensus As New frmIrishCensus
                            frmIrishCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 47, 48, 49, 50
                            Dim frmNorwayCensus As New frmNorwayCensus
                            frmNorwayCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")
                        Case 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, _
                             66, 67, 68, 126, 138, 141
                            Dim frmCanadaCensus As New frmCanadaCensus
                            frmCanadaCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")

                        Case 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, _
                             86, 87, 88, 89, 90, 91, 92, 93, 105, 106, 107, 108, 109, 110, 111, 112, _
                             113, 140
                            Dim frmUSCensus As New frmUSCensus
                            frmUSCensus.ShowModal(frmMain.enmActionTypes.atUpdate, CInt(intDocTypeID), CInt(lngID), "")

                    End Select
                Case tpSubst.Name
                    strFileID = CType(grid.GetRow.Cells("DocumentID").Value, String)
                    intDocTypeID = CType(grid.GetRow.Cells("DocumentTypeID").Value, Integer)
                    ' Directory-style types open frmDirectory, while the Irish valuation, Irish
                    ' tithe and voters-list types open frmDocument with their type passed through.
                    Select Case intDocTypeID
                        Case CBLDoc.DocTypeEnum.dtDirPopulation, _
                             CBLDoc.DocTypeEnum.dtDirReligious, _
                             CBLDoc.DocTypeEnum.dtDirFarm, _
                             CBLDoc.DocTypeEnum.dtDirSchool, _
                             CBLDoc.DocTypeEnum.dtDirBusFarm, _
                             CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                             CBLDoc.DocTypeEnum.dtTaxRecord
                            Dim frm000Cens2 As New frmDirectory
                            frm000Cens2.ShowModal(intDocTypeID, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case CBLDoc.DocTypeEnum.dtIrishValuation
                            Dim frmDoc As New frmDocument
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtIrishValuation, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case CBLDoc.DocTypeEnum.dtTaxRecord
                            Dim frmDoc As New frmDocument
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtTaxRecord, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case CBLDoc.DocTypeEnum.dtIrishTithe
                            Dim frmDoc As New frmDocument
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtIrishTithe, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case CBLDoc.DocTypeEnum.dtVotersList
                            Dim frmDoc As New frmDocument
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtVotersList, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                    End Select
                Case tpDocuments.Name
                    Dim frmDoc As New frmDocument
                    strFileID = CType(grid.GetRow.Cells("DocumentID").Value, String)
                    ' Document type IDs 11 to 21 map one to one onto document enum members; for
                    ' example, 14 opens the death record editor. Other IDs open nothing.
                    Select Case grid.GetRow.Cells("DocumentTypeID").Value
                        Case 11
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 12
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtBirthRecord, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 13
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtCorrespondence, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 14
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeathRecord, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 15
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeed, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 16
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtFuneralRecord, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 17
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtMarriageRecord, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 18
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtNaturalization, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 19
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListEarly, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 20
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListLater, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                        Case 21
                            frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtSSDI, frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                    End Select

                Case tpImages.Name
                    Dim strPhotoFileID As String = CType(grid.GetRow.Cells("PhotoFileID").Value, String)
                    ' Images are opened in frmPhoto by PhotoFileID, not DocumentID, and with the
                    ' row's own type.
                    Dim eDocType As CBLDoc.DocTypeEnum = CType(grid.GetRow.Cells("DocumentTypeID").Value, Integer)
                    If eDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                        Dim frm As New frmPhoto
                        frm.ShowModal(eDocType, frmMain.enmActionTypes.atUpdate, CInt(strPhotoFileID), True)
                    Else
                        Dim frm As New frmPhoto
                        frm.ShowModal(eDocType, frmMain.enmActionTypes.atUpdate, CInt(strPhotoFileID), True)
                    End If
                Case tpBuildings.Name
                    Dim frmBuild As New frmBuildings
                    ' Buildings always open as dtBuilding, using the row's DocumentID.
                    Dim strBuildingID As String = CType(grid.GetRow.Cells("DocumentID").Value, String)
                    frmBuild.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtBuilding, CInt(strBuildingID), "")
                Case tpResearch.Name
                    strFileID = CType(grid.GetRow.Cells("DocumentID").Value, String)
                    Dim frmDoc As New frmResearch
                    frmDoc.ShowModal(CType(grid.GetRow.Cells("DocumentTypeID").Value, Integer), frmMain.enmActionTypes.atUpdate, CInt(strFileID))
                ' External link rows have no editor, so nothing opens.
                Case tpExtLinks.Name

            End Select

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                  ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicks on six grids and the context menu's Edit item all come here. For the selected
    ''' tab it remembers the current row, opens the editor, and reloads the grid because the edit
    ''' may change or remove rows. It then clears the selection and moves back to the remembered
    ''' row.
    ''' </summary>
    Private Sub toolstripmenuitemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdImage.DoubleClick, grdResearch.DoubleClick, grdDoc.DoubleClick, grdCensus.DoubleClick, grdCenSubst.DoubleClick, grdBuilding.DoubleClick, toolstripmenuitemEdit.Click
        ' find item in grid to edit
        Dim index As Integer = -1
        Try
            Dim oCBLCommon As New CBLCommon
            Select Case tabPerson.SelectedTab.Name

                Case tpCensuses.Name
                    index = grdCensus.Row
                    ProcessEditItem(grdCensus)
                    oCBLCommon.BaseGridFill(grdCensus, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmCensuses, mudtPerson.PersonID)
                    If grdCensus.SelectedItems.Count > 0 Then grdCensus.SelectedItems.Remove(grdCensus.SelectedItems(0))
                    ' Keeps the restored position inside the reloaded grid: row 4 in a grid that
                    ' now holds 4 rows, numbered 0 to 3, becomes 3. A row of -1, meaning there was
                    ' no current row, is left unset.
                    If index >= grdCensus.RowCount Then index = index - 1
                    If index > -1 Then grdCensus.Row = index

                Case tpSubst.Name
                    index = grdCenSubst.Row
                    ProcessEditItem(grdCenSubst)
                    oCBLCommon.BaseGridFill(grdCenSubst, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmCensusSubt, mudtPerson.PersonID)
                    If grdCenSubst.SelectedItems.Count > 0 Then grdCenSubst.SelectedItems.Remove(grdCenSubst.SelectedItems(0))
                    If index >= grdCenSubst.RowCount Then index = index - 1
                    If index > -1 Then grdCenSubst.Row = index

                Case tpDocuments.Name
                    index = grdDoc.Row
                    ProcessEditItem(grdDoc)
                    oCBLCommon.BaseGridFill(grdDoc, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmDocuments, mudtPerson.PersonID)
                    If grdDoc.SelectedItems.Count > 0 Then grdDoc.SelectedItems.Remove(grdDoc.SelectedItems(0))
                    If index >= grdDoc.RowCount Then index = index - 1
                    If index > -1 Then grdDoc.Row = index

                Case tpImages.Name
                    index = grdImage.Row
                    ProcessEditItem(grdImage)
                    oCBLCommon.BaseGridFill(grdImage, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmImages, mudtPerson.PersonID)
                    MCommon.SortGridByColumn(grdImage, "Image #", Janus.Windows.GridEX.SortOrder.Ascending)
                    If grdImage.SelectedItems.Count > 0 Then grdImage.SelectedItems.Remove(grdImage.SelectedItems(0))
                    If index >= grdImage.RowCount Then index = index - 1
                    If index > -1 Then grdImage.Row = index

                Case tpBuildings.Name
                    index = grdBuilding.Row
                    ProcessEditItem(grdBuilding)
                    oCBLCommon.BaseGridFill(grdBuilding, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmBuildings, mudtPerson.PersonID)
                    If grdBuilding.SelectedItems.Count > 0 Then grdBuilding.SelectedItems.Remove(grdBuilding.SelectedItems(0))
                    If index >= grdBuilding.RowCount Then index = index - 1
                    If index > -1 Then grdBuilding.Row = index

                Case tpResearch.Name
                    index = grdResearch.Row
                    ProcessEditItem(grdResearch)
                    oCBLCommon.BaseGridFill(grdResearch, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmResearchLogs, mudtPerson.PersonID)
                    MCommon.SortGridByColumn(grdResearch, "Log ID", Janus.Windows.GridEX.SortOrder.Ascending)
                    If grdResearch.SelectedItems.Count > 0 Then grdResearch.SelectedItems.Remove(grdResearch.SelectedItems(0))
                    If index >= grdResearch.RowCount Then index = index - 1
                    If index > -1 Then grdResearch.Row = index

                ' External links have no editor in ProcessEditItem, so this case only reloads the
                ' grid and restores the row.
                Case tpExtLinks.Name
                    index = grdLinks.Row
                    ProcessEditItem(grdLinks)
                    oCBLCommon.BaseGridFill(grdLinks, CBLCommon.BaseModeEnum.bmPeople, BasePersonModesEnum.bmExternalLinks, mudtPerson.PersonID)
                    If grdLinks.SelectedItems.Count > 0 Then grdLinks.SelectedItems.Remove(grdLinks.SelectedItems(0))
                    If index >= grdLinks.RowCount Then index = index - 1
                    If index > -1 Then grdLinks.Row = index
            End Select


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Context menu for the grids. On the vitals tab it is suppressed entirely, on the external
    ''' links tab it opens with Edit disabled, and on any other tab Edit is enabled.
    ''' </summary>
    Private Sub cmsGrids_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsGrids.Opening
        If tabPerson.SelectedTab Is tpExtLinks Then
            toolstripmenuitemEdit.Enabled = False
        ElseIf tabPerson.SelectedTab IsNot tpVitals Then
            toolstripmenuitemEdit.Enabled = True
        Else
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Focus is set in Shown because a control can take focus only once the form is visible; the
    ''' surname box then receives the first keystrokes.
    ''' </summary>
    Private Sub frmBasePerson_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ucPersonView.txtSurname.Focus()
    End Sub


End Class
