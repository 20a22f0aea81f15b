' Keeps people's names consistent across already built events, suggest-list families and family
' lists, and builds birth and other events from document data, appending them to _events. Birth
' events come from a reported age through StartBirthEventFromAge or, without an age, from a date
' through StartBirthEventFromDate. Each built event gets one primary EventPerson, media records
' read from _docfilesDS through AddMedia, and an IncAltName flag from GetIncAltName. Where
' vital-only mode and the "Auto Fill Vitals" setting allow, the person's missing birth or death
' vital is also filled through UpdatePersonsVital before the event is appended.
Imports Clooz.CBLDoc

Partial Public Class CSyncExport

#Region "Private Members"
#End Region

#Region "Sync Procedures"

    ''' <summary>
    ''' Pushes the current name parts of _people(personIdx) into every EventPerson in Events with
    ''' the same person ID, then into matching members of _suggestList and _familylist. A negative
    ''' or too large index changes nothing. Every match is updated, not only the first, so a person
    ''' appearing in several events or families is renamed everywhere.
    ''' </summary>
    Friend Sub UpdateEventPersonName(ByVal personIdx As Integer)
        If personIdx < 0 Then Exit Sub

        ' Upper bound check; together with the check above, only valid indexes into _people reach
        ' the loops.
        If personIdx <= _people.Count - 1 Then
            Dim iEvtLoop As Integer
            Dim iEvtPerLoop As Integer
            Dim evtLoop As DocumentEvent
            For iEvtLoop = 0 To Events.Count - 1
                evtLoop = Events.Item(iEvtLoop)
                For iEvtPerLoop = 0 To evtLoop.EventPersons.Count - 1
                    If evtLoop.EventPersons.Item(iEvtPerLoop).CloozPersonID = _people.Item(personIdx).PersonID Then
                        evtLoop.EventPersons.Item(iEvtPerLoop).Given = _people.Item(personIdx).Given
                        evtLoop.EventPersons.Item(iEvtPerLoop).Surname = _people.Item(personIdx).Surname
                        evtLoop.EventPersons.Item(iEvtPerLoop).Prefix = _people.Item(personIdx).Prefix
                        evtLoop.EventPersons.Item(iEvtPerLoop).Suffix = _people.Item(personIdx).Suffix
                        ' IncAltName compares Given/Surname against the recorded Actual names, so
                        ' it must be recomputed after the name parts above change or it would
                        ' reflect the old name.
                        evtLoop.EventPersons.Item(iEvtPerLoop).IncAltName = GetIncAltName(evtLoop.EventPersons.Item(iEvtPerLoop))
                    End If
                Next
            Next

            'Also updated Suggest List items: relation and suggest list family group
            Dim iFamLoop As Integer
            Dim iMemLoop As Integer
            Dim sugFamLoop As cFamily
            For iFamLoop = 0 To _suggestList.Count - 1
                sugFamLoop = _suggestList.Item(iFamLoop)
                For iMemLoop = 0 To sugFamLoop.Count - 1
                    If sugFamLoop.Item(iMemLoop).CloozID = _people.Item(personIdx).PersonID Then
                        ' Family members hold prefix, given name and suffix together in Given. For
                        ' example, Prefix "Dr", Given "John" and Suffix "" give "Dr John " and
                        ' Trim yields "Dr John"; Trim removes only the outer spaces, so an empty
                        ' Given leaves two spaces between prefix and suffix.
                        sugFamLoop.Item(iMemLoop).Given = String.Format("{0} {1} {2}", _people.Item(personIdx).Prefix, _people.Item(personIdx).Given, _people.Item(personIdx).Suffix).Trim
                        sugFamLoop.Item(iMemLoop).Surname = _people.Item(personIdx).Surname
                        ' Name uses only given name and surname, without prefix or suffix, unlike
                        ' Given above.
                        sugFamLoop.Item(iMemLoop).Name = String.Format("{0} {1}", _people.Item(personIdx).Given, _people.Item(personIdx).Surname).Trim
                    End If
                Next
            Next

            Dim famLoop As cFamily
            ' Same update for the family list, reusing the loop counters of the suggest-list pass.
            For iFamLoop = 0 To _familylist.Count - 1
                famLoop = _familylist.Item(iFamLoop)
                For iMemLoop = 0 To famLoop.Count - 1
                    If famLoop.Item(iMemLoop).CloozID = _people.Item(personIdx).PersonID Then
                        famLoop.Item(iMemLoop).Given = String.Format("{0} {1} {2}", _people.Item(personIdx).Prefix, _people.Item(personIdx).Given, _people.Item(personIdx).Suffix).Trim
                        famLoop.Item(iMemLoop).Surname = _people.Item(personIdx).Surname
                        famLoop.Item(iMemLoop).Name = String.Format("{0} {1}", _people.Item(personIdx).Given, _people.Item(personIdx).Surname).Trim
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the names recorded on the document (ActualGiven/ActualSurname) differ from
    ''' the assigned Given/Surname, meaning an alternate name should be included. The argument is
    ''' ByRef and missing Actual names are written back as "" on the caller's object. Example: Given
    ''' "John", ActualGiven "Jno", same surnames, gives True; both Actual names empty gives False.
    ''' </summary>
    Friend Function GetIncAltName(ByRef eperson As EventPerson) As Boolean
        'if actualsurname & actualgiven is null set to blank to avoid error below
        If String.IsNullOrEmpty(eperson.ActualSurname) Then eperson.ActualSurname = ""
        If String.IsNullOrEmpty(eperson.ActualGiven) Then eperson.ActualGiven = ""
        ' With only one Actual name empty the next test usually fails, e.g. ActualGiven "" against
        ' Given "John" returns True.
        If String.IsNullOrEmpty(eperson.ActualSurname) And String.IsNullOrEmpty(eperson.ActualGiven) Then
            GetIncAltName = False
        ElseIf eperson.Given = eperson.ActualGiven And eperson.Surname = eperson.ActualSurname Then
            'no need to check for prefix & suffix, since doc does not contain them ... Bug 1060
            GetIncAltName = False
        Else
            GetIncAltName = True
        End If
    End Function


    ''' <summary>
    ''' Turns each row of the first table in filesDS into a MediaRec and appends it to MediaArray
    ''' unless one with the same FilePath and FileName is already there. A missing dataset, no
    ''' tables or no rows leaves the list unchanged. sDate, sPFN and sDesc are the fallback date,
    ''' file reference and description stamped on every new record.
    ''' </summary>
    Private Sub AddMedia(ByRef MediaArray As List(Of MediaRec), ByVal filesDS As DataSet, Optional ByVal sDate As String = "", Optional ByVal sPFN As String = "", Optional ByVal sDesc As String = "")
        If Not filesDS Is Nothing Then
            If filesDS.Tables.Count > 0 Then
                If filesDS.Tables(0).Rows.Count > 0 Then
                    Dim myInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
                    For Each drRow As DataRow In filesDS.Tables(0).Rows
                        Dim media As New MediaRec
                        Dim filepath As String
                        ' A null PhotoFileID becomes 0 before the image lookup.
                        Dim PhotoFileID As Integer = CType(IIf(IsDBNull(drRow.Item("PhotoFileID")), 0, drRow.Item("PhotoFileID")), Integer)
                        Dim ImageFileInfo As CBLImage.ImageStruct = _cImage.ImageGet(CBLDoc.DocTypeEnum.dtPhoto, PhotoFileID)
                        filepath = ImageFileInfo.File

                        ' Paths over 255 characters are cut to their first 200 characters plus a
                        ' marker; FilePath then holds the whole cut string rather than a
                        ' directory, and FileName holds a placeholder.
                        If filepath.Length > 255 Then
                            filepath = ImageFileInfo.File.Substring(0, 200) & "XXXXXXX TRUNCATED  XXXXXXXX"
                            media.FilePath = filepath
                            If filepath.ToLower.StartsWith("http") Then
                                media.FileName = "<URL>"
                                media.Include = False
                            Else
                                media.FileName = "<FILENAME TOO LONG>"
                                media.Include = False
                            End If
                        ElseIf filepath.ToLower.StartsWith("http") Then
                            media.FilePath = filepath
                            media.FileName = "<URL>"
                        Else
                            ' A local path is split so FilePath holds the directory and FileName
                            ' the file name.
                            media.FilePath = System.IO.Path.GetDirectoryName(filepath)
                            media.FileName = System.IO.Path.GetFileName(filepath)
                        End If
                        Dim bExists As Boolean = False
                        Dim tMedia As MediaRec
                        For Each tMedia In MediaArray
                            ' Both fields must match to count as a duplicate; since every URL has
                            ' FileName "<URL>", duplicates among URLs are decided by the full
                            ' address in FilePath.
                            If tMedia.FilePath = media.FilePath And tMedia.FileName = media.FileName Then
                                bExists = True
                                Exit For
                            End If
                        Next
                        If bExists = False Then 'add to array
                            ' Caption falls back from the Caption column to Description and then
                            ' to the file name.
                            media.Caption = CType(IIf(IsDBNull(drRow.Item("Caption")), "", drRow.Item("Caption")), String)
                            If String.IsNullOrEmpty(media.Caption) Then
                                media.Caption = CType(IIf(IsDBNull(drRow.Item("Description")), "", drRow.Item("Description")), String)
                                If String.IsNullOrEmpty(media.Caption) Then media.Caption = media.FileName
                            End If
                            ' URLs count as existing without checking; local paths are checked
                            ' with File.Exists.
                            If media.FileName = "<URL>" Then
                                media.FileExists = True
                                media.Include = True
                            ElseIf System.IO.File.Exists(filepath) Then
                                ' sDate is a ByVal parameter, so once filled from the first
                                ' existing file's creation time it is reused for the later rows of
                                ' this call. Format is day, abbreviated month, four-digit year in
                                ' the current culture.
                                If String.IsNullOrEmpty(sDate) Then
                                    sDate = System.IO.File.GetCreationTime(filepath).ToString("d MMM yyyy", myInfo)
                                End If
                                media.FileExists = True
                            Else
                                media.FileExists = False
                                media.Include = True
                            End If
                            media.FDate = sDate
                            media.Description = sDesc
                            ' FileRef rule: empty reference gives "", one under 30 characters is
                            ' prefixed with a label (e.g. "A12" becomes "Clooz Pers. File ID:
                            ' A12"), and a longer one is kept as is.
                            If IsDBNull(sPFN) OrElse String.IsNullOrEmpty(sPFN) Then
                                media.FileRef = ""
                            ElseIf sPFN.Length < 30 Then
                                media.FileRef = String.Format("Clooz Pers. File ID: {0}", sPFN)
                            Else
                                media.FileRef = sPFN
                            End If
                            MediaArray.Add(media)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a birth event for cperson from the reported age, or without an age from a date, and
    ''' appends it to _events with cperson as the only principal. iDateCode and iAgeYr are passed by
    ''' reference through to StartBirthEventFromAge.
    ''' </summary>
    Private Sub CreateBirthFromAge(ByVal age As String, _
                          ByRef cperson As CBLPeople.Person, _
                          ByVal evtDate As String, ByVal evtDay As String, _
                          ByVal actGivenNameID As Integer, _
                          ByVal actSurnameID As Integer, _
                          ByVal remarks As String, _
                          ByVal sourcedetail As String, ByVal docFileRef As String, _
                          ByVal evtPersonName As String, _
                          ByVal evtGivenName As String, _
                          ByVal evtSurname As String, _
                          ByRef iDateCode As Integer, ByVal evtBirthPlace As String, _
                          ByRef iAgeYr As Integer, ByVal doctype As DocTypeEnum)
        Dim revent As DocumentEvent
        Dim reventPerson As EventPerson

        If Not String.IsNullOrEmpty(age) Then
            ' Only the UK 1841 census passes True as the last argument; every other document type
            ' passes False.
            Select Case _document.DocumentTypeID
                Case DocTypeEnum.dtUK1841Census 'most accurate
                    revent = StartBirthEventFromAge(age, iDateCode, CloozEventNames(2), iAgeYr, _document, True)
                Case Else
                    revent = StartBirthEventFromAge(age, iDateCode, CloozEventNames(2), iAgeYr, _document, False)
            End Select
        ElseIf _document.DocumentTypeID = DocTypeEnum.dtGR1819Census Then
            revent = StartBirthEventFromDate(evtDate, CloozEventNames(2)) 'as of date
        Else
            revent = StartBirthEventFromDate(iDateCode, CloozEventNames(2))
            ' A known day is stored separately and also placed before the existing date text, e.g.
            ' day "12" makes the date "12 " followed by the old date.
            If revent IsNot Nothing And Not String.IsNullOrEmpty(evtDay) Then
                revent.EventDay = evtDay
                revent.EventDate = String.Format("{0} {1}", evtDay, revent.EventDate)
            End If
        End If

        ' When no start function produced an event, nothing is added.
        If Not revent Is Nothing Then
            revent.CloozEventType = CloozEventType.Birth
            revent.EventTypeName = CloozEventNames(revent.CloozEventType)
            revent.EventDesc = ""
            ' Tooltip explains the estimate: reported date when no age, age at next birthday for
            ' the Canadian 1851 and 1861 censuses, plain age otherwise.
            If String.IsNullOrEmpty(age) Then
                revent.ToolTip = "Based on reported date."
            ElseIf _document.DocumentTypeID = DocTypeEnum.dtCAN1851Census Or _
            _document.DocumentTypeID = DocTypeEnum.dtCAN1861Census Then
                revent.ToolTip = String.Format("Based on age at next birthday of {0} as of {1}.", age, evtDate)
            Else
                revent.ToolTip = String.Format("Based on age: {0} as of {1}.", age, evtDate)
            End If

            If Not String.IsNullOrEmpty(evtBirthPlace) Then
                revent.EventLocation = evtBirthPlace
            End If

            ' The single event person is primary, has the locked role "Principal" and starts with
            ' empty remarks and comments.
            reventPerson = New EventPerson
            reventPerson.CloozPersonID = CType(cperson.PersonID, Integer)
            reventPerson.Given = cperson.Given
            reventPerson.Surname = cperson.Surname
            reventPerson.Prefix = cperson.Prefix
            reventPerson.Suffix = cperson.Suffix
            reventPerson.Remarks = ""
            reventPerson.SrcDetail.SourceDetailComment = ""
            reventPerson.SrcDetail.SourceDetail = sourcedetail
            reventPerson.FilingRef = docFileRef
            ' Actual names are looked up in the dictionary from their IDs, as the names as written
            ' in the document.
            reventPerson.ActualGiven = _cDict.GetDictString(actGivenNameID, CBLDictionary.DictionaryModesEnum.dmGiven)
            reventPerson.ActualSurname = _cDict.GetDictString(actSurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
            reventPerson.Role = "Principal"
            reventPerson.LockRole = True
            reventPerson.Primary = True
            reventPerson.RelationalRole = False
            reventPerson.AKANote = ""
            If remarks.Length > 0 Then reventPerson.Remarks = remarks
            If Document.Description.Length > 0 Then reventPerson.SrcDetail.SourceDetailComment = Document.Description
            ' The document's files are added twice, to the person's source detail and to the
            ' event, with the event date as the fallback date for files whose date must be read.
            AddMedia(reventPerson.SrcDetail.SourceDetailMedia, _docfilesDS, revent.EventDate, Document.PersonalFileID, Document.Description)
            AddMedia(revent.Media, _docfilesDS, revent.EventDate, Document.PersonalFileID, Document.Description)

            'autofill vitals
            If String.IsNullOrEmpty(cperson.BirthYear) And _bVitalOnlyMode And ghtSettings("Auto Fill Vitals") = "True" Then
                ' Runs only when the person has no birth year, vital-only mode is on, and the
                ' setting is exactly the text "True".
                UpdatePersonsVital(revent.EventDate, cperson.PersonID, revent.CloozEventType)
            End If

            ' Computed only after ActualGiven and ActualSurname are set, since it compares them
            ' with Given and Surname.
            reventPerson.IncAltName = GetIncAltName(reventPerson)
            revent.EventPersons.Add(reventPerson)
            ' Called after media and the person are attached, just before the event joins _events.
            revent.SetDefaultIncMedia(doctype, True)
            _events.Add(revent)
        End If
    End Sub

    ''' <summary>
    ''' Builds a birth event for an existing event person, copying names, source detail, include
    ''' flags and page/line details into a new primary principal. Only the age path exists here: an
    ''' empty age produces no event and nothing is added.
    ''' </summary>
    Private Sub CreateBirthFromAge(ByVal age As String, _
                          ByRef aeperson As EventPerson, _
                          ByVal evtDate As String, _
                          ByRef iDateCode As Integer, ByVal evtBirthPlace As String, _
                          ByRef iAgeYr As Integer, ByVal doctype As DocTypeEnum)

        Dim revent As DocumentEvent
        Dim reventPerson As EventPerson = New EventPerson
        reventPerson.CloozPersonID = aeperson.CloozPersonID
        reventPerson.Given = aeperson.Given
        reventPerson.Surname = aeperson.Surname
        reventPerson.Prefix = aeperson.Prefix
        reventPerson.Suffix = aeperson.Suffix
        reventPerson.ActualGiven = aeperson.ActualGiven
        reventPerson.ActualSurname = aeperson.ActualSurname
        reventPerson.ActualPrefix = aeperson.ActualPrefix
        reventPerson.ActualSuffix = aeperson.ActualSuffix
        reventPerson.Role = "Principal"
        reventPerson.LockRole = True
        reventPerson.RelationalRole = aeperson.RelationalRole
        reventPerson.AKANote = aeperson.AKANote
        reventPerson.FilingRef = aeperson.FilingRef
        reventPerson.Remarks = aeperson.Remarks
        reventPerson.SrcDetail.SourceDetail = aeperson.SrcDetail.SourceDetail
        reventPerson.SrcDetail.SourceDetailMedia = aeperson.SrcDetail.SourceDetailMedia
        reventPerson.SrcDetail.SourceDetailComment = aeperson.SrcDetail.SourceDetailComment
        reventPerson.SrcDetail.SourceDetailText = aeperson.SrcDetail.SourceDetailText
        reventPerson.IncAltName = aeperson.IncAltName
        reventPerson.IncAKANote = aeperson.IncAKANote
        reventPerson.IncRemarks = aeperson.IncRemarks
        reventPerson.SrcDetail.IncSrcDetail = aeperson.SrcDetail.IncSrcDetail
        reventPerson.SrcDetail.IncSrcComment = aeperson.SrcDetail.IncSrcComment
        reventPerson.SrcDetail.IncSrcText = aeperson.SrcDetail.IncSrcText
        reventPerson.SrcDetail.IncSrcMedia = aeperson.SrcDetail.IncSrcMedia
        reventPerson.IncFilingRef = aeperson.IncFilingRef
        reventPerson.Include = aeperson.Include
        reventPerson.Primary = True
        reventPerson.EventGroup = aeperson.EventGroup
        reventPerson.Sex = aeperson.Sex
        reventPerson.Page = aeperson.Page
        reventPerson.Line = aeperson.Line
        reventPerson.ActivePerson = aeperson.ActivePerson

        If Not String.IsNullOrEmpty(age) Then
            ' Always passes False for the last argument, whatever the document type.
            revent = StartBirthEventFromAge(age, iDateCode, CloozEventNames(2), iAgeYr, _document, False)
        End If

        ' A missing event leaves the copied person unused and _events unchanged.
        If revent Is Nothing Then
        Else
            revent.CloozEventType = CloozEventType.Birth
            revent.EventTypeName = CloozEventNames(revent.CloozEventType)
            AddMedia(revent.Media, _docfilesDS, revent.EventDate, Document.PersonalFileID, Document.Description)
            revent.EventDesc = ""
            ' Tooltip always uses the plain age wording, without the next-birthday form of the
            ' other overload.
            revent.ToolTip = String.Format("Based on age: {0} as of {1}.", age, evtDate)

            If Not String.IsNullOrEmpty(evtBirthPlace) Then
                revent.EventLocation = evtBirthPlace
            End If

            ' The person's index in _people gives the BirthYear and PersonID for the autofill
            ' check below.
            Dim idxperson As Integer = GetPeopleIndex(reventPerson.CloozPersonID)
            'autofill vitals
            If String.IsNullOrEmpty(_people.Item(idxperson).BirthYear) And _bVitalOnlyMode And ghtSettings("Auto Fill Vitals") = "True" Then
                UpdatePersonsVital(revent.EventDate, _people.Item(idxperson).PersonID, revent.CloozEventType)
            End If

            ' Recomputed from the copied names, replacing the IncAltName copied from aeperson.
            reventPerson.IncAltName = GetIncAltName(reventPerson)
            revent.EventPersons.Add(reventPerson)
            revent.SetDefaultIncMedia(doctype, True)
            _events.Add(revent)
        End If
    End Sub

    ''' <summary>
    ''' Builds an event of evtType with the given date parts, location lists, description and cause,
    ''' and one primary EventPerson in role evtRole ("Principal" by default), then appends it to
    ''' _events.
    ''' </summary>
    Private Sub CreateExternalEvent(ByRef cperson As CBLPeople.Person, ByVal evtDate As String, ByVal evtDay As String, _
          ByVal evtMonth As String, ByVal evtYear As String, ByVal evtPersonName As String, _
          ByVal evtGivenName As String, ByVal evtSurname As String, _
          ByRef evtLocList As ArrayList, ByRef evtLocTypes As ArrayList, ByVal evtLocation As String, _
          ByVal description As String, _
          ByVal actGivenNameID As Integer, _
          ByVal actSurnameID As Integer, _
          ByVal remarks As String, _
          ByVal sourcedetail As String, ByVal docFileRef As String, _
          ByVal evtType As CloozEventType, _
          ByVal doctype As DocTypeEnum, _
          ByVal causeDeath As String, _
          Optional ByVal evtRole As String = "Principal")

        ' Occupation, religion and school events need a description or are skipped; Undeclared
        ' events are always skipped.
        Select Case evtType
            Case CloozEventType.Occupation, CloozEventType.Religion, CloozEventType.School
                If String.IsNullOrEmpty(description) Then Exit Sub
            Case CloozEventType.Undeclared
                Exit Sub
        End Select

        Dim reventPerson As EventPerson
        Dim revent As New DocumentEvent

        revent.EventPersons = New List(Of EventPerson)
        revent.CloozEventType = evtType
        revent.EventTypeName = CloozEventNames(revent.CloozEventType)
        revent.EventDate = evtDate
        revent.EventDay = evtDay
        revent.EventMonth = evtMonth
        revent.EventYear = evtYear
        revent.EventLocation = evtLocation
        revent.EventCause = causeDeath
        ' Without a cause of death the cause is not marked for inclusion.
        If String.IsNullOrEmpty(causeDeath) Then revent.IncCause = False
        AddMedia(revent.Media, _docfilesDS, revent.EventDate, Document.PersonalFileID, Document.Description)

        Dim loc As String
        ' Locations and their types are copied item by item into the event's own lists; the
        ' caller's lists are only read.
        For Each loc In evtLocList
            revent.EventLocList.Add(loc)
        Next

        Dim locTypes As String
        For Each locTypes In evtLocTypes
            revent.EventLocTypes.Add(locTypes)
        Next
        revent.EventDesc = description

        reventPerson = New EventPerson
        reventPerson.CloozPersonID = CType(cperson.PersonID, Integer)
        reventPerson.Given = cperson.Given
        reventPerson.Surname = cperson.Surname
        reventPerson.Prefix = cperson.Prefix
        reventPerson.Suffix = cperson.Suffix
        reventPerson.SrcDetail.SourceDetailComment = ""
        reventPerson.SrcDetail.SourceDetail = ""
        reventPerson.FilingRef = docFileRef
        reventPerson.Remarks = ""
        reventPerson.ActualGiven = _cDict.GetDictString(actGivenNameID, CBLDictionary.DictionaryModesEnum.dmGiven)
        reventPerson.ActualSurname = _cDict.GetDictString(actSurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
        reventPerson.SrcDetail.SourceDetail = sourcedetail
        reventPerson.Role = evtRole
        reventPerson.LockRole = True
        reventPerson.Primary = True
        reventPerson.AKANote = ""
        reventPerson.Remarks = remarks
        If Document.Description.Length > 0 Then reventPerson.SrcDetail.SourceDetailComment = Document.Description

        'autofill vitals
        Dim idxperson As Integer = GetPeopleIndex(reventPerson.CloozPersonID)
        ' Birth events fill a missing birth year and death events a missing death year, under the
        ' same mode and setting checks as the birth procedures.
        If revent.CloozEventType = CloozEventType.Birth And String.IsNullOrEmpty(_people.Item(idxperson).BirthYear) And _bVitalOnlyMode And ghtSettings("Auto Fill Vitals") = "True" Then
            UpdatePersonsVital(revent.EventDate, _people.Item(idxperson).PersonID, revent.CloozEventType)
        End If

        'autofill vitals
        If revent.CloozEventType = CloozEventType.Death And String.IsNullOrEmpty(_people.Item(idxperson).DeathYear) And _bVitalOnlyMode And ghtSettings("Auto Fill Vitals") = "True" Then
            UpdatePersonsVital(revent.EventDate, _people.Item(idxperson).PersonID, revent.CloozEventType)
        End If

        ' Computed after the Actual names are set, since it compares them with Given and Surname.
        reventPerson.IncAltName = GetIncAltName(reventPerson)
        ' The person's source detail gets the same document files as the event got above.
        AddMedia(reventPerson.SrcDetail.SourceDetailMedia, _docfilesDS, revent.EventDate, Document.PersonalFileID, Document.Description)
        revent.EventPersons.Add(reventPerson)

        ' Called after media and the person are attached, just before the event joins _events.
        revent.SetDefaultIncMedia(doctype, True)

        _events.Add(revent)
    End Sub


#End Region

End Class
