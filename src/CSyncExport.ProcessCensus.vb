' Turns one census-style document into export events. ProcessCensus walks the rows of _linkview
' and turns each row's census details into a common detail record, then into one EventPerson on a
' single DocumentEvent. The date is picked by census type. For each row it also calls
' CreateBirthFromAge and CreateExternalEvent for birth, occupation, death, immigration, religion
' and residence data. Once all rows are read, it swaps birth-date tokens in the shared summary for
' dates found in Birth events already in _events, and may call BuildSuggestedCensusFamilies. It
' then appends the census event to _events. It reads and writes the shared fields _people,
' _document, _evtLocList, _evtLocTypes, _docLocation and _bCensus.
Partial Public Class CSyncExport


#Region "Process"

    ''' <summary>
    ''' Builds one Census event (or one of EventType) listing every linked person and queues the per-person Birth,
    ''' Occupation, Death, Immigration, Religion and Residence events. Returns False only when no
    ''' people are loaded. Otherwise the event is added even if every row was skipped.
    ''' </summary>
    Private Function ProcessCensus(ByVal detailType As System.Type, Optional ByVal CensusDesc As String = "", Optional ByVal EventType As CloozEventType = CloozEventType.Census) As Boolean
        ' With no people loaded, nothing is built or added and _bCensus keeps its earlier value.
        If _people Is Nothing OrElse _people.Count = 0 Then Return False
        Dim cellCensus, cellCensus2 As CBLCensus.CommonCensusDetails
        ' Set before any row is read, so it stays True even when every row is later skipped.
        _bCensus = True
        'Occupation/Religcion/ResidenceStreet/DeathMonth
        Dim createOcc, createRel, createRes As String 'used to hold whether an additional event is created or added(existingEventID)
        Dim AgeSex As String = "", AgeSexID As Integer = 0 'used to store sex and person.EventID, if encountered
        Dim AgeRace As Integer = 99, AgeRaceID As Integer = 0 'used to store race and person.EventID, if encountered
        Dim AgeSex2 As String = "", AgeSexID2 As Integer = 0 'used to store sex and person.EventID, if encountered
        Dim AgeRace2 As Integer = 99, AgeRaceID2 As Integer = 0 'used to store race and person.EventID, if encountered
        ' Reset to zero for each row before it is handed to CreateBirthFromAge.
        Dim AgeBirthID As Integer 'used to store count/pulled BirthYear and person.EventID, if encountered

        'these will be saved to the document day, month, and year to keep the census dates consitant for source details, event link(display)
        Dim docDate As String = "", docDay As String = "", docMonthName As String = "", docYear As String = ""
        ' Nothing in this method fills these, so every birth and external event gets empty street,
        ' town and zip code.
        Dim street As String = "", town As String = "", zipCode As String = ""
        Dim docLoc As String = ""
        Dim repository As String = ""

        ' A DBNull document type becomes 0. This value is passed to every external event and to
        ' SetDefaultIncMedia.
        Dim docType As Integer = IIf(IsDBNull(Document.DocumentTypeID), 0, Document.DocumentTypeID)
        Dim filingRef As String = ""
        Dim CensusNo As String = ""
        ' With no personal file ID, every EventPerson and external event gets an empty filing
        ' reference.
        If Not String.IsNullOrEmpty(Document.PersonalFileID) Then
            filingRef = String.Format("Clooz pers. file #: {0}", Document.PersonalFileID)
        End If
        ' New lists on every call. GetDocLocation fills them, and the external events below read
        ' them as member fields.
        _evtLocList = New ArrayList
        _evtLocTypes = New ArrayList
        docLoc = GetDocLocation(_evtLocList, _evtLocTypes, docType, _document)
        _docLocation = docLoc
        repository = ""
        ' One DocumentEvent collects every linked person. The cep created here is replaced for
        ' each row.
        Dim cEvent As New DocumentEvent, cep As New EventPerson

        cEvent.CloozEventType = EventType
        cEvent.EventTypeName = CloozEventNames(cEvent.CloozEventType)
        ' The location entries are added to the event's own lists, so the census event shows the
        ' same place parts that the external events get.
        For Each li As String In _evtLocList
            cEvent.EventLocList.Add(li)
        Next
        For Each li As String In _evtLocTypes
            cEvent.EventLocTypes.Add(li)
        Next
        cEvent.EventLocation = docLoc
        ' The date fields start empty and are filled inside the loop, so the event keeps the
        ' values of the last row that supplied them.
        cEvent.EventDay = ""
        cEvent.EventMonth = ""
        cEvent.EventYear = ""
        cEvent.EventDate = ""
        cEvent.EventDesc = ""
        'For the external event writing purposes
        Dim docMonth As Integer = 0
        ' Filled by GetLinkDate from the census date, then used as the year argument when a birth
        ' is worked out from an age.
        Dim docInt As Integer
        Dim foundHH As Boolean = False, foundFH As Boolean = False, foundMH As Boolean = False
        ' Each row is one person linked to the document. PersonID finds the person and ID selects
        ' that row's census details.
        For Each row As DataRowView In _linkview
            Dim PID As Integer = row("PersonID")
            Dim LID As Integer = row("ID")

            ' Cleared on every row so that fields from the previous person can't carry into a row
            ' whose converter leaves them unset.
            _cCen.ClearCommonCensusDetails(cellCensus)
            foundHH = False
            foundFH = False
            foundMH = False
            ' Picks the converter by the runtime type name, where '+' separates a nested type from
            ' its outer class. An unmatched type leaves cellCensus cleared and repository as
            ' before.
            Select Case detailType.FullName
                Case "Clooz.CBLCensus+UKCensusDetails"
                    Dim cellUKCensus As CBLCensus.UKCensusDetails = _cCen.UKCensusGet(_document.DocumentTypeID, LID)
                    ConvertUKToCommon(cellUKCensus, cellCensus, cEvent)
                    '_evtLocList & _evtLocTypes must be adjusted for the county inclusiion in the names for the external events.
                    If _document.DocumentTypeID = CBLDoc.DocTypeEnum.dtUK1841Census AndAlso cellUKCensus.BornInSameCountry Then
                        For i As Integer = 0 To _evtLocTypes.Count - 1
                            If _evtLocTypes(i) = "County" Then
                                cellCensus.BirthPlace = _evtLocList(i) & ", "
                            End If
                        Next
                        For i As Integer = 0 To _evtLocTypes.Count - 1
                            If _evtLocTypes(i) = "Country" Then
                                cellCensus.BirthPlace = cellCensus.BirthPlace & _evtLocList(i)
                            End If
                        Next
                    End If
                    ' repository is used only as the location of the Immigration event.
                    repository = "United Kingdom"

                Case "Clooz.CBLCensus+USCensusDetails"
                    Dim cellUSCensus As CBLCensus.USCensusDetails = _cCen.USCensusGet(_document.DocumentTypeID, LID, 0)
                    ConvertUSToCommon(cellUSCensus, cellCensus, cEvent)
                    repository = "United States"

                Case "Clooz.CBLCensus+USCensusDetails_E"
                    Dim cellUSCensusE As CBLCensus.USCensusDetails_E = _cCen.USCensusGet(_document.DocumentTypeID, LID, 0)
                    ConvertUSEToCommon(cellUSCensusE, cellCensus, cEvent)
                    repository = "United States"

                Case "Clooz.CBLCensus+USCensusDetails_F"
                    Dim cellUSCensusF As CBLCensus.USCensusDetails_F = _cCen.USCensusGet(_document.DocumentTypeID, LID, 0)
                    ConvertUSFToCommon(cellUSCensusF, cellCensus, cEvent)
                    repository = "United States"

                Case "Clooz.CBLCensus+FRCensusDetails"
                    Dim cellFRCensus As CBLCensus.FRCensusDetails = _cCen.FRCensusGet(_document.DocumentTypeID, LID)
                    ConvertFRToCommon(cellFRCensus, cellCensus, cEvent)
                    repository = "France"

                Case "Clooz.CBLCensus+CANCensusDetails"
                    Dim cellCANCensus As CBLCensus.CANCensusDetails = _cCen.CANCensusGet(_document.DocumentTypeID, LID)
                    ConvertCANToCommon(cellCANCensus, cellCensus, cEvent)
                    repository = "Canada"

                Case "Clooz.CBLCensus+CANCensusDetails_A"
                    Dim cellCANCensusA As CBLCensus.CANCensusDetails_A = _cCen.CANCensusGet(_document.DocumentTypeID, LID)
                    ConvertCANAToCommon(cellCANCensusA, cellCensus, cEvent)
                    repository = "Canada"

                Case "Clooz.CBLCensus+FORCensusDetails"
                    Dim cellFORCensus As CBLCensus.FORCensusDetails = _cCen.FORCensusGet(_document.DocumentTypeID, LID, 0)
                    ConvertFORToCommon(cellFORCensus, cellCensus, cEvent)
                    ' With an empty repository, immigration events from this case carry an empty
                    ' location string.
                    repository = "" 'foreign census case does not have a repository (link to the eventCEN record itself)
                Case "Clooz.CBLCensus+CensusSubstDetails"
                    Dim cellSubst As CBLCensus.CensusSubstDetails = _cCen.CensusSubstGet(_document.DocumentTypeID, LID)
                    ' The substitute case does not assign repository, so it keeps the value it had
                    ' before.
                    ConvertSubstToCommon(cellSubst, cellCensus, cEvent)
            End Select
            ' GetPeopleIndex gives -1 for an unknown person. The row is then reported and skipped,
            ' so it adds no EventPerson and no other events.
            Dim ind As Integer = GetPeopleIndex(PID)
            Dim cPerson As CBLPeople.Person

            If ind > -1 Then
                cPerson = Me._people(ind)
            Else
                MessageBox.Show("Error in processing event participants." + vbCrLf + "Person could not be found.", "Event Processing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Continue For
            End If
            ' Chooses where the census date comes from. UK, Canadian and some foreign types take
            ' it from the document. Other foreign types take it from the row. US types write fixed
            ' dates into _document. All other types combine row and document values.
            Select Case detailType.FullName
                Case "Clooz.CBLCensus+CANCensusDetails", "Clooz.CBLCensus+CANCensusDetails_A", "Clooz.CBLCensus+UKCensusDetails" '1841,1851,1881
                    If Not String.IsNullOrEmpty(_document.Year) Then
                        docYear = _document.Year.Trim
                        cEvent.EventYear = docYear
                    End If
                    If Not String.IsNullOrEmpty(_document.Day) Then
                        docDay = _document.Day.Trim
                        cEvent.EventDay = docDay
                    End If
                    ' A month outside 1 to 12 leaves docMonth as it was. docMonth is declared
                    ' outside the loop, so an earlier row's month, or 0, stays in use.
                    If _document.Month >= 1 And _document.Month <= 12 Then docMonth = _document.Month
                Case "Clooz.CBLCensus+FORCensusDetails"
                    Select Case _document.DocumentTypeID
                        Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census,
                            CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census,
                            CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                            If Not String.IsNullOrEmpty(_document.Year) Then
                                docYear = _document.Year.Trim
                                cEvent.EventYear = docYear
                            End If
                            If Not String.IsNullOrEmpty(_document.Day) Then
                                docDay = _document.Day.Trim
                                cEvent.EventDay = docDay
                            End If
                            If _document.Month >= 1 And _document.Month <= 12 Then docMonth = _document.Month

                        ' These foreign types read the date from each row's details, so rows can
                        ' differ and the event keeps the last row's values.
                        Case Else 'dtESS1910Census

                            If Not String.IsNullOrEmpty(cellCensus.Year) Then
                                docYear = cellCensus.Year.Trim
                                cEvent.EventYear = docYear
                            End If
                            If Not String.IsNullOrEmpty(cellCensus.Day) Then
                                docDay = cellCensus.Day.Trim
                                cEvent.EventDay = docDay
                            End If
                            If cellCensus.Month >= 1 And cellCensus.Month <= 12 Then docMonth = cellCensus.Month

                    End Select
                Case "Clooz.CBLCensus+USCensusDetails" '1790,1800,1810-1850,1860-1890,1900,1920,1930,1940
                    ' Each US census type sets a fixed year, month and day on _document itself.
                    ' Code that reads _document after this call sees these values, not what was
                    ' stored.
                    Select Case _document.DocumentTypeID
                        Case CBLDoc.DocTypeEnum.dtUS1790Census
                            ' The integer is converted to the string Year property, which the code
                            ' below trims and tests as a string.
                            _document.Year = (1790)
                            _document.Month = 8
                            _document.Day = "2"
                        Case CBLDoc.DocTypeEnum.dtUS1800Census
                            _document.Year = (1800)
                            _document.Month = 8
                            _document.Day = "4"
                        Case CBLDoc.DocTypeEnum.dtUS1810Census
                            _document.Year = (1810)
                            _document.Month = 8
                            _document.Day = "6"
                        Case CBLDoc.DocTypeEnum.dtUS1820Census
                            _document.Year = (1820)
                            _document.Month = 8
                            _document.Day = "7"
                        Case CBLDoc.DocTypeEnum.dtUS1830Census
                            _document.Year = (1830)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1840Census
                            _document.Year = (1840)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1850AgCensus,
                            CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus
                            _document.Year = (1850)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1860AgCensus,
                            CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus
                            _document.Year = (1860)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870AgCensus,
                            CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus
                            _document.Year = (1870)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880AgCensus,
                            CBLDoc.DocTypeEnum.dtUS1880DDDCensus, CBLDoc.DocTypeEnum.dtUS1880MortCensus,
                            CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus2
                            _document.Year = (1880)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885AgCensus,
                            CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus2,
                            CBLDoc.DocTypeEnum.dtUS1885MortCensus
                            _document.Year = (1885)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1890Census
                            _document.Year = (1890)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1900Census
                            _document.Year = (1900)
                            _document.Month = 6
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1910Census
                            _document.Year = (1910)
                            'official census day is 15 April 1910
                            _document.Month = 4
                            _document.Day = "15"
                        Case CBLDoc.DocTypeEnum.dtUS1920Census 'actually had to be as of 1 January 1920. Ancestry has it on 4 January 1920
                            _document.Year = (1920)
                            _document.Month = 1
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1930Census
                            _document.Year = (1930)
                            _document.Month = 4
                            _document.Day = "1"
                        Case CBLDoc.DocTypeEnum.dtUS1940Census
                            _document.Year = (1940)
                            _document.Month = 4
                            _document.Day = "1"
                        ' Row values win for year and day. The month keeps the document's value
                        ' when it lies in 1 to 12, and only otherwise takes the row's month.
                        Case Else 'dtESS1910Census, dt1950Census, allCensuses, scavpeople, scavbus ("") 'scav8 will be set to standard censusDay censusMonth separately
                            If String.IsNullOrEmpty(cellCensus.Year) Then
                                _document.Year = IIf(String.IsNullOrEmpty(_document.Year), "", _document.Year).Trim
                            Else
                                _document.Year = cellCensus.Year.Trim
                            End If
                            If String.IsNullOrEmpty(cellCensus.Day) Then
                                _document.Day = IIf(String.IsNullOrEmpty(_document.Day), "", _document.Day).Trim
                            Else
                                _document.Day = cellCensus.Day.Trim
                            End If
                            If _document.Month >= 1 And _document.Month <= 12 Then
                                _document.Month = _document.Month
                            Else
                                If cellCensus.Month >= 1 And cellCensus.Month <= 12 Then _document.Month = cellCensus.Month
                            End If

                    End Select
                    ' Copies the resulting _document date into docYear, docDay and docMonth, the
                    ' same way the document-based cases do.
                    If Not String.IsNullOrEmpty(_document.Year) Then
                        docYear = _document.Year.Trim
                        cEvent.EventYear = docYear
                    End If
                    If Not String.IsNullOrEmpty(_document.Day) Then
                        docDay = _document.Day.Trim
                        cEvent.EventDay = docDay
                    End If
                    If _document.Month >= 1 And _document.Month <= 12 Then docMonth = _document.Month
                ' Unlike the US fallback, this leaves _document unchanged. For example, row year
                ' "1901" with document year "1900" gives docYear "1901". Document month 0 with row
                ' month 3 gives docMonth 3.
                Case Else
                    If String.IsNullOrEmpty(cellCensus.Year) Then
                        docYear = IIf(String.IsNullOrEmpty(_document.Year), "", _document.Year).Trim
                    Else
                        docYear = cellCensus.Year.Trim
                    End If
                    If String.IsNullOrEmpty(docYear) = False Then cEvent.EventYear = docYear
                    If String.IsNullOrEmpty(cellCensus.Day) Then
                        docDay = IIf(String.IsNullOrEmpty(_document.Day), "", _document.Day).Trim
                    Else
                        docDay = cellCensus.Day.Trim
                    End If
                    If String.IsNullOrEmpty(docDay) = False Then cEvent.EventDay = docDay
                    If _document.Month >= 1 And _document.Month <= 12 Then
                        docMonth = _document.Month
                    Else
                        If cellCensus.Month >= 1 And cellCensus.Month <= 12 Then docMonth = cellCensus.Month
                    End If
            End Select
            'Get the date for the events associated with THESE details
            docDate = GetLinkDate(docMonth, docDay, docYear, docInt)
            'resetting the DocumentEvent (individual census) date fields for consistency in external events
            docMonthName = If(docMonth > 0, _months(docMonth), "")
            cEvent.EventMonth = docMonthName
            ' An empty docDate leaves EventDate as the previous row set it.
            If Not String.IsNullOrEmpty(docDate) Then cEvent.EventDate = docDate

            cep = New EventPerson
            cep.CloozPersonID = CInt(cPerson.PersonID)
            cep.Given = cPerson.Given
            cep.Surname = cPerson.Surname
            cep.Prefix = cPerson.Prefix
            cep.Suffix = cPerson.Suffix
            cep.FilingRef = filingRef

            ' A DBNull given-name ID becomes 0 before the dictionary lookup.
            Dim givenID As Integer = IIf(IsDBNull(cellCensus.GivenID), 0, cellCensus.GivenID)
            cep.ActualGiven = _cDict.GetDictString(givenID, CBLDictionary.DictionaryModesEnum.dmGiven)
            Dim surnameID As Integer = IIf(IsDBNull(cellCensus.SurnameID), "", cellCensus.SurnameID)
            cep.ActualSurname = _cDict.GetDictString(surnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
            ' With both texts empty, the AKA note and alternate name flags are turned off.
            ' GetIncAltName later decides IncAltName again.
            If String.IsNullOrEmpty(cep.ActualGiven) And String.IsNullOrEmpty(cep.ActualSuffix) Then
                cep.IncAKANote = False
                cep.IncAltName = False
            End If

            ' RelationalRole is read again after the loop to decide whether census families are
            ' suggested.
            cep.RoleID = cellCensus.RelationID
            cep.Role = cellCensus.Role
            cep.RelationalRole = cellCensus.RoleIsRelation
            cep.Page = cellCensus.Page
            cep.Line = cellCensus.Line
            Dim tmpSex As String = ""
            ' Sex is reduced to its first letter. "male" gives "M", "female" gives "F", "U..." or
            ' "?" gives "?". Any other text is kept uppercased, for example "x" becomes "X", and a
            ' missing value becomes "".
            tmpSex = IIf(IsDBNull(cellCensus.Sex), "", cellCensus.Sex)
            If tmpSex = Nothing Then tmpSex = ""
            tmpSex = tmpSex.ToUpper
            If tmpSex.StartsWith("M") Then
                tmpSex = "M"
            ElseIf tmpSex.StartsWith("F") Then
                tmpSex = "F"
            ElseIf tmpSex.StartsWith("U") Or tmpSex.StartsWith("?") Then
                tmpSex = "?"
            End If
            cep.Sex = tmpSex

            ' The role and sex from this row are stored on the person. Writing the entry back into
            ' _people keeps the change whether Person is a structure or a class.
            cPerson.Role = cep.Role
            cPerson.Sex = tmpSex
            If cPerson.IncSex = True And String.IsNullOrEmpty(tmpSex) = False Then cPerson.IncSex = True
            _people(ind) = cPerson

            If cellCensus.Remarks.Length > 0 Then cep.Remarks = cellCensus.Remarks
            ' With no source detail, the detail is included only when this export has a Source
            ' whose SourceID is positive.
            If String.IsNullOrEmpty(cellCensus.SourceDetail) Then
                cep.SrcDetail.SourceDetail = ""
                cep.SrcDetail.IncSrcDetail = Me.Source.SourceID > 0
            Else
                cep.SrcDetail.SourceDetail = cellCensus.SourceDetail
            End If
            cep.AKANote = ""
            cep.IncAltName = GetIncAltName(cep)

            cep.Primary = True
            'Source: Document Comments, then detail comments
            If Document.Description.Length > 0 Then
                cep.SrcDetail.SourceDetailComment = Document.Description
            Else
                cep.SrcDetail.IncSrcComment = False
                cep.SrcDetail.SourceDetailComment = ""
            End If

            AddMedia(cep.SrcDetail.SourceDetailMedia, _docfilesDS, cEvent.EventDate, Document.PersonalFileID, Document.Description)
            ' For the early US schedules and the head-of-household type, the summary built so far
            ' for this row is moved into this person's remarks, after a blank line. The summary is
            ' then reset, so that text is not added again to everyone after the loop.
            Select Case _document.DocumentTypeID
                Case CBLDoc.DocTypeEnum.dtUS1810Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1790Census,
                CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census,
                CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                    If Not String.IsNullOrEmpty(cep.Remarks.Trim) Then
                        cep.Remarks &= vbCrLf & vbCrLf
                    End If
                    cep.Remarks &= cEvent.EventSummary.ToString
                    cEvent.EventSummary = New System.Text.StringBuilder

                Case CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1880MortCensus,
                    CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                    ' For mortality schedules the cause of death is kept in CensusNo and passed to
                    ' the Death event. A row with no cause sets it to empty.
                    CensusNo = If(String.IsNullOrEmpty(cellCensus.CauseOfDeath), "", cellCensus.CauseOfDeath)
            End Select

            AddMedia(cEvent.Media, _docfilesDS, cEvent.EventDate, Document.PersonalFileID, Document.Description)
            cEvent.EventPersons.Add(cep)

            AgeBirthID = 0
            ' A birth is queued only when there is an age or a birth year. A birth year wins and
            ' gives a date from the row's birth fields. Otherwise the age is counted back from the
            ' census date, using docInt as the census year.
            If Not String.IsNullOrEmpty(cellCensus.Age) Or Not String.IsNullOrEmpty(cellCensus.BirthYear) Then
                If Not String.IsNullOrEmpty(cellCensus.BirthYear) Then
                    Dim BirthYear As Integer = 0
                    Dim BirthDate As String = ""
                    BirthDate = GetLinkDate(cellCensus.BirthMonth, cellCensus.BirthDay, cellCensus.BirthYear, BirthYear)
                    CreateBirthFromAge("", cPerson, BirthDate, cellCensus.BirthDay, cellCensus.GivenID, cellCensus.SurnameID,
                        cellCensus.Remarks,
                        cellCensus.SourceDetail, filingRef, street, town, zipCode, BirthYear, cellCensus.BirthPlace, AgeBirthID, docType)
                Else
                    CreateBirthFromAge(cellCensus.Age, cPerson, docDate, "", cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks,
                        cellCensus.SourceDetail, filingRef, street, town, zipCode, docInt, cellCensus.BirthPlace, AgeBirthID, docType)
                End If
            End If

            createOcc = ""
            ' An occupation event is created only for a positive OccupationID. Its description is
            ' the dictionary text, and it uses the census date and location.
            If cellCensus.OccupationID > 0 Then
                createOcc = _cDict.GetDictString(cellCensus.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                CreateExternalEvent(cPerson, docDate, docDay, docMonthName, docYear, street, town, zipCode, _evtLocList, _evtLocTypes,
                    docLoc, createOcc, cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks, cellCensus.SourceDetail,
                    filingRef, CloozEventType.Occupation, docType, "", "Principal")
            End If
            ' A death month gives a date made of that month's name and the census year minus one.
            ' For example, DeathMonth 3 with docYear "1880" gives _months(3) followed by " 1879".
            ' The place comes from the row's own death location lists.
            If cellCensus.DeathMonth > 0 Then
                Dim deathDate As String = _months(cellCensus.DeathMonth)
                If Not String.IsNullOrEmpty(docYear) Then deathDate &= " " & (CDbl(docYear) - 1).ToString()
                CreateExternalEvent(cPerson, deathDate, docDay, docMonthName, docYear, street, town, zipCode,
                    cellCensus.DeathLocList, cellCensus.DeathLocTypes, docLoc, "", cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks,
                    cellCensus.SourceDetail, filingRef, CloozEventType.Death, docType, CensusNo, "Principal")

            End If
            'Immigrated i.e. Census R: LivingLocation = Immigrated to this place r/t census. Actually complete event date is census date - 1 to 11 months.
            If Not String.IsNullOrEmpty(cellCensus.ImmigrationYear) Then
                createOcc = cellCensus.ImmigrationYear.ToString
                CreateExternalEvent(cPerson, cellCensus.ImmigrationYear, "", "", cellCensus.ImmigrationYear, street, town, zipCode,
                    _evtLocList, _evtLocTypes, repository, "", cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks,
                    cellCensus.SourceDetail, filingRef, CloozEventType.Immigration, docType, "", "Principal")
            End If
            ' A religion event is created only for a positive ReligionID. It uses the census date
            ' and location.
            If cellCensus.ReligionID > 0 Then
                createRel = _cDict.GetDictString(cellCensus.ReligionID, CBLDictionary.DictionaryModesEnum.dmReligion)
                CreateExternalEvent(cPerson, docDate, docDay, docMonthName, docYear, street, town, zipCode, _evtLocList, _evtLocTypes,
                    docLoc, createRel, cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks, cellCensus.SourceDetail,
                    filingRef, CloozEventType.Religion, docType, "", "Principal")
            End If
            ' A residence street starts from the census date. A ResidenceDate that is not 1
            ' January gives a full date of its own. A date of 1 January in a different year than
            ' the census gives a year-only date, so 1 Jan 1895 against a 1900 census gives just
            ' 1895. In the same year, the census date is kept.
            If Not String.IsNullOrEmpty(cellCensus.ResidenceStreet) Then
                createRes = cellCensus.ResidenceStreet
                Dim theDocDate As String = docDate, theDocDay As String = docDay
                Dim theDocMonthName As String = docMonthName, theDocYear As String = docYear
                Dim theDocInt As Integer = docInt
                Dim theDocMonth As Integer = docMonth
                ' Comparing with Nothing tests against the default DateTime, so an unset residence
                ' date keeps the census date.
                If cellCensus.ResidenceDate <> Nothing Then
                    theDocYear = cellCensus.ResidenceDate.Year.ToString
                    If Not (cellCensus.ResidenceDate.Month = 1 And cellCensus.ResidenceDate.Day = 1) Then
                        If cellCensus.ResidenceDate.Month > 0 Then
                            theDocMonthName = _months(cellCensus.ResidenceDate.Month)
                        Else
                            theDocMonthName = ""
                        End If
                        theDocDay = cellCensus.ResidenceDate.Day.ToString
                        theDocDate = GetLinkDate(cellCensus.ResidenceDate.Month, theDocDay, theDocYear, theDocInt)
                    ElseIf theDocYear <> docYear Then
                        theDocMonthName = ""
                        theDocDay = ""
                        theDocMonth = 0
                        theDocDate = GetLinkDate(theDocMonth, theDocDay, theDocYear, theDocInt)
                    End If
                End If
                CreateExternalEvent(cPerson, theDocDate, theDocDay, theDocMonthName, theDocYear, street, town, zipCode, _evtLocList, _evtLocTypes,
                docLoc, createRes, cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks, cellCensus.SourceDetail,
                filingRef, CloozEventType.Residence, docType, "", "Principal")
            End If
            ' A second residence always takes its full date from ResidenceDate2. Its place joins
            ' the non-empty entries of ResidenceLocList2 with ", ", so {"Town","","County"} gives
            ' "Town, County".
            If cellCensus.ResidenceDate2 <> Nothing Then
                createRes = ""
                Dim docDate2 As String = ""
                Dim docDay2, docMonth2, docYear2 As String
                docDay2 = cellCensus.ResidenceDate2.Day.ToString
                docMonth2 = ""
                If cellCensus.ResidenceDate2.Month > 0 Then docMonth2 = _months(cellCensus.ResidenceDate2.Month)
                docYear2 = cellCensus.ResidenceDate2.Year.ToString
                Dim docInt2 As Integer = 0
                docDate2 = GetLinkDate(cellCensus.ResidenceDate2.Month, docDay2, docYear2, docInt2)
                Dim docMonth3 As Integer
                docMonth3 = docMonth
                Dim loc As New System.Text.StringBuilder("")
                For Each s As String In cellCensus.ResidenceLocList2
                    If Not String.IsNullOrEmpty(s) Then
                        If loc.Length > 0 Then loc.Append(", ")
                        loc.Append(s)
                    End If
                Next
                CreateExternalEvent(cPerson, docDate2, docDay2, docMonth2, docYear2, street, town, zipCode, cellCensus.ResidenceLocList2, cellCensus.ResidenceLocTypes2, loc.ToString,
                createRes, cellCensus.GivenID, cellCensus.SurnameID, cellCensus.Remarks, cellCensus.SourceDetail,
                filingRef, CloozEventType.Residence, docType, "", "Principal")
            End If

        Next 'linkview
        ' Persons are added only in the loop. If every row was skipped, this block is passed over
        ' but the event is still added below.
        If cEvent.EventPersons.Count > 0 Then
            Dim setRelationalRole As Boolean = False, relationalRoleIsHead As Integer = 0, relationalRoleIsUnPaged As Boolean = False
            Dim summary As String = cEvent.EventSummary.ToString
            'birthDateToken is the test string --- actually seems to be replacing the date a temporary string, then n.-a temporary string with n.-a
            For i As Integer = 0 To cEvent.EventPersons.Count - 1
                Dim cp As EventPerson = cEvent.EventPersons(i)
                Dim BDate As String = "N/A"
                Dim BDateToken As String = Me.BirthDateToken(cp.CloozPersonID)
                For Each de As DocumentEvent In Me._events
                    If de.CloozEventType = CloozEventType.Birth Then
                        For Each bep As EventPerson In de.EventPersons
                            If bep.CloozPersonID = cp.CloozPersonID And bep.Primary Then
                                BDate = de.EventDate
                                summary = summary.Replace(BDateToken, BDate)

                            End If
                        Next
                    End If
                Next
                summary = summary.Replace(BDateToken, "N/A")
            Next
            ' Counts heads among relational roles and notes whether any relational person lacks a
            ' page or line. Each person's remarks end with the shared summary, after a blank line.
            For i As Integer = 0 To cEvent.EventPersons.Count - 1
                Dim cp As EventPerson = cEvent.EventPersons(i)
                If cp.RelationalRole = True Then
                    setRelationalRole = True
                    If cp.Role.ToUpper.StartsWith("HEAD") Then relationalRoleIsHead += 1
                    If (String.IsNullOrEmpty(cp.Page) Or String.IsNullOrEmpty(cp.Line)) Then relationalRoleIsUnPaged = True
                End If

                If String.IsNullOrEmpty(cp.Remarks) = False Then cp.Remarks = cp.Remarks.Trim & vbCrLf & vbCrLf
                cp.Remarks &= summary
                cEvent.EventPersons(i) = cp

            Next

            ' Families are suggested only when some person has a relational role. True is passed
            ' only with two or more roles starting with "HEAD" and a page and line on every
            ' relational person. For example, two paged heads give True, and a single head gives
            ' False.
            If setRelationalRole = True Then
                If relationalRoleIsHead > 1 And relationalRoleIsUnPaged = False Then
                    BuildSuggestedCensusFamilies(cEvent, True)
                Else
                    BuildSuggestedCensusFamilies(cEvent, False)
                End If
            End If

        End If

        ' Media defaults are set for the document type before the event is appended to _events,
        ' even when it has no persons.
        cEvent.SetDefaultIncMedia(docType, True)
        _events.Add(cEvent)

        Return True
    End Function
#End Region

End Class
