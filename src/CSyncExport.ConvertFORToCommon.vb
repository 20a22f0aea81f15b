' Converts census rows and document data into the display and linking values used during export.
' ConvertFORToCommon copies one census row into the shared detail record, appends a summary line
' for the person to the event and builds a source-detail string. BuildSuggestedCensusFamilies
' groups the event's persons into suggested families held in _suggestList, naming each through
' PrepareFamily. GetDocLocation builds a comma-separated place string while filling two parallel
' lists of place names and their level types. The remaining functions start events from dates and
' build link dates and keys, and all of this code reads names through the dictionary in _cDict or
' the _months table.
Imports System.Text
Partial Public Class CSyncExport

    ''base on the current select person
    ''Update the census details from FORCensusDetails to
    ''CommonCensusDetails so it can be applicable to all
    ''census views. This routine is used by GetPersonCensusEvents

    Private Sub ConvertFORToCommon(ByRef FORDetails As CBLCensus.FORCensusDetails, _
                                   ByRef commonDetails As CBLCensus.CommonCensusDetails, _
                                   ByRef docevent As DocumentEvent)
        ' Copies the FOR census fields into commonDetails, blanks the fields the FOR layout does
        ' not supply, resolves surname and given name through the dictionary, writes one summary
        ' line for the person into docevent.EventSummary and finally sets SourceDetail. Both
        ' details arguments are changed in place, and SourceDetail is left empty when the source
        ' has no title.
        Dim alist As ArrayList
        Dim smartitle As String = ""
        Dim sMaritalStatus As String = ""
        Dim suMarriage As String = ""

        commonDetails.ID = FORDetails.ID
        commonDetails.PersonID = FORDetails.PersonID
        commonDetails.DocumentID = FORDetails.DocumentID
        commonDetails.DocumentTypeID = FORDetails.DocumentTypeID
        commonDetails.Page = FORDetails.Page.Trim
        commonDetails.Line = FORDetails.Line.Trim
        commonDetails.Day = FORDetails.Day
        commonDetails.Month = FORDetails.Month
        commonDetails.Year = FORDetails.Year

        commonDetails.StreetID = FORDetails.StreetID
        commonDetails.DwellingNo = FORDetails.DwellingNo
        commonDetails.SurnameID = FORDetails.SurnameID
        commonDetails.GivenID = FORDetails.GivenID
        commonDetails.Age = FORDetails.Age
        commonDetails.Sex = FORDetails.Sex
        ' Marriage takes precedence: MartialStatus is copied first and is only replaced when
        ' Marriage holds text.
        commonDetails.MaritalStatus = FORDetails.MartialStatus
        If String.IsNullOrEmpty(FORDetails.Marriage) = False Then
            commonDetails.MaritalStatus = FORDetails.Marriage
        End If
        commonDetails.OccupationID = FORDetails.OccupationID
        commonDetails.Remarks = FORDetails.Remarks
        ' TryParse writes 0 into NationalityID when Nationality is not a whole number, so text
        ' nationalities are not carried over.
        Integer.TryParse(FORDetails.Nationality, commonDetails.NationalityID)
        commonDetails.ReligionID = FORDetails.ReligionID
        commonDetails.BirthPlace = FORDetails.BirthPlace
        commonDetails.Relationship = FORDetails.Relationship
        commonDetails.RelationID = FORDetails.RelationID

        ' Fields with no FOR counterpart are reset so that no value already held in commonDetails
        ' survives for them.
        commonDetails.RoleIsRelation = False
        commonDetails.Role = ""
        commonDetails.ResidenceStreet = ""
        commonDetails.ImmigrationYear = ""
        commonDetails.Naturalization = ""
        commonDetails.ResidenceDate = Nothing
        commonDetails.ResidenceDate2 = Nothing
        commonDetails.ResidenceStreet2 = ""

        commonDetails.BirthYear = FORDetails.DateBirth

        ' ActualSurname and ActualGiven must be set before the summary and the source detail,
        ' since both test them to decide whether the person is named.
        commonDetails.ActualSurname = _cDict.GetDictString(commonDetails.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
        commonDetails.ActualGiven = _cDict.GetDictString(commonDetails.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)

        'to be populated for the next census
        commonDetails.Occupation = ""
        commonDetails.RealEstate = ""
        commonDetails.PersonalEstate = ""
        commonDetails.MarriedYears = ""
        commonDetails.ChildrenBorn = ""
        commonDetails.ChildrenLiving = ""
        commonDetails.MarriageAge = ""
        commonDetails.Own = False

        ' Only the first letter of the trimmed status is used, upper-cased; for example "widowed"
        ' gives "W", and with Sex "M" the summary word becomes "Widower". Letters other than M, S,
        ' W and D leave the word empty.
        If Not String.IsNullOrEmpty(commonDetails.MaritalStatus) Then
            commonDetails.MaritalStatus = commonDetails.MaritalStatus.Trim
            If commonDetails.MaritalStatus.Length > 0 Then
                sMaritalStatus = commonDetails.MaritalStatus.Substring(0, 1).ToUpper
            End If
        End If
        Select Case sMaritalStatus
            Case "M"
                suMarriage = "Married"
            Case "S"
                suMarriage = "Single"
            Case "W"
                If commonDetails.Sex.StartsWith("M") Then
                    suMarriage = "Widower"
                ElseIf commonDetails.Sex.StartsWith("F") Then
                    suMarriage = "Widow"
                Else
                    suMarriage = "Widowed"
                End If
            Case "D"
                suMarriage = "Divorced"
        End Select

        'relation ship
        Dim sExRoles As String
        Dim sName As String
        Dim sOccupation As String
        ' Every branch writes the same ordered fields (name, sex, age, birth token, birthplace,
        ' marital word, and occupation when its id is above 0) followed by a line break, and only
        ' when the person has a given name or a surname; the relationship branch also inserts the
        ' role after the name.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                'family head names are not shown in original document. No relation id
                'ignore the collumn in NSW Household Members
                commonDetails.RelationID = FORDetails.RelationID
                ' For this document type the role is always Household Member, whatever RelationID
                ' holds.
                commonDetails.Role = "Household Member"
                commonDetails.RoleIsRelation = False

                If String.IsNullOrEmpty(commonDetails.ActualGiven) = False Or _
                   String.IsNullOrEmpty(commonDetails.ActualSurname) = False Then
                    sName = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", sName)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                    UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                    UpdateCensusSummary2(docevent.EventSummary, "{0}", suMarriage)

                    If commonDetails.OccupationID > 0 Then
                        sOccupation = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", sOccupation)
                    End If
                    docevent.EventSummary.Append(vbNewLine)
                End If

            Case Else
                commonDetails.RelationID = FORDetails.RelationID
                ' A positive RelationID is looked up as a relationship word and marks the role as
                ' a relation; zero or a negative id falls back to Household Member below.
                If FORDetails.RelationID > 0 Then ' can be a string, id or mixes od word & numbers
                    commonDetails.Role = _cDict.GetDictString(FORDetails.RelationID, CBLDictionary.DictionaryModesEnum.dmRelationship)
                    commonDetails.RoleIsRelation = True

                    If String.IsNullOrEmpty(commonDetails.ActualGiven) = False Or _
                       String.IsNullOrEmpty(commonDetails.ActualSurname) = False Then
                        sName = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", sName)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Role)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                        UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", suMarriage)

                        If commonDetails.OccupationID > 0 Then
                            sOccupation = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            UpdateCensusSummary2(docevent.EventSummary, "{0}", sOccupation)
                        End If
                        docevent.EventSummary.Append(vbNewLine)
                    End If

                Else
                    commonDetails.Role = "Household Member"
                    commonDetails.RoleIsRelation = False

                    If String.IsNullOrEmpty(commonDetails.ActualGiven) = False Or _
                       String.IsNullOrEmpty(commonDetails.ActualSurname) = False Then
                        sName = String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", sName)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Sex)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.Age)
                        'co relate with BMD via linked id of clooz people in census latter
                        UpdateCensusSummary2(docevent.EventSummary, "[b. {0}]", BirthDateToken(commonDetails.PersonID))
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", commonDetails.BirthPlace)
                        UpdateCensusSummary2(docevent.EventSummary, "{0}", suMarriage)

                        If commonDetails.OccupationID > 0 Then
                            sOccupation = _cDict.GetDictString(commonDetails.OccupationID, CBLDictionary.DictionaryModesEnum.dmOccupation)
                            UpdateCensusSummary2(docevent.EventSummary, "{0}", sOccupation)
                        End If
                        docevent.EventSummary.Append(vbNewLine)
                    End If
                End If
        End Select

        commonDetails.SourceDetail = "" '? missing information in import file due to
        '? last line can be more than 1 person
        If _source.SourceTitle = Nothing Then Exit Sub 'nothing to be review this time
        ' The source detail starts with the civil divisions returned by AddCivilDivisions for the
        ' listed level names, then adds page, line, dwelling, family and name, each part except
        ' the name followed by a comma and space.
        Dim sb As New StringBuilder
        alist = New ArrayList
        alist.Add("Village")
        alist.Add("City")
        alist.Add("Township")
        alist.Add("County")
        alist.Add("State")
        sb.Append(AddCivilDivisions(alist))

        ' IIf turns a Nothing value into an empty string so the Length tests below can run;
        ' FamilyNo is not copied from the FOR record, so it keeps whatever value commonDetails
        ' already held.
        commonDetails.Page = IIf(String.IsNullOrEmpty(commonDetails.Page), "", commonDetails.Page).ToString.Trim
        commonDetails.Line = IIf(String.IsNullOrEmpty(commonDetails.Line), "", commonDetails.Line).ToString.Trim
        commonDetails.DwellingNo = IIf(String.IsNullOrEmpty(commonDetails.DwellingNo), "", commonDetails.DwellingNo).ToString.Trim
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
        If Not String.IsNullOrEmpty(commonDetails.DwellingNo) Then
            sb.Append(String.Format("dwelling {0}, ", commonDetails.DwellingNo))
        End If
        If Not String.IsNullOrEmpty(commonDetails.FamilyNo) Then
            sb.Append(String.Format("family {0}, ", commonDetails.FamilyNo))
        End If
        If String.IsNullOrEmpty(commonDetails.ActualGiven) = False Or _
           String.IsNullOrEmpty(commonDetails.ActualSurname) = False Then
            sb.Append(String.Format("{0} {1}", commonDetails.ActualGiven, commonDetails.ActualSurname))
        End If
        smartitle = sb.ToString.Trim
        ' Trim removes the trailing space first, so a trailing separator shows up as a final comma
        ' and is cut off; when a name ends the text there is no comma to cut.
        If smartitle.EndsWith(",") Then
            smartitle = smartitle.Substring(0, smartitle.Length - 1).ToString
        End If

        commonDetails.SourceDetail = smartitle
    End Sub

    ' ok to call before document insert.
    Private Sub PrepareFamily(ByRef family As cFamily)
        ' Derives a display name of the form "Husband / Wife  [New]" from the surnames of members
        ' marked Parent, and only for families whose MRIN is 0 or less; other families keep their
        ' name.
        Dim sHusbandLastName As String = ""
        Dim sWifeLastName As String = ""
        Dim cMember As cFamilyMember
        Dim iParentCount As Integer = 0

        For Each cMember In family
            If cMember.FamilyPsn = "Parent" Then
                iParentCount += 1
                ' The first male parent's surname fills the husband slot and a second male fills
                ' the wife slot if it is still empty; females do the reverse, and parents with any
                ' other sex value fill the husband slot, then the wife slot. Once both slots are
                ' filled later parents are ignored.
                If cMember.Sex = "M" Then
                    'found husband
                    If String.IsNullOrEmpty(sHusbandLastName) Then
                        sHusbandLastName = cMember.Surname
                    ElseIf String.IsNullOrEmpty(sWifeLastName) Then
                        'should not be found wife.
                        sWifeLastName = cMember.Surname
                    End If
                ElseIf cMember.Sex = "F" Then
                    ' found wife
                    If String.IsNullOrEmpty(sWifeLastName) Then
                        sWifeLastName = cMember.Surname
                    ElseIf String.IsNullOrEmpty(sHusbandLastName) Then
                        ' 2nd wife
                        sHusbandLastName = cMember.Surname
                    End If
                Else
                    If String.IsNullOrEmpty(sHusbandLastName) Then
                        sHusbandLastName = cMember.Surname
                    ElseIf String.IsNullOrEmpty(sWifeLastName) Then
                        sWifeLastName = cMember.Surname
                    End If
                End If
            End If
        Next

        ' Missing slots become "Unknown", so a family whose only parent is a male Smith is named
        ' "Smith / Unknown  [New]".
        If String.IsNullOrEmpty(sHusbandLastName) Then sHusbandLastName = "Unknown"
        If String.IsNullOrEmpty(sWifeLastName) Then sWifeLastName = "Unknown"
        'family name is not use in save phase 1
        If family.MRIN <= 0 Then
            'Unknown / Unknown  [New]
            family.FamilyName = String.Format("{0} / {1}  [New]", sHusbandLastName, sWifeLastName, _
                family.MRIN)
        End If
    End Sub

    ''' <summary>
    ''' Replaces _suggestList with families proposed from the event's persons; in vital-only mode it
    ''' returns at once and the previous list is kept. With bForcePageLine the persons are walked in
    ''' page and line order and each HEAD starts a new family; otherwise all qualifying persons form
    ''' a single family.
    ''' </summary>
    Private Sub BuildSuggestedCensusFamilies(ByRef census As DocumentEvent, _
                                             ByVal bForcePageLine As Boolean)
        Dim bInclude As Boolean


        If _bVitalOnlyMode = True Then Exit Sub
        Dim sBMD As String
        Dim oPerson As EventPerson
        Dim oFamily As cFamily = Nothing
        Dim oMember As cFamilyMember
        Dim iLinkID As Integer
        Dim sPL As String
        Dim sPage As String
        Dim sLine As String
        'determine family
        Dim sRole As String
        Dim sFamilyPsn As String
        ' Outer keys are padded pages and inner keys padded lines, and the sorted lists give the
        ' walk order for the page-line pass.
        Dim oPageLines As New SortedList(Of String, SortedList(Of String, EventPerson))
        Dim oLines As New SortedList(Of String, EventPerson)
        Dim iCounter As Integer = 0
        Dim s As String
        Dim iPerson As Integer

        If _cPeople Is Nothing Then 'Feb 23,2016  xx= new cblpeople
            _cPeople = New CBLPeople
        End If
        _suggestList = New cFamilyLists


        If bForcePageLine = True Then
            'page & line are compulsory in the export file.
            'put all persons into the word grid
            For Each oPerson In census.EventPersons
                ' Persons lacking a page or a line are left out of the page-line pass entirely.
                If String.IsNullOrEmpty(oPerson.Page) Then
                    Continue For
                End If
                If String.IsNullOrEmpty(oPerson.Line) Then
                    Continue For
                End If
                sPage = MCommon.PaddedStr(oPerson.Page, 7)
                sLine = MCommon.PaddedStr(oPerson.Line, 7)
                'oPageLines
                If oPageLines.ContainsKey(sPage) Then
                    If oPageLines(sPage).ContainsKey(sLine) Then
                        MessageBox.Show("Error in processing census family members." & vbNewLine & "Same page & line used multiple times.", "Invalid Census Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        oPageLines(sPage).Add(sLine, oPerson)
                    End If
                Else
                    oPageLines.Add(sPage, New SortedList(Of String, EventPerson))
                    oPageLines(sPage).Add(sLine, oPerson)
                End If
            Next

            'Page sorted 
            For Each sPL In oPageLines.Keys
                oLines = oPageLines(sPL)
                For Each s In oLines.Keys
                    oPerson = oLines(s)
                    sRole = oPerson.Role.ToUpper
                    sFamilyPsn = "Child"
                    Select Case True
                        Case sRole.StartsWith("HEAD")
                            'new family
                            'the suggestedList is empty up to now
                            'only suggest 1 family only. There's no lineid as this stage.
                            'use it to link to the current person
                            'if compare by name, 'Brown' can be found quite often.
                            oFamily = New cFamily("Unknown", "Unknown", 0)
                            _suggestList.Add(oFamily)
                    End Select
                    ' Roles are compared upper-cased: HEAD and WIFE become Parent, roles starting
                    ' with SON or DAU become Child unless they contain LAW, and all others are
                    ' left out; for example "SON-IN-LAW" is excluded and "DAUGHTER" is a child.
                    Select Case True
                        Case sRole.StartsWith("HEAD") Or sRole.StartsWith("WIFE")
                            bInclude = True
                            sFamilyPsn = "Parent"
                        Case sRole.StartsWith("SON") And Not sRole.Contains("LAW")
                            bInclude = True
                        Case sRole.StartsWith("DAU") And Not sRole.Contains("LAW")
                            bInclude = True
                        Case Else
                            bInclude = False
                    End Select
                    If bInclude = True And oFamily IsNot Nothing Then
                        iLinkID = 0
                        sBMD = Nothing
                        ' People is scanned in full, so if several entries share the PersonID the
                        ' last one supplies the link id and BMD text; an empty LinkedID counts as
                        ' 0, and a person not found keeps 0 and Nothing.
                        For Each oPerson2 As CBLPeople.Person In People
                            If oPerson.CloozPersonID = oPerson2.PersonID Then
                                iLinkID = Integer.Parse(IIf(String.IsNullOrEmpty(oPerson2.LinkedID), "0", oPerson2.LinkedID))
                                sBMD = _cPeople.GetBMDString(oPerson2)
                            End If
                        Next
                        iPerson = oPerson.CloozPersonID
                        oMember = New cFamilyMember(iPerson.ToString, oPerson.Given, _
                            oPerson.Surname, oPerson.Prefix, oPerson.Suffix, iLinkID, _
                            oPerson.Role, sBMD, sFamilyPsn, oPerson.Sex, False)
                        oFamily.Add(oMember)
                    End If
                Next
            Next

            'the suggestion family name is only used in the selection form.
            'the family name could be the name of a known women, which is povided in the common details.
            'for Sydney should suggest using the SMITH NB or Smythe with other SMITH names
            For Each oFamily In _suggestList 'suggested families
                PrepareFamily(oFamily)
            Next

            ' The list is walked from the end so that removing a family does not shift the indexes
            ' still to be visited; families with one member or none are dropped.
            Dim jFamily As Integer = 0
            jFamily = _suggestList.Count - 1
            Do While jFamily >= 0
                oFamily = _suggestList(jFamily)
                If oFamily.Count <= 1 Then
                    _suggestList.Remove(oFamily)
                End If
                jFamily -= 1
            Loop
        Else

            ' Without page and line, every qualifying person, in event order, goes into one
            ' family, and no HEAD is needed to start it.
            oFamily = New cFamily("Unknown", "Unknown", 0)
            'put the whole page into one big grid, no page line
            For Each oPerson In census.EventPersons
                sRole = oPerson.Role.ToUpper
                sFamilyPsn = "Child"
                Select Case True
                    Case sRole.StartsWith("HEAD") Or sRole.StartsWith("WIFE")
                        bInclude = True
                        sFamilyPsn = "Parent"
                    Case sRole.StartsWith("SON") And Not sRole.Contains("LAW")
                        bInclude = True
                    Case sRole.StartsWith("DAU") And Not sRole.Contains("LAW")
                        bInclude = True
                    Case Else
                        bInclude = False
                End Select
                If bInclude = True Then
                    iLinkID = 0
                    sBMD = Nothing
                    For Each person As CBLPeople.Person In People
                        If oPerson.CloozPersonID = person.PersonID Then
                            iLinkID = Integer.Parse(IIf(String.IsNullOrEmpty(person.LinkedID), "0", person.LinkedID))
                            sBMD = _cPeople.GetBMDString(person)
                        End If
                    Next
                    oMember = New cFamilyMember(oPerson.CloozPersonID.ToString, oPerson.Given, _
                        oPerson.Surname, oPerson.Prefix, oPerson.Suffix, iLinkID, _
                        oPerson.Role, sBMD, sFamilyPsn, oPerson.Sex, False)
                    oFamily.Add(oMember)
                End If
            Next
            ' The family is named and kept only when it has at least two members; otherwise
            ' _suggestList stays empty.
            If oFamily.Count > 1 Then
                'not single person
                PrepareFamily(oFamily)
                _suggestList.Add(oFamily)
            End If
        End If
    End Sub

    '***************************************************************

    Public Function GetDocLocation(ByRef evtLocList As ArrayList,
                                   ByRef evtLocTypes As ArrayList, ByVal doctype As Integer,
                                   ByRef adocument As CBLDoc.Document) As String
        'use a common routine for events and population documents
        'mycode - some events do not use all locations used in document

        Dim sb As New System.Text.StringBuilder
        ' Builds the location text for a document from its dictionary ids, appending each name
        ' used to evtLocList and its level name to evtLocTypes at the same position, so the two
        ' lists stay parallel. Which levels appear depends on numeric ranges of doctype; doctype
        ' 0, 11 to 21 and 127 to 130 return an empty string and add nothing to either list.
        Dim sVillage As String = ""
        Dim sParish As String = ""
        Dim dictvalue As String
        Dim sDocLocation As String
        Dim bRemoveComma As Boolean = True
        'Create a default location for this event

        If doctype = 0 Then
            sDocLocation = ""
        ElseIf doctype > 10 And doctype < 22 Then
            sDocLocation = ""
        ElseIf doctype > 126 And doctype < 131 Then
            sDocLocation = ""
        Else
            'farm id for parish records only, documents only
            If doctype > 46 And doctype < 51 Then
                If adocument.FarmID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.FarmID, CBLDictionary.DictionaryModesEnum.dmFarm).Trim
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("Farm")
                    sb.Append(dictvalue)
                    sb.Append(", ")
                    bRemoveComma = False
                End If
            End If
            'this is was primarily added for earlier TAS BD documents
            'In case of parish record - TAS, village as listed, should go before Parish, 
            'followed by ward (district). For other Australian records - village would
            'appear before ward in Township or Parish(NSW, SA, WA, QLD).
            'if (just records - no documents))
            If doctype = 44 Or (doctype > 21 And doctype < 29) Or doctype = 139 Then 'parish registers and LDS records 
                If adocument.VillageID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.VillageID, CBLDictionary.DictionaryModesEnum.dmVillage).Trim
                    sVillage = dictvalue
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("Village")
                    sb.Append(dictvalue)
                    sb.Append(", ")
                    bRemoveComma = False
                End If
            End If
            'quick fix for TAS marriages
            If (doctype > 21 And doctype < 29) Or doctype = 139 Then 'parish registers 
                If adocument.ParishID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.ParishID, CBLDictionary.DictionaryModesEnum.dmParish).Trim
                    'Parish same as village ? - Yes - don't use it.
                    If dictvalue.ToUpper.Trim <> sVillage.ToUpper.Trim Then
                        evtLocList.Add(dictvalue)
                        sParish = dictvalue
                        evtLocTypes.Add("Parish")
                        sb.Append(dictvalue)
                        sb.Append(", ")
                        bRemoveComma = False
                    End If
                End If
                If adocument.DistrictID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.DistrictID, CBLDictionary.DictionaryModesEnum.dmDistrict).Trim
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("Ward")
                    sb.Append(dictvalue)
                    sb.Append(", ")
                    bRemoveComma = False
                End If
            End If
            '---------------------------------------------
            If adocument.CityID > 0 Then
                dictvalue = _cDict.GetDictString(adocument.CityID, CBLDictionary.DictionaryModesEnum.dmCities).Trim
                ' A city whose name matches the village or the parish already written is skipped,
                ' comparing upper-cased and trimmed text.
                If dictvalue.ToUpper.Trim <> sVillage.ToUpper.Trim And
                    dictvalue.ToUpper.Trim <> sParish.ToUpper.Trim Then
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("City")
                    sb.Append(dictvalue)
                    sb.Append(", ")
                    bRemoveComma = False
                End If
            End If

            ' Township is added for doctype up to 21 and from 29 on, except 139.
            If doctype <= 21 Or doctype >= 29 Then 'events and MIADT doc not civil regs
                If doctype <> 139 Then 'LDS Parish Records Documents 
                    If adocument.TownshipID > 0 Then 'non parish docs
                        dictvalue = _cDict.GetDictString(adocument.TownshipID, CBLDictionary.DictionaryModesEnum.dmTownship).Trim
                        evtLocList.Add(dictvalue)
                        evtLocTypes.Add("Township")
                        sb.Append(dictvalue)
                        sb.Append(", ")
                        bRemoveComma = False
                    End If
                End If
            End If
            ' bRemoveComma is still True only when none of farm, village, parish, ward, city or
            ' township was written; a lone ", " is then added as a placeholder for the missing
            ' lower levels.
            If bRemoveComma Then
                sb.Append(", ")
            End If

            'parish for Victoria parish registrations - now correct parish set in doc document = parish.
            If doctype > 46 And doctype < 51 Then 'parish registers 
                '                If township present -  first comma not removed, (1st comma already present) only add comma if added writing township text.
                If adocument.ParishID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.ParishID, CBLDictionary.DictionaryModesEnum.dmParish).Trim
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("Parish")
                    sb.Append(dictvalue)
                    sb.Append(", ")
                    bRemoveComma = False
                End If
                sb.Append(", ")
            End If
            ' Except for doctype 44 the county slot always adds a trailing ", ", even when
            ' CountyID is 0, so empty county positions remain visible as ", , ".
            If doctype <> 44 Then '44 do not use shire or state, only write country for TAS parish and BDM
                If adocument.CountyID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.CountyID, CBLDictionary.DictionaryModesEnum.dmCounty).Trim
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("County")
                    sb.Append(dictvalue)
                End If
                sb.Append(", ")
            End If
            ' The state is written for doctype up to 21, 44, and from 51 on except 139, followed
            ' by ", " only when a country will follow.
            If doctype <= 21 Or (doctype >= 51 And doctype <> 139) Or doctype = 44 Then '44 - parish registers TAS BDM records only
                If adocument.StateID > 0 Then
                    dictvalue = _cDict.GetDictString(adocument.StateID, CBLDictionary.DictionaryModesEnum.dmState).Trim
                    evtLocList.Add(dictvalue)
                    evtLocTypes.Add("State")
                    sb.Append(dictvalue)
                End If
                If adocument.CountryID > 0 Then
                    sb.Append(", ")
                End If
            End If
            If adocument.CountryID > 0 Then
                dictvalue = _cDict.GetDictString(adocument.CountryID, CBLDictionary.DictionaryModesEnum.dmCountry).Trim
                evtLocList.Add(dictvalue)
                evtLocTypes.Add("Country")
                sb.Append(dictvalue)
            End If
            ' Example: doctype 60 with only a country C builds ", " then ", , " then ", , , C";
            ' the check below removes the first ", ", leaving ", , C". Results made only of these
            ' separator patterns become empty.
            sDocLocation = sb.ToString
            If sDocLocation = ", , " Or sDocLocation = ", , , " Or sDocLocation = ", " Then
                sDocLocation = ""
            End If
            ' Only one leading ", " is removed, so further empty positions stay in the text.
            If sDocLocation.StartsWith(", ") Then
                sDocLocation = sDocLocation.Substring(2, sDocLocation.Length - 2)
            End If
        End If
        GetDocLocation = sDocLocation
    End Function
    ''' <summary>
    ''' Starts an event of the given type from a number holding year times 100 plus month; 0 gives
    ''' an event with all date parts empty. Example: 185003 gives year "1850" and the month name at
    ''' _months(3), so EventDate is that name and the year joined by a space; the day is always
    ''' empty.
    ''' </summary>
    Public Function StartBirthEventFromDate(ByVal iDate As Integer, ByVal etypename As String) As DocumentEvent

        Dim ev As New DocumentEvent
        Dim day As Integer
        Dim year As Integer

        ev.EventPersons = New List(Of EventPerson)
        ev.EventTypeName = etypename
        If iDate = 0 Then
            ev.EventDay = ""
            ev.EventMonth = ""
            ev.EventYear = ""
            ev.EventDate = ""
            Return ev
        End If

        ' Integer division separates the year; the remainder, held in the variable named day, is
        ' the month index into _months.
        year = iDate \ 100
        day = iDate - (year * 100)
        ev.EventDay = ""
        ev.EventMonth = _months(day)
        ev.EventYear = year.ToString
        ev.EventDate = String.Format("{0} {1}", ev.EventMonth, ev.EventYear).Trim

        Return ev
    End Function
    ''' <summary>
    ''' Same event start as the numeric overload, but the trimmed text goes straight into EventDate
    ''' and the day, month and year parts stay empty.
    ''' </summary>
    Public Function StartBirthEventFromDate(ByVal sDate As String, ByVal etypename As String) As DocumentEvent

        Dim ev As New DocumentEvent

        ev.EventPersons = New List(Of EventPerson)
        ev.EventTypeName = etypename
        ev.EventDay = ""
        ev.EventMonth = ""
        ev.EventYear = ""
        ev.EventDate = sDate.Trim

        Return ev
    End Function
    ''' <summary>
    ''' Builds the display date "day month year" from the parts and returns through iCode the link
    ''' key year times 100 plus month; month ids outside 0 to 12 are treated as 0.
    ''' </summary>
    Public Function GetLinkDate(ByVal monID As Integer, _
                                ByVal sDay As String, _
                                ByVal sYear As String, ByRef iCode As Integer) As String
        'dates to link tables use a byte for month monday
        Dim smon As Integer = monID
        Dim sd As String = sDay.Trim
        Dim sy As String = sYear.Trim
        Dim sDate As String

        If smon < 0 Or smon > 12 Then
            smon = 0 'event name cannot be used for linking on date/ links to null year.
        End If

        Dim sb As New StringBuilder
        sb.Append(sd)
        sb.Append(" ")
        sb.Append(_months(smon))
        ' The space after the month is only added for a month id from 1 to 12; the final Trim
        ' removes spaces left at either end by a missing day or year.
        If smon > 0 Then
            sb.Append(" ")
        End If
        ' Example: sYear "1871" and monID 4 give iCode 187104; a year that is not a whole number
        ' leaves iCode at 0, because TryParse writes 0 on failure.
        iCode = 0
        If Integer.TryParse(sy, iCode) Then
            iCode = iCode * 100
            iCode = iCode + smon

        End If
        If sy.Length > 0 Then
            sb.Append(sy)
        End If
        sDate = sb.ToString.Trim
        Return sDate
    End Function


End Class
