' Turns one source document and the people linked to it into genealogy events: a main
' DocumentEvent chosen by the document type, plus side events such as birth from age, occupation,
' residence, death, burial, funeral and social security number, made through CreateExternalEvent.
' ProcessDocuments reads the link rows in _linkview up to three times. The first pass counts and
' collects primary people for the source detail. The second builds the secondary participants, and
' the third fills event details and per-person facts. Linked people are found in _people, whose
' Role and Sex are updated in place, and finished events are appended to _events. Dialogs may ask
' the user about immigration, about a missing primary and about choosing among several primaries;
' in vital-only mode the immigration question is skipped and the primary questions end the method
' with False.
Imports Clooz.CDBMgr
Imports Clooz.CBLDoc
Imports Clooz.CBLPeople
Imports Clooz.MCommon


Partial Public Class CSyncExport


#Region "Process Links "


    ''' <summary>
    ''' Returns False when no people are loaded, when vital-only mode meets a case that needs the
    ''' user, or when the user declines or cancels a primary prompt. Otherwise it returns True, even
    ''' when no event is saved because the type is undeclared or no one ended up primary. The main
    ''' event is appended to _events after the third loop, except on the split path, where each
    ''' primary's event is appended inside that loop. Side events are created during and after the
    ''' third loop.
    ''' </summary>
    Private Function ProcessDocuments(ByVal detailType As System.Type) As Boolean

        ' IIf evaluates both branches but keeps only the chosen one. A DBNull type ID becomes 0,
        ' which matches no case below, so the event stays Undeclared and not shareable.
        Dim nDocTypeID As Integer = IIf(IsDBNull(Document.DocumentTypeID), 0, Document.DocumentTypeID)

        Dim evType As MCommon.CloozEventType
        Dim evName As String
        Dim bShare As Boolean
        Dim sourceDetail As String
        Dim bIsImmEvent As Boolean
        Dim dTmePerson As CBLPeople.Person
        Dim dLinkRec As CBLDoc.PeopleFileLinkDocument
        Dim sFilingref As String
        Dim evp As EventPerson
        Dim eventPerson As EventPerson
        Dim sDocLinkDate As String
        Dim sEvDay As String
        Dim nEvMonth As Integer
        Dim sVeventYear As String
        Dim userList As String
        Dim descList As String
        Dim occupationList As String
        Dim sLoc As String
        Dim nYear As Integer
        Dim dtEvDate As DateTime
        Dim iDefaultMonth As Integer
        Dim iNameID As Integer
        Dim bIsPrim As Boolean
        Dim iPrimevCount As Integer
        Dim iDocPCount As Integer
        Dim de As DocumentEvent
        Dim bAskOverride As Boolean
        Dim bTransPrim As Boolean
        Dim iPrim1Override As Integer
        Dim iPrim2Override As Integer
        Dim primPeopleList As List(Of EventPerson)
        Dim uncheckedPeople As List(Of EventPerson)
        Dim sFullNameDisp As String
        Dim rdlv As System.Data.DataRowView
        Dim dlg As frmPrimarySelector
        Dim oResult As DialogResult


        ' Each link is resolved through GetPeopleIndex into _people, so a missing or empty list
        ' means nothing can be processed. False is returned before any dialog or event work.
        If _people Is Nothing Then
            Return False
        End If

        If _people.Count = 0 Then
            Return False
        End If

        sDocLinkDate = ""
        sEvDay = ""
        nEvMonth = 0
        sVeventYear = ""
        userList = ""
        descList = ""
        occupationList = ""
        sLoc = ""
        bIsImmEvent = False
        sFilingref = ""

        'read all the docs for a given source document and loop through.  Process each one.

        If Not String.IsNullOrEmpty(Document.PersonalFileID) Then
            ' The filing reference is put on every participant built below; it stays empty when
            ' the document has no personal file ID.
            sFilingref = String.Format("Clooz pers. file #: {0}", Document.PersonalFileID)
        End If
        ' The event location lists and _docLocation are shared fields. They are reset here so
        ' locations from an earlier call are not reused; BuildDocLocation refills them for
        ' primaries in the third pass.
        _evtLocList = New ArrayList
        _evtLocTypes = New ArrayList
        sLoc = ""
        _docLocation = sLoc
        evp = New EventPerson
        iDefaultMonth = 0
        bIsPrim = False

        evType = MCommon.CloozEventType.Undeclared
        evName = ""
        bShare = False
        sFullNameDisp = ""

        de = New DocumentEvent

        ' Maps the document type to an event type and name, and decides whether the event can
        ' carry several participants (bShare). Types 13, 19 and 21 are not shareable, so the two
        ' pre-passes are skipped and every linked person is later forced to primary. IDs outside
        ' 11 to 21 keep the Undeclared defaults.
        Select Case nDocTypeID
            ' For type 11 the display name comes from the document's own event dictionary entry.
            ' It becomes the event name only when the generic name lookup is empty, and it is used
            ' again later as the event type name when the document has an event ID.
            Case 11
                evType = MCommon.CloozEventType.GenericEventType
                evName = MCommon.CloozEventNames(evType)
                sFullNameDisp = _cDict.GetDictString(_document.EventID, CBLDictionary.DictionaryModesEnum.dmEvent)
                If String.IsNullOrEmpty(evName) Then
                    evName = sFullNameDisp
                End If
                bShare = True
            Case 12
                evType = MCommon.CloozEventType.Birth
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 13
                evType = MCommon.CloozEventType.Undeclared
                evName = MCommon.CloozEventNames(evType)
            Case 14
                evType = MCommon.CloozEventType.Death
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 15
                evType = MCommon.CloozEventType.Deed
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 16
                evType = MCommon.CloozEventType.Burial
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 17
                evType = MCommon.CloozEventType.Marriage
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 18
                evType = MCommon.CloozEventType.Naturalization
                evName = MCommon.CloozEventNames(evType)
                bShare = True
            Case 19
                ' In vital-only mode the question is skipped and the arrival stays Undeclared, so
                ' no main event is saved at the end of the method.
                If Not _bVitalOnlyMode Then
                    If MessageBox.Show("Is this arrival to be treated as an immigration event?", "Passenger List Clarification", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        bIsImmEvent = True
                    End If
                End If
                If bIsImmEvent Then
                    evType = MCommon.CloozEventType.Immigration
                    evName = MCommon.CloozEventNames(evType)
                Else
                    evType = MCommon.CloozEventType.Undeclared
                    evName = MCommon.CloozEventNames(evType)
                End If
            ' Type 20 asks the same question as 19 but is shareable, so its other linked people
            ' can become secondary participants.
            Case 20
                If Not _bVitalOnlyMode Then
                    If MessageBox.Show("Is this arrival to be treated as an immigration event?", "Passenger List Clarification", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        bIsImmEvent = True
                    End If
                End If
                If bIsImmEvent Then
                    evType = MCommon.CloozEventType.Immigration
                    evName = MCommon.CloozEventNames(evType)
                Else
                    evType = MCommon.CloozEventType.Undeclared
                    evName = MCommon.CloozEventNames(evType)
                End If
                bShare = True
            Case 21
                evType = MCommon.CloozEventType.SocSecNo
                evName = MCommon.CloozEventNames(evType)
        End Select

        ' Type, name and shareability are copied into the event now; the split path later starts
        ' fresh events from these same three values.
        de.CloozEventType = evType
        de.EventTypeName = evName
        de.Shareable = bShare
        iPrimevCount = 0
        iDocPCount = 0

        ' All four flags are set by the prompts below. bAskOverride forces a lone linked person to
        ' primary, bTransPrim gives each primary its own event, and the two override IDs name the
        ' people the user picked as primaries.
        bTransPrim = False
        bAskOverride = False
        iPrim1Override = 0
        iPrim2Override = 0

        'get the people in the links

        uncheckedPeople = New List(Of EventPerson)
        ' primPeopleList only feeds BuildSourceDetail and the selector dialog. uncheckedPeople
        ' holds the secondary participants, which are later added to the main event, to each split
        ' event or to a funeral event.
        primPeopleList = New List(Of EventPerson)
        ' The first pass counts all links and primary links and collects a light EventPerson
        ' (names and role, Primary left False) for each primary. It runs only for shareable
        ' events; otherwise sourceDetail is never assigned and concatenates as nothing.
        If de.Shareable Then
            For Each rdlv In _linkview
                Dim sRoleDocDetail As String = ""
                Dim nPersonID As Integer = rdlv("PersonID")
                Dim nLinkID As Integer = rdlv("ID")
                ' The link row's ID fetches the type-specific detail record, which carries the
                ' Primary flag and every per-person field read below.
                dLinkRec = _cDoc.DocumentDetailsGet(_document.DocumentTypeID, nLinkID)
                bIsPrim = dLinkRec.Primary
                If bIsPrim Then
                    iPrimevCount = iPrimevCount + 1
                End If
                ' iDocPCount counts every link, including one whose person is not found just
                ' after, so such a link still counts toward the single-person check.
                iDocPCount = iDocPCount + 1
                ' GetPeopleIndex gives -1 when the person ID is not in _people, and the link is
                ' then skipped with a warning. The same check repeats in each later pass, so the
                ' warning can appear more than once for the same link.
                Dim index As Integer = GetPeopleIndex(nPersonID)
                If index > -1 Then
                    dTmePerson = _people(index)
                Else
                    MessageBox.Show("Error in processing event participants." & vbCrLf _
                            & "Person could not be found.", "Event Processing Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Continue For
                End If

                ' Primary copies here keep Primary False; they only describe the primaries for the
                ' source detail text and the selector.
                If bIsPrim Then
                    evp = New EventPerson
                    evp.CloozPersonID = dTmePerson.PersonID
                    evp.Given = dTmePerson.Given
                    evp.Surname = dTmePerson.Surname
                    evp.Prefix = dTmePerson.Prefix
                    evp.Suffix = dTmePerson.Suffix

                    If dLinkRec.RoleID > 0 Then
                        sRoleDocDetail = _cDict.GetDictString(dLinkRec.RoleID, CBLDictionary.DictionaryModesEnum.dmRole)
                    Else
                        sRoleDocDetail = ""
                    End If

                    evp.RoleID = dLinkRec.RoleID
                    evp.Role = sRoleDocDetail
                    evp.Primary = False
                    primPeopleList.Add(evp)
                End If

            Next
            ' Built from the primaries only, this text is appended to every participant's page and
            ' line detail in the later passes.
            sourceDetail = BuildSourceDetail(primPeopleList)

            'Deal with participants w/o Primary override (must have one person) unless it is a marriage with Bride & Groom primary
            'bAskOverride asks the user if the date linked person should be the primary if there is only one person linked.

            If iPrimevCount = 0 And iDocPCount = 1 Then
                If _bVitalOnlyMode Then
                    Return False
                End If
                Dim dAsk As DialogResult
                dAsk = MessageBox.Show("The linked person to this event has not been marked as Primary." & vbCrLf & _
                "Should this person be treated as Primary?", "No primary person designated", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Yes keeps bTransPrim False, so the one person becomes the sole primary of a
                ' single event.
                If dAsk = Windows.Forms.DialogResult.Yes Then
                    bAskOverride = True
                    bTransPrim = False
                Else
                    Return False
                End If
            End If

            'trap transing primary in marriages where no user intervention has occurred

            If (iPrimevCount > 1 And nDocTypeID <> 17) Or (iPrimevCount > 2 And nDocTypeID = 17) Then
                If _bVitalOnlyMode Then
                    Return False
                End If
                dlg = New frmPrimarySelector
                ' The dialog receives the document type and the collected primaries; its result
                ' decides how multiple primaries are handled.
                oResult = dlg.ShowModal(CType(nDocTypeID, DocTypeEnum), primPeopleList, Me)
                If oResult = Windows.Forms.DialogResult.Yes Then
                    bTransPrim = True
                ElseIf oResult = Windows.Forms.DialogResult.No Then
                    ' The overrides only take effect later when PrimaryOverride1 is positive. Then
                    ' exactly the people matching either ID are primary and every other link is
                    ' secondary, whatever its stored flag.
                    iPrim1Override = dlg.PrimaryOverride1
                    iPrim2Override = dlg.PrimaryOverride2
                    bTransPrim = False
                ElseIf oResult = Windows.Forms.DialogResult.Cancel Then
                    Return False
                End If
                dlg.Close()
            End If

            'get the source detail

            For Each rdlv In _linkview
                Dim sSecDetail As String = ""
                Dim sRoleDocDetail As String = ""
                Dim nPersonID As Integer = rdlv("PersonID")
                Dim nLinkID As Integer = rdlv("ID")
                ' The detail record is fetched again here rather than kept from the first pass.
                dLinkRec = _cDoc.DocumentDetailsGet(_document.DocumentTypeID, nLinkID)
                bIsPrim = dLinkRec.Primary
                ' The selector's choice replaces the stored flag here too, so a person the user
                ' demoted is built as a secondary.
                If iPrim1Override > 0 Then
                    If iPrim1Override = nPersonID Or iPrim2Override = nPersonID Then
                        bIsPrim = True
                    Else
                        bIsPrim = False
                    End If
                End If

                Dim index As Integer = GetPeopleIndex(nPersonID)
                If index > -1 Then
                    dTmePerson = _people(index)
                Else
                    MessageBox.Show("Error in processing event participants." & vbCrLf _
                            & "Person could not be found.", "Event Processing Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Continue For
                End If

                'deal with people that are not Primary to an event
                If _linkview.Count > 1 And bIsPrim = False Then
                    'create secondary person

                    eventPerson = New EventPerson

                    ' Only non-primary links reach this point, and only when the document has more
                    ' than one link, so a lone link is never a secondary even if unflagged.
                    eventPerson.Include = dTmePerson.Include
                    eventPerson.CloozPersonID = dTmePerson.PersonID
                    eventPerson.Given = dTmePerson.Given
                    eventPerson.Surname = dTmePerson.Surname
                    eventPerson.Prefix = dTmePerson.Prefix
                    eventPerson.Suffix = dTmePerson.Suffix
                    eventPerson.FilingRef = sFilingref

                    ' ActualGiven and ActualSurname are the names as written on the document,
                    ' looked up by ID in the dictionary and kept apart from the person's stored
                    ' Given and Surname.
                    iNameID = IIf(IsDBNull(dLinkRec.GivenID), 0, dLinkRec.GivenID)
                    eventPerson.ActualGiven = _cDict.GetDictString(iNameID, CBLDictionary.DictionaryModesEnum.dmGiven)

                    iNameID = IIf(IsDBNull(dLinkRec.SurnameID), "", dLinkRec.SurnameID)
                    eventPerson.ActualSurname = _cDict.GetDictString(iNameID, CBLDictionary.DictionaryModesEnum.dmSurname)
                    If String.IsNullOrEmpty(eventPerson.ActualGiven) And String.IsNullOrEmpty(eventPerson.ActualSuffix) Then
                        eventPerson.IncAKANote = False
                        eventPerson.IncAltName = False
                    End If

                    ' Page is turned into a trimmed string that is never Nothing before it is
                    ' copied to the participant; the same fields are normalised again further down
                    ' before the source detail is built.
                    dLinkRec.Page = IIf(String.IsNullOrEmpty(dLinkRec.Page), "", dLinkRec.Page).Trim
                    ' When the link has no sex, a role name containing MOTHER or FATHER in any
                    ' case supplies F or M. Because the test is Contains, a role such as
                    ' Grandmother also gives F. The link record is updated as well.
                    If dLinkRec.RoleID > 0 Then
                        sRoleDocDetail = _cDict.GetDictString(dLinkRec.RoleID, CBLDictionary.DictionaryModesEnum.dmRole)
                        If String.IsNullOrEmpty(dLinkRec.Sex) Then
                            If sRoleDocDetail.ToUpper.Contains("MOTHER") Then
                                eventPerson.Sex = "F"
                                dLinkRec.Sex = "F"
                            ElseIf sRoleDocDetail.ToUpper.Contains("FATHER") Then
                                eventPerson.Sex = "M"
                                dLinkRec.Sex = "M"
                            End If
                        End If

                    Else
                        sRoleDocDetail = ""
                    End If

                    eventPerson.RoleID = dLinkRec.RoleID
                    eventPerson.Role = sRoleDocDetail

                    eventPerson.RelationalRole = False
                    eventPerson.Page = dLinkRec.Page
                    eventPerson.Line = dLinkRec.Line
                    eventPerson.LockRole = False
                    ' The role text is also written to the person and stored back into _people at
                    ' the same index, so the later pass and other callers see it.
                    dTmePerson.Role = eventPerson.Role
                    _people(index) = dTmePerson
                    ' Remarks are turned into a string that is never Nothing, so the Length test
                    ' below works; an empty remark leaves the participant's remarks as they were.
                    dLinkRec.Remarks = IIf(String.IsNullOrEmpty(dLinkRec.Remarks), "", dLinkRec.Remarks)
                    If dLinkRec.Remarks.Length > 0 Then
                        eventPerson.Remarks = dLinkRec.Remarks
                    End If

                    dLinkRec.Page = IIf(String.IsNullOrEmpty(dLinkRec.Page), "", dLinkRec.Page).ToString.Trim
                    dLinkRec.Line = IIf(String.IsNullOrEmpty(dLinkRec.Line), "", dLinkRec.Line).ToString.Trim
                    dLinkRec.Petition = IIf(String.IsNullOrEmpty(dLinkRec.Petition), "", dLinkRec.Petition).ToString.Trim
                    dLinkRec.Certificate = IIf(String.IsNullOrEmpty(dLinkRec.Certificate), "", dLinkRec.Certificate).ToString.Trim

                    If Not String.IsNullOrEmpty(dLinkRec.Page) Then
                        sSecDetail = String.Format("Page {0}  ", dLinkRec.Page.Trim)
                    End If
                    If Not String.IsNullOrEmpty(dLinkRec.Line) Then
                        sSecDetail = String.Format("{0}  Line {1}  ", sSecDetail, dLinkRec.Line.Trim)
                    End If
                    If Not String.IsNullOrEmpty(dLinkRec.Petition) Then
                        sSecDetail = String.Format("{0}  Petition #  {1}  ", sSecDetail, dLinkRec.Petition.Trim)
                    End If
                    If Not String.IsNullOrEmpty(dLinkRec.Certificate) Then
                        sSecDetail = String.Format("{0}  Certificate # {1}  ", sSecDetail, dLinkRec.Certificate.Trim)
                    End If

                    sSecDetail &= " " & sourceDetail
                    sSecDetail = sSecDetail.Trim()

                    ' With no detail at all, the detail stays blank but is still marked for
                    ' inclusion when the document has a source with SourceID above 0. A non-empty
                    ' detail leaves the inclusion flag as it was.
                    If String.IsNullOrEmpty(sSecDetail) Then
                        eventPerson.SrcDetail.SourceDetail = ""
                        If Source.SourceID > 0 Then
                            eventPerson.SrcDetail.IncSrcDetail = True
                        Else
                            eventPerson.SrcDetail.IncSrcDetail = False
                        End If
                    Else
                        eventPerson.SrcDetail.SourceDetail = sSecDetail
                    End If
                    eventPerson.AKANote = ""
                    eventPerson.Primary = bIsPrim

                    ' Without a document description the comment is blanked and excluded;
                    ' otherwise it becomes the participant's source comment.
                    If Document.Description.Length > 0 Then
                        eventPerson.SrcDetail.SourceDetailComment = Document.Description
                    Else
                        eventPerson.SrcDetail.IncSrcComment = False
                        eventPerson.SrcDetail.SourceDetailComment = ""
                    End If

                    ' Types 21 and 13 take their date from the document header; every other type
                    ' uses the date on the link record.
                    If nDocTypeID = 21 Or nDocTypeID = 13 Then
                        sVeventYear = IIf(String.IsNullOrEmpty(_document.Year), "", _document.Year).trim
                        nEvMonth = _document.Month
                        sEvDay = IIf(String.IsNullOrEmpty(_document.Day), "", _document.Day).trim
                    Else
                        sVeventYear = IIf(String.IsNullOrEmpty(dLinkRec.Year), "", dLinkRec.Year).trim
                        nEvMonth = dLinkRec.MonthID
                        sEvDay = IIf(String.IsNullOrEmpty(dLinkRec.Day), "", dLinkRec.Day).trim
                    End If

                    ' Year, month and day candidates default to 1000, 1 and 1. Integer.TryParse
                    ' sets its output to 0 on failure, so a year such as abt 1880 leaves the year
                    ' at 0 and skips the day and month steps. A bad or zero day falls back to 1,
                    ' and a month outside 1 to 12 keeps 1.
                    Dim nyrSeek As Integer = 1000
                    Dim nMonthseek As Integer = 1
                    Dim ndaySeek As Integer = 1
                    If sVeventYear.Length > 0 Then
                        Integer.TryParse(sVeventYear, nyrSeek)
                        If nyrSeek > 0 Then
                            If sEvDay.Length > 0 Then
                                Integer.TryParse(sEvDay, ndaySeek)
                            End If
                            If ndaySeek <= 0 Then ndaySeek = 1
                            If nEvMonth > 0 And nEvMonth <= 12 Then nMonthseek = nEvMonth
                        End If
                    End If
                    ' GetLinkDate turns the month number and the day and year text into the
                    ' display date, which here tags the participant's media; nYear is passed along
                    ' with it.
                    sDocLinkDate = GetLinkDate(nEvMonth, sEvDay, sVeventYear, nYear)

                    ' Generic events (type 11) also carry each secondary's occupation ID, age and
                    ' sex; after the loop these drive that participant's occupation and
                    ' birth-from-age events.
                    If nDocTypeID = 11 Then
                        eventPerson.OccupationID = dLinkRec.OccupationID
                        eventPerson.Age = IIf(String.IsNullOrEmpty(dLinkRec.Age), "", dLinkRec.Age)
                        eventPerson.Sex = IIf(String.IsNullOrEmpty(dLinkRec.Sex), "", dLinkRec.Sex).trim
                        ' A sex longer than one character is cut to its first letter in upper
                        ' case, so female becomes F; a single letter is kept as entered.
                        If eventPerson.Sex.Length > 1 Then
                            eventPerson.Sex = eventPerson.Sex.Substring(0, 1).ToUpper
                        End If

                    End If

                    ' Attaches the document's files to the participant's source detail media,
                    ' tagged with the link date, personal file ID and description.
                    AddMedia(eventPerson.SrcDetail.SourceDetailMedia, _docfilesDS, sDocLinkDate, Document.PersonalFileID, _
                            Document.Description)

                    uncheckedPeople.Add(eventPerson)
                End If
            Next
        End If

        'process people

        Dim sAge As String
        Dim iFOccupationID As Integer
        Dim sFBirthPlace As String
        Dim sMotherAge As String
        Dim iOccupationlist1_Active As Integer
        Dim sMBirthPlace As String
        Dim sOtherLoc As String
        Dim sNoOfChildren As String
        Dim arrMLocList As ArrayList
        Dim arrMLocTypes As ArrayList
        Dim sPriLocation As String

        ' These per-link scratch values are reset at the top of each third-pass iteration. The
        ' date variables declared earlier in the method are not reset there.
        Dim sStreetNo As String
        Dim sCharDoc As String
        Dim sRem As String
        Dim sActualGiven As String
        Dim sActualSurname As String
        Dim sBP As String
        Dim sPrimAge As String
        Dim iOccupationID As Integer
        Dim sSex As String
        Dim sBirthDate As String
        Dim sBirthPlace As String
        Dim sDObyear As String
        Dim sDeathPlace As String
        Dim sDeathLoc As String
        Dim sBurialDate As String
        Dim sCemName As String
        Dim sCemAddress As String
        Dim sFuneralHomeName As String
        Dim sPlace As String
        Dim sArPort As String
        Dim sCauseDeath As String
        Dim iblankYear As Integer
        Dim iFblankYear As Integer

        ' These values carry mother and father facts across links of the third pass. Most are
        ' replaced only by non-blank values from later links, and after the loop they build the
        ' parents' birth, occupation and residence events. sNoOfChildren, sOtherLoc and
        ' sPriLocation are set the same way.
        sAge = ""
        iFOccupationID = 0
        sFBirthPlace = ""
        sMotherAge = ""
        iOccupationlist1_Active = 0
        sMBirthPlace = ""
        sOtherLoc = ""
        sNoOfChildren = ""
        arrMLocList = New ArrayList
        arrMLocTypes = New ArrayList
        sPriLocation = ""

        ' The third pass runs for every document type. It decides who is primary; fills the main
        ' event's location, date and description from the primary links; gathers mother and father
        ' facts; builds an EventPerson for each link; and creates the primary's side events. Link
        ' order matters, because carried values and the event's fields are overwritten by later
        ' links.
        For Each rdlv In _linkview
            Dim nPersonID As Integer = rdlv("PersonID")
            Dim nLinkID As Integer = rdlv("ID")
            dLinkRec = _cDoc.DocumentDetailsGet(_document.DocumentTypeID, nLinkID)

            sStreetNo = ""
            sCharDoc = ""
            Dim sRoleDocDetail As String = ""
            sRem = ""
            sActualGiven = ""
            sActualSurname = ""
            sBP = ""
            bIsPrim = False
            sPrimAge = ""
            iOccupationID = 0
            sSex = ""
            sBirthDate = ""
            sBirthPlace = ""
            sDObyear = ""
            sDeathPlace = ""
            sDeathLoc = ""
            sBurialDate = ""
            sCemName = ""
            sCemAddress = ""
            sFuneralHomeName = ""
            sPlace = ""
            sArPort = ""
            sCauseDeath = ""

            dLinkRec.Page = IIf(String.IsNullOrEmpty(dLinkRec.Page), "", dLinkRec.Page).Trim

            ' Except for type 21, a blank link year is filled from the document year, so date code
            ' further down sees the header year.
            Select Case nDocTypeID
                Case 21
                Case Else
                    If String.IsNullOrEmpty(dLinkRec.Year) And Not String.IsNullOrEmpty(_document.Year) Then
                        dLinkRec.Year = _document.Year
                    Else
                        dLinkRec.Year = IIf(String.IsNullOrEmpty(dLinkRec.Year), "", dLinkRec.Year)
                    End If
            End Select

            ' Age, sex and remarks are turned into strings that are never Nothing, and sex is
            ' shortened to one upper-case letter, as in the second pass.
            dLinkRec.Age = IIf(String.IsNullOrEmpty(dLinkRec.Age), "", dLinkRec.Age)
            dLinkRec.Sex = IIf(String.IsNullOrEmpty(dLinkRec.Sex), "", dLinkRec.Sex).trim
            If dLinkRec.Sex.Length > 1 Then
                dLinkRec.Sex = dLinkRec.Sex.Substring(0, 1).ToUpper
            End If

            dLinkRec.Remarks = IIf(String.IsNullOrEmpty(dLinkRec.Remarks), "", dLinkRec.Remarks)
            sRem = dLinkRec.Remarks

            ' Street for the residence event: none here for type 12 (its mother street is set
            ' later) and the Residence text for marriages. Other types join the street number with
            ' the dictionary street name when both exist; otherwise only the dictionary lookup is
            ' used, so a number without a street ID is not kept.
            Select Case nDocTypeID
                Case 12
                Case 17
                    sStreetNo = IIf(String.IsNullOrEmpty(dLinkRec.Residence), "", dLinkRec.Residence)
                Case Else
                    sStreetNo = IIf(String.IsNullOrEmpty(dLinkRec.StreetNo), "", dLinkRec.StreetNo)
                    If Not String.IsNullOrEmpty(sStreetNo) And dLinkRec.StreetID > 0 Then

                        sStreetNo = sStreetNo & " " & _cDict.GetDictString(dLinkRec.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
                    Else

                        sStreetNo = _cDict.GetDictString(dLinkRec.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
                    End If

            End Select

            dLinkRec.Birthdate = IIf(String.IsNullOrEmpty(dLinkRec.Birthdate), "", dLinkRec.Birthdate)
            ' Written names are read again here because the second pass only ran for secondaries
            ' of shareable events; sActualGiven also labels the marriage status line.
            sActualSurname = _cDict.GetDictString(dLinkRec.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
            sActualGiven = _cDict.GetDictString(dLinkRec.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)

            If dLinkRec.RoleID > 0 Then
                sRoleDocDetail = _cDict.GetDictString(dLinkRec.RoleID, CBLDictionary.DictionaryModesEnum.dmRole)
                If String.IsNullOrEmpty(dLinkRec.Sex) Then
                    If sRoleDocDetail.ToUpper.Contains("MOTHER") Then
                        dLinkRec.Sex = "F"
                    ElseIf sRoleDocDetail.ToUpper.Contains("FATHER") Then
                        dLinkRec.Sex = "M"
                    End If
                End If
            Else
                sRoleDocDetail = ""
            End If

            ' Primary decision, in this order: the stored flag, then the lone-person override,
            ' then all links for non-shareable types. The selector's picks come last and overrule
            ' the rest.
            bIsPrim = dLinkRec.Primary
            If Not String.IsNullOrEmpty(dLinkRec.Sex) Then
                sSex = dLinkRec.Sex
            End If
            If bAskOverride Then
                bIsPrim = True
            End If
            If Not de.Shareable Then
                bIsPrim = True
            End If
            If iPrim1Override > 0 Then
                If nPersonID = iPrim1Override Or nPersonID = iPrim2Override Then
                    bIsPrim = True
                Else
                    bIsPrim = False
                End If
            End If

            ' Primary links set the main event's location, date and description and the primary's
            ' facts. With several primaries in one event, each one overwrites the event's shared
            ' fields in turn.
            If bIsPrim Then
                Select Case nDocTypeID

                    ' Arrival records use the document's arrival port as the location (type 13
                    ' uses none) and clear the structured location lists.
                    Case 13, 19, 20
                        If nDocTypeID <> 13 Then
                            sArPort = IIf(String.IsNullOrEmpty(_document.ArPort), "", _document.ArPort)
                        Else
                            sArPort = ""
                        End If
                        ' New lists replace the shared ones instead of clearing them, so the event
                        ' copies below start empty.
                        _evtLocList = New ArrayList
                        _evtLocTypes = New ArrayList
                        _docLocation = sArPort
                        sLoc = sArPort

                    Case Else
                        'Record Location
                        Dim curLoc As CommonLocs
                        ' The link's place IDs are packed with fixed level labels, and district
                        ' and village are always 0. BuildDocLocation fills the shared _evtLocList
                        ' and _evtLocTypes, and the text it returns also becomes _docLocation.
                        curLoc.CityID = dLinkRec.CityID
                        curLoc.CityDesc = "Town"
                        curLoc.CountryID = dLinkRec.CountryID
                        curLoc.CountryDesc = "Country"
                        curLoc.CountyID = dLinkRec.CountyID
                        curLoc.CountyDesc = "County"
                        curLoc.DistrictID = 0
                        curLoc.DistrictDesc = "District"
                        curLoc.ParishID = dLinkRec.ParishID
                        curLoc.ParishDesc = "Parish"
                        curLoc.StateID = dLinkRec.StateID
                        curLoc.StateDesc = "State"
                        curLoc.TownshipID = dLinkRec.TownShipID
                        curLoc.TownshipDesc = "Township"
                        curLoc.VillageID = 0
                        curLoc.VillageDesc = "Village"

                        sLoc = MCommon.BuildDocLocation(curLoc, _evtLocList, _evtLocTypes, nDocTypeID)
                        _docLocation = sLoc

                End Select

                ' The event keeps its own list of location parts, cleared first so that a second
                ' primary does not append a duplicate set.
                de.EventLocTypes.Clear()
                de.EventLocList.Clear()

                Dim item As String

                For Each item In _evtLocList
                    de.EventLocList.Add(item)
                Next
                For Each item In _evtLocTypes
                    de.EventLocTypes.Add(item)
                Next

                ' Date fields are blanked before the type-specific branch, so types that set no
                ' date leave them empty.
                de.EventLocation = sLoc
                de.EventDay = ""
                de.EventMonth = ""
                de.EventYear = ""
                de.EventDate = ""

                Select Case nDocTypeID

                    ' For 13, 19, 20 and 21 the date is rebuilt from scratch. It is stored on the
                    ' event only for immigration arrivals, and bIsImmEvent is only set for 19 and
                    ' 20, so types 13 and 21 keep a blank event date.
                    Case 13, 19, 20, 21
                        dtEvDate = New DateTime
                        sEvDay = ""
                        nEvMonth = 0
                        sVeventYear = ""
                        sDocLinkDate = ""

                        If nDocTypeID = 21 Or nDocTypeID = 13 Then
                            sVeventYear = IIf(String.IsNullOrEmpty(_document.Year), "", _document.Year).Trim
                            nEvMonth = _document.Month
                            sEvDay = IIf(String.IsNullOrEmpty(_document.Day), "", _document.Day).Trim

                        Else
                            sVeventYear = IIf(String.IsNullOrEmpty(dLinkRec.Year), "", dLinkRec.Year).Trim
                            ' For arrivals (19 and 20) a missing link month or day is taken from
                            ' the document header before the date text is built.
                            If dLinkRec.MonthID = 0 And _document.Month > 0 Then
                                dLinkRec.MonthID = _document.Month
                            End If
                            If String.IsNullOrEmpty(dLinkRec.Day) And Not String.IsNullOrEmpty(_document.Day) Then
                                dLinkRec.Day = _document.Day
                            Else
                                dLinkRec.Day = IIf(String.IsNullOrEmpty(dLinkRec.Day), "", dLinkRec.Day)

                            End If

                            nEvMonth = dLinkRec.MonthID
                            sEvDay = IIf(String.IsNullOrEmpty(dLinkRec.Day), "", dLinkRec.Day).Trim

                        End If

                        ' Same year, month and day candidate rules as in the second pass; here
                        ' they only precede GetLinkDate.
                        Dim nyrSeek As Integer = 1000
                        Dim nMonthseek As Integer = 1
                        Dim ndaySeek As Integer = 1
                        If sVeventYear.Length > 0 Then
                            Integer.TryParse(sVeventYear, nyrSeek)
                            If nyrSeek > 0 Then
                                If sEvDay.Length > 0 Then
                                    Integer.TryParse(sEvDay, ndaySeek)
                                End If
                                If ndaySeek <= 0 Then ndaySeek = 1
                                If nEvMonth > 0 And nEvMonth <= 12 Then nMonthseek = nEvMonth
                            End If
                        End If
                        sDocLinkDate = GetLinkDate(nEvMonth, sEvDay, sVeventYear, nYear)

                        If bIsImmEvent Then
                            de.EventDay = sEvDay
                            de.EventMonth = _months(nEvMonth)
                            de.EventYear = sVeventYear
                            de.EventDate = sDocLinkDate
                        End If

                    ' Other types read the date from the link, whose year may have been filled
                    ' from the document above. When the year is numeric and positive they also
                    ' build dtEvDate for the residence event.
                    Case Else
                        sVeventYear = IIf(String.IsNullOrEmpty(dLinkRec.Year), "", dLinkRec.Year).Trim
                        nEvMonth = dLinkRec.MonthID
                        sEvDay = IIf(String.IsNullOrEmpty(dLinkRec.Day), "", dLinkRec.Day).Trim

                        Dim nyrSeek As Integer = 1000
                        Dim nMonthseek As Integer = 1
                        Dim ndaySeek As Integer = 1
                        If sVeventYear.Length > 0 Then
                            Integer.TryParse(sVeventYear, nyrSeek)
                            If nyrSeek > 0 Then
                                If sEvDay.Length > 0 Then
                                    Integer.TryParse(sEvDay, ndaySeek)
                                End If
                                If ndaySeek <= 0 Then ndaySeek = 1
                                If nEvMonth > 0 And nEvMonth <= 12 Then nMonthseek = nEvMonth
                                ' Example: year 1885, month 2 and day 30 fail the DaysInMonth test
                                ' (28), giving the default DateTime; day 14 gives 14 February
                                ' 1885.
                                If ndaySeek <= DateTime.DaysInMonth(nyrSeek, nMonthseek) Then
                                    dtEvDate = New DateTime(nyrSeek, nMonthseek, ndaySeek)
                                Else
                                    dtEvDate = New DateTime
                                End If
                            End If
                        End If
                        sDocLinkDate = GetLinkDate(nEvMonth, sEvDay, sVeventYear, nYear)
                        de.EventDay = sEvDay
                        ' _months is indexed by the month number, so the name shown depends on
                        ' that entry of _months.
                        de.EventMonth = _months(nEvMonth)
                        de.EventYear = sVeventYear
                        de.EventDate = sDocLinkDate

                End Select

                ' The primary's page, line, petition and certificate detail uses the same format
                ' as the secondaries' detail and is followed by the primaries' sourceDetail.
                dLinkRec.Page = IIf(String.IsNullOrEmpty(dLinkRec.Page), "", dLinkRec.Page).ToString.Trim
                dLinkRec.Line = IIf(String.IsNullOrEmpty(dLinkRec.Line), "", dLinkRec.Line).ToString.Trim
                dLinkRec.Petition = IIf(String.IsNullOrEmpty(dLinkRec.Petition), "", dLinkRec.Petition).ToString.Trim
                dLinkRec.Certificate = IIf(String.IsNullOrEmpty(dLinkRec.Certificate), "", dLinkRec.Certificate).ToString.Trim

                If Not String.IsNullOrEmpty(dLinkRec.Page) Then
                    sCharDoc = String.Format("Page {0}  ", dLinkRec.Page.Trim)
                End If
                If Not String.IsNullOrEmpty(dLinkRec.Line) Then
                    sCharDoc = String.Format("{0}  Line {1}  ", sCharDoc, dLinkRec.Line.Trim)
                End If
                If Not String.IsNullOrEmpty(dLinkRec.Petition) Then
                    sCharDoc = String.Format("{0}  Petition #  {1}  ", sCharDoc, dLinkRec.Petition.Trim)
                End If
                If Not String.IsNullOrEmpty(dLinkRec.Certificate) Then
                    sCharDoc = String.Format("{0}  Certificate # {1}  ", sCharDoc, dLinkRec.Certificate.Trim)
                End If

                sCharDoc &= " " & sourceDetail
                sCharDoc = sCharDoc.Trim

                ' On a birth record neither an age nor an occupation is taken for the primary,
                ' though both are kept for the parents below.
                If nDocTypeID = 12 Then
                    sPrimAge = ""
                Else
                    sPrimAge = dLinkRec.Age
                End If

                sSex = dLinkRec.Sex
                If nDocTypeID <> 12 Then iOccupationID = dLinkRec.OccupationID
                sBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.BirthPlace), "", dLinkRec.BirthPlace)
                de.EventDesc = ""

                ' Type-specific primary facts. Each case may set the event description and the
                ' place text sBP, and fill the values the side events below use.
                Select Case nDocTypeID

                    Case 11
                        ' Generic event: the place dictionary entry becomes the description, and
                        ' when the document has an event ID the event's type ID and name switch to
                        ' it.
                        If dLinkRec.PlaceID > 0 Then
                            sBP = _cDict.GetDictString(dLinkRec.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)
                        Else
                            sBP = ""
                        End If
                        If _document.EventID > 0 Then
                            de.EventTypeID = _document.EventID
                            de.EventTypeName = sFullNameDisp
                        End If
                        If bIsPrim Then
                            If Not String.IsNullOrEmpty(sBP) Then
                                de.EventDesc = sBP
                            End If
                        End If

                    ' Birth record: the birthplace is the description. Mother and father values
                    ' come from the primary's link when present and otherwise stay from earlier
                    ' links, so whichever link carries them feeds the parents' events after the
                    ' loop.
                    Case 12

                        de.EventDesc = sBirthPlace
                        sBP = sBirthPlace
                        sMotherAge = IIf(String.IsNullOrEmpty(dLinkRec.MAge), sMotherAge, dLinkRec.MAge)
                        sMBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.MBirthPlace), sMBirthPlace, dLinkRec.MBirthPlace)
                        iOccupationlist1_Active = IIf(dLinkRec.Occupation_MotherID = 0, iOccupationlist1_Active, dLinkRec.Occupation_MotherID)
                        sAge = IIf(String.IsNullOrEmpty(dLinkRec.Age), sAge, dLinkRec.Age)
                        sFBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.FBirthPlace), sFBirthPlace, dLinkRec.FBirthPlace)
                        iFOccupationID = IIf(dLinkRec.OccupationID = 0, iFOccupationID, dLinkRec.OccupationID)

                        'enumerate # of children and factinfo
                        Dim sOndocChChildren As New System.Text.StringBuilder
                        'string that holds the information with respect to the # of children
                        If Not String.IsNullOrEmpty(dLinkRec.Noborn) Then
                            sOndocChChildren.Append(String.Format("Number born: {0}" & vbCrLf, dLinkRec.Noborn))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Living) Then
                            sOndocChChildren.Append(String.Format("Number of children still living: {0}" & vbCrLf, dLinkRec.Living))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Dead) Then
                            sOndocChChildren.Append((String.Format("Number of children who have died: {0}" & vbCrLf, dLinkRec.Dead)))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Stillborn) Then
                            sOndocChChildren.Append(String.Format("Number stillborn: {0}" & vbCrLf, dLinkRec.Stillborn))
                        End If

                        ' This is overwritten for every birth primary, even when empty, so a later
                        ' primary without counts clears earlier ones.
                        sNoOfChildren = sOndocChChildren.ToString

                        ' The mother's street is used only when a street ID is set and the number
                        ' is not blank; the text is the number, a space, then the dictionary
                        ' street name.
                        If dLinkRec.Street_MatherID > 0 Then
                            If Not String.IsNullOrEmpty(dLinkRec.MotherStreetNo) Then
                                sStreetNo = String.Format("{0} {1}", dLinkRec.MotherStreetNo, _cDict.GetDictString(dLinkRec.Street_MatherID, CBLDictionary.DictionaryModesEnum.dmStreet))
                            End If
                        End If

                        Dim curLoc As CommonLocs
                        curLoc.CityID = dLinkRec.City_MatherID
                        curLoc.CityDesc = "Town"
                        curLoc.CountryID = dLinkRec.Country_MatherID
                        curLoc.CountryDesc = "Country"
                        curLoc.CountyID = dLinkRec.County_MatherID
                        curLoc.CountyDesc = "County"
                        curLoc.DistrictID = 0
                        curLoc.DistrictDesc = "District"
                        curLoc.ParishID = dLinkRec.Parish_MatherID
                        curLoc.ParishDesc = "Parish"
                        curLoc.StateID = dLinkRec.State_MatherID
                        curLoc.StateDesc = "State"
                        curLoc.TownshipID = dLinkRec.TownShip_MatherID
                        curLoc.TownshipDesc = "Township"
                        curLoc.VillageID = 0
                        curLoc.VillageDesc = "Village"

                        Dim mothersLoc As String = ""
                        ' A mother location is built only when county, state, country or city is
                        ' set. The street then moves to sPriLocation for the mother's residence
                        ' event and sStreetNo is cleared, so the child gets no residence event;
                        ' without a location the street stays with the child.
                        If curLoc.CountyID > 0 Or curLoc.StateID > 0 Or curLoc.CountryID > 0 Or curLoc.CityID > 0 Then
                            mothersLoc = MCommon.BuildDocLocation(curLoc, arrMLocList, arrMLocTypes, nDocTypeID)
                            ' Only a non-empty built location replaces an earlier one.
                            sOtherLoc = IIf(String.IsNullOrEmpty(mothersLoc), sOtherLoc, mothersLoc)
                            sPriLocation = sStreetNo
                            sStreetNo = ""
                        End If

                        de.EventDay = sEvDay
                        de.EventMonth = _months(nEvMonth)
                        de.EventYear = sVeventYear
                        de.EventDate = sDocLinkDate

                    Case 13

                    ' Death record: the death place is the description. A stated birth date gives
                    ' an explicit birth event, and the burial date and cemetery feed a burial
                    ' event. The cause text always gets the Cause of Death prefix, even when the
                    ' cause is blank.
                    Case 14
                        sDeathPlace = _cDict.GetDictString(dLinkRec.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)
                        sDObyear = sDocLinkDate
                        sBirthDate = IIf(String.IsNullOrEmpty(dLinkRec.Birthdate), "", dLinkRec.Birthdate)
                        sBurialDate = IIf(String.IsNullOrEmpty(dLinkRec.BurialDate), "", dLinkRec.BurialDate)
                        sCemName = _cDict.GetDictString(dLinkRec.BurialID, CBLDictionary.DictionaryModesEnum.dmPlace)
                        sCemAddress = IIf(String.IsNullOrEmpty(dLinkRec.BurialAddress), "", dLinkRec.BurialAddress)
                        de.EventDesc = sDeathPlace
                        sBP = sDeathPlace

                        sCauseDeath = IIf(String.IsNullOrEmpty(dLinkRec.Cause), "", dLinkRec.Cause)
                        sCauseDeath = String.Format("Cause of Death: {0}", sCauseDeath)
                        de.EventCause = sCauseDeath
                        sMBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.MBirthPlace), sMBirthPlace, dLinkRec.MBirthPlace)
                        sFBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.FBirthPlace), sFBirthPlace, dLinkRec.FBirthPlace)

                    ' Deed: the remarks are replaced by a block made of the link remarks and a
                    ' blank line, then one labelled line for each non-empty field. The place text
                    ' combines name and plot size, so Lot A with size 40 acres gives Lot A (40
                    ' acres); a size alone stands as the place.
                    Case 15
                        Dim sRemCem As New System.Text.StringBuilder
                        If Not String.IsNullOrEmpty(dLinkRec.Remarks) Then
                            sRemCem.Append(dLinkRec.Remarks)
                            sRemCem.Append(vbCrLf)
                            sRemCem.Append(vbCrLf)
                        End If
                        If dLinkRec.PlaceID > 0 Then
                            sRemCem.Append(String.Format("Name of Place: {0}" & vbCrLf, _cDict.GetDictString(dLinkRec.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)))
                            sPlace = _cDict.GetDictString(dLinkRec.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Size) Then
                            sRemCem.Append(String.Format("Size of Plot: {0}" & vbCrLf, dLinkRec.Size))
                            If sPlace.Length > 0 Then
                                sPlace = String.Format("{0} ({1})", sPlace, dLinkRec.Size)
                            Else
                                sPlace = dLinkRec.Size
                            End If
                        End If
                        dLinkRec.Description = IIf(String.IsNullOrEmpty(dLinkRec.Description), "", dLinkRec.Description).ToString.Trim
                        dLinkRec.Range = IIf(String.IsNullOrEmpty(dLinkRec.Range), "", dLinkRec.Range).ToString.Trim
                        dLinkRec.TownshipNo = IIf(String.IsNullOrEmpty(dLinkRec.TownshipNo), "", dLinkRec.TownshipNo).ToString.Trim
                        dLinkRec.Section = IIf(String.IsNullOrEmpty(dLinkRec.Section), "", dLinkRec.Section).ToString.Trim

                        If Not String.IsNullOrEmpty(dLinkRec.Description) Then
                            sRemCem.Append(String.Format("Description: {0}" & vbCrLf, dLinkRec.Description))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Range) Then
                            sRemCem.Append(String.Format("Range #: {0}" & vbCrLf, dLinkRec.Range))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.TownshipNo) Then
                            sRemCem.Append(String.Format("Township #: {0}" & vbCrLf, dLinkRec.TownshipNo))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Section) Then
                            sRemCem.Append(String.Format("Section #: {0}" & vbCrLf, dLinkRec.Section))
                        End If

                        sBP = sPlace.ToString
                        If Not String.IsNullOrEmpty(sBP) Then
                            de.EventDesc = sBP
                        End If
                        sRem = sRemCem.ToString

                    ' Burial: the cemetery becomes the description, and a funeral home name later
                    ' gives a funeral event.
                    Case 16
                        If dLinkRec.BurialID > 0 Then
                            sCemName = _cDict.GetDictString(dLinkRec.BurialID, CBLDictionary.DictionaryModesEnum.dmPlace)
                            de.EventDesc = sCemName
                        End If
                        sFuneralHomeName = (IIf(String.IsNullOrEmpty(dLinkRec.Funeral), "", dLinkRec.Funeral))
                        ' Without a stated death date, the document date is used: 12 Mar 1901
                        ' becomes Before 12 Mar 1901, while a date already starting with BEF or
                        ' ABT in any case is kept as it is.
                        sDObyear = IIf(String.IsNullOrEmpty(dLinkRec.Deathdate), "", dLinkRec.Deathdate)
                        If String.IsNullOrEmpty(sDObyear) Then
                            If sDocLinkDate.ToUpper.StartsWith("BEF") Or sDocLinkDate.ToUpper.StartsWith("ABT") Then
                                sDObyear = sDocLinkDate
                            Else
                                sDObyear = "Before " & sDocLinkDate
                            End If
                        End If
                        sDeathPlace = IIf(String.IsNullOrEmpty(dLinkRec.DeathPlace), "", dLinkRec.DeathPlace)
                        sCauseDeath = IIf(String.IsNullOrEmpty(dLinkRec.Cause), "", dLinkRec.Cause)
                        sCauseDeath = String.Format("Cause of Death: {0}", sCauseDeath)
                        ' Burial remarks hold the link remarks and a blank line, then next of kin,
                        ' lot, section, grave and a cremation line, each only when present.
                        Dim sRemCem As New System.Text.StringBuilder
                        If Not String.IsNullOrEmpty(dLinkRec.Remarks) Then
                            sRemCem.Append(dLinkRec.Remarks)
                            sRemCem.Append(vbCrLf)
                            sRemCem.Append(vbCrLf)
                        End If
                        If dLinkRec.KinID > 0 Then
                            sRemCem.Append(String.Format("Next of kin: {0}" & vbCrLf, _cDict.GetDictString(dLinkRec.KinID, CBLDictionary.DictionaryModesEnum.dmName)))
                        End If
                        dLinkRec.LotNo = IIf(String.IsNullOrEmpty(dLinkRec.LotNo), "", dLinkRec.LotNo).ToString.Trim
                        dLinkRec.Grave = IIf(String.IsNullOrEmpty(dLinkRec.Grave), "", dLinkRec.Grave).ToString.Trim
                        dLinkRec.Section = IIf(String.IsNullOrEmpty(dLinkRec.Section), "", dLinkRec.Section).ToString.Trim

                        If Not String.IsNullOrEmpty(dLinkRec.LotNo) Then
                            sRemCem.Append(String.Format("Lot: {0}" & vbCrLf, dLinkRec.LotNo))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Section) Then
                            sRemCem.Append(String.Format("Section: {0}" & vbCrLf, dLinkRec.Section))
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Grave) Then
                            sRemCem.Append(String.Format("Grave: {0}" & vbCrLf, dLinkRec.Grave))
                        End If
                        If dLinkRec.Cremated Then
                            sRemCem.Append("Cremated." & vbCrLf)
                        End If

                        sRem = sRemCem.ToString

                    ' Marriage: the place is the description. Remarks gain one line each for
                    ' marital status (labelled with the written given name), number of marriages,
                    ' each parent (labelled with the role) and the spouse, and end with a line
                    ' break.
                    Case 17
                        If dLinkRec.PlaceID > 0 Then
                            sBP = _cDict.GetDictString(dLinkRec.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)
                            If Not String.IsNullOrEmpty(sBP) Then
                                de.EventDesc = sBP
                            End If
                        End If
                        dLinkRec.Marital = IIf(String.IsNullOrEmpty(dLinkRec.Marital), "", dLinkRec.Marital).ToString.Trim
                        dLinkRec.MarriageNo = IIf(String.IsNullOrEmpty(dLinkRec.MarriageNo), "", dLinkRec.MarriageNo).ToString.Trim

                        If Not String.IsNullOrEmpty(dLinkRec.Marital) Then
                            sRem = sRem & vbCrLf & String.Format("Marital Status ({0}): {1}", sActualGiven, dLinkRec.Marital)
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.MarriageNo) Then
                            sRem = sRem & vbCrLf & String.Format("Number of Marriages: {0}", dLinkRec.MarriageNo)
                        End If
                        If dLinkRec.ParentsID > 0 Then
                            sRem = sRem & vbCrLf & String.Format("Father of {0}: {1}", sRoleDocDetail, _cDict.GetDictString(dLinkRec.ParentsID, CBLDictionary.DictionaryModesEnum.dmName))
                        End If
                        If dLinkRec.Parents_MotherID > 0 Then
                            sRem = sRem & vbCrLf & String.Format("Mother of {0}: {1}", sRoleDocDetail, _cDict.GetDictString(dLinkRec.Parents_MotherID, CBLDictionary.DictionaryModesEnum.dmName))
                        End If
                        If dLinkRec.SpouseID > 0 Then
                            sRem = sRem & vbCrLf & String.Format("Spouse: {0}", _cDict.GetDictString(dLinkRec.SpouseID, CBLDictionary.DictionaryModesEnum.dmName))
                        End If

                        sRem &= vbCrLf

                    ' Naturalization: the court is both the place and the description, and the
                    ' petition and certificate are appended to sCharDoc with comma separators.
                    Case 18
                        If dLinkRec.CourtID > 0 Then
                            sBP = _cDict.GetDictString(dLinkRec.CourtID, CBLDictionary.DictionaryModesEnum.dmPlace)
                            de.EventDesc = sBP
                        End If
                        dLinkRec.Petition = IIf(String.IsNullOrEmpty(dLinkRec.Petition), "", dLinkRec.Petition).ToString.Trim
                        dLinkRec.Certificate = IIf(String.IsNullOrEmpty(dLinkRec.Certificate), "", dLinkRec.Certificate).ToString.Trim

                        If Not String.IsNullOrEmpty(dLinkRec.Petition) Then
                            sCharDoc = String.Format("{0}, Petition: {1}", sCharDoc, dLinkRec.Petition.Trim)
                        End If
                        If Not String.IsNullOrEmpty(dLinkRec.Certificate) Then
                            sCharDoc = String.Format("{0}, Certificate: {1}", sCharDoc, dLinkRec.Certificate.Trim)
                        End If

                    ' Passenger list: when a ship name exists, the description becomes on the
                    ' ship: followed by the name.
                    Case 19
                        sBP = ""
                        If Not String.IsNullOrEmpty(_document.ShipName) Then
                            sBP = String.Format("on the ship: {0}", _document.ShipName)
                            de.EventDesc = sBP
                        End If
                    ' Type 20 also builds the birthplace from its country and city lookups, city
                    ' first and separated by a comma, before setting the same ship description.
                    Case 20
                        If dLinkRec.Country_2ID > 0 Then
                            sBirthPlace = _cDict.GetDictString(dLinkRec.Country_2ID, CBLDictionary.DictionaryModesEnum.dmCountry)
                        End If
                        If dLinkRec.City_3ID > 0 Then
                            sBirthPlace = String.Format("{0}, {1}", _cDict.GetDictString(dLinkRec.City_3ID, CBLDictionary.DictionaryModesEnum.dmCities), sBirthPlace)
                        End If
                        sBP = ""
                        If Not String.IsNullOrEmpty(_document.ShipName) Then
                            sBP = String.Format("on the ship: {0}", _document.ShipName)
                            de.EventDesc = sBP
                        End If

                    ' Social security record: birth and death date strings come from the link's
                    ' own fields as year, month and year, or day, month and year. Example: day 3,
                    ' month 5, year 1920 gives 3, the _months entry for 5, then 1920. The SSN
                    ' becomes the event description.
                    Case 21
                        Dim sDayloc As String
                        Dim smonthloc As String
                        Dim syearloc As String
                        syearloc = IIf(String.IsNullOrEmpty(dLinkRec.Year), "", dLinkRec.Year).Trim
                        smonthloc = _months(dLinkRec.MonthID)
                        sDayloc = IIf(String.IsNullOrEmpty(dLinkRec.Day), "", dLinkRec.Day).Trim
                        If syearloc.Length > 0 Then
                            sBirthDate = syearloc
                        End If
                        If sDayloc.Length > 0 Then
                            sBirthDate = String.Format("{0} {1} {2}", sDayloc, smonthloc, syearloc)
                        ElseIf smonthloc.Length > 0 Then
                            sBirthDate = String.Format("{0} {1}", smonthloc, syearloc)
                        End If

                        ' Death date parts are formatted the same way from the death fields.
                        syearloc = IIf(String.IsNullOrEmpty(dLinkRec.Dyear), "", dLinkRec.Dyear).Trim
                        smonthloc = _months(dLinkRec.Month_DiedID)
                        sDayloc = IIf(String.IsNullOrEmpty(dLinkRec.Dday), "", dLinkRec.Dday).Trim
                        If syearloc.Length > 0 Then
                            sDObyear = syearloc
                        End If
                        If sDayloc.Length > 0 Then
                            sDObyear = String.Format("{0} {1} {2}", sDayloc, smonthloc, syearloc)
                        ElseIf smonthloc.Length > 0 Then
                            sDObyear = String.Format("{0} {1}", smonthloc, syearloc)
                        End If

                        If Not String.IsNullOrEmpty(dLinkRec.SSN) Then
                            de.EventDesc = dLinkRec.SSN
                        End If

                End Select
            Else
                ' Non-primary links add facts only on birth and death records. A role whose
                ' trimmed text is exactly MOTHER or FATHER, in any case, takes over the carried
                ' parent values; the link's own values are preferred and are stored back for later
                ' links and for the after-loop parent events.
                Select Case nDocTypeID
                    Case 15, 16, 17, 18, 19, 20

                    Case 12
                        ' Mother on a birth record: sex F; age, birthplace and occupation from
                        ' this link or from earlier ones; plus her child counts and location, as
                        ' for a primary birth link but without clearing the street.
                        If sRoleDocDetail.ToUpper.Trim = "MOTHER" Then
                            sSex = "F"
                            sPrimAge = IIf(String.IsNullOrEmpty(dLinkRec.MAge), sMotherAge, dLinkRec.MAge)
                            sBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.MBirthPlace), sMBirthPlace, dLinkRec.MBirthPlace)
                            iOccupationID = IIf(dLinkRec.Occupation_MotherID = 0, iOccupationlist1_Active, dLinkRec.Occupation_MotherID)
                            sMotherAge = sPrimAge
                            sMBirthPlace = sBirthPlace
                            iOccupationlist1_Active = iOccupationID

                            'enumerate # of children and factinfo
                            Dim sNoChch As New System.Text.StringBuilder
                            'string that holds the information with respect to the # of children
                            If Not String.IsNullOrEmpty(dLinkRec.Noborn) Then
                                sNoChch.Append(String.Format("Number born: {0}" & vbCrLf, dLinkRec.Noborn))
                            End If
                            If Not String.IsNullOrEmpty(dLinkRec.Living) Then
                                sNoChch.Append(String.Format("Number of children still living: {0}" & vbCrLf, dLinkRec.Living))
                            End If
                            If Not String.IsNullOrEmpty(dLinkRec.Dead) Then
                                sNoChch.Append((String.Format("Number of children who have died: {0}" & vbCrLf, dLinkRec.Dead)))
                            End If
                            If Not String.IsNullOrEmpty(dLinkRec.Stillborn) Then
                                sNoChch.Append(String.Format("Number stillborn: {0}" & vbCrLf, dLinkRec.Stillborn))
                            End If
                            sNoOfChildren = sNoChch.ToString

                            If dLinkRec.Street_MatherID > 0 Then
                                If Not String.IsNullOrEmpty(dLinkRec.MotherStreetNo) Then
                                    sStreetNo = String.Format("{0} {1}", dLinkRec.MotherStreetNo, _cDict.GetDictString(dLinkRec.Street_MatherID, CBLDictionary.DictionaryModesEnum.dmStreet))
                                End If
                            End If

                            Dim curLoc As CommonLocs
                            curLoc.CityID = dLinkRec.City_MatherID
                            curLoc.CityDesc = "Town"
                            curLoc.CountryID = dLinkRec.Country_MatherID
                            curLoc.CountryDesc = "Country"
                            curLoc.CountyID = dLinkRec.County_MatherID
                            curLoc.CountyDesc = "County"
                            curLoc.DistrictID = 0
                            curLoc.DistrictDesc = "District"
                            curLoc.ParishID = dLinkRec.Parish_MatherID
                            curLoc.ParishDesc = "Parish"
                            curLoc.StateID = dLinkRec.State_MatherID
                            curLoc.StateDesc = "State"
                            curLoc.TownshipID = dLinkRec.TownShip_MatherID
                            curLoc.TownshipDesc = "Township"
                            curLoc.VillageID = 0
                            curLoc.VillageDesc = "Village"

                            Dim mothersLoc As String = ""
                            If curLoc.CountyID > 0 Or curLoc.StateID > 0 Or curLoc.CountryID > 0 Or curLoc.CityID > 0 Then
                                mothersLoc = MCommon.BuildDocLocation(curLoc, arrMLocList, arrMLocTypes, nDocTypeID)
                                sOtherLoc = IIf(String.IsNullOrEmpty(mothersLoc), sOtherLoc, mothersLoc)
                                sPriLocation = sStreetNo
                            End If
                        ElseIf sRoleDocDetail.ToUpper.Trim = "FATHER" Then
                            sSex = "M"
                            sPrimAge = IIf(String.IsNullOrEmpty(dLinkRec.Age), sAge, dLinkRec.Age)
                            sBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.FBirthPlace), sFBirthPlace, dLinkRec.FBirthPlace)
                            iOccupationID = IIf(dLinkRec.OccupationID = 0, iFOccupationID, dLinkRec.OccupationID)

                            sAge = sPrimAge
                            sFBirthPlace = sBirthPlace
                            iFOccupationID = iOccupationID
                        ElseIf Not String.IsNullOrEmpty(dLinkRec.Remarks) And dLinkRec.InformantID > 0 Then
                            Dim sRemPl As New System.Text.StringBuilder
                            sRemPl.Append(dLinkRec.Remarks)
                            sRemPl.Append(vbCrLf)
                            sRemPl.Append(vbCrLf)
                            sRemPl.Append(String.Format("Informant: {0}" & vbCrLf, _cDict.GetDictString(dLinkRec.InformantID, CBLDictionary.DictionaryModesEnum.dmName)))
                            sRemPl.Append((IIf(String.IsNullOrEmpty(dLinkRec.Informantadd), "", dLinkRec.Informantadd)))
                            sRem = sRemPl.ToString
                        End If

                    ' Death record: the mother's and father's birthplaces are carried the same
                    ' way, and no age is kept for them.
                    Case 14
                        If sRoleDocDetail.ToUpper.Trim = "MOTHER" Then
                            sSex = "F"
                            sPrimAge = ""
                            sBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.MBirthPlace), sMBirthPlace, dLinkRec.MBirthPlace)
                            sMBirthPlace = sBirthPlace
                        ElseIf sRoleDocDetail.ToUpper.Trim = "FATHER" Then
                            sSex = "M"
                            sPrimAge = ""
                            sBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.FBirthPlace), sFBirthPlace, dLinkRec.FBirthPlace)
                            sFBirthPlace = sBirthPlace
                        ElseIf bIsPrim Then
                            sMBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.MBirthPlace), sMBirthPlace, dLinkRec.MBirthPlace)
                            sFBirthPlace = IIf(String.IsNullOrEmpty(dLinkRec.FBirthPlace), sFBirthPlace, dLinkRec.FBirthPlace)
                        End If

                    Case Else

                End Select
            End If

            ' The person is looked up again for every link, primary or not. A missing person skips
            ' the rest of this iteration, including the split step at its end.
            Dim dicIndex As Integer = GetPeopleIndex(nPersonID)
            If dicIndex > -1 Then
                dTmePerson = _people(dicIndex)
            Else
                MessageBox.Show("Error in processing event participants." & vbCrLf _
                        & "Person could not be found.", "Event Processing Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Continue For
            End If

            ' Every link gets a fresh EventPerson here, but only primaries are added to the event
            ' below; secondaries come from uncheckedPeople.
            evp = New EventPerson

            evp.CloozPersonID = dTmePerson.PersonID
            evp.Given = dTmePerson.Given
            evp.Surname = dTmePerson.Surname
            evp.Prefix = dTmePerson.Prefix
            evp.Suffix = dTmePerson.Suffix
            evp.FilingRef = sFilingref

            ' The written given name and surname IDs are looked up again for this participant.
            iNameID = IIf(IsDBNull(dLinkRec.GivenID), 0, dLinkRec.GivenID)
            evp.ActualGiven = _cDict.GetDictString(iNameID, CBLDictionary.DictionaryModesEnum.dmGiven)

            iNameID = IIf(IsDBNull(dLinkRec.SurnameID), "", dLinkRec.SurnameID)
            evp.ActualSurname = _cDict.GetDictString(iNameID, CBLDictionary.DictionaryModesEnum.dmSurname)
            If String.IsNullOrEmpty(evp.ActualGiven) And String.IsNullOrEmpty(evp.ActualSuffix) Then
                evp.IncAKANote = False
                evp.IncAltName = False
            End If

            evp.Primary = bIsPrim
            evp.RoleID = dLinkRec.RoleID
            evp.Role = sRoleDocDetail
            evp.RelationalRole = False
            evp.Page = dLinkRec.Page
            evp.Line = dLinkRec.Line
            ' Sex normalisation: text starting with M or F in any case becomes M or F, text
            ' starting with U or ? becomes ?, and other text is kept in upper case. For example, f
            ' becomes F and Unknown becomes ?.
            Dim ssex1 As String = ""
            ssex1 = sSex
            If ssex1 = Nothing Then ssex1 = ""
            ssex1 = ssex1.ToUpper
            If ssex1.StartsWith("M") Then
                ssex1 = "M"
            ElseIf ssex1.StartsWith("F") Then
                ssex1 = "F"
            ElseIf ssex1.StartsWith("U") Or ssex1.StartsWith("?") Then
                ssex1 = "?"
            End If

            evp.Sex = ssex1
            ' The role and normalised sex are written to the person in _people for secondaries as
            ' well as primaries.
            dTmePerson.Role = evp.Role

            dTmePerson.Sex = ssex1
            If dTmePerson.IncSex = True And Not String.IsNullOrEmpty(ssex1) Then
                dTmePerson.IncSex = True
            End If
            _people(dicIndex) = dTmePerson

            ' Only primaries get remarks, source detail, media, vital updates and side events, and
            ' only they are added to the event.
            If bIsPrim Then
                If sRem.Length > 0 Then
                    evp.Remarks = sRem
                End If
                If String.IsNullOrEmpty(sCharDoc) Then
                    evp.SrcDetail.SourceDetail = ""
                    ' As with secondaries, an empty detail is still flagged for inclusion when the
                    ' document has a source with SourceID above 0.
                    evp.SrcDetail.IncSrcDetail = (Source.SourceID > 0)
                Else
                    evp.SrcDetail.SourceDetail = sCharDoc
                End If
                evp.AKANote = ""
                ' IncAltName is set by GetIncAltName only after all name fields on the participant
                ' are filled.
                evp.IncAltName = GetIncAltName(evp)
                evp.Primary = bIsPrim
                If Document.Description.Length > 0 Then
                    evp.SrcDetail.SourceDetailComment = Document.Description
                Else
                    evp.SrcDetail.IncSrcComment = False
                    evp.SrcDetail.SourceDetailComment = ""
                End If

                AddMedia(evp.SrcDetail.SourceDetailMedia, _docfilesDS, sDocLinkDate, Document.PersonalFileID, _
            Document.Description)

                ' In vital-only mode, with the Auto Fill Vitals setting equal to True, a birth,
                ' death or marriage date is written to the person only when the matching year is
                ' still blank; other event types are not filled.
                Dim vitalIndex As Integer = GetPeopleIndex(evp.CloozPersonID)
                If (de.CloozEventType = MCommon.CloozEventType.Birth) And _
                    String.IsNullOrEmpty(_people(vitalIndex).BirthYear) And _bVitalOnlyMode _
                    And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                    UpdatePersonsVital(de.EventDate, _people(vitalIndex).PersonID, de.CloozEventType)
                ElseIf (de.CloozEventType = MCommon.CloozEventType.Death) And _
                String.IsNullOrEmpty(_people(vitalIndex).DeathYear) And _bVitalOnlyMode And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                    UpdatePersonsVital(de.EventDate, _people(vitalIndex).PersonID, de.CloozEventType)
                ElseIf (de.CloozEventType = MCommon.CloozEventType.Marriage) And _
             String.IsNullOrEmpty(_people(vitalIndex).MarriageYear) And _bVitalOnlyMode And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                    UpdatePersonsVital(de.EventDate, _people(vitalIndex).PersonID, de.CloozEventType)
                End If

                ' The primary is added to the main event before its remarks are replaced with the
                ' link remarks and before the side events are made from evp.
                de.EventPersons.Add(evp.Clone)

                If dLinkRec.Remarks.Length > 0 Then
                    evp.Remarks = dLinkRec.Remarks
                End If

                If _bVitalOnlyMode Then
                    AskVitalOverride(dTmePerson, de, de.CloozEventType, "")
                End If

                'deal with factinfo collected earlier
                Dim iOv As Integer = 0
                ' arrCons serves as both location lists for side events that have no structured
                ' location. A stated birth date (types 14 and 21) gives a birth event at the
                ' birthplace; otherwise an age gives one through CreateBirthFromAge, using the
                ' event date and nYear.
                Dim arrCons As New ArrayList
                If Not String.IsNullOrEmpty(sBirthDate) Then

                    CreateExternalEvent(evp, sBirthDate, "", "", "", _
                                                  arrCons, arrCons, sBirthPlace, "", MCommon.CloozEventType.Birth, _
                                                  nDocTypeID, "", "Principal")
                Else
                    If Not String.IsNullOrEmpty(sPrimAge) Then
                        ' iOv starts at 0 for each link before it is passed to CreateBirthFromAge.
                        CreateBirthFromAge(sPrimAge, evp, de.EventDate, nYear, sBirthPlace, iOv, nDocTypeID)
                    End If
                End If

                ' An occupation on the primary link gives an occupation event at the main event's
                ' date and location.
                Dim sOccStr1 As String = ""
                If iOccupationID > 0 Then
                    sOccStr1 = _cDict.GetDictString(dLinkRec.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)

                    CreateExternalEvent(evp, de.EventDate, de.EventDay, de.EventMonth, _
                                            de.EventYear, _evtLocList, _evtLocTypes, _
                                            sLoc, sOccStr1, MCommon.CloozEventType.Occupation, _
                                            nDocTypeID, "", "Principal")
                End If

                ' Extra side events by type: death for social security records, burial and SSN for
                ' death records, and death plus funeral for burial records.
                Select Case nDocTypeID
                    Case 21
                        ' A death event is made when a death date or place text exists; in
                        ' vital-only mode the user is then asked about the death vital.
                        If Not String.IsNullOrEmpty(sDObyear) Or Not String.IsNullOrEmpty(sDeathLoc) Or Not String.IsNullOrEmpty(sDeathPlace) Then
                            CreateExternalEvent(evp, sDObyear, de.EventDay, de.EventMonth, _
                                            de.EventYear, arrCons, arrCons, _
                                            sDeathLoc, sDeathPlace, MCommon.CloozEventType.Death, _
                                            nDocTypeID, "", "Principal")

                            If _bVitalOnlyMode Then
                                AskVitalOverride(dTmePerson, de, MCommon.CloozEventType.Death, sDObyear)
                            End If
                        End If

                    Case 14
                        If Not String.IsNullOrEmpty(sCemAddress) Or Not String.IsNullOrEmpty(sCemName) Then
                            CreateExternalEvent(evp, sBurialDate, de.EventDay, de.EventMonth, _
                                            de.EventYear, arrCons, arrCons, _
                                            sCemAddress, sCemName, MCommon.CloozEventType.Burial, _
                                            nDocTypeID, "", "Principal")
                        End If

                        ' A social security number on a death record gives its own SocSecNo event
                        ' at the main event's date and location.
                        If Not String.IsNullOrEmpty(dLinkRec.SSN) Then
                            sOccStr1 = dLinkRec.SSN
                            CreateExternalEvent(evp, de.EventDate, de.EventDay, de.EventMonth, _
                                            de.EventYear, _evtLocList, _evtLocTypes, _
                                            sLoc, sOccStr1, MCommon.CloozEventType.SocSecNo, _
                                            nDocTypeID, "", "Principal")
                        End If

                    Case 16
                        If Not String.IsNullOrEmpty(sDObyear) Or Not String.IsNullOrEmpty(sDeathLoc) Or Not String.IsNullOrEmpty(sDeathPlace) Then
                            CreateExternalEvent(evp, sDObyear, de.EventDay, de.EventMonth, _
                                            de.EventYear, arrCons, arrCons, _
                                            sDeathLoc, sDeathPlace, MCommon.CloozEventType.Death, _
                                            nDocTypeID, sCauseDeath, "Principal")
                            If _bVitalOnlyMode Then
                                AskVitalOverride(dTmePerson, de, MCommon.CloozEventType.Death, sDObyear)
                            End If

                        End If
                        If Not String.IsNullOrEmpty(sFuneralHomeName) Then
                            CreateExternalEvent(evp, de.EventDate, de.EventDay, de.EventMonth, _
                                           de.EventYear, arrCons, arrCons, _
                                           "", sFuneralHomeName, MCommon.CloozEventType.Funeral, _
                                           nDocTypeID, "", "Principal")

                            ' If the newest event in _events is a funeral, it is made shareable
                            ' and every secondary is added to it as an included participant, so
                            ' the funeral lists the same people as the burial.
                            If _events.Count > 0 AndAlso _events(Events.Count - 1).CloozEventType = MCommon.CloozEventType.Funeral Then
                                _events(Events.Count - 1).Shareable = True

                                For Each uncheckedParticipant As EventPerson In uncheckedPeople
                                    Dim eventParticipant As EventPerson = uncheckedParticipant.Clone
                                    eventParticipant.Include = True
                                    eventParticipant.IncAltName = GetIncAltName(eventParticipant)
                                    _events(Events.Count - 1).EventPersons.Add(eventParticipant)
                                Next

                            End If
                        End If

                End Select

                ' A residence event is made from the street when one is set. Its date starts as
                ' the link date text. A dtEvDate other than the default DateTime supplies the year
                ' and, unless it is 1 January, the day; for example, 14 Feb 1885 gives year 1885,
                ' the _months entry for 2, day 14 and a new link date.
                If Not String.IsNullOrEmpty(sStreetNo) Then
                    sOccStr1 = ""
                    Dim dDate As String = sDocLinkDate
                    Dim dDay As String = sEvDay
                    Dim dMonth As String = nEvMonth.ToString
                    Dim dYear As String = sVeventYear
                    Dim iDYrN As Integer = nYear
                    Dim iDNo As Integer = iDefaultMonth
                    If dtEvDate <> Nothing Then
                        Dim syr As Integer = dtEvDate.Year
                        dYear = syr.ToString
                        If dtEvDate.Month <> 1 Or dtEvDate.Day <> 1 Then
                            If dtEvDate.Month > 1 Then
                                dMonth = _months(dtEvDate.Month)
                            Else
                                dMonth = ""
                            End If
                            syr = dtEvDate.Day
                            dDay = syr.ToString
                            dDate = GetLinkDate(dtEvDate.Month, dDay, dYear, iDYrN)
                        ElseIf dYear <> sVeventYear Then
                            dMonth = ""
                            dDay = ""
                            iDNo = 0
                            dDate = GetLinkDate(iDNo, dDay, dYear, iDYrN)
                        End If
                    End If

                    ' This overload takes the stored person, the raw name IDs and the link remarks
                    ' instead of an EventPerson, together with the user, description and
                    ' occupation list strings, which stay empty in this method.
                    CreateExternalEvent(dTmePerson, dDate, dDay, _
                                        dMonth, dYear, _
                                        userList, descList, occupationList, _
                                        arrCons, arrCons, _
                                        sStreetNo, sOccStr1, _
                                        dLinkRec.GivenID, dLinkRec.SurnameID, dLinkRec.Remarks, _
                                        sCharDoc, sFilingref, _
                                        MCommon.CloozEventType.Residence, nDocTypeID, "", "Principal")

                End If
            End If
            ' Split path for non-marriage types: after each link, an event that holds a primary
            ' gets every secondary as an excluded participant, plus its media, and is saved. A
            ' fresh event then starts with the same type, name and shareability, but with no
            ' location or date until the next primary fills it; a link without a primary just
            ' leaves its empty event behind.
            If bTransPrim Then
                If nDocTypeID <> 17 Then
                    'creates a new doc event of name declared if the primary participant is transed to be a secondary

                    If de.EventPersons.Count > 0 Then
                        For Each uncheckedParticipant As EventPerson In uncheckedPeople
                            Dim eventParticipant As EventPerson = uncheckedParticipant.Clone
                            eventParticipant.Include = False
                            eventParticipant.IncAltName = GetIncAltName(eventParticipant)
                            de.EventPersons.Add(eventParticipant)
                        Next

                        ' The split event gets the document media dated with its own event date.
                        AddMedia(de.Media, _docfilesDS, de.EventDate, Document.PersonalFileID, _
                            Document.Description)

                        de.SetDefaultIncMedia(nDocTypeID, True)
                        _events.Add(de)
                    End If

                    de = New DocumentEvent
                    de.CloozEventType = evType
                    de.EventTypeName = evName
                    de.Shareable = bShare

                End If
            End If

        Next

        ' Undeclared events are not saved here, such as a passenger list not treated as
        ' immigration or an unmapped type; side events already created remain. The split path
        ' above does not check the type.
        If de.CloozEventType = MCommon.CloozEventType.Undeclared Then 'it is unclear what type of event this is
            Return True
        Else
            'saves the event into the archive
            If de.EventPersons.Count > 0 AndAlso Not bTransPrim Then
                'Build the father/mother events

                For Each uncheckedParticipant As EventPerson In uncheckedPeople
                    ' After the loop, each secondary is cloned, given its parent facts,
                    ' occupation, birth from age and child counts, and added to the main event.
                    ' This happens only when a primary was added and the split path was not
                    ' chosen; on the split path, secondaries were added inside the loop for
                    ' non-marriage records.
                    Dim occarr As New ArrayList
                    Dim eventParticipant As EventPerson = uncheckedParticipant.Clone

                    ' Mother on a birth or death record: birth from the carried mother's age and
                    ' birthplace, her occupation, and a residence at the mother's location with
                    ' the street held in sPriLocation, all dated with the main event.
                    If eventParticipant.Role.ToUpper.Trim = "MOTHER" AndAlso (nDocTypeID = 12 Or nDocTypeID = 14) Then

                        'handle Mother's Age
                        iblankYear = 0
                        ' iblankYear is reset to 0 before each birth-from-age call.
                        If Not String.IsNullOrEmpty(sMotherAge) Then
                            CreateBirthFromAge(sMotherAge, eventParticipant, de.EventDate, nYear, sMBirthPlace, iblankYear, nDocTypeID)

                        End If

                        If iOccupationlist1_Active > 0 Then
                            Dim sOccStr1 As String = ""
                            sOccStr1 = _cDict.GetDictString(iOccupationlist1_Active, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            CreateExternalEvent(eventParticipant, de.EventDate, _
                                                de.EventDay, de.EventMonth, _
                                                  de.EventYear, occarr, occarr, "", sOccStr1, MCommon.CloozEventType.Occupation, _
                                                nDocTypeID, "", "Principal")
                        End If
                        If Not String.IsNullOrEmpty(sOtherLoc) Then
                            CreateExternalEvent(eventParticipant, de.EventDate, de.EventDay, de.EventMonth, _
                                                de.EventYear, arrMLocList, arrMLocTypes, _
                                                sOtherLoc, sPriLocation, MCommon.CloozEventType.Residence, nDocTypeID, "", "Principal")
                        End If

                    End If

                    ' Father on a birth or death record: birth from the carried age and
                    ' birthplace, and an occupation event; no residence is made for him.
                    If eventParticipant.Role.ToUpper.Trim = "FATHER" AndAlso (nDocTypeID = 12 Or nDocTypeID = 14) Then

                        iFblankYear = 0
                        If Not String.IsNullOrEmpty(sAge) Then
                            CreateBirthFromAge(sAge, eventParticipant, de.EventDate, nYear, sFBirthPlace, iFblankYear, nDocTypeID)
                        End If

                        If iFOccupationID > 0 Then
                            Dim sOccStr1 As String = ""
                            sOccStr1 = _cDict.GetDictString(iFOccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            CreateExternalEvent(eventParticipant, de.EventDate, _
                                                de.EventDay, de.EventMonth, _
                                                  de.EventYear, occarr, occarr, "", sOccStr1, MCommon.CloozEventType.Occupation, _
                                                nDocTypeID, "", "Principal")
                        End If

                    End If

                    ' Generic events use each secondary's own occupation and age gathered in the
                    ' second pass.
                    If nDocTypeID = 11 Then
                        If eventParticipant.OccupationID > 0 Then
                            Dim sOccStr1 As String = ""
                            Dim sRoleName As String = eventParticipant.Role
                            Dim iRoleID As Integer = eventParticipant.RoleID
                            sOccStr1 = _cDict.GetDictString(eventParticipant.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            CreateExternalEvent(eventParticipant, de.EventDate, _
                                                de.EventDay, de.EventMonth, _
                                                  de.EventYear, occarr, occarr, "", sOccStr1, MCommon.CloozEventType.Occupation, _
                                                nDocTypeID, "", "Principal")
                            ' Role and RoleID are reassigned from the values read before
                            ' CreateExternalEvent, so any change that call makes to them is
                            ' undone.
                            eventParticipant.Role = sRoleName
                            eventParticipant.RoleID = iRoleID
                        End If

                        iblankYear = 0
                        If Not String.IsNullOrEmpty(eventParticipant.Age) Then
                            CreateBirthFromAge(eventParticipant.Age, eventParticipant, de.EventDate, nYear, "", iblankYear, nDocTypeID)
                        End If
                    End If

                    ' Child counts are appended to the mother's remarks after a blank line:
                    ' remarks Midwife present become that text, a line break, an empty line, then
                    ' Number born: 5. Empty remarks start with a single line break.
                    If eventParticipant.Role.ToUpper.Trim = "MOTHER" AndAlso sNoOfChildren.Length > 0 Then
                        If eventParticipant.Remarks.Length > 0 Then
                            eventParticipant.Remarks = eventParticipant.Remarks & vbCrLf
                        End If
                        eventParticipant.Remarks = eventParticipant.Remarks & vbCrLf & sNoOfChildren
                    End If
                    ' bTransPrim is False inside this branch, so every secondary is included.
                    eventParticipant.Include = Not bTransPrim
                    eventParticipant.IncAltName = GetIncAltName(eventParticipant)
                    de.EventPersons.Add(eventParticipant)

                Next

                ' The main event is saved with the document media unless its type name is
                ' Occupation.
                If de.EventTypeName <> "Occupation" Then
                    AddMedia(de.Media, _docfilesDS, de.EventDate, Document.PersonalFileID, _
                                        Document.Description)

                    de.SetDefaultIncMedia(nDocTypeID, True)
                    _events.Add(de)
                End If
            End If

            ' True is returned whether or not an event was saved.
            Return True
        End If

    End Function

#End Region

End Class
