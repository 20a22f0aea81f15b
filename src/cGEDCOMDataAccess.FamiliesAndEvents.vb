' Builds family records for a sync export from the GEDCOM-backed DataSet, and turns document
' events into GEDCOM event structures with witnesses, citations, media and notes.
' AddFamiliesToList walks every person in the export and reads first the families they are a child
' of, then the families they are a spouse in. For each family it resolves the spouses through
' GetExternalPersonByID and adds the children through AddChildrenToFamily. A dictionary keyed by
' family number keeps each family from being added more than once. The reader helpers query
' tblChildren and strip the 'F' and 'I' prefixes the tables store on family and individual IDs.
' ExportEvent maps an event type to a GEDCOM tag, lets AdjustDescription move the description
' text, then adds witnesses, a citation filled by AddCitationDetail, media through overridable
' hooks, and one combined note.
Option Explicit On

Imports System.Text

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess




    ''' <summary>
    ''' Returns the child links of one family as a reader over detached copies of the matching
    ''' tblChildren rows, with ID prefixes removed. An empty or Nothing mrin returns Nothing rather
    ''' than an empty reader, so callers must check for Nothing before reading.
    ''' </summary>
    Public Function GetReaderForChildren(ByVal mrin As String) As IDataReader
        Dim row, newrow As DataRow
        Dim rowarray() As DataRow
        Dim strSQL As String
        If String.IsNullOrEmpty(mrin) Then
            Return Nothing
        End If

        Dim reader As DataTableReader

        ' Clone copies the schema only, so the rows added below are independent of the DataSet and
        ' changing them does not touch tblChildren.
        Dim newtab As DataTable = dsDataSet.Tables("tblChildren").Clone
        ' The table stores family IDs with an 'F' prefix, so mrin "12" becomes the filter IDMR =
        ' 'F12'.
        strSQL = "IDMR = 'F" & mrin & "'"
        rowarray = dsDataSet.Tables("tblChildren").Select(strSQL)
        For Each row In rowarray
            newrow = newtab.NewRow
            newrow("IDCR") = row("IDCR")
            ' Replace removes every 'F' (or every 'I' for IDIR), so "F12" becomes "12" and "I34"
            ' becomes "34"; callers convert these columns straight to numbers.
            newrow("IDMR") = row("IDMR").Replace("F", "")
            newrow("IDIR") = row("IDIR").Replace("I", "")
            newtab.Rows.Add(newrow)
        Next
        reader = newtab.CreateDataReader
        Return reader
    End Function

    ''' <summary>
    ''' Same as GetReaderForChildren but filters on the child side: it lists every family in which
    ''' individual idir is a child, which AddFamiliesToList uses to find a person's parents'
    ''' families.
    ''' </summary>
    Public Function GetReaderForParents(ByVal idir As String) As IDataReader
        Dim row, newrow As DataRow
        Dim rowarray() As DataRow
        Dim strSQL As String

        If String.IsNullOrEmpty(idir) Then
            Return Nothing
        End If

        Dim reader As DataTableReader
        Dim newtab As DataTable = dsDataSet.Tables("tblChildren").Clone

        ' Individual IDs are stored with an 'I' prefix, so idir "34" filters on IDIR = 'I34'.
        strSQL = "IDIR = 'I" & idir & "'"
        rowarray = dsDataSet.Tables("tblChildren").Select(strSQL)

        For Each row In rowarray
            newrow = newtab.NewRow
            newrow("IDCR") = row("IDCR")
            newrow("IDMR") = row("IDMR").Replace("F", "")
            newrow("IDIR") = row("IDIR").Replace("I", "")
            newtab.Rows.Add(newrow)
        Next
        reader = newtab.CreateDataReader
        Return reader
    End Function

    ''' <summary>
    ''' Looks up family mrin in tblFamilies and returns both spouses' IDs and names through the
    ''' ByRef arguments. The result is True when at least one family row matched. A spouse with an
    ''' empty ID column gets ID 0, surname "unknown" and an empty given name. When several rows
    ''' match, the last row's values are left in the arguments.
    ''' </summary>
    Private Function getMRdetails(ByVal mrin As Integer,
                                  ByRef idirHusb As Integer, ByRef snameHusb As String, ByRef gnameHusb As String,
                                  ByRef idirWife As Integer, ByRef snameWife As String, ByRef gnameWife As String) As Boolean
        Dim ptab As DataTable
        Dim rows() As DataRow
        Dim wrow As DataRow
        Dim IDIR As String
        Dim bResult As Boolean
        Dim rowsPerson() As DataRow
        Dim rowPerson As DataRow

        bResult = False

        ptab = dsDataSet.Tables("tblPeople")
        ' Integer mrin 12 gives the filter IDMR = 'F12'.
        rows = dsDataSet.Tables("tblFamilies").Select("IDMR = 'F" & mrin & "'")
        For Each wrow In rows
            bResult = True
            If String.IsNullOrEmpty(wrow("IDIRHusb").ToString) Then
                idirHusb = 0
                snameHusb = "unknown"
                gnameHusb = ""
            Else
                ' Stripping 'I' from "I34" leaves "34", which is converted to the Integer 34 on
                ' assignment.
                idirHusb = wrow("IDIRHusb").Replace("I", "")
                snameHusb = ""
                IDIR = wrow("IDIRHusb").ToString.Replace("I", "")
                ' tblPeople is keyed by LinkedID with neither an 'I' nor a 'P' prefix, so both are
                ' removed before building the numeric filter, e.g. "LinkedID = 34".
                IDIR = IDIR.Replace("P", "")
                rowsPerson = ptab.Select("LinkedID = " & IDIR)
                ' When several people share the LinkedID, the last one wins. When none match, the
                ' surname stays "" and the given name keeps whatever value the caller passed in.
                For Each rowPerson In rowsPerson
                    snameHusb = rowPerson("Surname").ToString
                    gnameHusb = rowPerson("Given").ToString
                Next
            End If

            If String.IsNullOrEmpty(wrow("IDIRWife").ToString) Then
                idirWife = 0
                snameWife = "unknown"
                gnameWife = ""
            Else
                idirWife = wrow("IDIRWife").Replace("I", "")
                snameWife = ""
                IDIR = wrow("IDIRWife").ToString.Replace("I", "")
                IDIR = IDIR.Replace("P", "")
                rowsPerson = ptab.Select("LinkedID = " & IDIR)
                For Each rowPerson In rowsPerson
                    snameWife = rowPerson("Surname").ToString
                    gnameWife = rowPerson("Given").ToString
                Next
            End If

        Next

        Return bResult
    End Function

    ''' <summary>
    ''' Adds one cFamilyMember with role "Child" for each child link of family mrin. A child for
    ''' which GetExternalPersonByID returns False is skipped.
    ''' </summary>
    Private Sub AddChildrenToFamily(ByRef family As cFamily, ByVal mrin As Integer)
        Dim reader As DataTableReader
        Dim idir As Integer
        Dim mem As cFamilyMember
        Dim sbRemarks As StringBuilder
        Dim ChildPerson As CBLPeople.Person
        Dim bFirstField As Boolean

        'now loop through all children for this family
        reader = GetReaderForChildren(mrin.ToString)
        If reader Is Nothing Then
            Exit Sub
        Else
            Do While reader.Read
                idir = reader("IDIR")
                ChildPerson = New CBLPeople.Person
                ' The reader's IDIR column already has its 'I' prefix removed, so the person
                ' lookup receives the plain number.
                ChildPerson.LinkedID = idir.ToString

                If GetExternalPersonByID(ChildPerson) Then
                    ' Remarks are comma-separated year tags. For birth "1850", no marriage year
                    ' and death "1901", the text is "b: 1850, d: 1901". bFirstField records
                    ' whether a separator is needed before the next tag.
                    bFirstField = False
                    sbRemarks = New StringBuilder
                    If ChildPerson.BirthYear.Length > 0 Then
                        sbRemarks.Append(String.Format("b: {0}", ChildPerson.BirthYear))
                        bFirstField = True
                    End If
                    If ChildPerson.MarriageYear.Length > 0 Then
                        If bFirstField Then
                            sbRemarks.Append(", ")
                        End If
                        sbRemarks.Append(String.Format("m: {0}", ChildPerson.MarriageYear))
                        bFirstField = True
                    End If
                    If ChildPerson.DeathYear.Length > 0 Then
                        If bFirstField Then
                            sbRemarks.Append(", ")
                        End If
                        sbRemarks.Append(String.Format("d: {0}", ChildPerson.DeathYear))
                    End If
                    mem = New cFamilyMember(ChildPerson.PersonID, ChildPerson.Given, ChildPerson.Surname, ChildPerson.Prefix, ChildPerson.Suffix, idir, "", sbRemarks.ToString, "Child", ChildPerson.Sex, True)
                    mem.ExistingFamMember = True
                    family.Add(mem)
                End If
            Loop
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Families are built from two sources in order: parent links from tblChildren, then marriage
    ''' records. Each family gets its parents as members, then its children.
    ''' </summary>
    Public Overridable Sub AddFamiliesToList(ByRef SyncExport As CSyncExport) Implements IExtDataAccess.AddFamiliesToList
        'This function adds families to the person list.  The idea is that for each person, see if they have any
        'families, and if so, pull that information from the database.  Also, make sure that each family is only
        'pulled once.  There could also be children with more than one family.  If a child has been pulled into a family, 
        'then don't add that child to the child list.

        Dim dictAddedFamilies As New Dictionary(Of Integer, Integer)
        ' dictAddedFamilies maps a family number to its index in SyncExport.FamilyList. Checking
        ' it before building keeps a family that is shared by several people, or found by both
        ' passes, from being added twice.
        Dim mrin As Integer
        Dim family As cFamily
        Dim added As Boolean
        Dim reader As DataTableReader
        Dim sbRemarks As StringBuilder
        Dim person As CBLPeople.Person
        Dim mem As cFamilyMember
        Dim idirHusb As Integer, snameHusb As String, gnameHusb As String
        Dim idirWife As Integer, snameWife As String, gnameWife As String
        Dim husb_person, wife_person As CBLPeople.Person
        Dim newfamindex As Integer
        Dim husb_name, wife_name As String
        Dim idirHusband, idirMarriageWife As Integer
        Dim husb_surname, wife_surname As String
        Dim husb_given, wife_given As String
        Dim source_husb As CBLPeople.Person, source_wife As CBLPeople.Person

        'Loop through each person in list
        For Each person In SyncExport.People
            If Not String.IsNullOrEmpty(person.LinkedID) Then
                'loop through each parent record
                'If any.
                reader = GetReaderForParents(person.LinkedID)
                If reader IsNot Nothing Then
                    Do While reader.Read
                        ' IDMR comes from GetReaderForParents with its 'F' removed, so "12"
                        ' converts to the Integer 12 that is used as the dictionary key.
                        mrin = reader("IDMR")
                        If Not dictAddedFamilies.ContainsKey(mrin) Then
                            husb_name = ""
                            wife_name = ""
                            ' When getMRdetails finds no family row, nothing is added and mrin is
                            ' not recorded, so the family number is looked up again if another
                            ' person links to it.
                            If getMRdetails(mrin, idirHusb, snameHusb, gnameHusb, idirWife, snameWife, gnameWife) Then
                                ' An idirHusb of 0 means no husband is recorded; only a positive
                                ' ID triggers the person lookup and, further down, a parent
                                ' member.
                                If idirHusb > 0 Then
                                    source_husb = New CBLPeople.Person
                                    source_husb.LinkedID = idirHusb
                                    GetExternalPersonByID(source_husb)
                                    husb_name = String.Format("{0} {1} {2} {3}", source_husb.Prefix, source_husb.Given, source_husb.Surname, source_husb.Suffix).Trim
                                End If
                                If idirWife > 0 Then
                                    source_wife = New CBLPeople.Person
                                    source_wife.LinkedID = idirWife
                                    GetExternalPersonByID(source_wife)
                                    wife_name = String.Format("{0} {1} {2} {3}", source_wife.Prefix, source_wife.Given, source_wife.Surname, source_wife.Suffix).Trim
                                End If
                                ' The family's surnames come from getMRdetails (tblPeople), while
                                ' each member's names come from the GetExternalPersonByID lookup.
                                family = New cFamily(snameHusb, snameWife, mrin)
                                family.ExistingFamily = True
                                ' source_husb is read only under the same idirHusb > 0 guard that
                                ' created it above, so the two conditions must stay in step; the
                                ' wife's block follows the same rule.
                                If idirHusb > 0 Then
                                    added = False
                                    ' Uses the same remark format as AddChildrenToFamily, e.g. "b:
                                    ' 1820, m: 1845".
                                    sbRemarks = New StringBuilder
                                    If source_husb.BirthYear.Length > 0 Then
                                        sbRemarks.Append(String.Format("b: {0}", source_husb.BirthYear))
                                        added = True
                                    End If
                                    If source_husb.MarriageYear.Length > 0 Then
                                        If added Then
                                            sbRemarks.Append(", ")
                                        End If
                                        sbRemarks.Append(String.Format("m: {0}", source_husb.MarriageYear))
                                        added = True
                                    End If
                                    If source_husb.DeathYear.Length > 0 Then
                                        If added Then
                                            sbRemarks.Append(", ")
                                        End If
                                        sbRemarks.Append(String.Format("d: {0}", source_husb.DeathYear))
                                    End If
                                    mem = New cFamilyMember(source_husb.PersonID, source_husb.Given, source_husb.Surname,
                                                            source_husb.Prefix, source_husb.Suffix, idirHusb, "",
                                                            sbRemarks.ToString, "Parent", source_husb.Sex, True)
                                    mem.ExistingFamMember = True
                                    family.Add(mem)
                                End If
                                If idirWife > 0 Then
                                    added = False
                                    sbRemarks = New StringBuilder
                                    If source_wife.BirthYear.Length > 0 Then
                                        sbRemarks.Append(String.Format("b: {0}", source_wife.BirthYear))
                                        added = True
                                    End If
                                    If source_wife.MarriageYear.Length > 0 Then
                                        If added Then
                                            sbRemarks.Append(", ")
                                        End If
                                        sbRemarks.Append(String.Format("m: {0}", source_wife.MarriageYear))
                                        added = True
                                    End If
                                    If source_wife.DeathYear.Length > 0 Then
                                        If added Then
                                            sbRemarks.Append(", ")
                                        End If
                                        sbRemarks.Append(String.Format("d: {0}", source_wife.DeathYear))
                                    End If
                                    mem = New cFamilyMember(source_wife.PersonID, source_wife.Given, source_wife.Surname,
                                                            source_wife.Prefix, source_wife.Suffix, idirWife, "",
                                                            sbRemarks.ToString, "Parent", source_wife.Sex, True)
                                    mem.ExistingFamMember = True
                                    family.Add(mem)
                                End If
                                ' Children are added after both parents, so each family's member
                                ' list holds its parents first.
                                AddChildrenToFamily(family, mrin)
                                ' The index returned by FamilyList.Add is stored under the family
                                ' number, which marks the family as done for the rest of the loop
                                ' over people.
                                newfamindex = SyncExport.FamilyList.Add(family)
                                dictAddedFamilies.Add(mrin, newfamindex)
                            End If
                        End If
                    Loop
                    reader.Close()
                End If
                'loop through marriage records
                reader = GetReaderForMarriages(person.LinkedID)
                If reader IsNot Nothing Then
                    Do While reader.Read
                        mrin = reader("IDMR")
                        If Not dictAddedFamilies.ContainsKey(mrin) Then
                            ' A spouse column that does not parse as an integer, for example an
                            ' empty one, is treated as 0, meaning no spouse on that side.
                            If Not Integer.TryParse(reader("IDIRHusb"), idirHusband) Then
                                idirHusband = 0
                            End If
                            If Not Integer.TryParse(reader("IDIRWife"), idirMarriageWife) Then
                                idirMarriageWife = 0
                            End If

                            husb_name = ""
                            wife_name = ""
                            If idirHusband > 0 Then
                                husb_person = New CBLPeople.Person
                                husb_person.LinkedID = idirHusband
                                GetExternalPersonByID(husb_person)
                                ' In this pass the family's surname comes from the marriage
                                ' reader's HusbSurname column rather than from tblPeople.
                                husb_surname = CStr(reader("HusbSurname"))
                                husb_given = CStr(reader("HusbGivenName"))
                                husb_name = String.Format("{0} {1} {2} {3}", husb_person.Prefix, husb_person.Given, husb_person.Surname, husb_person.Suffix).Trim
                            Else
                                ' A missing husband still gives the family the surname "Unknown",
                                ' but no parent member is added for that side.
                                husb_surname = "Unknown"
                                husb_given = ""
                                husb_name = String.Format("{0} {1}", husb_surname, husb_given).Trim
                            End If
                            If idirMarriageWife > 0 Then
                                wife_person = New CBLPeople.Person
                                wife_person.LinkedID = idirMarriageWife
                                GetExternalPersonByID(wife_person)
                                wife_surname = CStr(reader("WifeSurname"))
                                wife_given = CStr(reader("WifeGivenName"))
                                wife_name = String.Format("{0} {1} {2} {3}", wife_person.Prefix, wife_person.Given, wife_person.Surname, wife_person.Suffix).Trim
                            Else
                                wife_surname = "Unknown"
                                wife_given = ""
                                wife_name = String.Format("{0} {1}", wife_surname, wife_given).Trim
                            End If
                            ' The family surnames are the reader values, or "Unknown" for a
                            ' missing spouse; the member names below come from the person lookup.
                            family = New cFamily(husb_surname, wife_surname, mrin)
                            family.ExistingFamily = True
                            If idirHusband > 0 Then
                                added = False
                                sbRemarks = New StringBuilder
                                If husb_person.BirthYear.Length > 0 Then
                                    sbRemarks.Append(String.Format("b: {0}", husb_person.BirthYear))
                                    added = True
                                End If
                                If husb_person.MarriageYear.Length > 0 Then
                                    If added Then
                                        sbRemarks.Append(", ")
                                    End If
                                    sbRemarks.Append(String.Format("m: {0}", husb_person.MarriageYear))
                                    added = True
                                End If
                                If husb_person.DeathYear.Length > 0 Then
                                    If added Then
                                        sbRemarks.Append(", ")
                                    End If
                                    sbRemarks.Append(String.Format("d: {0}", husb_person.DeathYear))
                                End If
                                mem = New cFamilyMember(husb_person.PersonID, husb_person.Given, husb_person.Surname,
                                                        husb_person.Prefix, husb_person.Suffix, idirHusband, "",
                                                        sbRemarks.ToString, "Parent", husb_person.Sex, True)
                                mem.ExistingFamMember = True
                                family.Add(mem)
                            End If
                            If idirMarriageWife > 0 Then
                                added = False
                                sbRemarks = New StringBuilder
                                If wife_person.BirthYear.Length > 0 Then
                                    sbRemarks.Append(String.Format("b: {0}", wife_person.BirthYear))
                                    added = True
                                End If
                                If wife_person.MarriageYear.Length > 0 Then
                                    If added Then
                                        sbRemarks.Append(", ")
                                    End If
                                    sbRemarks.Append(String.Format("m: {0}", wife_person.MarriageYear))
                                    added = True
                                End If
                                If wife_person.DeathYear.Length > 0 Then
                                    If added Then
                                        sbRemarks.Append(", ")
                                    End If
                                    sbRemarks.Append(String.Format("d: {0}", wife_person.DeathYear))
                                End If
                                mem = New cFamilyMember(wife_person.PersonID, wife_person.Given, wife_person.Surname,
                                                        wife_person.Prefix, wife_person.Suffix, idirMarriageWife, "",
                                                        sbRemarks.ToString, "Parent", wife_person.Sex, True)
                                mem.ExistingFamMember = True
                                family.Add(mem)
                            End If
                            ' Children are attached before the family is stored, exactly as in the
                            ' parent pass.
                            AddChildrenToFamily(family, mrin)
                            'add this marriage to the person list.
                            newfamindex = SyncExport.FamilyList.Add(family)
                            dictAddedFamilies.Add(mrin, newfamindex)
                        End If
                    Loop
                    reader.Close()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Parses origdate and returns the stored date text, setting sortdate and formatedDate through
    ''' the ByRef arguments. ParseDate runs first with -2. If that sets BadDateFlag_, the original
    ''' text is returned and formatedDate is left as passed in. Otherwise ParseDate runs again with
    ''' 1, and FormatDate fills formatedDate and sortdate.
    ''' </summary>
    Friend Overridable Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String Implements IExtDataAccess.GetStoredDate
        Dim lendate As Integer = 0
        Dim pf, GEDdate As String
        Dim ssdate As String
        Dim NewSortDate As Long
        pf = origdate
        EnglishDates_ = 0
        ParseDate(pf, GEDdate, -2, lendate)

        If BadDateFlag_ Then
            If bUseColon Then
                ' With bUseColon, a bad date comes back as ":" followed by the original text and
                ' sortdate is left unchanged; without it, the text is returned as is and sortdate
                ' is set to -1.
                ssdate = ":" & origdate
            Else
                sortdate = -1
                ssdate = origdate
            End If
        Else
            ParseDate(pf, GEDdate, 1, lendate)
            ' FormatDate takes a Long sort value, so sortdate is widened into NewSortDate and
            ' assigned back afterwards; a value outside the Integer range would throw on that
            ' assignment.
            NewSortDate = sortdate
            FormatDate(GEDdate, formatedDate, NewSortDate)
            sortdate = NewSortDate
            ' A formatted date longer than IDERTYPE_INDIV_EVENTS characters is reported in the log
            ' as an error for the user to correct.
            If formatedDate.Length > IDERTYPE_INDIV_EVENTS Then
                OutputToLog("Date of file: " & formatedDate & " was too long, and truncated.",
                            "Correct this date using the external program.",
                            MCommon.eTypeLogMessage.Error, logfilename)
            End If
            ' The return value is the GEDCOM-form text from ParseDate, not formatedDate.
            ssdate = GEDdate
        End If
        Return ssdate
    End Function

    ''' <summary>
    ''' Moves event description text into the field the event type calls for, and clears pEventDesc
    ''' when it moves it. An empty description changes nothing. Index 13 moves the description into
    ''' the note. Types whose GEDCOMEventTypes value is 1, 3 or 4, and index 9, move it into the
    ''' place or address. Every other type keeps the description.
    ''' </summary>
    Private Sub AdjustDescription(ByVal idertype As Integer, ByRef pEventDesc As String,
                                  ByRef pEventPlace As String, ByRef pEventAddr As String, ByRef pEventNote As String)
        Dim sGEDType As Integer
        sGEDType = GEDCOMEventTypes(idertype)
        If pEventDesc <> "" Then
            If idertype = 13 Then   'This handles the special NOTE event
                pEventNote = pEventDesc
                pEventDesc = ""
            ElseIf sGEDType = 1 Or sGEDType = 3 Or sGEDType = 4 _
                    Or idertype = 9 Then
                'date or place or source event 
                If ExtFileType = modOpenDatabase.eFileInterfaceType.FTM Then
                    ' For this file interface type the description is put in front of the place,
                    ' so description "St Mary's" with place "Boston" gives "St Mary's, Boston";
                    ' with no place, the description becomes the place.
                    If pEventPlace <> "" Then
                        pEventPlace = pEventDesc & ", " & pEventPlace
                    Else
                        pEventPlace = pEventDesc
                    End If
                Else
                    ' For every other file type the description becomes the address, replacing any
                    ' address value passed in.
                    pEventAddr = pEventDesc
                End If
                pEventDesc = "" 'this needs to be empty. Otherwise the DESC data is duplicated.
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hook for attaching an event's media. The base version adds the link straight to the event
    ''' detail with an empty first argument; derived classes can override it.
    ''' </summary>
    Protected Overridable Sub ExportEventMedia(ByRef pEventDetail As cGedcomEventDetail, ByVal pTitle As String, ByVal pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        pEventDetail.AddMultimediaLink("", pTitle, pFilename)
    End Sub
    ''' <summary>
    ''' Citation counterpart of ExportEventMedia; it is called from AddCitationDetail for each
    ''' included media record.
    ''' </summary>
    Protected Overridable Sub ExportCitationMedia(ByRef pCitation As cGedcomSourceCitation, ByVal pTitle As String, ByVal pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        pCitation.AddMultimediaLink("", pTitle, pFilename)
    End Sub

    ''' <summary>
    ''' Fills a source citation from one source detail, and only when IDSR is positive; IDSR 0 or
    ''' less leaves the citation untouched. It sets the page, clears the date, adds at most one note
    ''' and then any included media.
    ''' </summary>
    Public Sub AddCitationDetail(ByVal IDSR As Integer, ByRef Citation As cGedcomSourceCitation, ByVal SrcDetail As SourceDetail, ByVal pPersonalFileID As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        Dim bNoteAdded As Boolean
        Dim sSrcDetailComment, sSrcDetailText As String
        Dim sNote As String
        Dim sPath, sCaption As String
        Dim m As MediaRec
        Dim bUseFilingRef As Boolean
        Dim sNotePrefix As String
        ' Fixed label placed in front of the personal file ID in the citation note.
        sNotePrefix = "Clooz Pers. File ID: "


        bNoteAdded = False
        sSrcDetailComment = SrcDetail.SourceDetailComment.Trim
        sSrcDetailText = SrcDetail.SourceDetailText.Trim
        sNote = ""
        bUseFilingRef = False
        If IDSR > 0 Then
            ' bNoteAdded is still False at this point, so the page is set whenever IncSrcDetail is
            ' set.
            If SrcDetail.IncSrcDetail And Not bNoteAdded Then
                Citation.CitPage = SrcDetail.SourceDetail
            End If
            Citation.CitDate = ""
            If Not String.IsNullOrEmpty(pPersonalFileID) Then
                ' The note parts are joined in a fixed order: file ID, then detail text, then
                ' detail comment. Consecutive parts are separated by a blank line (two CR LF
                ' pairs), so an ID followed by a detail text gives the label and ID, a blank line,
                ' then the text.
                sNote = sNotePrefix & pPersonalFileID.Trim
                bUseFilingRef = True
            End If
            If SrcDetail.IncSrcText And sSrcDetailText.Length > 0 Then
                If sNote.Length > 0 Then
                    sNote &= vbCrLf & vbCrLf & sSrcDetailText
                    bUseFilingRef = True
                Else
                    sNote = sSrcDetailText
                    bUseFilingRef = True
                End If
            End If
            If SrcDetail.IncSrcComment And sSrcDetailComment.Length > 0 Then
                If sNote.Length > 0 Then
                    sNote &= vbCrLf & vbCrLf & sSrcDetailComment
                    bUseFilingRef = True
                Else
                    sNote = sSrcDetailComment
                    bUseFilingRef = True
                End If
            End If
            ' bUseFilingRef is set exactly when some part was appended, so a note is attached only
            ' when it is non-empty.
            If bUseFilingRef Then
                Citation.AddNote(sNote, "")
            End If

            If SrcDetail.IncSrcMedia Then
                For Each m In SrcDetail.SourceDetailMedia
                    If m.Include Then
                        sPath = m.FilePath.Trim
                        If sPath.Length > 0 Then
                            ' The folder and file name are joined with a backslash, e.g.
                            ' "C:\Scans" and "deed.jpg" give "C:\Scans\deed.jpg"; with no folder,
                            ' only the file name is used.
                            sPath &= "\" & m.FileName.Trim
                        Else
                            sPath = m.FileName.Trim
                        End If
                        sCaption = m.Caption.Trim
                        ExportCitationMedia(Citation, sCaption, sPath, pDictOBJE, GEDFile)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a GEDCOM individual event structure for one document event and person, optionally
    ''' with a second person whose source flags and remarks are merged in. It returns Nothing when
    ''' the event type name is blank or the type is not one of the handled kinds. On an exception it
    ''' logs, sets mbExportError and returns whatever was built so far.
    ''' </summary>
    Protected Overridable Function ExportEvent(ByRef pEvent As DocumentEvent, ByRef eperson As EventPerson, ByVal IDSR As Integer, ByVal pPersonalFileID As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile, Optional ByRef eperson2 As EventPerson = Nothing) As cGedcomIndividualEventStructure

        Dim sGEDCOMName As String
        Dim EventStruct As cGedcomIndividualEventStructure
        Dim CitationIndex As Integer
        Dim EventIndex As Integer
        Dim pEventLevel As Integer
        Dim sEventNote As String

        pEventLevel = 1
        sEventNote = ""
        Dim sEventDesc As String, sEventDate As String, sEventPlace As String, sDateQualifier, sAddr As String
        Dim bEventDetailAdded As Boolean
        Dim bDoubleSource As Boolean
        ' bDoubleSource is True when eperson2 is given; it decides whether eperson2's source flags
        ' and remarks are read below.
        bDoubleSource = Not (eperson2 Is Nothing)
        If String.IsNullOrEmpty(pEvent.EventTypeName) Then
            mbExportError = True
            If mbDocumentExportInProgress Then
                OutputToLog("Export of event failed because event name was blank.",
                            "Event Type ID: " & pEvent.EventTypeID.ToString,
                            MCommon.eTypeLogMessage.Error, logfilename)
            End If
            ' EventStruct has not been assigned yet, so Nothing is returned. mbExportError is set
            ' in both cases, but the log line is written only during a document export.
            Return EventStruct
        End If
        Try
            If mbDocumentExportInProgress Then
                OutputToLog("Exporting Event: " & pEvent.EventTypeName, "", MCommon.eTypeLogMessage.Information, logfilename)
            End If

            ' A name that is not found gives -1, and then the event's own type name is used as the
            ' GEDCOM tag.
            EventIndex = GetEventTypeIndex(pEvent.EventTypeName)

            If EventIndex = -1 Then
                sGEDCOMName = pEvent.EventTypeName
            Else
                sGEDCOMName = GEDCOMEventNames(EventIndex)
            End If

            sEventDesc = pEvent.EventDesc
            sEventDate = pEvent.EventDate
            sEventPlace = pEvent.EventLocation
            sAddr = ""
            sEventNote = ""
            ' This must run before the Select, so that description text moved into the place or
            ' address reaches the constructor and sEventDesc is empty wherever the description was
            ' moved.
            AdjustDescription(EventIndex, sEventDesc, sEventPlace, sAddr, sEventNote)
            'EventIndex is same index as pEvent.EventType.  

            Select Case GEDCOMEventTypes(EventIndex)
                Case 1, 3 'date or place or source event    
                    ' Date, place and source types with neither a date nor a place pass "Y" as the
                    ' fourth argument; otherwise they pass "".
                    If sEventDate = "" And sEventPlace = "" Then
                        EventStruct = New cGedcomIndividualEventStructure(pEventLevel, sGEDCOMName, "", "Y",
                                                                          sEventDate, sEventPlace, sAddr)
                    Else
                        EventStruct = New cGedcomIndividualEventStructure(pEventLevel, sGEDCOMName, "", "",
                                                                          sEventDate, sEventPlace, sAddr)
                    End If
                Case 2  ' comment event
                    ' Comment events pass the description as the fourth argument instead of adding
                    ' it to the note.
                    EventStruct = New cGedcomIndividualEventStructure(pEventLevel, sGEDCOMName, "", sEventDesc, sEventDate, sEventPlace, sAddr)
                Case 4
                    ' Type 4 events are written as a generic EVEN, with the event's GEDCOM name
                    ' passed as the type.
                    EventStruct = New cGedcomIndividualEventStructure(pEventLevel, "EVEN",
                                                                      sGEDCOMName, "",
                                                                      sEventDate, sEventPlace, sAddr)      'Use a generic Event, and write out the Event as the Event type
            End Select
            ' Any GEDCOMEventTypes value other than 1 to 4 leaves EventStruct as Nothing, and
            ' nothing further is built.
            If EventStruct Is Nothing Then
                Return EventStruct
            End If
            ' Witnesses are exported only for shareable events and only for the two file interface
            ' types tested here.
            If pEvent.Shareable And (mExtFileType = modOpenDatabase.eFileInterfaceType.RootsMagic Or mExtFileType = modOpenDatabase.eFileInterfaceType.FHist) Then
                'Find the cross references
                Dim Clooz_sync As New cDB_Sync
                Dim Clooz_ID As Integer
                Dim Clooz_ID2 As Integer
                Clooz_ID = eperson.CloozPersonID
                If eperson2 Is Nothing Then
                    Clooz_ID2 = 0
                Else
                    Clooz_ID2 = eperson2.CloozPersonID
                End If
                For Each EP As EventPerson In pEvent.EventPersons
                    ' Both subject persons are excluded. When eperson2 is Nothing its ID is 0, so
                    ' any event person whose ID is 0 is excluded too.
                    If EP.CloozPersonID <> Clooz_ID And EP.CloozPersonID <> Clooz_ID2 Then  'Do not repeat the eperson or the eperson2
                        ' Only people present in dictINDIXREF are written as witnesses; the
                        ' dictionary value is the personal file ID used as the cross reference.
                        If dictINDIXREF.ContainsKey(EP.CloozPersonID) Then
                            Dim PersonalFile_ID As String = dictINDIXREF.Item(EP.CloozPersonID)
                            If mbDocumentExportInProgress Then
                                OutputToLog("Exporting Witness: ID=" & PersonalFile_ID & ", Role=" & EP.Role, "",
                                            MCommon.eTypeLogMessage.Information, logfilename)
                            End If
                            EventStruct.EventDetail.AddWitness(PersonalFile_ID, EP.Role, EP.IncRemarks, EP.Remarks)
                        End If
                    End If
                Next
            End If

            Dim sPlaceID As String

            sPlaceID = ""
            bEventDetailAdded = False
            If IDSR > 0 Then
                ' The core source is linked as "S" plus its ID, e.g. IDSR 42 gives "S42". The
                ' returned index selects that citation for AddCitationDetail.
                CitationIndex = EventStruct.EventDetail.AddSourceCitation("S" & IDSR)    'Add a link to the core source, and retrieve the citation index
                If bDoubleSource Then
                    ' In the two-person case, either person's IncSrcDetail turns on the citation
                    ' detail, and either person's IncFilingRef passes the personal file ID; the
                    ' detail itself is still taken from eperson.SrcDetail.
                    If eperson.SrcDetail.IncSrcDetail Or eperson2.SrcDetail.IncSrcDetail Then
                        bEventDetailAdded = True   'SourcePageID
                        If eperson.IncFilingRef Or eperson2.IncFilingRef Then
                            ' sPlaceID becomes pPersonalFileID in AddCitationDetail, so leaving it
                            ' empty keeps the file ID out of the citation note.
                            sPlaceID = pPersonalFileID
                        End If
                    End If
                Else
                    If eperson.SrcDetail.IncSrcDetail Then
                        bEventDetailAdded = True   'SourcePageID
                        If eperson.IncFilingRef Then
                            sPlaceID = pPersonalFileID
                        End If
                    End If
                End If
                If bEventDetailAdded Then
                    AddCitationDetail(IDSR, EventStruct.EventDetail.SourceCitation(CitationIndex), eperson.SrcDetail, sPlaceID, pDictOBJE, GEDFile)
                End If
            End If
            ' Event media use the same folder-plus-file-name rule as citation media and go through
            ' the overridable ExportEventMedia hook.
            If pEvent.IncMedia Then
                For Each m As MediaRec In pEvent.Media
                    If m.Include Then
                        Dim sPath As String = m.FilePath.Trim
                        If sPath.Length > 0 Then
                            sPath &= "\" & m.FileName.Trim
                        Else
                            sPath = m.FileName.Trim
                        End If
                        Dim sCaption As String = m.Caption.Trim
                        ExportEventMedia(EventStruct.EventDetail, sCaption, sPath, pDictOBJE, GEDFile)
                    End If
                Next
            End If

            ' The event note is built from up to six parts, in order and each on its own line: the
            ' NOTE text moved by AdjustDescription, the tooltip, the description, the death cause,
            ' eperson's remarks and eperson2's remarks. For example, description "Farmer" and
            ' remarks "see will" give "Farmer", CR LF, "see will".
            Dim BDEPtr As String = ""
            If sEventNote <> "" Then
                BDEPtr = sEventNote
            End If

            If pEvent.ToolTip.Trim.Length > 0 Then
                ' The tooltip is added only when a description remains after AdjustDescription.
                If sEventDesc.Trim.Length > 0 Then
                    If BDEPtr.Length > 0 Then
                        BDEPtr &= vbCrLf & pEvent.ToolTip.Trim
                    Else
                        BDEPtr = pEvent.ToolTip.Trim
                    End If
                End If
            End If
            ' Comment events (type 2) already carry the description in the structure, so it is not
            ' repeated in the note.
            If GEDCOMEventTypes(EventIndex) <> 2 Then
                If sEventDesc.Trim.Length > 0 Then
                    If BDEPtr.Length > 0 Then
                        BDEPtr &= vbCrLf & sEventDesc.Trim
                    Else
                        BDEPtr = sEventDesc.Trim
                    End If
                End If
            End If
            If EventIndex <> -1 Then
                ' The cause is added only for the primary person of a DEAT event with IncCause
                ' set.
                If eperson.Primary And pEvent.IncCause And GEDCOMEventNames(EventIndex) = "DEAT" Then
                    If pEvent.EventCause.Trim.Length > 0 Then
                        If BDEPtr.Length > 0 Then
                            BDEPtr &= vbCrLf & pEvent.EventCause.Trim
                        Else
                            BDEPtr = pEvent.EventCause.Trim
                        End If
                    End If
                End If
            End If
            If eperson.IncRemarks And eperson.Remarks.Trim.Length > 0 Then
                If BDEPtr.Length > 0 Then
                    BDEPtr &= vbCrLf & eperson.Remarks.Trim
                Else
                    BDEPtr = eperson.Remarks.Trim
                End If
            End If
            If bDoubleSource Then
                If eperson2.IncRemarks And eperson2.Remarks.Trim.Length > 0 Then
                    If BDEPtr.Length > 0 Then
                        BDEPtr &= vbCrLf & eperson2.Remarks.Trim
                    Else
                        BDEPtr = eperson2.Remarks.Trim
                    End If
                End If
            End If
            If BDEPtr.Length > 0 Then
                ' A single note is added, and only when at least one part was non-empty.
                EventStruct.EventDetail.AddNote(BDEPtr, "")
            End If

        Catch ex As Exception
            ' Any exception while building sets mbExportError and is logged; EventStruct is still
            ' returned and may be only partly filled.
            mbExportError = True
            OutputToLog("Export of " & pEvent.EventTypeName & " event failed.", ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
        End Try
        Return EventStruct
    End Function

    Private Sub _syncFileCheck()
    End Sub

End Class
