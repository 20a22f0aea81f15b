' Builds export events and source-detail text for census and other documents. CreateExternalEvent
' copies one person into a new DocumentEvent, attaches the document's media, may fill in a missing
' vital year, and appends the event to the shared _events list. The three Convert…ToCommon methods
' map a census row into CommonCensusDetails, reset every unmapped field to empty, zero or False,
' and then compose SourceDetail from civil divisions, enumeration district, page and line, and
' names. AddCivilDivisions reads the shared _evtLocList and _evtLocTypes, which must be filled
' first, with _evtLocTypes having at least as many entries as _evtLocList. The two
' UpdateCensusSummary methods append lines or comma-separated values to a caller's StringBuilder.
Imports System.Text

Partial Public Class CSyncExport

#Region "Private vars"

#End Region

#Region "Generic Event Constructor"

    ' Creates an event for one person from the passed date, location, description, type and role,
    ' attaches the document's media and adds the event to the list of events to export.
    Private Sub CreateExternalEvent(ByRef aeperson As EventPerson, _
                      ByVal evtDate As String, ByVal evtDay As String, ByVal evtMonth As String, ByVal evtYear As String, _
                      ByRef evtLocList As ArrayList, ByRef evtLocTypes As ArrayList, _
                      ByVal evtLocation As String, _
                      ByVal description As String, _
                      ByVal evtType As MCommon.CloozEventType, _
                      ByVal doctype As CBLDoc.DocTypeEnum, _
                      ByVal causeDeath As String, _
                      Optional ByVal evtRole As String = "Principal")
        'We don't create events without a description for these event types,
        'and never for undeclared events
        Select Case evtType
            ' Only these three types are dropped when the description is empty; every other
            ' declared type still gets an event with an empty description.
            Case MCommon.CloozEventType.School, MCommon.CloozEventType.Occupation, MCommon.CloozEventType.Religion
                If String.IsNullOrEmpty(description) Then
                    Return
                End If
            ' Undeclared events leave _events unchanged, like the empty-description case above.
            Case MCommon.CloozEventType.Undeclared
                Return
        End Select

        'Create the event object
        Dim docEvent As New DocumentEvent
        docEvent.EventPersons = New List(Of EventPerson)
        docEvent.CloozEventType = evtType
        ' The display name is looked up in CloozEventNames, using the event type as the key.
        docEvent.EventTypeName = MCommon.CloozEventNames(docEvent.CloozEventType)
        docEvent.EventDate = evtDate
        docEvent.EventDay = evtDay
        docEvent.EventMonth = evtMonth
        docEvent.EventYear = evtYear
        docEvent.EventLocation = evtLocation
        docEvent.EventCause = causeDeath
        'Add media from the supporting documents
        AddMedia(docEvent.Media, _docfilesDS, docEvent.EventDate, Document.PersonalFileID, Document.Description)

        ' EventLocList and EventLocTypes are not created here, so a new DocumentEvent must already
        ' hold them. Entries are appended in the passed order, so a location and its type share an
        ' index only if the two passed lists line up.
        For Each location As String In evtLocList
            docEvent.EventLocList.Add(location)
        Next

        For Each type As String In evtLocTypes
            docEvent.EventLocTypes.Add(type)
        Next

        docEvent.EventDesc = description

        'Create the Event Person
        Dim ePerson As New EventPerson
        ' A fresh EventPerson is built field by field, so the event gets its own person object
        ' rather than aeperson itself.
        ePerson.CloozPersonID = aeperson.CloozPersonID
        ePerson.Given = aeperson.Given
        ePerson.Surname = aeperson.Surname
        ePerson.Prefix = aeperson.Prefix
        ePerson.Suffix = aeperson.Suffix
        ePerson.ActualGiven = aeperson.ActualGiven
        ePerson.ActualSurname = aeperson.ActualSurname
        ePerson.ActualPrefix = aeperson.ActualPrefix
        ePerson.ActualSuffix = aeperson.ActualSuffix
        ' Note:  the passed role is always set and locked; for any role other than
        '        'Principal' the role id and lock are taken from the passed in person
        ePerson.Role = evtRole
        ePerson.LockRole = True
        If evtRole <> "Principal" Then
            ePerson.RoleID = aeperson.RoleID
            ePerson.LockRole = aeperson.LockRole
        End If
        ePerson.RelationalRole = aeperson.RelationalRole
        ePerson.AKANote = aeperson.AKANote
        ePerson.FilingRef = aeperson.FilingRef
        ePerson.Remarks = aeperson.Remarks
        ePerson.SrcDetail.SourceDetail = aeperson.SrcDetail.SourceDetail
        ePerson.SrcDetail.SourceDetailMedia = aeperson.SrcDetail.SourceDetailMedia
        ePerson.SrcDetail.SourceDetailComment = aeperson.SrcDetail.SourceDetailComment
        ePerson.SrcDetail.SourceDetailText = aeperson.SrcDetail.SourceDetailText
        ePerson.IncAltName = aeperson.IncAltName
        ePerson.IncAKANote = (aeperson.IncAKANote)
        ePerson.IncRemarks = aeperson.IncRemarks
        ePerson.SrcDetail.IncSrcDetail = aeperson.SrcDetail.IncSrcDetail
        ePerson.SrcDetail.IncSrcComment = aeperson.SrcDetail.IncSrcComment
        ePerson.SrcDetail.IncSrcText = aeperson.SrcDetail.IncSrcText
        ePerson.SrcDetail.IncSrcMedia = aeperson.SrcDetail.IncSrcMedia
        ePerson.IncFilingRef = aeperson.IncFilingRef
        ePerson.Include = aeperson.Include
        ' Primary is forced to True, so the auto-fill checks below are always evaluated for this
        ' person.
        ePerson.Primary = True
        ePerson.EventGroup = aeperson.EventGroup
        ePerson.Sex = aeperson.Sex
        ePerson.Page = aeperson.Page
        ePerson.Line = aeperson.Line
        ePerson.ActivePerson = aeperson.ActivePerson
        ' This overwrites the IncAltName copied above with the value GetIncAltName computes from
        ' the copied person.
        ePerson.IncAltName = GetIncAltName(ePerson)

        ' The index returned for the person's ID is used only to read _people below.
        Dim index As Integer = GetPeopleIndex(ePerson.CloozPersonID)
        'Fill in the person's missing vital date when auto fill is enabled
        If ePerson.Primary Then
            ' Each branch fires only when four things hold: the event type matches, that year on
            ' the person is empty, vital-only mode is on, and the setting equals the exact string
            ' "True". Because And rather than AndAlso is used, _people(index) and the setting are
            ' evaluated for every event type. Example: a Birth event for a person whose BirthYear
            ' is "" calls UpdatePersonsVital with the event date, while a BirthYear of "1850"
            ' leaves the person untouched.
            If (docEvent.CloozEventType = MCommon.CloozEventType.Birth) And String.IsNullOrEmpty(_people(index).BirthYear) And _bVitalOnlyMode And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                UpdatePersonsVital(docEvent.EventDate, _people(index).PersonID, docEvent.CloozEventType)
            ElseIf (docEvent.CloozEventType = MCommon.CloozEventType.Death) And String.IsNullOrEmpty(_people(index).DeathYear) And _bVitalOnlyMode And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                UpdatePersonsVital(docEvent.EventDate, _people(index).PersonID, docEvent.CloozEventType)
            ElseIf (docEvent.CloozEventType = MCommon.CloozEventType.Marriage) And String.IsNullOrEmpty(_people(index).MarriageYear) And _bVitalOnlyMode And MSettings.ghtSettings("Auto Fill Vitals") = "True" Then
                UpdatePersonsVital(docEvent.EventDate, _people(index).PersonID, docEvent.CloozEventType)
            End If
        End If

        ' The event carries exactly one person, the copy built above.
        docEvent.EventPersons.Add(ePerson)


        ' Also, note that the event media is set only when it is created here, not during editing
        docEvent.SetDefaultIncMedia(doctype, True)
        ' The event is added to the shared _events list only after it is fully built, so an early
        ' return above never leaves a partial event behind.
        _events.Add(docEvent)
    End Sub

