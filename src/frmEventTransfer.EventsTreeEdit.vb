' Handles edits made in the events tree of the transfer form and applies them to the event data
' held in _cSyncExport. vtEvents_SetCellValue routes each edit by column, then by the row's tree
' level (2 to 6), its RecType and its EventName. Most branches read an event, event person or
' media entry into a local, change it, store it back into the same slot, and set the row's
' ErrorString from a length check. CheckPrimaryCount checks the primary-person rules for an event
' after inclusion or primary flags change. The two InitializeControl handlers decide whether a
' cell's editor is enabled and wire the extended text editor's button.
Imports Infralution.Controls.VirtualTree
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows

Partial Public Class frmEventTransfer
  Inherits System.Windows.Forms.Form

  Private Sub vtEvents_SetCellValue(ByVal sender As Object, ByVal e As SetCellValueEventArgs) Handles vtEvents.SetCellValue
    ' A cell with no row or no bound record has nothing to update, so the edit is ignored.
    If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then
      Return
    End If

    Dim MainRecord As cEventTreeRecord
    MainRecord = CType(e.Row.Item, cEventTreeRecord)
    Dim sText As String
    Dim tRecord As cEventTreeRecord
    Dim avDoc As DocumentEvent
    Dim tEP As EventPerson

    Dim tTreeRecord As cEventTreeRecord

    ' PrefixCol holds the include checkbox and colMain2 holds the editable value; any other column
    ' reaches the error message at the end.
    Select Case e.Column.Name
      Case "PrefixCol"
        MainRecord.Checked = CBool(e.NewValue)
        ResetDomainIncludes(e.Row, CBool(e.NewValue))

        ' Checking or unchecking a level-3 event person changes which persons CheckPrimaryCount
        ' counts, because it only counts included primaries. The primary error is therefore shown
        ' on the parent event row, not on the person row.
        If MainRecord.Level = 3 And MainRecord.RecType = MTreeLogic.eEventTreeType.EventPersons Then
          tTreeRecord = CType(e.Row.ParentRow.Item, cEventTreeRecord)
          tTreeRecord.ErrorString = CheckPrimaryCount(_cSyncExport.Events(MainRecord.ID))
        End If
        ' Both trees are redrawn after an include change, not only the events tree.
        vtEvents.UpdateRowData()
        vtPeople.UpdateRows()
      Case "colMain2"
        Select Case MainRecord.Level
          Case 2
            ' Events
            avDoc = _cSyncExport.Events(MainRecord.ID)
            If MainRecord.RecType = MTreeLogic.eEventTreeType.EventInfo Then
              ' Column2 is set before the EventName switch, so the length checks below test the
              ' newly entered text.
              MainRecord.Column2 = CType(e.NewValue, String)
              Select Case MainRecord.EventName
                Case "Date"
                  Dim EventDateType As Integer
                  Dim EventStringDate As String = ""
                  Dim sdate As String = CType(e.NewValue, String)

                  ' GetStoredDate reports failure by leaving EventDateType at -1. On success
                  ' EventStringDate holds the normalised date text that replaces what the user
                  ' typed.
                  sText = _ExternalDBAccess.GetStoredDate(sdate, EventDateType, EventStringDate, False)
                  MainRecord.ErrorString = ""

                  If EventDateType = -1 Then
                    MainRecord.ErrorString = "Date is not formatted correctly or contains a spelling error."
                  Else
                    MainRecord.Column2 = EventStringDate
                    MainRecord.ErrorString = ""
                    avDoc.ErrorString = ""
                  End If
                  ' The event date is stored even when parsing fails. In that case it keeps the
                  ' raw text together with the format error, and the length check runs only for a
                  ' parsed date.
                  avDoc.EventDate = MainRecord.Column2
                  If EventDateType <> -1 Then
                    MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 120, "Event Date")
                  End If
                Case "Location"
                  avDoc.EventLocation = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 255, "Event Location")
                Case "Description"
                  avDoc.EventDesc = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 255, "Event Description")
                Case "Private"
                  avDoc.EPrivate = CBool(e.NewValue)
              End Select
              ' The edited event is written back to its slot so the export data matches the tree.
              _cSyncExport.Events(MainRecord.ID) = avDoc
              vtEvents.UpdateRowData()
            End If
          Case 3
            ' Event Persons
            If MainRecord.RecType = MTreeLogic.eEventTreeType.EventPersons Then
              ' At level 3, ID selects the event and SubID selects the person within that event's
              ' EventPersons.
              tEP = _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID)
              Select Case MainRecord.EventName
                Case "Role"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.Role = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 100, "Role")
                  vtEvents.UpdateRowData()
              End Select
              _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
            ElseIf MainRecord.RecType = MTreeLogic.eEventTreeType.EventMedia Then
            End If
          Case 4
            ' Event Attributes
            Dim tDoc As DocumentEvent
            ' MediaInfo and EventCause rows belong to the event itself, not to a person, so no
            ' person entry is loaded for them. Every other level-4 branch edits tEP.
            If MainRecord.RecType <> MTreeLogic.eEventTreeType.MediaInfo AndAlso MainRecord.RecType <> MTreeLogic.eEventTreeType.EventCause Then
              tEP = _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID)
            End If
            ' The event is loaded for every level-4 row, but only the Cause branch stores it back.
            tDoc = _cSyncExport.Events(MainRecord.ID)
            Select Case MainRecord.RecType
              Case MTreeLogic.eEventTreeType.EventInfo
                Select Case MainRecord.EventName
                  Case "Remarks"
                    MainRecord.Column2 = CType(e.NewValue, String)
                    tEP.Remarks = CType(e.NewValue, String)

                    _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
                  Case "Primary"
                    MainRecord.Column2 = CType(CBool(e.NewValue), String)
                    tEP.Primary = CBool(e.NewValue)
                    _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
                    ' A level-4 Primary row sits two levels below its event row, so the
                    ' grandparent row receives the recalculated primary error.
                    tTreeRecord = CType(e.Row.ParentRow.ParentRow.Item, cEventTreeRecord)
                    tTreeRecord.ErrorString = CheckPrimaryCount(_cSyncExport.Events(MainRecord.ID))
                    vtEvents.UpdateRowData()
                End Select
              Case MTreeLogic.eEventTreeType.EventCause
                Select Case MainRecord.EventName
                  Case "Cause"
                    MainRecord.Column2 = CType(e.NewValue, String)

                    tDoc.EventCause = CType(e.NewValue, String)
                    _cSyncExport.Events(MainRecord.ID) = tDoc
                End Select
              Case MTreeLogic.eEventTreeType.SourceDetail
                Select Case MainRecord.EventName
                  Case "SrcDetails"
                    MainRecord.Column2 = CType(e.NewValue, String)
                    tEP.SrcDetail.SourceDetailText = CType(e.NewValue, String)
                    MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 255, "Source Detail")
                    vtEvents.UpdateRowData()
                End Select
                _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
              Case MTreeLogic.eEventTreeType.SourceComment
                Select Case MainRecord.EventName
                  Case "SrcComments"
                    MainRecord.Column2 = CType(e.NewValue, String)

                    tEP.SrcDetail.SourceDetailComment = CType(e.NewValue, String)
                End Select
                _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
              Case MTreeLogic.eEventTreeType.SourceFilingRef
                Select Case MainRecord.EventName
                  Case "FilingRef"
                    MainRecord.Column2 = CType(e.NewValue, String)

                    tEP.FilingRef = CType(e.NewValue, String)
                    MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 50, "Filing Reference")
                    vtEvents.UpdateRowData()
                End Select
                _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
              Case MTreeLogic.eEventTreeType.SourceMedia
              ' Level-4 media rows use SubID to index the event's own Media list rather than a
              ' person.
              Case MTreeLogic.eEventTreeType.MediaInfo
                Dim tMedia As MediaRec
                tMedia = _cSyncExport.Events(MainRecord.ID).Media(MainRecord.SubID)
                Select Case MainRecord.EventName
                  Case "Caption"
                    MainRecord.Column2 = CType(e.NewValue, String)
                    tMedia.Caption = CType(e.NewValue, String)
                    MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 255, "Media Caption")
                    vtEvents.UpdateRowData()
                  Case "Description"
                    MainRecord.Column2 = CType(e.NewValue, String)
                    tMedia.Description = CType(e.NewValue, String)

                  Case "Filing Ref"
                    MainRecord.Column2 = CType(e.NewValue, String)
                    tMedia.FileRef = CType(e.NewValue, String)

                End Select
                _cSyncExport.Events(MainRecord.ID).Media(MainRecord.SubID) = tMedia
            End Select
          Case 5
            ' Event Attribute Facts
            If MainRecord.RecType = MTreeLogic.eEventTreeType.EventPersonInfo Then
              tEP = _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID)
              ' The parent row shows the person's combined alternate name, so it is rebuilt after
              ' any name part changes.
              tRecord = CType(e.Row.ParentRow.Item, cEventTreeRecord)
              Select Case MainRecord.EventName
                Case "AltPrefix"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.ActualPrefix = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 120, "Name Title")
                Case "AltGivenName"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.ActualGiven = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 120, "Given Name")
                Case "AltSurname"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.ActualSurname = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 120, "Surname")
                Case "AltSuffix"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.ActualSuffix = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 120, "Name Suffix")
                Case "AKANote"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tEP.AKANote = CType(e.NewValue, String)
              End Select
              _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID) = tEP
              ' The parts are joined with single spaces, and empty parts are not dropped. For
              ' example, prefix "", given "Ann", surname "Lee" and suffix "" produce " Ann Lee ".
              tRecord.Column2 = String.Format("{0} {1} {2} {3}", tEP.ActualPrefix, tEP.ActualGiven, tEP.ActualSurname, tEP.ActualSuffix)
              vtEvents.UpdateRowData()
            End If
          Case 6
            If MainRecord.RecType = MTreeLogic.eEventTreeType.MediaInfo Then
              Dim tMedia As MediaRec
              ' Level-6 media hangs under a person's source detail: ID selects the event, SubID
              ' selects the person and Sub2ID selects the media entry.
              tMedia = _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID).SrcDetail.SourceDetailMedia(MainRecord.Sub2ID)
              Select Case MainRecord.EventName
                Case "Caption"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tMedia.Caption = CType(e.NewValue, String)
                  MainRecord.ErrorString = TestStringLength(MainRecord.Column2, 255, "Media Caption")
                  vtEvents.UpdateRowData()
                Case "Description"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tMedia.Description = CType(e.NewValue, String)

                Case "Filing Ref"
                  MainRecord.Column2 = CType(e.NewValue, String)
                  tMedia.FileRef = CType(e.NewValue, String)
              End Select
              _cSyncExport.Events(MainRecord.ID).EventPersons(MainRecord.SubID).SrcDetail.SourceDetailMedia(MainRecord.Sub2ID) = tMedia
            End If
          ' Levels outside 2 to 6 have no edit mapping, so the user is told the edit was not
          ' applied.
          Case Else
            MessageBox.Show("Unexpected edit type", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
      Case Else
        MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Select
  End Sub

  ''' <summary>
  ''' Returns an empty string when the event passes, otherwise the message to show on the event row.
  ''' Only persons that are both included and primary are counted. For marriage events it also tries
  ''' to fill in a missing sex from the role.
  ''' </summary>
  Private Function CheckPrimaryCount(ByRef docevent As DocumentEvent) As String
    Dim PrimaryCount As Integer = 0
    Dim BadGender As Boolean = False
    For Each ep As EventPerson In docevent.EventPersons
      If ep.Include And ep.Primary Then
        PrimaryCount += 1

        If docevent.CloozEventType = CloozEventType.Marriage Then
          ' A sex other than "M" or "F" is inferred from the trimmed, upper-cased role: BRIDE or
          ' WIFE gives F, GROOM or HUSBAND gives M, and any other role marks the event as having
          ' an undetermined gender.
          If Not (ep.Sex = "M" Or ep.Sex = "F") Then
            If ep.Role.Trim.ToUpper = "BRIDE" Or ep.Role.Trim.ToUpper = "WIFE" Then
              ep.Sex = "F"
            ElseIf ep.Role.Trim.ToUpper = "GROOM" Or ep.Role.Trim.ToUpper = "HUSBAND" Then
              ep.Sex = "M"
            Else
              BadGender = True
            End If
          End If
        End If
      End If
    Next
    ' Only shareable events are checked; every non-shareable event passes regardless of its
    ' primaries.
    If docevent.Shareable Then
      If PrimaryCount = 0 Then
        Return "No persons designated as primary."
      Else
        ' A marriage needs exactly two primaries. For example, three included primaries return
        ' "Too many persons designated as primary." The gender check matters only when the count
        ' is exactly two.
        If docevent.CloozEventType = CloozEventType.Marriage Then
          If PrimaryCount = 2 Then
            If BadGender Then
              Return "The sex (M/F) of each primary person must be designated in a marriage event."
            Else
              Return ""
            End If
          ElseIf PrimaryCount = 1 Then
            Return "Two people must be designated as primary in a marriage event."
          Else
            Return "Too many persons designated as primary."
          End If
        Else
          ' Non-marriage events need exactly one primary, so a count of two or more gives the "too
          ' many" message.
          If PrimaryCount = 1 Then
            Return ""
          Else
            Return "Too many persons designated as primary."
          End If
        End If
      End If
    Else
      Return ""
    End If
  End Function

  Private Sub CellEditorEvt_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles CellEditorEvt.InitializeControl
    If e.CellWidget Is Nothing OrElse e.CellWidget.Row Is Nothing Then
      Return
    End If

    ' A disabled editor control stops the cell from being changed. This means SetCellValue only
    ' receives edits for records flagged Selectable (checkbox) or Editable2 (value). Cells in
    ' other columns keep their editor's state as it is.
    If e.CellWidget.Column.Name = "PrefixCol" Then
      Dim rTreeRecord As clooz.cEventTreeRecord
      rTreeRecord = CType(e.CellWidget.Row.Item, clooz.cEventTreeRecord)
      If rTreeRecord.Selectable Then
        e.Control.Enabled = True
      Else
        e.Control.Enabled = False
      End If
    ElseIf e.CellWidget.Column.Name = "colMain2" Then
      Dim rTreeRecord As clooz.cEventTreeRecord
      rTreeRecord = CType(e.CellWidget.Row.Item, clooz.cEventTreeRecord)
      If rTreeRecord.Editable2 Then
        e.Control.Enabled = True
      Else
        e.Control.Enabled = False
      End If
    End If

  End Sub

  Private Sub ExTextEditor_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles ExTextEditor.InitializeControl
    ' The handler is attached only when the editor creates a new control. A reused control
    ' therefore does not collect duplicate ButtonClick handlers, which would run ExtEditClick more
    ' than once per click.
    If e.NewControl Then
      Dim tEditBox As EditBox = CType(e.Control, EditBox)
      AddHandler tEditBox.ButtonClick, AddressOf ExtEditClick
    End If

  End Sub

  Private Sub vtPeople_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vtPeople.Click

  End Sub
End Class
