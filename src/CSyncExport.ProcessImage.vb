' Turns a linked image record and its participant rows into an exported event and media record,
' and keeps the export's family lists in step with the people being exported. ProcessImage reads
' the shared _image, _linkview, _people and dictionary objects, and on success appends one
' DocumentEvent to _events and leaves the media details in _imageRec. The family routines convert
' people into family members, rebuild _familylist from the external database plus locally kept
' families, and patch RIN and MRIN values in place. CheckVitalUpdates uses the link rows to decide
' whether to reload the linked people and call BuildEvents.
Imports vb = Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Partial Public Class CSyncExport
    ''' <summary>
    ''' Builds one event for the current image and returns False without adding anything in three
    ''' cases: the document type is rejected, no people are loaded, or the file path is a web
    ''' address or longer than 255 characters. Otherwise it adds one EventPerson for each link row
    ''' whose person resolves, appends the event to _events and returns True.
    ''' </summary>
    Private Function ProcessImage() As Boolean
        ' A null DocumentTypeID becomes 0, which matches none of the special document types below.
        Dim doctypeid As Int32 = IIf(IsDBNull(_image.DocumentTypeID), 0, _image.DocumentTypeID)
        If doctypeid = 130 Or doctypeid = 128 Then
            MessageBox.Show("Export of business related photos/maps is not supported.", "Business Photo/Map", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Every link row must resolve to a loaded person, so an absent or empty people list ends
        ' processing before anything is built.
        If _people Is Nothing Then
            Return False
        ElseIf _people.Count = 0 Then
            Return False
        End If
        Dim docevent As DocumentEvent
        Dim docsrc As String = ""
        Dim docPg As Int32 = 0 'Page number
        Dim eventID As Int32 = 99
        Dim evtSrcID As Int32 = 0
        Dim eventyear As String = ""
        Dim evtDate As String = ""
        Dim eyear As String = ""
        Dim evtmonth As Int32 = 0
        Dim eMonthName As String = ""
        Dim emonth As String = ""
        Dim eday As String = ""
        Dim eloc As String = ""
        Dim filecode As String = ""
        Dim srcPersonID As Int32
        Dim cPerson As CBLPeople.Person
        Dim cImageDetail As CBLImage.ImageDetail
        Dim RoleName As String = ""
        Dim SurName As String = ""
        Dim GivenName As String = ""
        Dim pageRange As String = ""
        Dim ActualGiven As String = ""
        Dim ActualSurname As String = ""
        Dim doclibFile As String
        ' The filing reference is shared by the media record and every event person.
        If Not String.IsNullOrEmpty(_image.PhotoFile) Then
            filecode = String.Format("Clooz pers. file #: {0}", _image.PhotoFile)
        End If
        ' These lists are reset for each image; land parcel rows pass them to BuildDocLocation,
        ' type 127 rows replace them with new empty lists, and other types leave them empty.
        _evtLocList = New ArrayList 'Event location
        _evtLocTypes = New ArrayList 'Event location types
        Dim elocations As String = ""
        _docLocation = elocations
        Dim evtperson As New EventPerson
        Dim srcDetail As New StringBuilder
        docevent = New DocumentEvent
        docevent.EventDay = ""
        docevent.EventMonth = ""
        docevent.EventYear = ""
        docevent.EventDate = ""

        ' A null or empty year or day becomes an empty string, so Trim is never called on Nothing.
        eyear = IIf(String.IsNullOrEmpty(_image.Year), "", _image.Year).Trim
        evtmonth = _image.MonthID
        eday = IIf(String.IsNullOrEmpty(_image.Day), "", _image.Day).Trim
        Dim eyr As Int32 = 1000
        Dim eMo As Int32 = 1
        Dim eDayNo As Int32 = 1
        If eyear.Length > 0 Then
            Int32.TryParse(eyear, eyr)
            If eyr > 0 Then
                If eday.Length > 0 Then Int32.TryParse(eday, eDayNo)
                If eDayNo <= 0 Then eDayNo = 1
                If evtmonth > 0 And evtmonth <= 12 Then eMo = evtmonth
            End If
        End If
        Dim lnkformat As Int32
        ' GetLinkDate formats the date from month, day and year; the resulting text becomes both
        ' the event date and the media record's date.
        evtDate = GetLinkDate(evtmonth, eday, eyear, lnkformat)

        docevent.EventDay = eday
        ' MonthID is used directly as the index into _months.
        docevent.EventMonth = _months(evtmonth)
        docevent.EventYear = eyear
        docevent.EventDate = evtDate

        Me._imageRec = New MediaRec
        doclibFile = Image.File
        ' Web addresses end processing here, and local paths over 255 characters cancel the export
        ' with a message that shows the path.
        If doclibFile.ToLower.StartsWith("http") Then
            Return False
        ElseIf doclibFile.Length > 255 Then
            MessageBox.Show("The path to one of your files is too long to export." & vbCrLf & "This export is being cancelled. " & vbCrLf & vbCrLf & doclibFile, "Path to long for export", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If doclibFile.ToLower.StartsWith("http") Then
            Me._imageRec.FilePath = doclibFile
            Me._imageRec.FileName = "<URL>"
        Else
            ' Local paths are split into folder and file name for the media record.
            Me._imageRec.FilePath = Path.GetDirectoryName(doclibFile)
            Me._imageRec.FileName = Path.GetFileName(doclibFile)
        End If
        ' The caption starts as the subject's dictionary text.
        Me._imageRec.Caption = _cDict.GetDictString(_image.SubjectID, CBLDictionary.DictionaryModesEnum.dmSubject)
        Me._imageRec.FDate = docevent.EventDate
        Me._imageRec.FileRef = filecode
        Me._imageRec.Description = ""
        If Not String.IsNullOrEmpty(_image.Description) Then
            srcDetail.Append(_image.Description & ControlChars.CrLf & ControlChars.CrLf)
        End If
        ' Only a positive EventID sets the event type; otherwise EventTypeName keeps the value
        ' DocumentEvent starts with.
        If _image.EventID > 0 Then
            docevent.EventTypeID = _image.EventID
            docevent.EventTypeName = _cDict.GetDictString(_image.EventID, CBLDictionary.DictionaryModesEnum.dmEvent)
        End If
        ' Birth, christening, baptism, death and burial events keep the plain subject caption. Any
        ' other named event type is prefixed: event "Census" with subject "Farm" gives "Census:
        ' Farm", or just "Census" when there is no subject.
        Select Case docevent.EventTypeName.ToUpper
            Case "BIRTH", "CHRISTENING", "BAPTISM"
            Case "DEATH", "BURIAL"
            Case Else
                If Not String.IsNullOrEmpty(docevent.EventTypeName) Then
                    If Not String.IsNullOrEmpty(Me._imageRec.Caption) Then
                        Me._imageRec.Caption = String.Format("{0}: {1}", docevent.EventTypeName, Me._imageRec.Caption)
                    Else
                        Me._imageRec.Caption = docevent.EventTypeName
                    End If
                End If
        End Select

        ' Each row of the sorted link view is one participant. PersonID names the person, and ID
        ' keys the image detail for this document type.
        For Each result As DataRowView In _linkview 'Run through people to be processed
            srcPersonID = result("PersonID")
            eventID = result("ID")
            cImageDetail = _cImage.ImageDetailGet(CType(_image.DocumentTypeID, CBLDoc.DocTypeEnum), eventID)
            ActualGiven = ""
            ActualSurname = ""
            RoleName = ""
            GivenName = ""
            SurName = ""
            pageRange = ""

            ' This collects one participant's text, which is then appended to the shared
            ' srcDetail; srcDetail becomes both the event description and the media description.
            Dim description As New StringBuilder
            cImageDetail.Page = IIf(String.IsNullOrEmpty(cImageDetail.Page), "", cImageDetail.Page).Trim
            cImageDetail.Age = IIf(String.IsNullOrEmpty(cImageDetail.Age), "", cImageDetail.Age)
            SurName = _cDict.GetDictString(cImageDetail.SurnameID, CBLDictionary.DictionaryModesEnum.dmSurname)
            GivenName = _cDict.GetDictString(cImageDetail.GivenID, CBLDictionary.DictionaryModesEnum.dmGiven)
            ' A role takes precedence over age: role "Witness" gives "John Smith, Witness", while
            ' no role and age "42" gives "John Smith, age 42".
            If cImageDetail.RoleID > 0 Then
                RoleName = _cDict.GetDictString(cImageDetail.RoleID, CBLDictionary.DictionaryModesEnum.dmRole)
                description.Append(String.Format("{0} {1}, {2}" & vbCrLf, GivenName, SurName, RoleName))
            Else
                RoleName = ""
                If Not String.IsNullOrEmpty(cImageDetail.Age) Then
                    description.Append(String.Format("{0} {1}, age {2}" & vbCrLf, GivenName, SurName, cImageDetail.Age))
                Else
                    description.Append(String.Format("{0} {1}" & vbCrLf, GivenName, SurName))
                End If
            End If
            If Not String.IsNullOrEmpty(cImageDetail.Remarks) Then
                description.Append(cImageDetail.Remarks & vbCrLf & vbCrLf)
            End If
            ' Only land parcel documents (129) build a location, from the detail's city, county,
            ' state, country, parish and township IDs; district and village are passed as 0.
            Select Case doctypeid
                Case 129 'Land parcel
                    Dim locs As New MCommon.CommonLocs
                    locs.CityID = cImageDetail.CityID
                    locs.CityDesc = "Town"
                    locs.CountryID = cImageDetail.CountryID
                    locs.CountryDesc = "Country"
                    locs.CountyID = cImageDetail.CountyID
                    locs.CountyDesc = "County"
                    locs.DistrictID = 0
                    locs.DistrictDesc = "District"
                    locs.ParishID = cImageDetail.ParishID
                    locs.ParishDesc = "Parish"
                    locs.StateID = cImageDetail.StateID
                    locs.StateDesc = "State"
                    locs.TownshipID = cImageDetail.TownshipID
                    locs.TownshipDesc = "Township"
                    locs.VillageID = 0
                    locs.VillageDesc = "Village"
                    elocations = MCommon.BuildDocLocation(locs, _evtLocList, _evtLocTypes, doctypeid)
                    _docLocation = elocations
                ' Type 127 discards any location, leaving the event without one.
                Case 127
                    elocations = ""
                    _evtLocList = New ArrayList 'Event location
                    _evtLocTypes = New ArrayList 'Event location types
                    _docLocation = elocations
            End Select
            ' The event's location lists are cleared and copied again for every row, so the event
            ' ends up with the locations built for the last processed row.
            docevent.EventLocList.Clear()
            docevent.EventLocTypes.Clear()
            For Each s As String In _evtLocList
                docevent.EventLocList.Add(s)
            Next
            For Each s As String In _evtLocTypes
                docevent.EventLocTypes.Add(s)
            Next
            docevent.EventLocation = elocations

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''' LAND PARCEL INFO
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim streetno As String = ""
            Dim streetname As String = ""
            Dim lrange As String = ""
            Dim ltownship As String = ""
            Dim lsection As String = ""
            Dim llatitude As String = ""
            Dim llongitude As String = ""
            Dim pname As String = ""
            Dim acreage As String = ""
            Dim bShowInBio As Boolean = False
            ' Land parcel details add optional lines. Range, township and section share one line,
            ' and latitude and longitude share another. bShowInBio adds the line break only when a
            ' field on that line was written, e.g. "Range: 4, Section: 12 " followed by a line
            ' break.
            If doctypeid = 129 Then
                If Not String.IsNullOrEmpty(cImageDetail.StreetNo) Then streetno = cImageDetail.StreetNo.Trim
                If cImageDetail.StreetID > 0 Then
                    streetname = _cDict.GetDictString(cImageDetail.StreetID, CBLDictionary.DictionaryModesEnum.dmStreet)
                    description.Append(String.Format("Street: {0} {1}" & vbCrLf, streetno, streetname))
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Range) Then
                    lrange = cImageDetail.Range
                    description.Append(String.Format("Range: {0}, ", lrange))
                    bShowInBio = True
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Township) Then
                    ltownship = cImageDetail.Township
                    description.Append(String.Format("Township: {0}, ", ltownship))
                    bShowInBio = True
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Section) Then
                    lsection = cImageDetail.Section
                    description.Append(String.Format("Section: {0} ", lsection))
                    bShowInBio = True
                End If
                If bShowInBio Then
                    description.Append(vbCrLf)
                    bShowInBio = False
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Latitude) Then
                    llatitude = cImageDetail.Latitude
                    description.Append(String.Format("Latitude: {0}, ", llatitude))
                    bShowInBio = True
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Longtitude) Then
                    llongitude = cImageDetail.Longtitude
                    description.Append(String.Format("Longitude: {0} ", llongitude))
                    bShowInBio = True
                End If
                If bShowInBio Then
                    description.Append(vbCrLf)
                    bShowInBio = False
                End If
                If cImageDetail.PlaceID > 0 Then
                    pname = _cDict.GetDictString(cImageDetail.PlaceID, CBLDictionary.DictionaryModesEnum.dmPlace)
                    description.Append(String.Format("Place name: {0} " & vbCrLf, pname))
                End If
                If Not String.IsNullOrEmpty(cImageDetail.Acres) Then
                    acreage = cImageDetail.Acres
                    description.Append(String.Format("Acres: {0} " & vbCrLf, acreage))
                End If
            End If


            ' The text is appended before the person lookup, so a row whose person cannot be found
            ' still contributes to the description.
            srcDetail.Append(description.ToString)

            ' pageRange is "Page " plus the trimmed page, e.g. "Page 17"; the Trim removes the two
            ' trailing spaces added by the format.
            If Not String.IsNullOrEmpty(cImageDetail.Page) Then
                pageRange = String.Format("Page {0}  ", cImageDetail.Page.Trim)
            End If
            pageRange = pageRange.Trim
            Dim i As Int32

            ' GetPeopleIndex returns -1 when the person is not in _people; that row is reported
            ' and skipped without adding an event person.
            i = GetPeopleIndex(srcPersonID)
            If i > -1 Then
                cPerson = _people(i)
            Else
                MessageBox.Show("Error in processing event participants." & vbCrLf & "Person could not be found.", "Event Processing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Continue For
            End If
            evtperson = New EventPerson
            evtperson.CloozPersonID = cPerson.PersonID
            evtperson.Given = cPerson.Given
            evtperson.Surname = cPerson.Surname
            evtperson.Prefix = cPerson.Prefix
            evtperson.Suffix = cPerson.Suffix
            evtperson.FilingRef = filecode
            ' ActualGiven and ActualSurname hold the names as written in this record, looked up
            ' from the detail's dictionary IDs, alongside the person's stored names.
            Dim actgvnid As Int32 = IIf(IsDBNull(cImageDetail.GivenID), 0, cImageDetail.GivenID)
            evtperson.ActualGiven = _cDict.GetDictString(actgvnid, CBLDictionary.DictionaryModesEnum.dmGiven)
            actgvnid = IIf(IsDBNull(cImageDetail.SurnameID), "", cImageDetail.SurnameID)
            evtperson.ActualSurname = _cDict.GetDictString(actgvnid, CBLDictionary.DictionaryModesEnum.dmSurname)
            evtperson.IncAKANote = False
            evtperson.IncAltName = False
            evtperson.RoleID = cImageDetail.RoleID
            evtperson.Role = RoleName
            evtperson.RelationalRole = False
            evtperson.Page = cImageDetail.Page
            If Not String.IsNullOrEmpty(cImageDetail.Remarks) Then evtperson.Remarks = cImageDetail.Remarks
            ' With no page, the source detail is empty and is included only when a source with a
            ' positive ID is set. A page sets the detail text and leaves the include flag as
            ' EventPerson sets it.
            If String.IsNullOrEmpty(pageRange) Then
                evtperson.SrcDetail.SourceDetail = ""
                evtperson.SrcDetail.IncSrcDetail = (Me.Source.SourceID > 0)
            Else
                evtperson.SrcDetail.SourceDetail = pageRange
            End If
            evtperson.AKANote = ""
            ' GetIncAltName receives the filled-in person, so it runs after the stored and actual
            ' names are set.
            evtperson.IncAltName = GetIncAltName(evtperson)

            ' Every participant is marked primary.
            evtperson.Primary = True
            ' The image description doubles as each person's source comment; without one, the
            ' comment is cleared and excluded.
            If Not String.IsNullOrEmpty(_image.Description) Then
                evtperson.SrcDetail.SourceDetailComment = _image.Description
            Else
                evtperson.SrcDetail.IncSrcComment = False
                evtperson.SrcDetail.SourceDetailComment = ""
            End If
            docevent.EventPersons.Add(evtperson)

        Next
        ' The event and the media record get the same accumulated text for all rows.
        docevent.EventDesc = srcDetail.ToString
        Me._imageRec.Description = srcDetail.ToString
        Me._events.Add(docevent)
        Return True
    End Function
    ''' <summary>
    ''' Splits a comma-separated location into eloc and keeps empty fields in place: "A,,B" adds
    ''' "A", "", "B". A leading comma adds an empty first entry, and a trailing comma adds nothing
    ''' after the last field. An empty or null location adds one empty string. Entries are appended
    ''' to whatever eloc already holds.
    ''' </summary>
    Private Sub GetLocList(ByVal location As String, ByRef eloc As ArrayList)
        Dim commapos As Int32
        If String.IsNullOrEmpty(location) Then
            eloc.Add("")
        Else
            commapos = (location.IndexOf(","))
            While location.Length > 0
                If commapos = 0 Then ' Empty entry
                    eloc.Add("")
                    location = location.Remove(0, commapos + 1)
                ElseIf commapos = -1 Then
                    eloc.Add(location)
                    ' Remove(0) empties the string, which ends the loop.
                    location = location.Remove(0)
                Else
                    eloc.Add(location.Substring(0, commapos))
                    location = location.Remove(0, commapos + 1)
                End If
                commapos = location.IndexOf(",")
            End While
        End If

    End Sub
    ''' <summary>
    ''' Converts a person into a cFamilyMember and adds it to Family. A PersonID that does not parse
    ''' as an integer adds nothing, and a non-numeric LinkedID becomes 0.
    ''' </summary>
    Friend Sub AddPersonToFamily(ByRef Family As cFamily, ByRef aperson As CBLPeople.Person)
        Dim templist As cFamilyMember
        Dim position As Int32 = -1
        Dim id As Int32 = 0
        Dim linkedid As Int32 = 0
        ' _cPeople is created on demand because the member needs its GetBMDString text.
        If _cPeople Is Nothing Then _cPeople = New CBLPeople
        If Int32.TryParse(aperson.PersonID, id) Then
            If Not Int32.TryParse(aperson.LinkedID, linkedid) Then linkedid = 0
            templist = New cFamilyMember(id.ToString, aperson.Given, aperson.Surname, aperson.Prefix, aperson.Suffix, linkedid, aperson.Role, _cPeople.GetBMDString(aperson), aperson.FamilyPsn, aperson.Sex, False)
            position = Family.Add(templist)
        End If
    End Sub
    ''' <summary>
    ''' With a positive RIN and an external database, adds only the one person fetched by that
    ''' linked ID, given PersonID -1 and no role. Otherwise adds every loaded person flagged
    ''' IncFamily.
    ''' </summary>
    Friend Sub AddPersonsToFamily(ByRef family As cFamily, Optional ByVal RIN As Int32 = -1)
        Dim aperson As CBLPeople.Person
        If RIN > 0 And Not ExternalDB Is Nothing Then
            aperson = Me.ExternalDB.GetPersonByLinkedID(RIN.ToString)
            aperson.PersonID = -1
            aperson.Role = ""
            Me.AddPersonToFamily(family, aperson)
        Else
            For Each aperson In Me.People
                If aperson.IncFamily Then Me.AddPersonToFamily(family, aperson)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the index that _familylist.Add reports for the new family.
    ''' </summary>
    Friend Function AddFamilyToList(ByRef family As cFamily) As Int32
        Dim position As Int32 = -1
        position = _familylist.Add(CType(family, cFamily))
        Return position
    End Function
    ''' <summary>
    ''' Copies the document role and person ID onto each family member whose RIN equals a loaded
    ''' person's LinkedID. If several people match, the last one wins, and a non-numeric PersonID
    ''' leaves CloozID at 0.
    ''' </summary>
    Friend Sub FillinFamilyList()
        Dim modified As Boolean
        Dim family As cFamily
        Dim familymember As cFamilyMember
        Dim aperson As CBLPeople.Person
        For Each family In Me.FamilyList
            For Each familymember In family
                modified = False
                For Each aperson In Me.People
                    If familymember.RIN.ToString = aperson.LinkedID Then
                        familymember.DocumentRole = aperson.Role
                        Int32.TryParse(aperson.PersonID, familymember.CloozID)
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the family list in four steps. Families with MRIN 0 are kept after their members'
    ''' RINs are synced with the people's LinkedIDs. The list is then replaced with families from
    ''' the external database, those are filled in, and finally the kept families are appended.
    ''' </summary>
    Friend Sub BuildFamilies()
        Dim tempfamiliies As New cFamilyLists
        If _familylist IsNot Nothing Then
            For Each family As cFamily In _familylist
                If family.MRIN = 0 Then
                    For Each familymember As cFamilyMember In family
                        For Each person As CBLPeople.Person In _people
                            ' Members are matched to people by person ID. A differing non-empty
                            ' LinkedID replaces the RIN, and an empty LinkedID clears a positive
                            ' RIN; either change sets _bFamiliesModified.
                            If familymember.CloozID.ToString = person.PersonID Then
                                If Not String.IsNullOrEmpty(person.LinkedID) And Not person.LinkedID = familymember.RIN.ToString Then
                                    _bFamiliesModified = True
                                    Int32.TryParse(person.LinkedID, familymember.RIN)
                                ElseIf String.IsNullOrEmpty(person.LinkedID) And familymember.RIN > 0 Then
                                    familymember.RIN = 0
                                    _bFamiliesModified = True
                                End If
                            End If
                        Next
                    Next
                    tempfamiliies.Add(family)
                End If
            Next
        End If
        _familylist = New cFamilyLists
        If Not Me.ExternalDB Is Nothing Then Me.ExternalDB.AddFamiliesToList(Me)
        ' FillinFamilyList runs before the kept families are appended, so only the externally
        ' loaded families get roles and IDs from RIN matches.
        Me.FillinFamilyList()
        If tempfamiliies.Count > 0 Then
            For Each family As cFamily In tempfamiliies
                _familylist.Add(family)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sets the RIN of every member, in any family, whose CloozID matches. Empty, non-numeric or
    ''' negative inputs become 0, so an empty CloozID matches members whose CloozID is 0.
    ''' </summary>
    Friend Sub UpdateRINSbyCloozID(ByVal CloozID As String, ByVal RIN As String)
        Dim intCloozID As Int32 = 0
        Dim intRIN As Int32 = 0
        If Not String.IsNullOrEmpty(CloozID) Then
            Int32.TryParse(CloozID, intCloozID)
            If intCloozID < 0 Then intCloozID = 0
        End If
        If Not String.IsNullOrEmpty(RIN) Then
            Int32.TryParse(RIN, intRIN)
            If intRIN < 0 Then intRIN = 0
        End If
        Dim family As cFamily
        Dim familymember As cFamilyMember
        If Not _familylist Is Nothing Then
            For Each family In _familylist
                For Each familymember In family
                    If familymember.CloozID = intCloozID Then familymember.RIN = intRIN
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Gives an MRIN to each family still lacking one whose Parent members include both the husband
    ''' and wife RINs. For example, husband "12", wife "15" and MRIN "7" set 7 on a family holding
    ''' Parent members with RINs 12 and 15. Inputs that are empty, non-numeric or negative count as
    ''' 0.
    ''' </summary>
    Friend Sub UpdateMRIN(ByVal idirHusb As String, ByVal idirWife As String, ByVal MRIN As String)
        Dim iHusb As Int32 = 0
        Dim iWife As Int32 = 0
        Dim iMRIN As Int32 = 0
        If Not String.IsNullOrEmpty(idirHusb) Then
            Int32.TryParse(idirHusb, iHusb)
            If iHusb < 0 Then iHusb = 0
        End If
        If Not String.IsNullOrEmpty(idirWife) Then
            Int32.TryParse(idirWife, iWife)
            If iWife < 0 Then iWife = 0
        End If
        If Not String.IsNullOrEmpty(MRIN) Then
            Int32.TryParse(MRIN, iMRIN)
            If iMRIN < 0 Then iMRIN = 0
        End If

        Dim family As cFamily
        Dim familymember As cFamilyMember
        Dim bHusb As Boolean = False
        Dim bWife As Boolean = False
        For Each family In _familylist
            If family.MRIN <= 0 Then
                ' The flags are reset for each family, so parents found in one family do not carry
                ' over to the next.
                bHusb = False
                bWife = False
                For Each familymember In family
                    If familymember.RIN = iHusb And familymember.FamilyPsn = "Parent" Then bHusb = True
                    If familymember.RIN = iWife And familymember.FamilyPsn = "Parent" Then bWife = True
                    If bHusb And bWife Then family.MRIN = iMRIN
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' The first person whose PersonID equals cloozid decides the result through its Include flag;
    ''' no match returns False.
    ''' </summary>
    Friend Function IsActivePerson(ByVal cloozid As Int32) As Boolean
        Dim cperson As CBLPeople.Person
        Dim i As Int32
        For i = 0 To People.Count - 1
            cperson = People.Item(i)
            If cloozid.ToString = cperson.PersonID Then
                If cperson.Include Then
                    Return True
                ElseIf Not cperson.Include Then
                    Return False
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Decides whether linked people need reloading and events rebuilding. A row flagged Details =
    ''' 1 with any empty birth, marriage or death date triggers it. Birth, death, marriage and
    ''' funeral record types trigger it whenever the first table has at least one row.
    ''' </summary>
    Friend Sub CheckVitalUpdates(ByRef linkDS As DataSet, ByRef doc As CBLDoc.Document)
        Dim haschanged As Boolean
        Dim bDetails As Boolean
        Dim d1 As String
        Dim d2 As String
        Dim d3 As String
        Dim p1 As Int32
        Dim did As Int32
        Dim eventid As Int32
        Dim ldateint As Int32 = 0
        Dim ldate As String
        Dim moth As Int32 = doc.Month
        Dim day As String = IIf(String.IsNullOrEmpty(doc.Day), "", doc.Day)
        Dim year As String = IIf(String.IsNullOrEmpty(doc.Year), "", doc.Year)
        ldate = GetLinkDate(moth, day, year, ldateint)
        haschanged = False
        Dim p As CBLPeople.Person
        Dim x As DataRowView
        If linkDS.Tables.Count > 0 Then
            For Each row As DataRow In linkDS.Tables(0).Rows
                d1 = MCommon.SetToString(row("Birth/Baptism Date"))
                d2 = MCommon.SetToString(row("Marriage Date"))
                d3 = MCommon.SetToString(row("Death/Burial Date"))
                bDetails = IIf(row("Details") = 1, True, False)
                p1 = row("PersonID")
                did = row("DocumentID")
                eventid = row("ID")
                If String.IsNullOrEmpty(d1) And bDetails Then haschanged = True
                If String.IsNullOrEmpty(d2) And bDetails Then haschanged = True
                If String.IsNullOrEmpty(d3) And bDetails Then haschanged = True

                If doc.DocumentTypeID = CBLDoc.DocTypeEnum.dtBirthRecord Then
                    haschanged = True
                End If
                If doc.DocumentTypeID = CBLDoc.DocTypeEnum.dtDeathRecord Then
                    haschanged = True
                End If
                If doc.DocumentTypeID = CBLDoc.DocTypeEnum.dtMarriageRecord Then
                    haschanged = True
                End If
                If doc.DocumentTypeID = CBLDoc.DocTypeEnum.dtFuneralRecord Then
                    haschanged = True
                End If
            Next
            If haschanged Then
                Dim bSuccess As Boolean = True

                ' The business objects are replaced and the given link data and document stored,
                ' so the reload works from fresh objects and the caller's data.
                _cDoc = New CBLDoc
                _cCen = New CBLCensus
                _cPeople = New CBLPeople
                _cDict = New CBLDictionary
                _cImage = New CBLImage
                _linkdataset = linkDS
                _document = doc
                _linkview = LoadSortedView(_linkdataset, _doctype)
                ' Each linked person is loaded by PersonGet, has titles stripped from the given
                ' name, has sex cleared and is marked for inclusion before AddPerson.
                For Each x In _linkview
                    p1 = x("PersonID")
                    p = _cPeople.PersonGet(p1)
                    p.Given = _cPeople.GivenNameSansTitles(p)
                    p.Sex = ""
                    p.Include = True
                    Me.AddPerson(p)
                Next

                bSuccess = Me.BuildEvents()
            End If
        End If
    End Sub

End Class