#End Region

#Region "Add Government divisions to Events"

    ''' <summary>
    ''' Walks _evtLocList in its own order and, for each entry, compares its type against every
    ''' requested division. The output therefore follows the order of the event locations, not the
    ''' order of divList. Each kept entry is followed by ", ". Example: locations
    ''' {"Springfield","Clark"} with types {"City","County"} and a title containing "Clark" give
    ''' "Springfield, ".
    ''' </summary>
    Private Function AddCivilDivisions(ByRef divList As ArrayList) As String
        'Here we collect the event locations of the required divisions that the
        'source title does not already name, for use in the description

        Dim description As New StringBuilder

        ' With no source title, no divisions are returned at all, even when event locations exist.
        If _source.SourceTitle = Nothing Then
            Return ""
        End If

        'We append the location details to the description
        For intRes As Integer = 0 To _evtLocList.Count - 1 Step 1
            For intLocType As Integer = 0 To divList.Count - 1 Step 1
                If divList(intLocType) = _evtLocTypes(intRes) Then
                    ' String.Contains is case-sensitive, so a title naming a place with different
                    ' capitalisation does not suppress it.
                    If Not _source.SourceTitle.Contains(_evtLocList(intRes)) Then
                        ' A Parish entry gets a "(parish) " prefix. Empty location strings are
                        ' skipped whatever their type.
                        If divList(intLocType) = "Parish" And Not String.IsNullOrEmpty(_evtLocList(intRes)) Then
                            description.Append(String.Format("(parish) {0}", _evtLocList(intRes)))
                            description.Append(", ")
                        ElseIf Not String.IsNullOrEmpty(_evtLocList(intRes)) Then
                            description.Append(_evtLocList(intRes))
                            description.Append(", ")
                        End If
                    End If
                End If
            Next
        Next

        ' Clone on a String returns the same instance, so this is simply the built text, possibly
        ' ending in ", ".
        Return (description.ToString.Clone)

    End Function

#End Region

#Region "Create Non-event Summary Sections"

    'Gets called for a census record or other document that contains all the below attributes 
    ' If itemCount is not nothing then that means that we have people in the 
    ' same household that match the group of attributes for this line in the summary.
    ' This is shown by a simple short statement such as:  
    '        * Farmers:  3  [b. 1873-1883] 
    Private Sub UpdateCensusSummary(ByRef sb As StringBuilder, ByVal itemCount As String,
                                    ByVal itemLabel As String, ByVal year As Integer,
                                    ByVal MinAge As Integer, ByVal MaxAge As Integer)
        ' If there is no item, then never mind 
        If itemCount = Nothing Then
            Return
        End If

        If String.IsNullOrEmpty(itemCount) Then
            Return
        End If

        If String.IsNullOrEmpty(itemLabel) Then
            Return
        End If

        ' Trim makes " 0 " count as zero, but "00" still produces a line.
        If itemCount.Trim = "0" Then
            Return
        End If

        'set all birthyears between year-maxage and (year - minage)
        Dim maxBirthYear As Integer = year - (MaxAge + 1)
        Dim minBirthYear As Integer = year - MinAge

        ' This can only apply when MinAge is negative, and it keeps the later birth year from
        ' passing the census year.
        If minBirthYear > year Then
            minBirthYear = year
        End If

        'Create the census details for the event
        If year = 0 Then
            ' A year of 0 means no birth range can be worked out, so only the label and count are
            ' written. Every branch ends the line with vbCrLf.
            sb.Append(String.Format("{0}:  {1}" & vbCrLf, itemLabel, itemCount))
        Else
            'An open-ended age range has a Max age of 999
            If MaxAge = 999 Then
                ' Only minBirthYear is shown here. Example: year 1900 with MinAge 65 gives "[b.
                ' before 1835]".
                sb.Append(String.Format("{0}:  {1}  [b. before {2}]" & vbCrLf, itemLabel, itemCount,
                    minBirthYear))
            Else
                sb.Append(String.Format("{0}:  {1}  [b. {2}-{3}]" & vbCrLf, itemLabel, itemCount,
                    maxBirthYear, minBirthYear))
            End If
        End If
    End Sub

    ' Appends one formatted value to the summary, separated by a comma from what the current line already holds

    Private Sub UpdateCensusSummary2(ByRef sb As StringBuilder, ByVal strformat As String, ByVal strvalue As String)

        If String.IsNullOrEmpty(strvalue) Then
            Return
        End If

        If String.IsNullOrEmpty(strformat) Then
            Return
        End If

        ' A comma goes in only when the builder already has text on the current line. After a line
        ' written by UpdateCensusSummary, which ends in vbCrLf, the first value gets no leading
        ' comma and later values do.
        If (sb.Length > 0) And (Not (sb.ToString.EndsWith(vbCrLf))) Then sb.Append(", ")
        ' strformat is expected to contain a {0} placeholder, which receives strvalue.
        sb.Append(String.Format(strformat, strvalue))

    End Sub


#End Region

    ' Builds the placeholder token that stands for a person's birth date
    Private Function BirthDateToken(ByVal personID As Integer) As String
        Dim strBirthDate As String = ""

        ' Example: personID 12 gives ":BIRTHDATE12:". Any code matching these tokens must use the
        ' same colon-delimited form.
        strBirthDate = String.Format(":BIRTHDATE{0}:", personID)
        Return strBirthDate
    End Function
    ''' <summary>
    ''' Copies IDs, page, day, month, year, name IDs and remarks from the USE row, resets every
    ''' other field, and then builds SourceDetail. Line is always empty here, so only a page
    ''' reference can appear.
    ''' </summary>
    Private Sub ConvertUSEToCommon(ByRef USDetails As CBLCensus.USCensusDetails_E, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        'Convert from USCensus object to common census details so they can be used together
        commonDetails.ID = USDetails.ID
        commonDetails.PersonID = USDetails.PersonID
        commonDetails.DocumentID = USDetails.DocumentID
        commonDetails.DocumentTypeID = USDetails.DocumentTypeID
        ' IIf evaluates both branches and returns Object. A DBNull page, day or year becomes "",
        ' and a DBNull month becomes 0.
        commonDetails.Page = IIf(IsDBNull(USDetails.Page), "", USDetails.Page)
        commonDetails.Line = ""
        commonDetails.Day = IIf(IsDBNull(USDetails.Day), "", USDetails.Day)
        commonDetails.Month = IIf(IsDBNull(USDetails.MonthID), 0, USDetails.MonthID)
        commonDetails.Year = IIf(IsDBNull(USDetails.Year), "", USDetails.Year)
        commonDetails.StreetID = 0
        commonDetails.DwellingNo = ""
        commonDetails.SurnameID = USDetails.SurnameID
        commonDetails.GivenID = USDetails.GivenID
        ' The remaining fields are reset so nothing from an earlier use of the same commonDetails
        ' object survives this conversion.
        commonDetails.Age = ""
        commonDetails.Sex = ""
        commonDetails.MaritalStatus = ""
        commonDetails.OccupationID = 0
        commonDetails.Remarks = USDetails.Remarks
        commonDetails.NationalityID = 0
        commonDetails.ReligionID = 0
        commonDetails.BirthPlace = ""
        commonDetails.Relationship = ""
        commonDetails.RelationID = 0
        commonDetails.RoleIsRelation = False
        commonDetails.Role = ""
        commonDetails.ResidenceStreet = ""
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceLocList2 = New ArrayList
        commonDetails.ResidenceLocTypes2 = New ArrayList
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""
        commonDetails.BirthYear = ""
        commonDetails.Occupation = ""
        commonDetails.RealEstate = ""
        commonDetails.PersonalEstate = ""
        commonDetails.MarriedYears = ""
        commonDetails.ChildrenBorn = ""
        commonDetails.ChildrenLiving = ""
        commonDetails.MarriageAge = ""
        commonDetails.Own = False
        commonDetails.SourceDetail = ""

        ' Without a source title, SourceDetail stays "", but all the fields above have already
        ' been set.
        If _source.SourceTitle = Nothing Then
            Return
        End If

        Dim sb As New StringBuilder
        Dim divsList As ArrayList

        'Reformat the civil divisions if required
        divsList = New ArrayList
        divsList.Add("Township")
        divsList.Add("City")
        divsList.Add("County")
        divsList.Add("State")
        sb.Append(AddCivilDivisions(divsList))

        ' The ED is written with a trailing ", ", like every other piece, so pieces can be
        ' concatenated without their own separators.
        If Not String.IsNullOrEmpty(_document.ED) Then
            sb.Append(String.Format("ED. {0}, ", _document.ED))
        End If

        ' IIf turns Nothing into "" so that the Length tests below cannot fail on a missing value.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sb.Append(String.Format("Page {0}", commonDetails.Page.Trim))
            If commonDetails.Line.Length > 0 Then
                sb.Append(String.Format(", Line {0}, ", commonDetails.Line.Trim))
            Else
                sb.Append(", ")
            End If
        ElseIf commonDetails.Line.Length > 0 Then
            sb.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
        End If

        ' ActualGiven and ActualSurname are not assigned in this method, so the names come from
        ' whatever commonDetails already held when it was passed in.
        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) _
            Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            sb.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If

        ' Trim turns the final ", " into ",", which is then removed. Example: "Springfield, ED.
        ' 45, Page 12, " becomes "Springfield, ED. 45, Page 12". Only one trailing comma is
        ' stripped.
        Dim strTemp As String = sb.ToString.Trim
        If strTemp.EndsWith(",") Then strTemp = strTemp.Substring(0, strTemp.Length - 1).ToString

        commonDetails.SourceDetail = strTemp


    End Sub
    ''' <summary>
    ''' Only the ID, person ID and document ID come from the USF row. Page and Line are forced to
    ''' "", so the source detail can contain only divisions, ED and names.
    ''' </summary>
    Private Sub ConvertUSFToCommon(ByRef USDetails As CBLCensus.USCensusDetails_F, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        'Convert from USCensus object to common census details so they can be used together
        commonDetails.ID = USDetails.ID
        commonDetails.PersonID = USDetails.PersonID
        commonDetails.DocumentID = USDetails.DocumentID
        ' DocumentTypeID, date parts, name IDs and remarks are all zeroed or emptied, unlike the
        ' USE conversion.
        commonDetails.DocumentTypeID = 0
        commonDetails.Page = ""
        commonDetails.Line = ""
        commonDetails.Day = ""
        commonDetails.Month = 0
        commonDetails.Year = ""
        commonDetails.StreetID = 0
        commonDetails.DwellingNo = ""
        commonDetails.SurnameID = 0
        commonDetails.GivenID = 0
        commonDetails.Age = ""
        commonDetails.Sex = ""
        commonDetails.MaritalStatus = ""
        commonDetails.OccupationID = 0
        commonDetails.Remarks = ""
        commonDetails.NationalityID = 0
        commonDetails.ReligionID = 0
        commonDetails.BirthPlace = ""
        commonDetails.Relationship = ""
        commonDetails.RelationID = 0
        commonDetails.RoleIsRelation = False
        commonDetails.Role = ""
        commonDetails.ResidenceStreet = ""
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceLocList2 = New ArrayList
        commonDetails.ResidenceLocTypes2 = New ArrayList
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""
        commonDetails.BirthYear = ""
        commonDetails.Occupation = ""
        commonDetails.RealEstate = ""
        commonDetails.PersonalEstate = ""
        commonDetails.MarriedYears = ""
        commonDetails.ChildrenBorn = ""
        commonDetails.ChildrenLiving = ""
        commonDetails.MarriageAge = ""
        commonDetails.Own = False
        commonDetails.SourceDetail = ""

        If _source.SourceTitle = Nothing Then
            Return
        End If


        Dim sb As New StringBuilder
        Dim divsList As ArrayList

        'Reformat the civil divisions if required
        divsList = New ArrayList
        divsList.Add("Township")
        divsList.Add("City")
        divsList.Add("County")
        divsList.Add("State")
        sb.Append(AddCivilDivisions(divsList))

        If Not String.IsNullOrEmpty(_document.ED) Then
            sb.Append(String.Format("ED. {0}, ", _document.ED))
        End If

        ' With Page and Line both "" here, none of the page or line branches below adds text.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sb.Append(String.Format("Page {0}", commonDetails.Page.Trim))
            If commonDetails.Line.Length > 0 Then
                sb.Append(String.Format(", Line {0}, ", commonDetails.Line.Trim))
            Else
                sb.Append(", ")
            End If
        ElseIf commonDetails.Line.Length > 0 Then
            sb.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
        End If

        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) _
            Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            sb.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If

        ' This strips the trailing comma the same way as in the USE conversion.
        Dim strTemp As String = sb.ToString.Trim
        If strTemp.EndsWith(",") Then strTemp = strTemp.Substring(0, strTemp.Length - 1).ToString

        commonDetails.SourceDetail = strTemp

    End Sub
    ''' <summary>
    ''' Copies page, line number, date parts, name IDs and remarks from the Canadian row. Page and
    ''' LineNo are trimmed directly, so both must be non-null.
    ''' </summary>
    Private Sub ConvertCANAToCommon(ByRef CANDetails As CBLCensus.CANCensusDetails_A, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        'Convert from CANCensus object to common census details so they can be used together
        commonDetails.ID = CANDetails.ID
        commonDetails.PersonID = CANDetails.PersonID
        commonDetails.DocumentID = CANDetails.DocumentID
        commonDetails.DocumentTypeID = CANDetails.DocumentTypeID
        commonDetails.Page = CANDetails.Page.Trim
        ' LineNo maps to Line, so unlike the USE conversion a line reference can appear in the
        ' detail.
        commonDetails.Line = CANDetails.LineNo.Trim
        commonDetails.Day = CANDetails.Day
        commonDetails.Month = CANDetails.MonthID
        commonDetails.Year = CANDetails.Year
        commonDetails.StreetID = 0
        ' DwellingNo is set to "" here and is not changed before it is tested for the "dwelling"
        ' text.
        commonDetails.DwellingNo = ""
        commonDetails.SurnameID = CANDetails.SurnameID
        commonDetails.GivenID = CANDetails.GivenID
        commonDetails.Age = ""
        commonDetails.Sex = ""
        commonDetails.MaritalStatus = ""
        commonDetails.OccupationID = 0
        commonDetails.Remarks = CANDetails.Remarks
        commonDetails.NationalityID = 0
        commonDetails.ReligionID = 0
        commonDetails.BirthPlace = ""
        commonDetails.Relationship = ""
        commonDetails.RelationID = 0
        commonDetails.RoleIsRelation = False
        commonDetails.Role = ""
        commonDetails.ResidenceStreet = ""
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""
        commonDetails.BirthYear = ""
        commonDetails.Occupation = ""
        commonDetails.RealEstate = ""
        commonDetails.PersonalEstate = ""
        commonDetails.MarriedYears = ""
        commonDetails.ChildrenBorn = ""
        commonDetails.ChildrenLiving = ""
        commonDetails.MarriageAge = ""
        commonDetails.Own = False
        commonDetails.SourceDetail = ""

        If _source.SourceTitle = Nothing Then
            Return
        End If

        Dim sb As New StringBuilder
        Dim divsList As ArrayList

        'Reformat the civil divisions if required
        divsList = New ArrayList
        ' Township is not requested, so township entries never reach the Canadian source detail.
        divsList.Add("City")
        divsList.Add("County")
        divsList.Add("State")
        sb.Append(AddCivilDivisions(divsList))

        If Not String.IsNullOrEmpty(_document.ED) Then
            ' The district is labelled "Enumeration District:" here, where the US conversions use
            ' "ED.".
            sb.Append(String.Format("Enumeration District: {0}, ", _document.ED))
        End If

        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(commonDetails.DwellingNo), "", commonDetails.DwellingNo).ToString.Trim
        ' FamilyNo is not assigned in this method, so it keeps whatever commonDetails already
        ' held, trimmed, with Nothing turned into "".
        commonDetails.FamilyNo = IIf(String.IsNullOrEmpty(commonDetails.FamilyNo), "", commonDetails.FamilyNo).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sb.Append(String.Format("Page {0}", commonDetails.Page.Trim))
            If commonDetails.Line.Length > 0 Then
                sb.Append(String.Format(", Line {0}, ", commonDetails.Line.Trim))
            Else
                sb.Append(", ")
            End If
        ElseIf commonDetails.Line.Length > 0 Then
            sb.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
        End If
        ' The schedule 1 reference uses RefPage and RefLineNo, and it is written only when
        ' RefPage is present.
        If Not String.IsNullOrEmpty(CANDetails.RefPage) AndAlso CANDetails.RefPage.Trim.Length > 0 Then
            sb.Append(String.Format("Reference to schedule 1, Page {0}", CANDetails.RefPage.Trim))
            If Not String.IsNullOrEmpty(CANDetails.RefLineNo) AndAlso CANDetails.RefLineNo.Trim.Length > 0 Then
                sb.Append(String.Format(", Line {0}, ", CANDetails.RefLineNo.Trim))
            Else
                sb.Append(", ")
            End If
        End If
        If Not String.IsNullOrEmpty(commonDetails.DwellingNo) Then
            sb.Append(String.Format("dwelling {0}, ", commonDetails.DwellingNo))
        End If
        ' Example: FamilyNo "7" adds "family 7, " after any dwelling text.
        If Not String.IsNullOrEmpty(commonDetails.FamilyNo) Then
            sb.Append(String.Format("family {0}, ", commonDetails.FamilyNo))
        End If

        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) _
            Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            sb.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If

        ' The trailing ", " left by the last piece is removed, as in the US conversions.
        Dim strTemp As String = sb.ToString.Trim
        If strTemp.EndsWith(",") Then strTemp = strTemp.Substring(0, strTemp.Length - 1).ToString

        commonDetails.SourceDetail = strTemp

    End Sub
End Class
