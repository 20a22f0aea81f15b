' Converts one UK or French census entry into the shared common census record. Along the way it
' appends a one-line person summary to the event and builds a source citation string. Each
' converter first copies, or blanks to empty, zero or Nothing, most common fields, then derives a
' marital status word. It then picks a role and summary layout from the document type held in the
' class-level _document, and fills the residence. Finally it assembles SourceDetail from
' _document, _source, dictionary lookups through _cDict, and the entry's page, line and reference
' numbers.
Imports System.Text
Imports Clooz.CBLCensus
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Partial Public Class CSyncExport
    ''' <summary>
    ''' Fills commonDetails from a UK census row. Fields with no UK counterpart, such as day, month,
    ''' year, religion and immigration data, are set to empty strings, zero or Nothing so they hold
    ''' no value from an earlier use of the object. FamilyNo is not assigned here, so it keeps
    ''' whatever the caller's object already held.
    ''' </summary>
    Private Sub ConvertUKToCommon(ByRef UKDetails As Clooz.CBLCensus.UKCensusDetails, ByRef commonDetails As Clooz.CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        commonDetails.ID = UKDetails.ID
        commonDetails.PersonID = UKDetails.PersonID
        commonDetails.DocumentID = UKDetails.DocumentID
        commonDetails.DocumentTypeID = UKDetails.DocumentTypeID
        commonDetails.Page = UKDetails.Page.Trim
        ' The UK Order value becomes the common Line number, which the citation prints later.
        commonDetails.Line = UKDetails.Order.Trim
        commonDetails.Day = ""
        commonDetails.Month = 0
        commonDetails.Year = ""
        commonDetails.StreetID = 0
        commonDetails.DwellingNo = ""
        commonDetails.SurnameID = UKDetails.SurnameID
        commonDetails.GivenID = UKDetails.GivenID
        commonDetails.Age = UKDetails.Age
        commonDetails.Sex = UKDetails.Sex
        commonDetails.MaritalStatus = UKDetails.Condition
        commonDetails.OccupationID = UKDetails.OccupationID
        commonDetails.Remarks = UKDetails.Remarks
        ' Nationality is text. If it does not parse as an integer, TryParse leaves NationalityID
        ' at 0: "British" gives 0 and "12" gives 12.
        Integer.TryParse(UKDetails.Nationality, commonDetails.NationalityID)
        commonDetails.ReligionID = 0
        commonDetails.BirthPlace = UKDetails.BornPlace
        commonDetails.Relationship = UKDetails.Relation
        commonDetails.RoleIsRelation = False
        commonDetails.ResidenceStreet = ""
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""
        commonDetails.BirthYear = ""
        ' Surname and given name are resolved from their dictionary IDs here because both the
        ' summary and the citation below print these text forms.
        commonDetails.ActualSurname = _cDict.GetDictString(commonDetails.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
        commonDetails.ActualGiven = _cDict.GetDictString(commonDetails.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)
        commonDetails.Occupation = ""
        ' Null or empty counts become "" so the later summary formatting receives a string rather
        ' than Nothing.
        commonDetails.MarriedYears = IIf(String.IsNullOrEmpty(UKDetails.YearsMarried), "", UKDetails.YearsMarried)
        commonDetails.ChildrenBorn = IIf(String.IsNullOrEmpty(UKDetails.TotalChildBorn), "", UKDetails.TotalChildBorn)
        commonDetails.ChildrenLiving = IIf(String.IsNullOrEmpty(UKDetails.TotalStillAlive), "", UKDetails.TotalStillAlive)
        commonDetails.MarriageAge = ""
        commonDetails.Own = False
        '----------
        Dim civildivisions As ArrayList
        ' status holds the word shown in the summary, while strStatus holds only the uppercased
        ' first letter used to choose it.
        Dim status As String = ""
        Dim strStatus As String = ""
        ' Only the first non-blank character decides the status word: "  married" trims to
        ' "married", yields "M" and gives "Married". An empty or Nothing status leaves both
        ' strings empty.
        If Not String.IsNullOrEmpty(commonDetails.MaritalStatus) Then
            commonDetails.MaritalStatus = commonDetails.MaritalStatus.Trim
            If commonDetails.MaritalStatus.Length > 0 Then
                strStatus = commonDetails.MaritalStatus.Substring(0, 1).ToUpper
            End If
        End If
        Select Case strStatus
            Case "M"
                status = "Married"
            Case "S"
                status = "Single"
            Case "U"
                status = "Unmarried"
            Case "W"
                ' Widowhood takes its form from the first letter of Sex. "M..." gives Widower and
                ' "F..." gives Widow. Anything else, including a lowercase letter, gives Widowed.
                If commonDetails.Sex.StartsWith("M") Then
                    status = "Widower"
                ElseIf commonDetails.Sex.StartsWith("F") Then
                    status = "Widow"
                Else
                    status = "Widowed"
                End If
            Case "D"
                status = "Divorced"
        End Select
        ' Role and summary layout depend on the census year. The 1841 entry is always a plain
        ' household member with no role in the summary, while later years take the relationship
        ' text when RelationID is set.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtUK1841Census
                commonDetails.RelationID = UKDetails.RelationID
                commonDetails.Role = "Household Member"
                commonDetails.RoleIsRelation = False 'no this was not included it would seem

                ' A summary line is written only when at least one name part resolved. The pieces
                ' go in a fixed order (name, sex, age, birth token, birthplace, status,
                ' occupation, then marriage and children counts), each passed through
                ' UpdateCensusSummary2 with its own format.
                If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
                    Dim name As String = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", name)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                    ' The birth token is looked up by PersonID rather than taken from the census
                    ' row, and is wrapped as "[b. ...]".
                    UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
                    ' An occupation ID of zero or less adds nothing to the summary.
                    If commonDetails.OccupationID > 0 Then
                        Dim occ As String = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", occ)
                    End If
                    UpdateCensusSummary2(docevent.EventSummary, "married {0} years", commonDetails.MarriedYears)
                    UpdateCensusSummary2(docevent.EventSummary, "{0} children born", commonDetails.ChildrenBorn)
                    UpdateCensusSummary2(docevent.EventSummary, "{0} children still living", commonDetails.ChildrenLiving)
                    ' Each person ends with a line break, so the event summary holds one line per
                    ' converted entry.
                    docevent.EventSummary.Append(vbCrLf)
                End If
            Case Else
                commonDetails.RelationID = UKDetails.RelationID
                ' A positive RelationID makes the dictionary relationship text the Role and also
                ' places it in the summary right after the name.
                If UKDetails.RelationID > 0 Then
                    commonDetails.Role = _cDict.GetDictString(UKDetails.RelationID, CBLDictionary.DictionaryModesEnum.dmRelationship)
                    commonDetails.RoleIsRelation = True
                    If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
                        Dim name As String = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", name)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Role)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                        UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
                        If commonDetails.OccupationID > 0 Then
                            Dim occ As String = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            UpdateCensusSummary2(docevent.EventSummary, "{0}", occ)
                        End If
                        UpdateCensusSummary2(docevent.EventSummary, "married {0} years", commonDetails.MarriedYears)
                        UpdateCensusSummary2(docevent.EventSummary, "{0} children born", commonDetails.ChildrenBorn)
                        UpdateCensusSummary2(docevent.EventSummary, "{0} children still living", commonDetails.ChildrenLiving)
                        docevent.EventSummary.Append(vbCrLf)
                    End If
                Else
                    ' Without a relationship, the person falls back to the generic household role
                    ' and the summary leaves the role out.
                    commonDetails.Role = "Household Member"
                    commonDetails.RoleIsRelation = False
                    If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
                        Dim name As String = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", name)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                        UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
                        If commonDetails.OccupationID > 0 Then
                            Dim occ As String = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            UpdateCensusSummary2(docevent.EventSummary, "{0}", occ)
                        End If
                        UpdateCensusSummary2(docevent.EventSummary, "married {0} years", commonDetails.MarriedYears)
                        UpdateCensusSummary2(docevent.EventSummary, "{0} children born", commonDetails.ChildrenBorn)
                        UpdateCensusSummary2(docevent.EventSummary, "{0} children still living", commonDetails.ChildrenLiving)
                        docevent.EventSummary.Append(vbCrLf)
                    End If
                End If
        End Select

        ' For 1841 to 1901 the residence comes from the place dictionary. For 1911 the postal
        ' address is preferred, falling back to the place only when the address is empty and
        ' LocationID is positive. Other types keep the empty string set above.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                CBLDoc.DocTypeEnum.dtUK1901Census
                commonDetails.ResidenceStreet = _cDict.GetDictString(UKDetails.LocationID, CBLDictionary.DictionaryModesEnum.dmPlace)
            Case CBLDoc.DocTypeEnum.dtUK1911Census
                commonDetails.ResidenceStreet = UKDetails.PostalAddress
                If commonDetails.ResidenceStreet = "" And UKDetails.LocationID > 0 Then
                    commonDetails.ResidenceStreet = _cDict.GetDictString(UKDetails.LocationID, CBLDictionary.DictionaryModesEnum.dmPlace)
                End If
        End Select

        commonDetails.SourceDetail = ""
        ' SourceDetail was cleared just above, so returning here leaves an empty citation when the
        ' source has no title.
        If _source.SourceTitle = vbNullString Then Return
        'create source citation from picklists,doc os entry and common details, if any
        Dim sourceDetails As New StringBuilder
        'separate registration divisions into two lines
        If _document.RegDID <> 0 Then
            ' Each citation piece ends with ", " so pieces can be joined in any combination; the
            ' final comma is stripped at the end.
            sourceDetails.Append(String.Format("Registrar's District: {0}, ", _cDict.GetDictString(_document.RegDID, CBLDictionary.DictionaryModesEnum.dmDistrict)))
        End If
        If _document.SubRDID <> 0 Then
            sourceDetails.Append(String.Format("Reg. Sub-District: {0}, ", _cDict.GetDictString(_document.SubRDID, CBLDictionary.DictionaryModesEnum.dmDistrict)))
        End If
        If _document.ParishID <> 0 Then
            sourceDetails.Append(String.Format("Parish: {0}, ", _cDict.GetDictString(_document.ParishID, CBLDictionary.DictionaryModesEnum.dmParish)))
        End If
        'exclude County from civil div's since it has no meaning for Us censuses
        civildivisions = New ArrayList
        ' The list names the civil division kinds passed to AddCivilDivisions, whose returned text
        ' is appended as is.
        civildivisions.Add("County")

        sourceDetails.Append(AddCivilDivisions(civildivisions))

        'enumeration district may be found at the doc level or in the common details for most of the doc types
        If Not String.IsNullOrEmpty(_document.ED) Then
            sourceDetails.Append(String.Format("Enumeration District: {0}, ", _document.ED))
        End If

        ' These lines turn Nothing into "" so the Length and emptiness checks below always work on
        ' strings. Page and Line were already trimmed at the top.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(commonDetails.DwellingNo), "", commonDetails.DwellingNo).ToString.Trim
        commonDetails.FamilyNo = IIf(String.IsNullOrEmpty(commonDetails.FamilyNo), "", commonDetails.FamilyNo).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sourceDetails.Append(String.Format("Page {0}, ", commonDetails.Page.Trim))
            If commonDetails.Line.Length > 0 Then
                sourceDetails.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
            End If
        Else
            If commonDetails.Line.Length > 0 Then
                sourceDetails.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
            End If
        End If
        If Not String.IsNullOrEmpty(commonDetails.DwellingNo) Then
            sourceDetails.Append(String.Format("dwelling {0}, ", commonDetails.DwellingNo))
        End If
        If Not String.IsNullOrEmpty(commonDetails.FamilyNo) Then
            sourceDetails.Append(String.Format("family {0}, ", commonDetails.FamilyNo))
        End If
        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            ' The UK citation ends the name with a semicolon, which separates it from the archive
            ' reference that may follow.
            sourceDetails.Append(String.Format("{0} {1};", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If
        'need to add original source code, if available
        'MUST PROVIDE SOURCE FOR UNIT
        If Not String.IsNullOrEmpty(_document.OS) Then
            ' The archive series prefix is chosen by numeric document type and followed directly
            ' by the OS value. For example, type 24 with OS "123" appends " PRO RG 9/123 ". An
            ' unlisted type appends the OS value with no prefix.
            Select Case commonDetails.DocumentTypeID
                Case 22 'UK1841 Census
                    sourceDetails.Append(" PRO HO 107/")
                Case 23 'UK1851 Census
                    sourceDetails.Append(" PRO HO 107/")
                Case 24   'UK1861 Census
                    sourceDetails.Append(" PRO RG 9/")
                Case 25 'UK1871 Census
                    sourceDetails.Append(" PRO RG 10/")
                Case 26 'UK1881 Census
                    sourceDetails.Append(" PRO RG 11/")
                Case 27 'UK1891 Census
                    sourceDetails.Append(" PRO RG 12/")
                Case 28 'UK1901 Census
                    sourceDetails.Append(" PRO RG 13/")
                Case 139 'UK1911 Census
                    sourceDetails.Append(" PRO RG 14/")
            End Select
            sourceDetails.Append(_document.OS)
            sourceDetails.Append(" ")
        End If
        'add folio number
        If Not String.IsNullOrEmpty(UKDetails.Folio) Then
            ' Folio and schedule numbers come from the UK row, trimmed, and follow the archive
            ' reference.
            sourceDetails.Append(String.Format("folio {0}, ", UKDetails.Folio.Trim))
        End If
        'add shedule number
        If Not String.IsNullOrEmpty(UKDetails.SheduleNo) Then
            sourceDetails.Append(String.Format("schedule no. {0}, ", UKDetails.SheduleNo.Trim))
        End If
        ' Trim removes the trailing space, then at most one trailing comma is dropped: "Parish: X,
        ' Page 3, " becomes "Parish: X, Page 3". A citation ending in the name's semicolon keeps
        ' it.
        Dim county As String = sourceDetails.ToString.Trim
        If county.EndsWith(",") Then
            county = county.Substring(0, county.Length - 1).ToString
        End If
        commonDetails.SourceDetail = county
    End Sub

    ''' <summary>
    ''' Performs the same conversion for French census rows. Unlike the UK path, it copies day,
    ''' month, year, street, dwelling number and religion, and blanks the marriage and children
    ''' counts.
    ''' </summary>
    Private Sub ConvertFRToCommon(ByRef FRDetails As Clooz.CBLCensus.FRCensusDetails, ByRef commonDetails As Clooz.CBLCensus.CommonCensusDetails, ByRef docevent As DocumentEvent)
        commonDetails.ID = FRDetails.ID
        commonDetails.PersonID = FRDetails.PersonID
        commonDetails.DocumentID = FRDetails.DocumentID
        commonDetails.DocumentTypeID = FRDetails.DocumentTypeID
        commonDetails.Page = FRDetails.Page.Trim
        commonDetails.Line = FRDetails.Line.Trim
        commonDetails.Day = FRDetails.Day
        commonDetails.Month = FRDetails.Month
        commonDetails.Year = FRDetails.Year
        commonDetails.StreetID = FRDetails.StreetID
        commonDetails.DwellingNo = FRDetails.DwellingNo
        commonDetails.SurnameID = FRDetails.SurnameID
        commonDetails.GivenID = FRDetails.GivenID
        commonDetails.Age = FRDetails.Age
        commonDetails.Sex = FRDetails.Sex
        ' The French row's MartialStatus property feeds the common MaritalStatus.
        commonDetails.MaritalStatus = FRDetails.MartialStatus
        commonDetails.OccupationID = FRDetails.OccupationID
        commonDetails.Remarks = FRDetails.Remarks
        Integer.TryParse(FRDetails.Nationality, commonDetails.NationalityID)
        commonDetails.ReligionID = FRDetails.ReligionID
        commonDetails.BirthPlace = FRDetails.BirthPlace
        commonDetails.Relationship = FRDetails.Relationship
        commonDetails.RelationID = FRDetails.RelationID
        commonDetails.RoleIsRelation = False
        commonDetails.Role = ""
        ' The residence street is looked up in the street dictionary by StreetID for every French
        ' type, with no per-year choice.
        commonDetails.ResidenceStreet = _cDict.GetDictString(commonDetails.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""
        commonDetails.BirthYear = ""
        commonDetails.ActualSurname = _cDict.GetDictString(commonDetails.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
        commonDetails.ActualGiven = _cDict.GetDictString(commonDetails.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)
        commonDetails.Occupation = ""
        commonDetails.RealEstate = ""
        commonDetails.PersonalEstate = ""
        commonDetails.MarriedYears = ""
        commonDetails.ChildrenBorn = ""
        commonDetails.ChildrenLiving = ""
        commonDetails.MarriageAge = ""
        commonDetails.Own = False
        '----------
        Dim civildivisions As ArrayList
        Dim status As String = ""
        Dim strStatus As String = ""
        If Not String.IsNullOrEmpty(commonDetails.MaritalStatus) Then
            commonDetails.MaritalStatus = commonDetails.MaritalStatus.Trim
            If commonDetails.MaritalStatus.Length > 0 Then
                strStatus = commonDetails.MaritalStatus.Substring(0, 1).ToUpper
            End If
        End If
        ' Uses the same first-letter mapping as the UK path but has no "U" case, so an "Unmarried"
        ' value yields an empty status here.
        Select Case strStatus
            Case "M"
                status = "Married"
            Case "S"
                status = "Single"
            Case "W"
                If commonDetails.Sex.StartsWith("M") Then
                    status = "Widower"
                ElseIf commonDetails.Sex.StartsWith("F") Then
                    status = "Widow"
                Else
                    status = "Widowed"
                End If
            Case "D"
                status = "Divorced"
        End Select
        ' For the listed French years the Role follows RelationID as in the later UK censuses,
        ' while other French types always get the household role. The French summary leaves out
        ' birthplace and the marriage and children counts.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, _
                CBLDoc.DocTypeEnum.dtFR1901Census
                commonDetails.RelationID = FRDetails.RelationID
                If FRDetails.RelationID > 0 Then
                    commonDetails.Role = _cDict.GetDictString(FRDetails.RelationID, CBLDictionary.DictionaryModesEnum.dmRelationship)
                    commonDetails.RoleIsRelation = True
                Else
                    commonDetails.Role = "Household Member"
                    commonDetails.RoleIsRelation = False
                End If
                If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
                    Dim name As String = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", name)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Role)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                    UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
                    If commonDetails.OccupationID > 0 Then
                        Dim occ As String = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", occ)
                    End If
                    docevent.EventSummary.Append(vbCrLf)
                End If
            Case Else
                commonDetails.RelationID = FRDetails.RelationID
                commonDetails.Role = "Household Member"
                commonDetails.RoleIsRelation = False
                If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
                    Dim name As String = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", name)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                    UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", status)
                    If commonDetails.OccupationID > 0 Then
                        Dim occ As String = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", occ)
                    End If
                    docevent.EventSummary.Append(vbCrLf)
                End If
        End Select

        ' As in the UK path, clearing before the title check means an untitled source never leaves
        ' an older citation in place.
        commonDetails.SourceDetail = ""
        If _source.SourceTitle = vbNullString Then Return
        'create source citation from picklists,doc os entry and common details, if any
        Dim sourceDetails As New StringBuilder
        ' French citations pass City, County and State to AddCivilDivisions and have no
        ' registration district, parish, archive, folio or schedule parts.
        civildivisions = New ArrayList
        civildivisions.Add("City")
        civildivisions.Add("County")
        civildivisions.Add("State")
        sourceDetails.Append(AddCivilDivisions(civildivisions))

        'enumeration district may be found at the doc level or in the common details for most of the doc types
        If Not String.IsNullOrEmpty(_document.ED) Then
            sourceDetails.Append(String.Format("Enumeration District: {0}, ", _document.ED))
        End If
        ' Turning Nothing into "" here lets DwellingNo, copied from the French row, and FamilyNo,
        ' left as the caller set it, be tested by length and emptiness below.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(commonDetails.DwellingNo), "", commonDetails.DwellingNo).ToString.Trim
        commonDetails.FamilyNo = IIf(String.IsNullOrEmpty(commonDetails.FamilyNo), "", commonDetails.FamilyNo).ToString.Trim
        If commonDetails.Page.Length > 0 Then
            sourceDetails.Append(String.Format("Page {0}, ", commonDetails.Page.Trim))
            If commonDetails.Line.Length > 0 Then
                sourceDetails.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
            End If
        Else
            If commonDetails.Line.Length > 0 Then
                sourceDetails.Append(String.Format("Line {0}, ", commonDetails.Line.Trim))
            End If
        End If
        If Not String.IsNullOrEmpty(commonDetails.DwellingNo) Then
            sourceDetails.Append(String.Format("dwelling {0}, ", commonDetails.DwellingNo))
        End If
        If Not String.IsNullOrEmpty(commonDetails.FamilyNo) Then
            sourceDetails.Append(String.Format("family {0}, ", commonDetails.FamilyNo))
        End If
        If Not String.IsNullOrEmpty(commonDetails.ActualGiven) Or Not String.IsNullOrEmpty(commonDetails.ActualSurname) Then
            ' Unlike the UK path, the name has no trailing separator, so it ends the citation and
            ' the comma strip below only takes effect when no name resolved.
            sourceDetails.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If
        Dim county As String = sourceDetails.ToString.Trim
        If county.EndsWith(",") Then
            county = county.Substring(0, county.Length - 1).ToString
        End If
        commonDetails.SourceDetail = county
    End Sub

End Class
