' Handles per-event export work for a document sync. AskVitalOverride compares a person's birth,
' death or marriage date with the date on a matching vital-record document. If they differ, it
' shows a dialog and, on Yes, writes the document date through UpdatePersonsVital.
' CheckSourceDetail, for census documents with the splitter setting on, folds each household
' head's source detail, note and media into the shared _source and _sourceMedia. It then blanks
' every person's own detail. DocumentEvent holds one event and decides its media default, and
' SourceDetail holds per-person citation data with a copying Clone.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports Devart.Data.SQLite

Imports Clooz.CBLPeople
Imports System.Data.OleDb
Imports CBLEvent
Imports Clooz.CBLDoc
Imports CBLEvent.tblEvent
Imports Clooz.MCommon
Imports System.Windows.Forms
Imports Devart.Data

Partial Public Class CSyncExport

    ''' <summary>
    ''' Values are assigned explicitly, so each member keeps its number even if members are
    ''' reordered.
    ''' </summary>
    Public Enum SyncExportType
        Document = 0
        Image = 1
        Person = 2
        Source = 3
        Repository = 4
    End Enum

    ''' <summary>
    ''' Returns without prompting in several cases: the event date is empty, the document type does
    ''' not match the event, the matching "Ask Overwrite" setting is "False", the person's stored
    ''' date is empty, or both dates convert to the same value. Only a Yes answer changes the
    ''' database.
    ''' </summary>
    Private Sub AskVitalOverride(ByRef cPerson As Person, ByRef docevent As DocumentEvent, cloozevent As CloozEventType, Optional AltEventDate As String = "")
        Dim sPrevDate As String = ""
        Dim ans As DialogResult = DialogResult.No
        Dim dupid As Integer
        Dim sPersonName As String
        If String.IsNullOrEmpty(docevent.EventDate) Then
            Exit Sub
        End If
        Dim sVitalRecord As String = ""

        ' The document's date, or AltEventDate when one is given, is what gets compared, shown on
        ' the Change button and written on Yes.
        Dim sPrevStoredDate As String = docevent.EventDate
        Dim psd As String = "" ' Prev Stored Date
        Dim dqs As String = ""
        Dim eLen As Integer = 0
        Dim currEventDate As String = ""
        Dim aCurrEventDates() As String
        If Not String.IsNullOrEmpty(AltEventDate) Then
            sPrevStoredDate = AltEventDate
        End If
        Select Case cloozevent
            Case CloozEventType.Birth
                ' Any other document type leaves sVitalRecord empty, so the check at the end exits
                ' without asking.
                If _document.DocumentTypeID = DocTypeEnum.dtBirthRecord Then
                    ' Confirm that override is wanted
                    If MSettings.ghtSettings("Ask Overwrite Birth Vital") = "False" Then
                        Exit Sub
                    End If
                    If String.IsNullOrEmpty(cPerson.BirthYear) Then
                        Exit Sub
                    End If
                    sVitalRecord = "birth"
                    ' Both dates pass through GetStoredDate with the same arguments, so they are
                    ' compared in one converted form rather than as typed text.
                    psd = _externalDB.GetStoredDate(cPerson.BirthYear, eLen, sPrevDate, True)  ' person record
                    dqs = _externalDB.GetStoredDate(sPrevStoredDate, eLen, sPrevDate, True)  ' From the document
                    If psd = dqs Then
                        Exit Sub
                    End If
                    currEventDate = cPerson.BirthYear
                End If
            Case CloozEventType.Death
                ' Funeral records are checked against the death date, the same as death records.
                If _document.DocumentTypeID = DocTypeEnum.dtDeathRecord Or _document.DocumentTypeID = DocTypeEnum.dtFuneralRecord Then
                    ' Confirm that override is wanted
                    If MSettings.ghtSettings("AskOverwrite Death Vital") = "False" Then
                        Exit Sub
                    End If
                    If String.IsNullOrEmpty(cPerson.DeathYear) Then
                        Exit Sub
                    End If
                    sVitalRecord = "death"
                    psd = _externalDB.GetStoredDate(cPerson.DeathYear, eLen, sPrevDate, True)
                    dqs = _externalDB.GetStoredDate(sPrevStoredDate, eLen, sPrevDate, True)
                    If psd = dqs Then
                        Exit Sub
                    End If
                    currEventDate = cPerson.DeathYear
                End If
            Case CloozEventType.Marriage
                If _document.DocumentTypeID = DocTypeEnum.dtMarriageRecord Then
                    If MSettings.ghtSettings("Ask Overwrite Marriage Vital") = "False" Then
                        Exit Sub
                    End If
                    If String.IsNullOrEmpty(cPerson.MarriageYear) Then
                        Exit Sub
                    End If
                    ' MarriageYear may hold several dates joined by "|", and empty pieces are
                    ' dropped. With "1850|1862" and a document date that converts the same as
                    ' 1862, the second pass matches and the method exits.
                    aCurrEventDates = cPerson.MarriageYear.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
                    sVitalRecord = "marriage"
                    dqs = _externalDB.GetStoredDate(sPrevStoredDate, eLen, sPrevDate, True)
                    For Each currEventDate In aCurrEventDates
                        psd = _externalDB.GetStoredDate(currEventDate, eLen, sPrevDate, True)  ' person record
                        ' Console output only; it does not affect the comparison.
                        Console.WriteLine(String.Format("Orig: {0} ({1})    New: {2} {3} ", currEventDate, psd, sPrevStoredDate, dqs))
                        If psd = dqs Then
                            Exit Sub
                        End If
                    Next
                    ' After no match, the whole pipe-joined string is reset here, so the Keep
                    ' button lists every marriage date.
                    currEventDate = cPerson.MarriageYear
                End If
        End Select
        ' Reached with an empty value when the event is not birth, death or marriage, or its
        ' document type did not match.
        If sVitalRecord = "" Then Exit Sub
        Dim fVitalUpdate As New frmVitalUpdates
        ' The ID is converted to Integer because UpdatePersonsVital takes it as the WHERE
        ' parameter.
        dupid = CInt(cPerson.PersonID)
        sPersonName = String.Format("{0} {1} {2} {3}", cPerson.Prefix, cPerson.Given, cPerson.Surname, cPerson.Suffix)
        fVitalUpdate.lblMessage.Text = String.Format("The {0} date for {1} in this document is different" & ControlChars.CrLf & "from the date in the main record (as shown in the People Grid).", sVitalRecord, sPersonName)
        fVitalUpdate.btnChange.Text = String.Format("Use the date from this document: {0}", sPrevStoredDate)
        fVitalUpdate.btnKeep.Text = String.Format("Keep the date already in use: {0}", currEventDate)
        ans = fVitalUpdate.ShowDialog()
        If ans = DialogResult.Yes Then
            ' The column is chosen from the event's own CloozEventType, not from the cloozevent
            ' argument.
            UpdatePersonsVital(sPrevStoredDate, dupid, docevent.CloozEventType)
        End If

    End Sub

    ''' <summary>
    ''' Writes both the display date and a sort key into tblPeople for one person. Burial shares the
    ''' death columns. An empty date stores "00000000" as the sort key. Failures are shown in a
    ''' message box and not rethrown, so callers carry on.
    ''' </summary>
    Private Sub UpdatePersonsVital(eventdate As String, personID As Integer, eventtype As MCommon.CloozEventType)
        Try
            Dim sSortVital As String
            Dim cmdSortVital As OleDbCommand = gclsDAClooz.Connection.CreateCommand()
            Select Case eventtype
                Case CloozEventType.Birth
                    ' IIf evaluates both branches, so getSortDate is also called for an empty
                    ' date; only its result is discarded.
                    sSortVital = CStr(IIf(eventdate = String.Empty, "00000000", MCommon.getSortDate(eventdate)))
                    cmdSortVital.CommandText = "UPDATE tblPeople SET [BirthYear] = ?, [SortBirth] = ? WHERE PersonID = ?"
                Case CloozEventType.Death, CloozEventType.Burial
                    sSortVital = CStr(IIf(eventdate = String.Empty, "00000000", MCommon.getSortDate(eventdate)))
                    cmdSortVital.CommandText = "UPDATE tblPeople SET [DeathYear] = ?, [SortDeath] = ? WHERE PersonID = ?"
                Case CloozEventType.Marriage
                    sSortVital = CStr(IIf(eventdate = String.Empty, "00000000", MCommon.getSortDate(eventdate)))
                    cmdSortVital.CommandText = "UPDATE tblPeople SET [MarriageYear] = ?, [SortMarriage] = ? WHERE PersonID = ?"
            End Select
            ' OleDb binds "?" placeholders by position, so these must be added in the order date,
            ' sort key, ID; the names are ignored.
            cmdSortVital.Parameters.AddWithValue("@EventDate", eventdate)
            cmdSortVital.Parameters.AddWithValue("@SortDate", sSortVital)
            cmdSortVital.Parameters.AddWithValue("@PersonID", personID)
            cmdSortVital.ExecuteNonQuery()
        Catch ex As Exception
            ' The message names the type and method where the exception was raised.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Updating persons vital information: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub CheckSourceDetail()
        ' For a US Census, assume that the user wants to split a single source record for a multipage census document into multiple
        ' source records (one for each enumeration district). If an enumeration district contains more than one household (defined as a Principal, possibly
        ' with spouse and/or child or children), the Head of the household is turned into a source, with the other members of the household
        ' entered as secondary individuals to the source.

        ' If a document contains multiple households (that is, multiple principal individuals), the source detail for the Head of the household is 
        ' assigned to the standard source titles (detail and full). 

        ' Although this section is somewhat similar to what is in US Census section of syncExport, the task here is different
        ' in that (1) we have to check all events, as events are periodic (not just census) and (2) because of source splitting, we need to copy
        ' the media and source note to each individual record, as they could otherwise get lost.

        ' The following should only be done if bSplitter is True

        If Not _bCensus Then Exit Sub
        ' Converting the setting to Boolean requires a text value such as "True" or "False".
        Dim bSplitter As Boolean = CType(MSettings.ghtSettings("Source Splitter"), Boolean)
        If Not bSplitter Then
            Exit Sub
        End If
        Dim srcDetail As String = ""
        ' Every person of every event is cleared below, but only census events with _incSource set
        ' contribute to the shared source.
        For Each docevent As DocumentEvent In Me._events
            For Each pers As EventPerson In docevent.EventPersons
                If docevent.EventTypeName = "Census" And _incSource Then
                    ' A sole person counts as head, so a one-person census line still adds its
                    ' detail to the title.
                    If pers.Role = "Head" Or docevent.EventPersons.Count = 1 Then
                        ' script for splitter
                        srcDetail = pers.SrcDetail.SourceDetail.Trim
                        ' A trailing semicolon is trimmed first, so "ED 12; sheet 3;" becomes "ED
                        ' 12; sheet 3" before " household" is appended.
                        If Right(srcDetail, 1) = ";" Then srcDetail = Left(srcDetail, srcDetail.Length - 1)
                        ' On export, add to source title the individual who's family this is directly. Used to use only "Head" but sometimes
                        ' individual on this line *is* a head of household, so this seems more consistent re getting a handle on the people.
                        ' Need to check role, as otherwise a location or other events will be included.
                        _source.SourceTitle &= " " & srcDetail & " household"
                        ' The label grows once per contributing head. Two heads give two ", Given
                        ' Surname Household" suffixes on the same shared source.
                        _source.SourceLabel = _source.SourceLabel & ", " & pers.ActualGiven & " " & pers.ActualSurname & " Household"
                        ' A line break is added only when the note already has text, which avoids
                        ' a leading blank line.
                        _source.SrcNote = CStr(IIf(String.IsNullOrEmpty(_source.SrcNote), "", _source.SrcNote & ControlChars.CrLf))
                        _source.SrcNote &= pers.SrcDetail.SourceDetailComment
                        ' Media move to the shared list before the per-person list is cleared
                        ' below; reversing the order would lose them.
                        For Each gsMedia As MediaRec In pers.SrcDetail.SourceDetailMedia
                            _sourceMedia.Add(gsMedia)
                        Next
                    End If
                End If
                ' Need to clear these as otherwise they will be exported and if there are comments
                ' could end up with extraneous detailRefN records.
                pers.SrcDetail.SourceDetailMedia.Clear()
                ' With all include flags off, exporting this person adds no detail of its own. The
                ' placeholder text points readers to the title instead.
                pers.SrcDetail.IncSrcMedia = False
                pers.SrcDetail.IncSrcComment = False
                pers.SrcDetail.IncSrcDetail = False
                pers.SrcDetail.IncSrcText = False
                pers.SrcDetail.SourceDetailComment = ""
                pers.SrcDetail.SourceDetailText = "<See source detail in Source Title>"
            Next
        Next

    End Sub

End Class

''' <summary>
''' Holds one event found in a document: its date in several forms, location parts, description,
''' cause, media and people. It also holds flags that decide what is exported and fields for error
''' and summary text.
''' </summary>
Public Class DocumentEvent
    Public Property EventTypeName As String = ""
    Public Property EventTypeID As Integer = 0
    Public Property CloozEventType As CloozEventType = CloozEventType.Undeclared
    Public Property OwnerIDType As Integer = 0
    Public Property EventDate As String = ""
    Public Property EventFormatedDate As String = ""
    Public Property EventStoredDate As String = ""
    Public Property EventSortDate As Integer = -99999999
    Public Property EventDay As String = ""
    Public Property EventMonth As String = ""
    Public Property EventYear As String = ""
    Public Property EventLocList As New List(Of String)()
    Public Property EventLocTypes As New List(Of String)()
    Public Property EventLocation As String = ""
    Public Property EventDesc As String = ""
    Public Property EventAddr As String = ""

    Public Property Descriptor As String = ""
    Public Property EventCause As String = ""
    Public Property Media As New List(Of MediaRec)
    Public Property EventPersons As New List(Of EventPerson)

    ''' <summary>
    ''' The Inc* flags start True, and SetDefaultIncMedia later recomputes IncMedia from the
    ''' document type.
    ''' </summary>
    Public Property EPrivate As Boolean = False
    Public Property Include As Boolean = True
    Public Property IncMedia As Boolean = True
    Public Property IncPersons As Boolean = True
    Public Property IncCause As Boolean = True

    Public Property ErrorString As String = ""
    Public Property ToolTip As String = ""

    Public Property Shareable As Boolean = False
    Public Property PrincipalCountError As Boolean = False
    ''' <summary>
    ''' A public field rather than a property, and each event gets its own builder.
    ''' </summary>
    Public EventSummary As New StringBuilder()

    ''' <summary>
    ''' Decides whether this event's media are exported. Generic documents take bOverride directly.
    ''' Otherwise the default is True when the event type fits the document type, and the result is
    ''' ANDed with bOverride, so False always turns media off. For example, a Birth event on a death
    ''' record gives False, and on a birth record gives True.
    ''' </summary>
    Public Sub SetDefaultIncMedia(curdocType As DocTypeEnum, Optional bOverride As Boolean = True)
        Dim bIncMedia As Boolean = False
        ' Force default value if dtGeneric (need to force in this case)
        If curdocType = DocTypeEnum.dtGenericDocument Then
            IncMedia = bOverride
            Exit Sub
        End If
        Select Case Me.CloozEventType
            Case CloozEventType.Birth
                If curdocType = DocTypeEnum.dtBirthRecord Then
                    bIncMedia = True
                End If
            Case CloozEventType.Burial
                If curdocType = DocTypeEnum.dtFuneralRecord Then
                    bIncMedia = True
                End If
            ' Census events include media for any document type.
            Case CloozEventType.Census
                bIncMedia = True
            Case CloozEventType.Death
                If curdocType = DocTypeEnum.dtDeathRecord Then
                    bIncMedia = True
                End If
            Case CloozEventType.Deed
                If curdocType = DocTypeEnum.dtDeed Then
                    bIncMedia = True
                End If
            Case CloozEventType.Immigration
                If curdocType = DocTypeEnum.dtPassengerListEarly Or curdocType = DocTypeEnum.dtPassengerListLater Then
                    bIncMedia = True
                End If
            Case CloozEventType.Land
                ' This compares the enum's numeric value, so any document type numbered 7, 8 or 9
                ' qualifies.
                If curdocType >= 7 And curdocType <= 9 Then
                    bIncMedia = True
                End If
            Case CloozEventType.Marriage
                If curdocType = DocTypeEnum.dtMarriageRecord Then
                    bIncMedia = True
                End If
            Case CloozEventType.Naturalization
                If curdocType = DocTypeEnum.dtNaturalization Then
                    bIncMedia = True
                End If
            Case CloozEventType.Residence
                If curdocType = DocTypeEnum.dtDirPopulation Then
                    bIncMedia = True
                End If
            Case CloozEventType.School
                If curdocType = DocTypeEnum.dtDirSchool Then
                    bIncMedia = True
                End If
            Case CloozEventType.SocSecNo
                If curdocType = DocTypeEnum.dtSSDI Then
                    bIncMedia = True
                End If
            ' These event types include media whatever the document type.
            Case CloozEventType.GenericEventType,
                 CloozEventType.Bapt,
                 CloozEventType.Chr
                bIncMedia = True

            Case CloozEventType.Funeral
                If curdocType = DocTypeEnum.dtFuneralRecord Then bIncMedia = True
            ' These event types never include media by default, even on a generic document path
            ' other than the forced one above.
            Case CloozEventType.Occupation,
                 CloozEventType.Citizenship,
                 CloozEventType.PhysicalDescription
                bIncMedia = False
            Case CloozEventType.Religion
                If curdocType = DocTypeEnum.dtDirReligious Then
                    bIncMedia = True
                End If
            ' Event types not listed default to including media.
            Case Else
                bIncMedia = True
        End Select
        IncMedia = bIncMedia And bOverride
    End Sub

End Class

''' <summary>
''' Holds one person's citation detail, media and comment, plus flags for which parts are exported
''' and whether text or a note exists.
''' </summary>
Public Class SourceDetail
    Public Property SourceDetail As String = ""
    Public Property SourceDetailMedia As New List(Of MediaRec)
    Public Property SourceDetailComment As String = ""
    Public Property SourceDetailText As String = ""

    Public Property IncSrcDetail As Boolean = True
    Public Property IncSrcComment As Boolean = True
    ''' <summary>
    ''' Unlike the other include flags, source text starts excluded.
    ''' </summary>
    Public Property IncSrcText As Boolean = False
    Public Property IncSrcMedia As Boolean = True
    Public Property HasSrcText As Boolean = False
    Public Property HasSrcNote As Boolean = False

    Public Property FullCitation As String = ""

    ''' <summary>
    ''' Has no declared return type, so it returns Object and callers must cast. Each media record
    ''' is cloned into a new list, so clearing the copy's list, as CheckSourceDetail does, leaves
    ''' the original's list intact.
    ''' </summary>
    Public Function Clone()
        Dim newSD As New SourceDetail
        newSD.SourceDetail = SourceDetail
        For Each gsm As MediaRec In SourceDetailMedia
            newSD.SourceDetailMedia.Add(CType(gsm.Clone, MediaRec))
        Next
        newSD.SourceDetailComment = SourceDetailComment
        newSD.SourceDetailText = SourceDetailText
        newSD.IncSrcDetail = IncSrcDetail
        newSD.IncSrcComment = IncSrcComment
        newSD.IncSrcText = IncSrcText
        newSD.IncSrcMedia = IncSrcMedia
        newSD.HasSrcText = HasSrcText
        newSD.HasSrcNote = HasSrcNote
        newSD.FullCitation = FullCitation
        Return newSD
    End Function

End Class
