Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports Devart.Data.SQLite
Imports Microsoft.VisualBasic
Imports System.IO.Path
Imports System.Windows.Forms
Imports Clooz.CBLDoc
Imports Clooz.CBLPeople

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

#Region "Class-level objects"

#End Region

#Region "Constants"

#End Region

    ''' <summary>
    ''' Adds the marriage event once, then an alternate name (linked to that event) for each
    ''' included person with IncAltName and a mapped IDIR. An exception stops the remaining persons
    ''' and sets mbExportError.
    ''' </summary>
    Private Sub ExportMarriage(ByVal SyncExport As CSyncExport, _
                               ByVal MarrEvent As DocumentEvent, _
                               ByVal IDET As Integer, _
                               ByVal iderType As Byte, _
                               ByVal idsr As Integer)
        'Exports a marriage event and witness events as applicable. 
        'SyncExport is marriage event, IDET is "Married" event type;
        'iderType is ignored; just used for calling the two processes

        If Not MarrEvent.Include Then
            'Skip it
            'This person was selected from dupe people list but markers indicate they are not really dupes
            'Skip event
        Else

            Dim personevent As EventPerson
            Dim idir, ideR As Integer
            Dim idai As Integer = 0 'ID to alt name record
            Dim idev As Integer = 0 'ID of marriage event
            Dim transider As Integer = 0
            Dim transidir As Integer = 0
            Dim name As String
            Dim surname As String
            Try
                MarrEvent.EventStoredDate = GetStoredDate(MarrEvent.EventDate, MarrEvent.EventSortDate, MarrEvent.EventFormatedDate, True)

                'Add marriage event
                idev = AddMarriageEvent(SyncExport, MarrEvent, idsr)

                'Loop through persons in marriage event
                For Each personevent In MarrEvent.EventPersons
                    If Not personevent.Include Then
                        'This person was valid for the marriage, but was not selected for export
                        'Discontinue parts related to this person
                    Else
                        'Get IDIR ID for this spouse
                        idir = 0
                        If personevent.Include And personevent.IncAltName Then
                            If mtransPersIDtoIDIR.ContainsKey(personevent.CloozPersonID) Then
                                idir = mtransPersIDtoIDIR(personevent.CloozPersonID)
                            Else
                                OutputToLog(String.Format("Marriage event not added: {0}", MarrEvent.EventTypeName), "(Person was not selected for exporting.)", eTypeLogMessage.Information, logfilename)
                                Continue For
                                'Skip marriage for this person.
                            End If

                            'Add alternate marriage name
                            name = personevent.ActualGiven
                            surname = personevent.ActualSurname
                            If Not personevent.IncAKANote Then
                                'Check option before transferring Aka comment
                                personevent.AKANote = ""
                            End If
                            ' Passing idev ties the alternate name to the marriage event just
                            ' added.
                            idai = AddAltName(personevent, idir, "", idev)
                            'Output to log is inside AddAltName()
                            'Add source detail
                            If idai > 0 And personevent.SrcDetail.IncSrcDetail Then
                                'Save alt. date & place and comment in source detail
                                AddSourceDetail(idsr, idai, 10, personevent)
                            End If
                        End If
                    End If
                Next personevent

            Catch ex As Exception
                mbExportError = True
                OutputToLog(String.Format("Export of {0} event failed.", MarrEvent.EventTypeName), ex.Message, eTypeLogMessage.Error, logfilename)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds the document image to each exported person. The media event type comes from the first
    ''' event only: Birth 1, Christening/Baptism 2, Death 3, Burial 4, anything else or no event 0.
    ''' </summary>
    Private Sub ExportImage(ByRef SyncExport As CSyncExport)
        If SyncExport.ImageRec Is Nothing Then
            Exit Sub
        End If
        Dim evt As New DocumentEvent
        If SyncExport.Events.Count > 0 Then
            evt = SyncExport.Events(0)
        End If
        ' IIf maps a null name to "" so ToUpper below cannot throw.
        Dim EvtType As String = IIf(String.IsNullOrEmpty(evt.EventTypeName), "", evt.EventTypeName)
        Dim idmr As Integer   'ID of media record in DB
        Dim CompEvtType As Integer   'Wilbur event type

        CompEvtType = 0

        'Set event type
        Select Case EvtType.ToUpper
            Case "BIRTH" : CompEvtType = 1
            Case "CHRISTENING", "BAPTISM" : CompEvtType = 2
            Case "DEATH" : CompEvtType = 3
            Case "BURIAL" : CompEvtType = 4
            Case Else : CompEvtType = 0
        End Select

        'loop through all the people in record
        Dim person As CBLPeople.Person
        'Go through linked events and add them.
        Try
            For Each person In SyncExport.People
                idmr = 0

                If mtransPersIDtoIDIR.ContainsKey(person.PersonID) Then
                    ' idmr receives the person's IDIR, which AddFileToLegacy gets as the owning
                    ' ID.
                    idmr = mtransPersIDtoIDIR(person.PersonID)
                Else
                    OutputToLog("Individual image not added", "(Person was not selected for exporting.)", eTypeLogMessage.Information, logfilename)
                    Continue For   'Don't import individual image if person not imported
                End If

                If AddFileToLegacy(SyncExport.ImageRec.FilePath, CType(idmr, Integer), CType(CompEvtType, Byte), SyncExport.ImageRec) Then
                    'This is a file or URL
                    If mbDocumentExportInProgress Then
                        ' FileName "<URL>" marks a link; FilePath then holds the URL itself.
                        If SyncExport.ImageRec.FileName = "<URL>" Then
                            OutputToLog(String.Format("Image media added: {0}", SyncExport.ImageRec.FilePath), "", eTypeLogMessage.Information, logfilename)
                        Else
                            ' The backslash is added to the record itself, once, so the logged
                            ' path joins folder and file name.
                            If Not SyncExport.ImageRec.FilePath.EndsWith("\") Then
                                SyncExport.ImageRec.FilePath &= "\"
                            End If

                            OutputToLog(String.Format("Image media added: {0}", SyncExport.ImageRec.FilePath & SyncExport.ImageRec.FileName), "", eTypeLogMessage.Information, logfilename)
                        End If
                    End If
                End If
            Next
            OutputToLog(String.Format("Individual image {0} exported.", SyncExport.ImageRec.FileName), "", eTypeLogMessage.Information, logfilename)
        Catch ex As Exception
            ' An exception stops the images for the remaining people and does not set
            ' mbExportError.
            OutputToLog(String.Format("Export of individual image {0} failed.", SyncExport.ImageRec.FileName), ex.Message, eTypeLogMessage.Error, logfilename)
        End Try

    End Sub

    ''' <summary>
    ''' Exports one event for each included person with a mapped IDIR, dispatching on iderType:
    ''' below 10 vital, 20 marriage, 21 witness, 30 individual. IDET and the event's type name may
    ''' be replaced along the way.
    ''' </summary>
    Private Sub ExportEvent(ByRef SyncExport As CSyncExport, _
                            ByVal eIndex As Integer, _
                            ByVal IDET As Integer, _
                            ByVal iderType As Byte, _
                            ByVal idsr As Integer)

        'Side effect: If EventTypeName is part of alternate Event Names, and evt type is idertype, exports with alt name
        Dim evt As DocumentEvent = SyncExport.Events(eIndex)
        Dim personevent As EventPerson
        Dim ider, idir As Integer
        Dim evtName As String 'Alt. event name text
        Dim linkperson As EventPerson
        Dim iderPrimary As Integer
        Dim idirX As Integer
        Dim personeventMarr As DocumentEvent
        Dim sharedperson As EventPerson
        Dim idai As Integer 'ID to alt name record
        Dim iidertype As Integer
        Dim bMarrExported As Boolean = False

        If Not SyncExport.Events(eIndex).Include Then
            Exit Sub
        End If
        'loop through all the persons in record
        Try
            ' The stored date must be set before any record is written from this event.
            SyncExport.Events(eIndex).EventStoredDate = GetStoredDate(SyncExport.Events(eIndex).EventDate, SyncExport.Events(eIndex).EventSortDate, SyncExport.Events(eIndex).EventFormatedDate, True)

            For Each personevent In SyncExport.Events(eIndex).EventPersons
                If Not personevent.Include Then
                    'This person was selected from dupe people list but markers indicate they are not really dupes
                    'Skip person
                Else
                    idir = 0
                    If mtransPersIDtoIDIR.ContainsKey(personevent.CloozPersonID) Then
                        idir = mtransPersIDtoIDIR(personevent.CloozPersonID)
                    Else
                        OutputToLog(String.Format("Individual event not added: {0}", evt.EventTypeName), "(Person was not selected for exporting.)", eTypeLogMessage.Information, logfilename)
                        Continue For
                        'Skip person
                    End If

                    ider = 0
                    iidertype = iderType
                    If iidertype <> 20 Then
                        iidertype = 0
                    End If

                    If Not personevent.IncRemarks Then
                        'Check option before transferring any remarks
                        personevent.Remarks = ""
                    End If

                    ' The cause goes only onto the primary person's remarks. Example: remark
                    ' "Widow" and cause "Fever" give "Widow" + newline + "Fever". If remarks were
                    ' blanked above, the cause becomes the whole remark.
                    If personevent.Primary And evt.IncCause Then
                        Dim cause As String = ""
                        If Not String.IsNullOrEmpty(evt.EventCause) Then
                            cause = evt.EventCause
                            If personevent.IncRemarks And Not String.IsNullOrEmpty(personevent.Remarks) Then
                                'Append cause to existing remark
                                personevent.Remarks &= vbNewLine & cause
                            Else
                                'Just add cause
                                personevent.Remarks = cause
                            End If
                        End If
                    End If

                    ' A vital event (type below 10) that IndivEventSet reports for this person is
                    ' turned into an individual event (type 30). Because iderType is reassigned
                    ' here, every later person in this loop also goes through the individual-event
                    ' branch.
                    If iderType < 10 And personevent.Primary Then
                        If IndivEventSet(idir, iderType) Then
                            'Clooz allows vital event to skip but it gets exported as an individual event
                            iderType = IDERTYPE_INDIV_EVENTS
                            'A separate event type name may be assigned to the Legacy event
                            Dim sAltEvtName As String
                            If evt.CloozEventType = CloozEventType.GenericEventType Then
                                sAltEvtName = evt.EventTypeName
                            Else
                                ' AltLegacyEventNames is indexed by the CloozEventType value. An
                                ' index past its bounds throws, which the Catch below logs as a
                                ' failed export.
                                sAltEvtName = AltLegacyEventNames(CType(evt.CloozEventType, Integer))
                            End If

                            If Not String.IsNullOrEmpty(sAltEvtName) Then
                                evt.EventTypeName = sAltEvtName
                            Else
                                mbExportError = True
                                OutputToLog(String.Format("Individual vital event not added: {0}", evt.EventTypeName), "(No alternate form available.)", eTypeLogMessage.Error, logfilename)
                                ' Exit Sub inside the loop ends the whole event, so persons not
                                ' yet processed are not exported either.
                                Exit Sub
                            End If
                            IDET = GetEventType(evt, True)
                            If IDET <= 0 Then
                                Exit Sub
                            End If
                        End If
                    End If

                    If iderType < 10 Then
                        'Update vital event(s)
                        If personevent.Primary Or Not evt.Shareable Then
                            'Only update 1 vital event if this is the primary person
                            'or if this person is new and they made vital stats unshared
                            UpdateIndivEvent(evt, personevent, idir, iderType)
                            ' ider is still 0 here. SaveMediaLinks uses idir as owner for vital
                            ' types.
                            SaveMediaLinks(evt, iderType, ider, idir)
                            If personevent.SrcDetail.IncSrcDetail Then
                                'Save alt. date & place in source detail
                                AddSourceDetail(idsr, idir, CByte(iderType + 1), personevent)
                            End If
                            OutputToLog(String.Format("Updated vital event: IDType: {0}, {1}, RIN: {2}", iderType, evt.EventTypeName, idir), "", eTypeLogMessage.Information, logfilename)

                            ' Version 7 and older databases get no link rows for shared vital
                            ' events.
                            If mDBMajorVersion <= 7 Then
                            Else
                                '   This event is also linked to other individuals?
                                For Each linkperson In SyncExport.Events(eIndex).EventPersons
                                    If Not linkperson.Include Then
                                        'This person was selected from dupe people list but markers indicate they are not really dupes
                                        'Skip link
                                        Continue For
                                    End If

                                    If Not linkperson.Primary Then
                                        'Get ider that identifies this primary event in Wilbur
                                        iderPrimary = GetIndivID(idir)       '***For V8 & up tables
                                        If iderPrimary > 0 Then
                                            'Get IDIR for linked individual
                                            If mtransPersIDtoIDIR.ContainsKey(linkperson.CloozPersonID) AndAlso mtransPersIDtoIDIR(linkperson.CloozPersonID) Then
                                                'We have a linked spouse
                                                idirX = mtransPersIDtoIDIR(linkperson.CloozPersonID)
                                                AddEventLinkRecord(evt, iderType, linkperson, iderPrimary, idirX, iidertype)
                                            End If
                                        End If
                                        OutputToLog(String.Format("Added shared event: IDER: {0}, IDType: {1}, {2}", ider, iderType, evt.EventTypeName), "", eTypeLogMessage.Information, logfilename)
                                    End If
                                Next
                            End If

                        End If

                    ElseIf iderType = 20 Then
                        'export marriage
                        If Not bMarrExported Then
                            personeventMarr = SyncExport.Events(eIndex)
                            ExportMarriage(SyncExport, personeventMarr, IDET, iderType, idsr)
                            SaveMediaLinks(evt, iderType, ider, idir)
                            bMarrExported = True
                        End If
                    ElseIf iderType = IDERTYPE_MARR_WITNESS Then
                        'MarrWitness
                        'Marriage witness feature not ready yet -waiting for new WB version.
                        MessageBox.Show("MARRIAGE WITNESS FEATURE NOT IMPLEMENTED")
                        SaveMediaLinks(evt, iderType, ider, idir)

                    ElseIf iderType = IDERTYPE_INDIV_EVENTS Then
                        'Individual events - which is our default
                        If SyncExport.Events(eIndex).Shareable Then
                            ' Version 8 and later: only the primary person creates the event
                            ' record, owned through mtransPersIDtoID. Link rows are then added for
                            ' the primary and every other included, mapped person, so non-primary
                            ' persons add nothing in their own pass.
                            If mDBMajorVersion >= 8 Then
                                If personevent.Primary Then
                                    'Export primary
                                    ider = AddEventRecord(evt, iderType, personevent.Remarks, IDET, mtransPersIDtoID(personevent.CloozPersonID))
                                    'Export all
                                    AddEventLinkRecord(evt, iderType, personevent, ider, idir, iidertype)
                                    If personevent.SrcDetail.IncSrcDetail Then
                                        AddSourceDetail(idsr, ider, iderType, personevent)
                                    End If
                                    SaveMediaLinks(evt, iderType, ider, idir)
                                    OutputToLog(String.Format("Added event: IDER: {0}, IDType: {1}, {2}, RIN: {3}", ider, iderType, evt.EventTypeName, idir), "", eTypeLogMessage.Information, logfilename)
                                    'Export non-primary links to event for this one individual
                                    For Each sharedperson In SyncExport.Events(eIndex).EventPersons
                                        If Not sharedperson.Include Then
                                            'Skip this person who was removed from dupe people list
                                            Continue For
                                        End If
                                        If Not sharedperson.Primary Then
                                            If mtransPersIDtoIDIR.ContainsKey(sharedperson.CloozPersonID) AndAlso mtransPersIDtoIDIR(sharedperson.CloozPersonID) Then
                                                'We have been told to create another event
                                                idirX = mtransPersIDtoIDIR(sharedperson.CloozPersonID)
                                                AddEventLinkRecord(evt, iderType, sharedperson, ider, idirX, iidertype)
                                                OutputToLog(String.Format("Added shared event: IDER: {0}, IDType: {1}, {2}", ider, iderType, evt.EventTypeName), "", eTypeLogMessage.Information, logfilename)
                                            End If
                                        End If

                                    Next
                                End If
                            Else
                                'Pre V8
                                'Only export primary
                                If personevent.Primary Then
                                    ' The Integer value is the condition: a mapped IDIR of 0 skips
                                    ' the event. A person missing from the map throws.
                                    If mtransPersIDtoIDIR(personevent.CloozPersonID) Then
                                        'We have IDIR for primary; export primary
                                        idirX = mtransPersIDtoIDIR(personevent.CloozPersonID)
                                        ider = AddEventRecord(evt, iderType, personevent.Remarks, IDET, idirX)
                                        If personevent.SrcDetail.IncSrcDetail Then
                                            AddSourceDetail(idsr, ider, iderType, personevent)
                                        End If
                                        SaveMediaLinks(evt, iderType, ider, idir)
                                        OutputToLog(String.Format("Added event: IDER: {0}, IDType: {1}, {2}, RIN: {3}", ider, iderType, evt.EventTypeName, idir), "", eTypeLogMessage.Information, logfilename)
                                    End If
                                End If
                            End If
                        Else
                            ' Unshared events give each person their own event record. Version 8
                            ' and later take the owner from the ID map, older versions from the
                            ' IDIR map.
                            If mDBMajorVersion >= 8 Then
                                ider = AddEventRecord(evt, iderType, personevent.Remarks, IDET, mtransPersIDtoID(personevent.CloozPersonID))
                            Else
                                ider = AddEventRecord(evt, iderType, personevent.Remarks, IDET, mtransPersIDtoIDIR(personevent.CloozPersonID))
                            End If
                            'For normal individual events this method add an IDER record 
                            AddEventLinkRecord(evt, iderType, personevent, ider, idir, iidertype)
                            If personevent.SrcDetail.IncSrcDetail Then
                                AddSourceDetail(idsr, ider, iderType, personevent)
                            End If
                            SaveMediaLinks(evt, iderType, ider, idir)

                            OutputToLog(String.Format("Added event: IDER: {0}, IDType: {1}, {2}, RIN: {3}", ider, iderType, evt.EventTypeName, idir), "", eTypeLogMessage.Information, logfilename)
                        End If
                    End If

                    If Not personevent.IncAKANote Then
                        personevent.AKANote = ""
                    End If

                    ' The alternate name is added for every included, mapped person with
                    ' IncAltName, whatever the event type. Unlike the marriage case, it is not
                    ' tied to an event (0).
                    If personevent.IncAltName Then
                        evtName = ""
                        idai = 0
                        'Add an alternate event name record with this event's information, for all cases.
                        idai = AddAltName(personevent, idir, "", 0)
                        If idai > 0 And personevent.SrcDetail.IncSrcDetail Then
                            'Save alt. date & place in source detail
                            AddSourceDetail(idsr, idai, 10, personevent)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            mbExportError = True
            OutputToLog(String.Format("Export of {0} event failed.", evt.EventTypeName), ex.Message, eTypeLogMessage.Error, logfilename)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when the event's IncMedia is off. Media not marked Include are skipped.
    ''' </summary>
    Public Sub SaveMediaLinks(ByRef docevent As DocumentEvent, ByVal iderType As Byte, ByVal ider As Integer, ByVal idir As Integer)
        If docevent.IncMedia = False Then
            Exit Sub
        End If
        Dim mediaevent As MediaRec

        For Each mediaevent In docevent.Media
            If Not mediaevent.Include Then
                Continue For
            End If
            If iderType < 10 Then
                ' For vital types media attach to the person (idir) instead of an event. ider is
                ' ByVal, so the caller's value is unchanged.
                ider = idir
            End If
            If AddFileToLegacy(mediaevent.FilePath, ider, iderType, mediaevent) Then
                'This is a file or URL;  not a link to other people or something else
                If mbDocumentExportInProgress Then
                    If mediaevent.FileName = "<URL>" Then
                        OutputToLog(String.Format("Event media added: {0}", mediaevent.FilePath), "", eTypeLogMessage.Information, logfilename)
                    Else
                        ' The trailing backslash is written into the media record, so it persists
                        ' for later use of FilePath.
                        If Not mediaevent.FilePath.EndsWith("\") Then
                            mediaevent.FilePath &= "\"
                        End If
                        OutputToLog(String.Format("Event media added: {0}", mediaevent.FilePath & mediaevent.FileName), "", eTypeLogMessage.Information, logfilename)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the event type ID (above 0) or -1. It tries a direct name match, then the saved sync
    ''' mapping, then asks the user. With UseForAll the choice is saved for later events of the same
    ''' type.
    ''' </summary>
    Public Function GetEventType(ByRef evt As DocumentEvent, Optional ByVal bForceEvent As Boolean = False) As Integer
        'bForce is true if evtName WILL be added to Legacy (if not exists); 
        'false if if value isn't found in EventTypes and control is returned to calling proc (export marriage, saveextractdata,...)

        Dim syncrec As cDB_Sync.SyncLink
        Dim idet As Integer = GetEventTypeIndex(evt.EventTypeName, bForceEvent)
        Dim mcdb As New cDB_Sync

        If idet = 0 Then
            'We couldn't find an event name to map to
            'Determine event value of type name
            'service versus Legacy equivalent and the reverse
            If evt.CloozEventType = CloozEventType.GenericEventType Then
                syncrec = mcdb.SyncLinkGetByCloozID(mSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, evt.EventTypeID)
            Else
                ' Built-in types are stored as the negated enum value so they cannot collide with
                ' generic EventTypeIDs, e.g. enum value 3 is stored as -3.
                syncrec = mcdb.SyncLinkGetByCloozID(mSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, -1 * CType(evt.CloozEventType, Integer))
            End If

            'Was there a previously matched value? Could be zero
            'Does the service sync record have a standard type name assigned?
            If Not String.IsNullOrEmpty(syncrec.SyncID) Then
                'Yes
                'Try to find the value of the assigned name
                idet = GetEventTypeIndex(syncrec.SyncID, bForceEvent)
                ' A saved mapping whose name no longer resolves is deleted, so the picker below is
                ' shown instead.
                If idet = 0 Then
                    'The sync event for the Clooz type has been deleted from Wilbur.
                    'Delete the sync rec
                    mcdb.SyncLinkManage(frmMain.enmActionTypes.atDelete, syncrec)
                End If
            End If

        End If
        If idet = 0 Then
            'Get event type values & names and send the list to the picker
            Dim idlist As New List(Of Integer)
            Dim evtlist As List(Of String)
            evtlist = GetEvtTypeList(idlist)

            ' With an empty type list no picker is shown and idet stays 0, which fails below.
            If evtlist.Count > 0 Then
                'Call the selector
                Dim frmpicker As New frmTypePicker
                frmpicker.ShowModal("Event", evt.EventTypeName, idlist, evtlist)

                Dim selval As Integer
                selval = frmpicker.Action
                ' Action: 0 or more is the chosen type ID, -1 adds a new type, -2 skips, anything
                ' else is an error. A chosen 0 still fails at the final check.
                If frmpicker.Action >= 0 Then
                    idet = frmpicker.Action
                    'This name has been matched & event value assigned.
                    If frmpicker.UseForAll Then
                        'Add a sync rec for this value
                        'frmpicker.Action  has Legacy value
                        Dim evtname As String = frmpicker.ExtTypeName
                        If evt.CloozEventType = CloozEventType.GenericEventType Then
                            syncrec = mcdb.SyncLinkGetByCloozID(mSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, evt.EventTypeID)
                            syncrec.CloozID = evt.EventTypeID
                        Else
                            syncrec = mcdb.SyncLinkGetByCloozID(mSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, -1 * CType(evt.CloozEventType, Integer))
                            syncrec.CloozID = -1 * CType(evt.CloozEventType, Integer)
                        End If
                        syncrec.SyncID = IIf(String.IsNullOrEmpty(evtname), "", evtname)
                        syncrec.SyncFileID = mSyncFileID
                        syncrec.CloozRecType = cDB_Sync.eSyncRecType.ExtEventType
                        ' A negative ID means no saved mapping exists yet, so a new sync record is
                        ' added.
                        If syncrec.ID >= 0 Then
                            mcdb.SyncLinkManage(frmMain.enmActionTypes.atUpdate, syncrec)
                        Else
                            mcdb.SyncLinkManage(frmMain.enmActionTypes.atAdd, syncrec)
                        End If
                    End If
                    frmpicker.Close()
                    frmpicker.Dispose()
                ElseIf frmpicker.Action = -1 Then
                    'Action is to add the item
                    idet = AddEventType(evt.EventTypeName)
                    frmpicker.Close()
                    frmpicker.Dispose()
                ElseIf frmpicker.Action = -2 Then
                    OutputToLog(String.Format("User chose to skip {0} event.", evt.EventTypeName), "Event type was not in Legacy.", eTypeLogMessage.Information, logfilename)
                    frmpicker.Close()
                    frmpicker.Dispose()
                    ' A skip returns -1 without setting mbExportError.
                    Return -1
                Else
                    mbExportError = True
                    OutputToLog("Event Type picker form gave unknown response.", String.Format("Export of {0} event failed.", evt.EventTypeName), eTypeLogMessage.Error, logfilename)
                    frmpicker.Close()
                    frmpicker.Dispose()
                    Return -1
                End If
            End If

        End If
        'End give option of selecting LegacySynType or new one with subsequent list
        If idet <= 0 Then
            mbExportError = True
            OutputToLog("Export of event failed because event type could not be matched to Legacy.", String.Format("Export of {0} event failed.", evt.EventTypeName), eTypeLogMessage.Error, logfilename)
            Return -1
        Else
            Return idet
        End If

    End Function

    ''' <summary>
    ''' Returns the first non-empty source detail for the person, searching events in order, or ""
    ''' if none.
    ''' </summary>
    Private Function FindSrcDetail(ByRef SyncExport As CSyncExport, ByVal personid As Integer) As String
        Dim docevt As DocumentEvent
        Dim persevt As EventPerson
        For Each docevt In SyncExport.Events
            For Each persevt In docevt.EventPersons
                If persevt.CloozPersonID = personid And Not String.IsNullOrEmpty(persevt.SrcDetail.SourceDetail) Then
                    Return persevt.SrcDetail.SourceDetail
                End If
            Next
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Builds a citation template from placeholders, e.g. author "Author" with title and detail
    ''' gives "Author, ~%1, ~%6." and source text adds " ~%3.". Also sets HasSrcText/HasSrcNote on
    ''' the person.
    ''' </summary>
    Private Function GetFullCitation(ByVal idsr As Integer, ByRef eperson As EventPerson) As String
        Dim idpers As Integer = eperson.CloozPersonID
        Dim str As New System.Text.StringBuilder
        Dim src As CBLDoc.Source
        src = GetSourceByIDSR(idsr)

        If Not String.IsNullOrEmpty(src.LegacySrcAuthor) Then
            str.Append(src.LegacySrcAuthor)
        End If
        If Not String.IsNullOrEmpty(src.LegacySrcTitle) Then
            If str.Length > 0 Then
                str.Append(", ")
            End If
            str.Append("~%1")
        End If
        If Not String.IsNullOrEmpty(src.LegacySrcPubl) Then
            If str.Length > 0 Then
                str.Append(", ")
            End If
            str.Append("~%2")
        End If
        If Not String.IsNullOrEmpty(eperson.SrcDetail.SourceDetail) Then
            If str.Length > 0 Then
                str.Append(", ")
            End If
            str.Append("~%6")
        End If
        ' The period closes only the comma-joined part. Text and note placeholders each carry
        ' their own period.
        If str.Length > 0 Then
            str.Append(".")
        End If

        If Not String.IsNullOrEmpty(src.LegacySrcText) Then
            eperson.SrcDetail.HasSrcText = True
            str.Append(" ~%3.")
        End If

        If Not String.IsNullOrEmpty(src.LegacySrcNote) Then
            eperson.SrcDetail.HasSrcNote = True
            str.Append(" ~%4.")
        End If

        Return str.ToString
    End Function

End Class
