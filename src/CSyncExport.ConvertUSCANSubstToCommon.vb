Imports System.Text

Partial Public Class CSyncExport

    ''' <summary>
    ''' Census substitutes (directories, valuations, tax and tithe lists, voters lists) go through
    ''' ProcessCensus like the censuses, each under the event type its record stands for: land for
    ''' valuations, tax and tithe lists, school and religion for those directories, residence for
    ''' the rest.
    ''' </summary>
    Private Function ProcessCensusSubst(ByVal detailType As System.Type) As Boolean
        ' Picks the event type that ProcessCensus records for the substitute. Valuation, tax and
        ' tithe documents all share Land, and any document type not listed here, voters lists
        ' included, falls to Residence. Each branch passes the same empty string as the second
        ' argument, so the event type is the only thing that differs.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtIrishTithe
                Return ProcessCensus(detailType, "", CloozEventType.Land)
            Case CBLDoc.DocTypeEnum.dtDirSchool
                Return ProcessCensus(detailType, "", CloozEventType.School)
            Case CBLDoc.DocTypeEnum.dtDirReligious
                Return ProcessCensus(detailType, "", CloozEventType.Religion)
            Case Else
                Return ProcessCensus(detailType, "", CloozEventType.Residence)
        End Select
    End Function

    ''' <summary>
    ''' Fills commonDetails from one US census row (every schedule kept in USCensusDetails), adds the
    ''' person's summary line and builds SourceDetail, as ConvertFRToCommon does for France.
    ''' </summary>
    Private Sub ConvertUSToCommon(ByRef USDetails As CBLCensus.USCensusDetails, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        commonDetails.ID = USDetails.ID
        commonDetails.PersonID = USDetails.PersonID
        commonDetails.DocumentID = USDetails.DocumentID
        commonDetails.DocumentTypeID = USDetails.DocumentTypeID
        commonDetails.Page = USDetails.Page
        commonDetails.Line = USDetails.Line
        commonDetails.Day = USDetails.Day
        commonDetails.Month = USDetails.Month
        commonDetails.Year = USDetails.Year
        commonDetails.StreetID = USDetails.StreetID
        ' Some schedules fill DwellingNo and others Dw. The code takes DwellingNo when it has
        ' text, else Dw, so either column reaches SourceDetail as "dwelling N".
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(USDetails.DwellingNo), USDetails.Dw, USDetails.DwellingNo)
        ' FamilyNo falls back to Fam in the same way, and the result later shows as "family N" in
        ' SourceDetail.
        commonDetails.FamilyNo = IIf(String.IsNullOrEmpty(USDetails.FamilyNo), USDetails.Fam, USDetails.FamilyNo)
        commonDetails.SurnameID = USDetails.SurnameID
        commonDetails.GivenID = USDetails.GivenID
        commonDetails.Age = USDetails.Age
        commonDetails.Sex = USDetails.Sex
        commonDetails.MaritalStatus = USDetails.MartialStatus
        commonDetails.OccupationID = USDetails.OccupationID
        commonDetails.CityID = USDetails.CityID
        commonDetails.Remarks = USDetails.Remarks
        ' Nationality is text here but an ID in the common record. TryParse writes 0 to
        ' NationalityID when the text is empty or not a whole number, so "12" gives 12 and "Irish"
        ' gives 0.
        Integer.TryParse(USDetails.Nationality, commonDetails.NationalityID)
        commonDetails.ReligionID = USDetails.ReligionID
        commonDetails.Disability = USDetails.Disability
        commonDetails.BirthPlace = USDetails.BirthPlace
        commonDetails.Relationship = USDetails.Relationship
        commonDetails.RelationID = USDetails.RelationID
        ' The father's birthplace comes from FatherPlace when that has text, else from FatherBorn.
        ' The mother's on the next line follows the same rule.
        commonDetails.FatherBirthPlace = IIf(String.IsNullOrEmpty(USDetails.FatherPlace), USDetails.FatherBorn, USDetails.FatherPlace)
        commonDetails.MotherBirthPlace = IIf(String.IsNullOrEmpty(USDetails.MotherPlace), USDetails.MotherBorn, USDetails.MotherPlace)
        commonDetails.CauseOfDeath = USDetails.CauseOfDeath
        commonDetails.DeathMonth = USDetails.MonthDeath
        commonDetails.BirthMonth = USDetails.BirthMonth
        ' The street ID is turned into its street name through the dictionary, so ResidenceStreet
        ' holds text rather than an ID.
        commonDetails.ResidenceStreet = _cDict.GetDictString(USDetails.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
        commonDetails.ImmigrationYear = USDetails.YearImmigranted
        commonDetails.Naturalization = USDetails.Naturalization
        commonDetails.RealEstate = USDetails.RealEstate
        commonDetails.PersonalEstate = USDetails.PersonalEstate
        commonDetails.MarriedYears = USDetails.YearsMarried
        commonDetails.ChildrenBorn = USDetails.ChildrenBorn
        ' US detail lists Township before City, County and State. A document ED is written as "ED.
        ' 12, " when ED is "12".
        CensusSummaryAndDetail(commonDetails, docevent, New String() {"Township", "City", "County", "State"}, "ED. {0}, ")
    End Sub

    ''' <summary>
    ''' Fills commonDetails from one Canadian household census row, adds the person's summary line
    ''' and builds SourceDetail, as ConvertFRToCommon does for France.
    ''' </summary>
    Private Sub ConvertCANToCommon(ByRef CANDetails As CBLCensus.CANCensusDetails, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        commonDetails.ID = CANDetails.ID
        commonDetails.PersonID = CANDetails.PersonID
        commonDetails.DocumentID = CANDetails.DocumentID
        commonDetails.DocumentTypeID = CANDetails.DocumentTypeID
        commonDetails.Page = CANDetails.Page
        commonDetails.Line = CANDetails.LineNo
        commonDetails.Day = CANDetails.Day
        commonDetails.Month = CANDetails.MonthID
        commonDetails.Year = CANDetails.Year
        commonDetails.StreetID = CANDetails.StreetID
        ' Canadian rows fall back to HouseNo for the dwelling. FamilyNo is not assigned here, so
        ' the family part of SourceDetail depends on what commonDetails already held.
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(CANDetails.DwellingNo), CANDetails.HouseNo, CANDetails.DwellingNo)
        commonDetails.SurnameID = CANDetails.SurnameID
        commonDetails.GivenID = CANDetails.GivenID
        commonDetails.Age = CANDetails.Age
        commonDetails.Sex = CANDetails.Sex
        ' Marital status comes from MaritalStatus, else from M_S. Only its first letter is used
        ' later, in CensusSummaryAndDetail.
        commonDetails.MaritalStatus = IIf(String.IsNullOrEmpty(CANDetails.MaritalStatus), CANDetails.M_S, CANDetails.MaritalStatus)
        commonDetails.OccupationID = CANDetails.OccupationID
        commonDetails.Remarks = CANDetails.Remarks
        commonDetails.NationalityID = CANDetails.NationalityID
        commonDetails.ReligionID = CANDetails.ReligionID
        commonDetails.BirthPlace = CANDetails.BirthPlace
        commonDetails.Relationship = CANDetails.Relation
        commonDetails.RelationID = CANDetails.RelationID
        commonDetails.FatherBirthPlace = CANDetails.FatherBirthPlace
        commonDetails.MotherBirthPlace = CANDetails.MotherBirthPlace
        commonDetails.AgeAtDeath = CANDetails.AgeAtDeath
        commonDetails.CauseOfDeath = CANDetails.CauseOfDeath
        commonDetails.DeathMonth = CANDetails.DeathMonthID
        commonDetails.BirthMonth = CANDetails.BirthMonth
        commonDetails.ResidenceStreet = _cDict.GetDictString(CANDetails.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
        commonDetails.ImmigrationYear = CANDetails.YearImmi
        commonDetails.Naturalization = CANDetails.YearNat
        ' Canadian detail has no Township level, and the enumeration district is spelled out in
        ' full.
        CensusSummaryAndDetail(commonDetails, docevent, New String() {"City", "County", "State"}, "Enumeration District: {0}, ")
    End Sub

    ''' <summary>
    ''' Fills commonDetails from one census substitute row (directory, valuation, tax, tithe or
    ''' voters list entry); the role comes from the role list, the residence from the street.
    ''' </summary>
    Private Sub ConvertSubstToCommon(ByRef SubstDetails As CBLCensus.CensusSubstDetails, ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        commonDetails.ID = SubstDetails.ID
        commonDetails.PersonID = SubstDetails.PersonID
        commonDetails.DocumentID = SubstDetails.DocumentID
        commonDetails.DocumentTypeID = SubstDetails.DocumentTypeID
        commonDetails.Page = SubstDetails.Page
        commonDetails.Line = SubstDetails.LineNo
        commonDetails.Day = SubstDetails.Day
        commonDetails.Month = SubstDetails.Month
        commonDetails.Year = SubstDetails.Year
        commonDetails.StreetID = SubstDetails.StreetID
        commonDetails.SurnameID = SubstDetails.SurnameID
        commonDetails.GivenID = SubstDetails.GivenID
        commonDetails.Age = SubstDetails.Age
        commonDetails.Sex = SubstDetails.Sex
        commonDetails.OccupationID = SubstDetails.OccupationID
        commonDetails.CityID = SubstDetails.CityID
        commonDetails.Remarks = SubstDetails.Remarks
        commonDetails.BirthYear = SubstDetails.BirthYear
        commonDetails.ResidenceStreet = _cDict.GetDictString(SubstDetails.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
        ' The role name from the role list goes into Relationship. When RelationID is still 0 on
        ' entry, CensusSummaryAndDetail uses this text as Role and prints it in the summary.
        commonDetails.Relationship = _cDict.GetDictString(SubstDetails.RoleID, CBLDictionary.DictionaryModesEnum.dmRole)
        ' The empty edFormat keeps any document ED out of substitute SourceDetail.
        CensusSummaryAndDetail(commonDetails, docevent, New String() {"Township", "City", "County", "State"}, "")
        ' The role list holds roles, not household relations.
        commonDetails.RoleIsRelation = False
        ' RelationID is assigned only after CensusSummaryAndDetail has run, so that call does not
        ' look this RoleID up in the relationship list.
        commonDetails.RelationID = SubstDetails.RoleID
    End Sub

    ''' <summary>
    ''' The part the converters share: names from the lists, the role (the relation when there is
    ''' one, else "Household Member"), the summary line (name, role, sex, age, birth token,
    ''' birthplace, marital status, occupation), and SourceDetail from the civil divisions, the
    ''' enumeration district (edFormat, "" for none), page, line, dwelling, family and name.
    ''' </summary>
    Private Sub CensusSummaryAndDetail(ByRef commonDetails As CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent, ByVal divisions() As String, ByVal edFormat As String)
        ' The names are resolved from the dictionary once. Both the summary line and SourceDetail
        ' below then use these resolved names.
        commonDetails.ActualSurname = _cDict.GetDictString(commonDetails.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
        commonDetails.ActualGiven = _cDict.GetDictString(commonDetails.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)
        ' A positive RelationID wins and is looked up in the relationship list. Otherwise the
        ' free-text Relationship is used, trimmed, with null read as "".
        If commonDetails.RelationID > 0 Then
            commonDetails.Role = _cDict.GetDictString(commonDetails.RelationID, CBLDictionary.DictionaryModesEnum.dmRelationship)
        Else
            commonDetails.Role = IIf(String.IsNullOrEmpty(commonDetails.Relationship), "", commonDetails.Relationship).ToString.Trim
        End If
        ' An empty role means no relation is known. In that case the role becomes "Household
        ' Member", and because RoleIsRelation is false the role is left out of the summary line.
        commonDetails.RoleIsRelation = commonDetails.Role.Length > 0
        If Not commonDetails.RoleIsRelation Then commonDetails.Role = "Household Member"

        Dim status As String = ""
        ' Sex is kept exactly as stored, not upper-cased, because the widow test below compares it
        ' as given.
        Dim sex As String = IIf(String.IsNullOrEmpty(commonDetails.Sex), "", commonDetails.Sex)
        ' The first letter of the trimmed, upper-cased status decides the wording, so "widowed "
        ' gives "W". PadRight(1) turns an empty status into " " so that Substring cannot fail. A
        ' space, or any other letter, matches no case and leaves status empty.
        Select Case IIf(String.IsNullOrEmpty(commonDetails.MaritalStatus), "", commonDetails.MaritalStatus).ToString.Trim.ToUpper.PadRight(1).Substring(0, 1)
            Case "M"
                status = "Married"
            Case "S"
                status = "Single"
            Case "W"
                ' The word depends on the sex: "Male" gives Widower and "Female" gives Widow. A
                ' lower-case "m", or an empty sex, gives Widowed.
                status = IIf(sex.StartsWith("M"), "Widower", IIf(sex.StartsWith("F"), "Widow", "Widowed"))
            Case "D"
                status = "Divorced"
        End Select

        ' A summary line is written only when at least one name part resolved. Rows with no name
        ' add nothing to EventSummary but still get a SourceDetail.
        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            ' Each piece goes through UpdateCensusSummary2 in a fixed order: name, role, sex, age,
            ' birth token, birthplace, status and occupation.
            UpdateCensusSummary2(docevent.EventSummary, "{0}", String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
            If commonDetails.RoleIsRelation Then UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Role)
            UpdateCensusSummary2(docevent.EventSummary, "{0}", sex)
            UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
            ' The birth token comes from the person's ID rather than from this row, wrapped as
            ' "[b. token]".
            UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
            UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
            UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
            If commonDetails.OccupationID > 0 Then
                UpdateCensusSummary2(docevent.EventSummary, "{0}", _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation))
            End If
            ' CRLF ends this person's line, so each row's line stays separate in the event
            ' summary.
            docevent.EventSummary.Append(vbCrLf)
        End If

        ' SourceDetail is cleared first. When the source has no title, the early return leaves it
        ' as "" rather than any earlier value.
        commonDetails.SourceDetail = ""
        If _source.SourceTitle = vbNullString Then Return
        Dim sb As New StringBuilder
        ' The civil divisions are written in the order the caller gives; for the US that is
        ' Township, City, County, State.
        sb.Append(AddCivilDivisions(New ArrayList(divisions)))
        If edFormat.Length > 0 AndAlso Not String.IsNullOrEmpty(_document.ED) Then sb.Append(String.Format(edFormat, _document.ED))
        ' Page, Line, DwellingNo and FamilyNo are written back trimmed, with null turned into "".
        ' Callers therefore see the cleaned values, and the Length tests below are safe.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(commonDetails.DwellingNo), "", commonDetails.DwellingNo).ToString.Trim
        commonDetails.FamilyNo = IIf(String.IsNullOrEmpty(commonDetails.FamilyNo), "", commonDetails.FamilyNo).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sb.Append(String.Format("Page {0}", commonDetails.Page))
            If commonDetails.Line.Length > 0 Then sb.Append(String.Format(", Line {0}, ", commonDetails.Line)) Else sb.Append(", ")
        ElseIf commonDetails.Line.Length > 0 Then
            sb.Append(String.Format("Line {0}, ", commonDetails.Line))
        End If
        If commonDetails.DwellingNo.Length > 0 Then sb.Append(String.Format("dwelling {0}, ", commonDetails.DwellingNo))
        If commonDetails.FamilyNo.Length > 0 Then sb.Append(String.Format("family {0}, ", commonDetails.FamilyNo))
        ' The name goes last and carries no trailing comma. A given name with no surname leaves
        ' "John ", and the Trim below removes the trailing space.
        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            sb.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If
        ' Every earlier piece ends in ", ", so a detail with no name ends "dwelling 4, ". Trim
        ' takes off the space and the next line removes the comma, leaving "dwelling 4".
        Dim detail As String = sb.ToString.Trim
        If detail.EndsWith(",") Then detail = detail.Substring(0, detail.Length - 1)
        commonDetails.SourceDetail = detail
    End Sub

End Class
