' Feeds the events tree in the transfer form by answering the tree control's callbacks.
' GetChildren builds each node's child rows on request from the shared _cSyncExport.Events data.
' Each row carries ID, SubID and Sub2ID indices into the event, participant and media lists, so
' deeper levels look their data up again instead of caching it. GetCellData maps a row's Column1,
' Column2 and Checked values to the tree's columns and picks an editor. GetChildPolicy makes
' level-2 rows open as soon as they load. A parent row that is not selectable forces most of its
' children to be unchecked and unselectable.
Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the child rows for the node being expanded, choosing a branch by the parent's Level,
    ''' so each child is created one level deeper. The rows are rebuilt from _cSyncExport on every
    ''' call, and their Checked, Selectable and ErrorString values are copied from the data model at
    ''' that moment.
    ''' </summary>
    Private Sub vtEvents_GetChildren(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtEvents.GetChildren
        ' Get doesn't work...use try...catch

        ' No children of the master nodes...

        '  0 = event
        '    1 = eventinfo
        '    2 = persons
        '      3 = EventPersonInfo

        'element level
        '0		Events
        '1		EventInfo
        '2		EventPersons
        '3		EventMedia
        '4		MediaInfo
        '5		EventPersonInfo
        '6		SourceDetail			' not displayable...only data storage
        '7		SourceDetailMedia
        '8  MediaInfo

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        ' The tree stores cEventTreeRecord objects as row items, so the cast recovers the parent
        ' record whose Level and RecType choose the branch below.
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        ' Children collect here and are handed to the tree only after the Try block, so rows built
        ' before an exception are still shown.
        Dim cList As New ArrayList
        Dim newRecord, DetailRecord As cEventTreeRecord
        Dim ThisLevel As Integer = ThisNode.Level
        Dim ThisIndex As Integer = 0
        Dim NewIndex As Integer = 0
        ' NewIndex is the child's position among its siblings, ThisIndex follows the event's
        ' position in Events, and NewSubIndex becomes the SubID or Sub2ID that deeper levels use
        ' as a list index.
        Dim NewSubIndex As Integer = 0

        Try
            ' Level 0 is the root: it gets one level-1 row for each event in _cSyncExport.Events.
            If ThisLevel = 0 Then
                ' add events
                For Each eventRecord As DocumentEvent In _cSyncExport.Events
                    ' ThisIndex is passed as the record's event index; the level-1 branch reads
                    ' _cSyncExport.Events(ThisNode.ID), so this value must match the event's
                    ' position in the list.
                    newRecord = New cEventTreeRecord(NewIndex, ThisIndex, 1, _docType, eventRecord.EventTypeName, MTreeLogic.eEventTreeType.Events)
                    ' ThisIndex advances in step with the For Each loop, so this reads the same
                    ' event as eventRecord.
                    newRecord.Column1 = _cSyncExport.Events(ThisIndex).EventTypeName
                    ' sPrimary gathers the full names of primary participants, and sNames gathers
                    ' surnames as a fallback for events that have no primaries.
                    Dim sPrimary As New System.Text.StringBuilder
                    Dim sNames As New System.Text.StringBuilder
                    ' ActiveCount and NonVotingCount decide below whether the event row can be
                    ' selected at all.
                    Dim ActiveCount As Integer = 0
                    Dim NonVotingCount As Boolean = False
                    For Each EventPerson As EventPerson In eventRecord.EventPersons
                        ' For shareable events only primary participants count: an active primary
                        ' adds to ActiveCount, and an inactive primary sets NonVotingCount.
                        If eventRecord.Shareable Then   ' if the shareable flag is set
                            ' if the event is shareable, only count active voting persons
                            If EventPerson.Primary Then
                                If EventPerson.ActivePerson Then
                                    ActiveCount += 1
                                Else
                                    NonVotingCount = True
                                End If
                            End If
                        Else        ' the event type is not shared, so any participant is active
                            ' For an event type that is not shared, every active participant
                            ' counts, whether primary or not.
                            If EventPerson.ActivePerson Then
                                ActiveCount += 1
                            End If
                        End If

                        ' A surname is appended only if the text gathered so far does not already
                        ' contain it, so two participants named Smith give "Smith, " once.
                        If Not sNames.ToString.Contains(EventPerson.Surname) Then
                            sNames.Append(EventPerson.Surname & ", ")
                            If EventPerson.ActivePerson Then
                                ActiveCount += 1
                            End If
                        End If

                        If EventPerson.Primary Then

                            ' Empty name parts leave spaces that Trim removes only at the ends;
                            ' for example, an empty prefix with "John" and "Smith" gives "John
                            ' Smith".
                            sPrimary.Append(String.Format("{0} {1} {2} {3}", _
                                              EventPerson.Prefix, _
                                              EventPerson.Given, _
                                              EventPerson.Surname, _
                                              EventPerson.Suffix).Trim)

                            sPrimary.Append(", ")
                        End If
                    Next

                    ' Primary names win; surnames show only when no participant is primary.
                    If sPrimary.Length > 0 Then
                        newRecord.Column2 = sPrimary.ToString
                    Else
                        newRecord.Column2 = sNames.ToString
                    End If

                    newRecord.Editable2 = False
                    Dim sPrimaryText As String = ""
                    Dim sSummary As String = eventRecord.EventDate
                    ' The event's own error text and Include flag carry over to the row, and
                    ' GetCellData later surfaces the error.
                    newRecord.ErrorString = eventRecord.ErrorString
                    newRecord.Checked = eventRecord.Include

                    ' Each appended name ends with ", ", so the last separator is cut; "John
                    ' Smith, Mary Smith, " becomes "John Smith, Mary Smith".
                    If newRecord.Column2.EndsWith(", ") Then
                        newRecord.Column2 = newRecord.Column2.Substring(0, newRecord.Column2.Length - 2)
                    End If

                    ' An event with no counted participant, or with an inactive primary on a
                    ' shareable event, is shown unchecked, unselectable and with no editable
                    ' columns.
                    If ActiveCount = 0 Or NonVotingCount Then
                        newRecord.Selectable = False
                        newRecord.Checked = False
                        newRecord.Editable2 = False
                        newRecord.Editable3 = False
                        newRecord.Editable4 = False
                    End If

                    cList.Add(newRecord)
                    NewIndex += 1
                    ThisIndex += 1
                Next
            ElseIf ThisLevel = 1 Then
                ' add the eventinfo children (dscn, date, loc, part, media)
                Dim ThisEvent As DocumentEvent = _cSyncExport.Events(ThisNode.ID)
                ' Level 1 is an event row; it gets six level-2 rows at positions 0 to 5: Date,
                ' Location, Description, Participants, Private and Media. All of them carry the
                ' event index from ThisNode.ID.
                newRecord = New cEventTreeRecord(0, ThisNode.ID, 2, _docType, "Date", MTreeLogic.eEventTreeType.EventInfo)
                newRecord.ToolTip = ThisEvent.ToolTip
                newRecord.Column1 = "Date:"
                Dim sPrimaryText As String = ""
                Dim sSummary As String = ThisEvent.EventDate
                Dim iTest As Integer
                ' GetStoredDate interprets the stored date text; iTest comes back by reference,
                ' and sPrimaryText receives the display form of the date.
                Dim sResult As String = _ExternalDBAccess.GetStoredDate(sSummary, iTest, sPrimaryText, False)
                ' An iTest of -1 is handled as a date that could not be read: the raw text is
                ' shown, and the length warning, if any, is added to the format error.
                If iTest = -1 Then
                    newRecord.Column2 = ThisEvent.EventDate
                    Dim sErr As String = TestStringLength(newRecord.Column2, 100, "Event Date")
                    If Not String.IsNullOrEmpty(sErr) Then
                        newRecord.ErrorString = String.Format("Date is not formatted correctly or contains a spelling error.{0}{1}", vbCrLf, sErr)
                    Else
                        newRecord.ErrorString = "Date is not formatted correctly or contains a spelling error."
                    End If
                Else
                    ' A date that was read shows its interpreted text, and only the 100-character
                    ' length check can raise an error.
                    newRecord.Column2 = sPrimaryText
                    newRecord.ErrorString = TestStringLength(newRecord.Column2, 100, "Event Date")
                End If

                ' Info rows mirror the event's Include flag but cannot be toggled one by one.
                newRecord.Checked = ThisEvent.Include
                newRecord.Selectable = False
                cList.Add(newRecord)

                newRecord = New cEventTreeRecord(1, ThisNode.ID, 2, _docType, "Location", MTreeLogic.eEventTreeType.EventInfo)
                newRecord.Column1 = "Location:"
                newRecord.Column2 = ThisEvent.EventLocation
                newRecord.Checked = ThisEvent.Include
                newRecord.Selectable = False
                ' A non-empty result from TestStringLength is used as the row's error; location
                ' and description share a 255-character limit.
                newRecord.ErrorString = TestStringLength(newRecord.Column2, 255, "Event Location")
                cList.Add(newRecord)

                newRecord = New cEventTreeRecord(2, ThisNode.ID, 2, _docType, "Description", MTreeLogic.eEventTreeType.EventInfo)
                newRecord.Column1 = "Description:"
                newRecord.Column2 = ThisEvent.EventDesc
                newRecord.Checked = ThisEvent.Include
                newRecord.Selectable = False
                newRecord.ErrorString = TestStringLength(newRecord.Column2, 255, "Event Description")
                cList.Add(newRecord)

                ' RecType EventPersons makes this row expand into one level-3 row per participant,
                ' and Column2 shows the count, such as "(3)".
                newRecord = New cEventTreeRecord(3, ThisNode.ID, 2, _docType, "Participants", MTreeLogic.eEventTreeType.EventPersons)
                newRecord.Column1 = "Participants/Detail:"
                newRecord.Column2 = String.Format("({0})", ThisEvent.EventPersons.Count)
                newRecord.Checked = ThisEvent.Include
                newRecord.Editable2 = False
                newRecord.Selectable = False
                ' CheckPrimaryCount supplies any error about the event's primary participants.
                newRecord.ErrorString = CheckPrimaryCount(ThisEvent)
                cList.Add(newRecord)

                newRecord = New cEventTreeRecord(4, ThisNode.ID, 2, _docType, "Private", MTreeLogic.eEventTreeType.EventInfo)
                newRecord.Column1 = "Private?"
                ' GetCellData always gives the "Private" row CellEditorEvt, whatever its Editable2
                ' value.
                newRecord.Column2 = ThisEvent.EPrivate
                newRecord.Checked = ThisEvent.Include
                newRecord.Selectable = False
                cList.Add(newRecord)

                ' RecType EventMedia makes this row expand into one level-3 row per attached media
                ' item.
                newRecord = New cEventTreeRecord(5, ThisNode.ID, 2, _docType, "Media", MTreeLogic.eEventTreeType.EventMedia)
                newRecord.Column1 = "Media:"
                newRecord.Editable2 = False
                ' The media row uses IncMedia rather than Include, so media can be left out while
                ' the event itself is included.
                newRecord.Checked = ThisEvent.IncMedia
                ' With no media the row is not selectable; one item gives the singular wording,
                ' for example "1 item is attached...", and any larger count gives the plural.
                If _cSyncExport.Events(ThisNode.ID).Media.Count = 0 Then
                    newRecord.Column2 = "No items were attached to the document."
                    newRecord.Selectable = False
                ElseIf _cSyncExport.Events(ThisNode.ID).Media.Count = 1 Then
                    newRecord.Column2 = String.Format("{0} item is attached to the document.", _cSyncExport.Events(ThisNode.ID).Media.Count)
                Else
                    newRecord.Column2 = String.Format("{0} items are attached to the document.", _cSyncExport.Events(ThisNode.ID).Media.Count)
                End If
                ' When the parent event row is disabled, its media row is forced unchecked as
                ' well.
                If Not ThisNode.Selectable Then
                    newRecord.Checked = False
                    newRecord.Selectable = False
                End If
                cList.Add(newRecord)

            ElseIf ThisLevel = 2 Then
                ' get the next level kids

                NewIndex = 0
                NewSubIndex = 0
                ' Level 2 rows expand only if they are the Participants or Media rows; the other
                ' info rows return no children.
                If ThisNode.RecType = MTreeLogic.eEventTreeType.EventPersons Then
                    For Each newPerson As EventPerson In _cSyncExport.Events(ThisNode.ID).EventPersons
                        ' NewSubIndex becomes the row's SubID, and the level-3 branch uses it to
                        ' index EventPersons, so it must track the loop position.
                        newRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 3, _docType, "Role", MTreeLogic.eEventTreeType.EventPersons, NewSubIndex)
                        Dim sPrefix As New System.Text.StringBuilder
                        sPrefix.Append(String.Format("{0} {1} {2} {3}", newPerson.Prefix, _
                                                         newPerson.Given, _
                                                         newPerson.Surname, _
                                                         newPerson.Suffix).Trim)
                        ' Trim is applied again to the already trimmed text; inner double spaces
                        ' from empty name parts remain.
                        newRecord.Column1 = sPrefix.ToString.Trim
                        newRecord.Column2 = newPerson.Role
                        ' A locked role cannot be edited in the second column.
                        newRecord.Editable2 = Not newPerson.LockRole
                        newRecord.Checked = newPerson.Include
                        ' Inactive participants are shown but cannot be checked or edited.
                        If Not newPerson.ActivePerson Then
                            newRecord.Selectable = False
                            newRecord.Checked = False
                            newRecord.Editable2 = False
                            newRecord.Editable3 = False
                            newRecord.Editable4 = False
                        End If
                        ' Roles longer than 100 characters produce a length error on the row.
                        newRecord.ErrorString = TestStringLength(newRecord.Column2, 100, "Role")

                        cList.Add(newRecord)
                        NewIndex += 1
                        NewSubIndex += 1
                    Next
                ElseIf ThisNode.RecType = MTreeLogic.eEventTreeType.EventMedia Then
                    ' Each media item becomes a level-3 row whose SubID is its index in the
                    ' event's Media list, which the level-3 media branch reads back.
                    For Each Media As MediaRec In _cSyncExport.Events(ThisNode.ID).Media
                        newRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 3, _docType, "", MTreeLogic.eEventTreeType.EventMedia, NewSubIndex)
                        Dim sfilename As New System.Text.StringBuilder
                        sfilename.Append(Media.FileName)
                        newRecord.Column1 = sfilename.ToString.Trim
                        newRecord.Column2 = Media.FilePath
                        newRecord.Editable2 = False
                        newRecord.Checked = Media.Include
                        ' The marker names are tested before FileExists, so a URL entry or an
                        ' overlong path is not also reported as a missing file.
                        If Media.FileName = "<URL>" Then
                            newRecord.Selectable = True
                            newRecord.ErrorString = ""
                        ElseIf Media.FileName = "<FILENAME TOO LONG>" Then
                            newRecord.Selectable = False
                            newRecord.ErrorString = "File paths cannot exceed 255 characters.  Skipping this one."
                        ElseIf Not Media.FileExists Then
                            newRecord.ErrorString = "File does not exist at this location."
                        End If
                        ' ThisNode here is the Media info row, which is already unselectable when
                        ' the parent event is disabled, so that state passes down.
                        If Not ThisNode.Selectable Then
                            newRecord.Checked = False
                            newRecord.Selectable = False
                        End If
                        cList.Add(newRecord)
                        NewSubIndex += 1
                        NewIndex += 1
                    Next
                End If
            ElseIf ThisLevel = 3 Then

                ' A level-3 media row expands into Caption, Description and Filing Ref rows for
                ' the media item at index SubID.
                If ThisNode.RecType = MTreeLogic.eEventTreeType.EventMedia Then
                    Dim DocEvent As DocumentEvent = _cSyncExport.Events(ThisNode.ID)
                    Dim thisMedia As MediaRec = DocEvent.Media(ThisNode.SubID)
                    ' The SubID is passed on so each detail row still points at the same media
                    ' item.
                    DetailRecord = New cEventTreeRecord(0, ThisNode.ID, 4, _docType, "Caption", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Caption:"
                    DetailRecord.Column2 = thisMedia.Caption
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    ' Only the caption is checked against a length limit here (255 characters).
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 255, "Media Caption")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(1, ThisNode.ID, 4, _docType, "Description", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Description:"
                    DetailRecord.Column2 = thisMedia.Description
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(2, ThisNode.ID, 4, _docType, "Filing Ref", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Filing Ref:"
                    DetailRecord.Column2 = thisMedia.FileRef
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)
                ElseIf ThisNode.RecType = MTreeLogic.eEventTreeType.EventPersons Then
                    ' A level-3 participant row expands into detail rows for the participant at
                    ' EventPersons(SubID).
                    Dim ThisEvent As DocumentEvent = _cSyncExport.Events(ThisNode.ID)
                    ' Positions shift with the optional Primary and Cause rows, so the same field
                    ' can sit at different indices; the EventName string, not the position,
                    ' identifies the field in GetCellData.
                    NewIndex = 0
                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "AltName", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Alternate Name (AKA):"
                    DetailRecord.Column2 = String.Format("{0} {1} {2} {3}", _
                            ThisEvent.EventPersons(ThisNode.SubID).ActualPrefix, _
                            ThisEvent.EventPersons(ThisNode.SubID).ActualGiven, _
                            ThisEvent.EventPersons(ThisNode.SubID).ActualSurname, _
                            ThisEvent.EventPersons(ThisNode.SubID).ActualSuffix)

                    ' Trim removes spaces left at the ends by empty name parts, and Replace closes
                    ' one inner gap; for example, an empty prefix and surname with "Ann" and "Jr"
                    ' give " Ann  Jr", which becomes "Ann Jr".
                    DetailRecord.Column2 = DetailRecord.Column2.Trim
                    DetailRecord.Column2 = DetailRecord.Column2.Replace("  ", " ")
                    ' Checking this row toggles the use of the alternate name; its RecType
                    ' EventPersonInfo makes it expand into the separate name-part rows at level 5.
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    DetailRecord.Selectable = True
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)

                    NewIndex += 1

                    ' The Primary row appears only for shareable events, where a participant's
                    ' primary flag is meaningful.
                    If ThisEvent.Shareable Then    ' if individual participant is allowed to be a primary
                        DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "Primary", MTreeLogic.eEventTreeType.EventInfo, ThisNode.SubID)
                        DetailRecord.Column1 = "Primary?"
                        DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).Primary.ToString
                        ' The Primary row is always shown checked and is not selectable; its value
                        ' is shown as the Boolean's text, "True" or "False".
                        DetailRecord.Checked = True
                        DetailRecord.Selectable = False
                        If Not ThisNode.Selectable Then
                            DetailRecord.Checked = False
                            DetailRecord.Selectable = False
                        End If
                        cList.Add(DetailRecord)

                        NewIndex += 1
                    End If

                    ' Remarks and Cause get the multi-line text editor in GetCellData when
                    ' Editable2 is set.
                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "Remarks", MTreeLogic.eEventTreeType.EventInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Event Notes:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).Remarks
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncRemarks
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)

                    NewIndex += 1

                    ' Cause of death is offered only on a Death event and only under a primary
                    ' participant.
                    If ThisEvent.CloozEventType = MCommon.CloozEventType.Death And ThisEvent.EventPersons(ThisNode.SubID).Primary Then
                        ' test if this event is a death and if the participant is primary
                        DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "Cause", MTreeLogic.eEventTreeType.EventCause, ThisNode.SubID)
                        DetailRecord.Column1 = "Cause of death:"
                        DetailRecord.Column2 = ThisEvent.EventCause
                        DetailRecord.Checked = ThisEvent.IncCause
                        If Not ThisNode.Selectable Then
                            DetailRecord.Checked = False
                            DetailRecord.Selectable = False
                        End If
                        cList.Add(DetailRecord)
                        NewIndex += 1
                    End If

                    '   SRCDETAIL
                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "SrcDetails", MTreeLogic.eEventTreeType.SourceDetail, ThisNode.SubID)
                    DetailRecord.Column1 = "Source Detail:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetail
                    ' Source fields count as checked only when the participant's flag is set and
                    ' cbIncludeSource is enabled, so disabling that checkbox drops every source
                    ' row.
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.IncSrcDetail And cbIncludeSource.Enabled
                    ' With source inclusion disabled, the text also becomes read-only.
                    If Not cbIncludeSource.Enabled Then
                        DetailRecord.Editable2 = False
                    End If
                    ' Either a disabled parent or a disabled source checkbox makes the row
                    ' unchecked and unselectable.
                    If Not ThisNode.Selectable Or Not cbIncludeSource.Enabled Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 255, "Source Details")
                    cList.Add(DetailRecord)

                    NewIndex += 1

                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "SrcComments", MTreeLogic.eEventTreeType.SourceComment, ThisNode.SubID)
                    DetailRecord.Column1 = "Source Detail Comments:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetailComment
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.IncSrcComment And cbIncludeSource.Enabled
                    If Not cbIncludeSource.Enabled Then
                        DetailRecord.Editable2 = False
                    End If
                    If Not ThisNode.Selectable Or Not cbIncludeSource.Enabled Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)

                    NewIndex += 1

                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "FilingRef", MTreeLogic.eEventTreeType.SourceFilingRef, ThisNode.SubID)
                    DetailRecord.Column1 = "Source Detail Filing Ref:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).FilingRef
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncFilingRef And cbIncludeSource.Enabled
                    If Not cbIncludeSource.Enabled Then
                        DetailRecord.Editable2 = False
                    End If
                    If Not ThisNode.Selectable Or Not cbIncludeSource.Enabled Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    ' The source filing reference has the tightest limit here, 50 characters.
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 50, "Filing Reference")
                    cList.Add(DetailRecord)

                    NewIndex += 1

                    ' RecType SourceMedia makes this row expand at level 4 into the participant's
                    ' source detail media items.
                    DetailRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 4, _docType, "SrcMedia", MTreeLogic.eEventTreeType.SourceMedia, ThisNode.SubID)
                    DetailRecord.Column1 = "Source Detail Media:"
                    ' With no source media, the row is left unchecked even if IncSrcMedia is set.
                    If ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetailMedia.Count = 0 Then
                        DetailRecord.Column2 = "No items were attached to the document."
                        DetailRecord.Checked = False
                    ElseIf ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetailMedia.Count = 1 Then
                        DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.IncSrcMedia And cbIncludeSource.Enabled
                        DetailRecord.Column2 = String.Format("{0} item is attached to the document.", ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetailMedia.Count)
                    Else
                        DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.IncSrcMedia And cbIncludeSource.Enabled
                        DetailRecord.Column2 = String.Format("{0} items are attached to the document.", ThisEvent.EventPersons(ThisNode.SubID).SrcDetail.SourceDetailMedia.Count)

                    End If
                    ' Column2 holds only a count message, so it is never editable.
                    DetailRecord.Editable2 = False
                    If Not ThisNode.Selectable Or Not cbIncludeSource.Enabled Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)

                    NewIndex += 1
                End If
            ElseIf ThisLevel = 4 Then
                NewIndex = 0
                NewSubIndex = 0
                ' Level 4 rows expand only for the source media list and the alternate-name row.
                If ThisNode.RecType = MTreeLogic.eEventTreeType.SourceMedia Then

                    ' add the actual source detail media kids
                    For Each SourceDetailMedia As MediaRec In _cSyncExport.Events(ThisNode.ID).EventPersons(ThisNode.SubID).SrcDetail.SourceDetailMedia
                        ' ThisNode.SubID keeps the participant index, and NewSubIndex becomes
                        ' Sub2ID, the item's index in SourceDetailMedia that level 5 reads back.
                        newRecord = New cEventTreeRecord(NewIndex, ThisNode.ID, 5, _docType, "", MTreeLogic.eEventTreeType.SourceMedia, ThisNode.SubID, NewSubIndex)
                        Dim sfilename As New System.Text.StringBuilder
                        sfilename.Append(SourceDetailMedia.FileName)
                        newRecord.Column1 = sfilename.ToString.Trim
                        newRecord.Column2 = SourceDetailMedia.FilePath
                        newRecord.Checked = SourceDetailMedia.Include
                        newRecord.Editable2 = False
                        ' Rows start selectable; only the too-long marker or a disabled parent
                        ' turns that off below.
                        newRecord.Selectable = True
                        If SourceDetailMedia.FileName = "<URL>" Then
                            newRecord.Selectable = True
                            newRecord.ErrorString = ""
                        ElseIf SourceDetailMedia.FileName = "<FILENAME TOO LONG>" Then
                            newRecord.Selectable = False
                            newRecord.ErrorString = "File paths cannot exceed 255 characters.  Skipping this one."
                        ElseIf Not SourceDetailMedia.FileExists Then
                            newRecord.ErrorString = "File does not exist at this location."
                        End If
                        If Not ThisNode.Selectable Then
                            newRecord.Checked = False
                            newRecord.Selectable = False
                        End If
                        cList.Add(newRecord)
                        NewSubIndex += 1
                        NewIndex += 1
                    Next
                ElseIf ThisNode.RecType = MTreeLogic.eEventTreeType.EventPersonInfo Then        ' eventpersoninfo
                    ' The alternate-name row expands into its four name parts and an AKA note,
                    ' each read from the participant at SubID.
                    Dim ThisEvent As DocumentEvent = _cSyncExport.Events(ThisNode.ID)
                    DetailRecord = New cEventTreeRecord(0, ThisNode.ID, 5, _docType, "AltPrefix", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Alt. Prefix Title:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).ActualPrefix
                    ' All four name parts follow the single IncAltName flag, so they are included
                    ' or left out together.
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    ' Each name part is limited to 120 characters.
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 120, "Name Title")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(1, ThisNode.ID, 5, _docType, "AltGivenName", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Alt. Given Name:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).ActualGiven
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 120, "Given Name")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(2, ThisNode.ID, 5, _docType, "AltSurname", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Alt. Surname:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).ActualSurname
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 120, "Surname")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(3, ThisNode.ID, 5, _docType, "AltSuffix", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "Alt. Suffix Title:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).ActualSuffix
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 120, "Name Suffix")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(4, ThisNode.ID, 5, _docType, "AKANote", MTreeLogic.eEventTreeType.EventPersonInfo, ThisNode.SubID)
                    DetailRecord.Column1 = "AKA Note:"
                    DetailRecord.Column2 = ThisEvent.EventPersons(ThisNode.SubID).AKANote
                    ' The AKA note is checked only when both its own flag and the alternate name
                    ' are included.
                    DetailRecord.Checked = ThisEvent.EventPersons(ThisNode.SubID).IncAKANote And ThisEvent.EventPersons(ThisNode.SubID).IncAltName
                    cList.Add(DetailRecord)
                End If

            ElseIf ThisLevel = 5 Then
                ' Level 5 source media rows expand into three level-6 detail rows; every other
                ' level-5 row has no children.
                If ThisNode.RecType = MTreeLogic.eEventTreeType.SourceMedia Then

                    ' info for source detail media 
                    Dim ThisEvent As DocumentEvent = _cSyncExport.Events(ThisNode.ID)
                    Dim evPerson As EventPerson = ThisEvent.EventPersons(ThisNode.SubID)
                    ' ID, SubID and Sub2ID in turn select the event, the participant and the
                    ' source media item.
                    Dim thisMedia As MediaRec = evPerson.SrcDetail.SourceDetailMedia(ThisNode.Sub2ID)
                    DetailRecord = New cEventTreeRecord(0, ThisNode.ID, 6, _docType, "Caption", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID, ThisNode.Sub2ID)
                    DetailRecord.Column1 = "Caption:"
                    DetailRecord.Column2 = thisMedia.Caption
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    DetailRecord.ErrorString = TestStringLength(DetailRecord.Column2, 255, "Media Caption")
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(1, ThisNode.ID, 6, _docType, "Description", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID, ThisNode.Sub2ID)
                    DetailRecord.Column1 = "Description:"
                    DetailRecord.Column2 = thisMedia.Description
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)
                    DetailRecord = New cEventTreeRecord(2, ThisNode.ID, 6, _docType, "Filing Ref", MTreeLogic.eEventTreeType.MediaInfo, ThisNode.SubID, ThisNode.Sub2ID)
                    DetailRecord.Column1 = "Filing Ref:"
                    DetailRecord.Column2 = thisMedia.FileRef
                    DetailRecord.Checked = thisMedia.Include
                    DetailRecord.Selectable = False
                    If Not ThisNode.Selectable Then
                        DetailRecord.Checked = False
                        DetailRecord.Selectable = False
                    End If
                    cList.Add(DetailRecord)
                End If
            End If
        Catch err As Exception
            ' Any failure while building rows is reported with the method and type names from the
            ' exception's TargetSite, and the children gathered so far are still assigned below.
            MsgBox(String.Format("Project Name: CLOOZ.{0}Building event data: {1}.{2}{0}Description: {3}", _
                                 vbCrLf, _
                                 err.TargetSite.ReflectedType.Name, _
                                 err.TargetSite.Name, _
                                 err.Message), MsgBoxStyle.Critical, "Error")
        End Try
        ' Returning Nothing rather than an empty list tells the tree that the row has no children.
        If cList.Count > 0 Then
            e.Children = cList
        Else
            e.Children = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Supplies one cell's value, editor, tooltip and error for a row, chosen by the column's Name.
    ''' </summary>
    Private Sub vtEvents_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtEvents.GetCellData
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim ThisNode As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        Dim ColStr As String = e.Column.Name
        Dim ThisLevel As Integer = ThisNode.Level
        Dim sfilename As New System.Text.StringBuilder
        Try
            ' colMain1 holds the label, colMain2 the value and its editor, and PrefixCol the row's
            ' check state.
            Select Case ColStr
                Case "colMain1"
                    e.CellData.Value = ThisNode.Column1
                Case "colMain2"
                    ' When Editable2 is set, free-text fields get ExTextEditor and Private or
                    ' Primary get CellEditorEvt; other editable fields keep whatever editor the
                    ' cell already has.
                    If ThisNode.Editable2 Then
                        If ThisNode.EventName = "Remarks" Or ThisNode.EventName = "Cause" Or
                            ThisNode.EventName = "SrcDetails" Or ThisNode.EventName = "SrcComments" Then
                            e.CellData.Editor = ExTextEditor
                        ElseIf ThisNode.EventName = "Private" Then
                            e.CellData.Editor = CellEditorEvt
                        ElseIf ThisNode.EventName = "Primary" Then
                            e.CellData.Editor = CellEditorEvt
                        End If
                    Else
                        ' Private and Primary get CellEditorEvt even when Editable2 is False;
                        ' every other read-only field has its editor cleared.
                        If ThisNode.EventName = "Private" Then
                            e.CellData.Editor = CellEditorEvt
                        ElseIf ThisNode.EventName = "Primary" Then
                            e.CellData.Editor = CellEditorEvt
                        Else
                            e.CellData.Editor = Nothing
                        End If
                    End If
                    e.CellData.Value = ThisNode.Column2
                    If Not String.IsNullOrEmpty(ThisNode.ToolTip) Then
                        e.CellData.ToolTip = ThisNode.ToolTip
                        e.CellData.AlwaysDisplayToolTip = True
                    End If
                    ' GetFullErrorString builds the error from the row itself (False is passed as
                    ' its second argument), so the message can go beyond this record's own
                    ' ErrorString.
                    Dim ErrStr As Object = GetFullErrorString(e.Row, False)
                    If Not String.IsNullOrEmpty(ErrStr) Then
                        e.CellData.Error = ErrStr
                    Else
                        ' if there is an error, blank it...this won't happen now tho
                        If Not String.IsNullOrEmpty(e.CellData.Error) Then
                            e.CellData.Error = ""
                        End If
                    End If
                ' The check column shows the Checked flag that GetChildren copied from the data
                ' model.
                Case "PrefixCol"
                    e.CellData.Value = ThisNode.Checked
            End Select
        Catch err As Exception
            ' Cell errors are reported the same way as in GetChildren, with different wording for
            ' the step.
            MsgBox(String.Format("Project Name: CLOOZ.{0}Retrieving event data: {1}.{2}{0}Description: {3}", _
                                 vbCrLf, _
                                 err.TargetSite.ReflectedType.Name, _
                                 err.TargetSite.Name, _
                                 err.Message), MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Tells the tree whether a row's children should be loaded and expanded automatically.
    ''' </summary>
    Private Sub vtEvents_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtEvents.GetChildPolicy
        Dim Crec As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        ' Level-2 rows load already expanded, so the participant and media lists show without a
        ' click; all other rows expand only when the user opens them.
        If Crec.Level = 2 Then      ' only 3 is open
            e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.ExpandOnLoad
        Else
            e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.Normal
        End If
    End Sub

End Class
