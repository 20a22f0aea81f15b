' Turns an XML-form GEDCOM stream into rows of the reference DataSet. FillDTMgrDataSet walks
' gedcomReader and uses a node-depth counter and one flag per record kind to gather each top-level
' record into a reused INDI, FAM, SOUR, REPO or OBJE object. When the record's closing tag returns
' the depth to -1, the object goes to the matching Process method, which writes rows to dsDataSet
' and raises the running maximum numeric xref for its kind. After the stream ends, tblPeople gets
' LinkedID as its key and ProcessMarriages folds marriage dates and husbands' surnames into the
' people rows, so it must run after all records are loaded.
Imports System.Xml
Imports System.Text
Imports System.IO

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess


    'temp integer array for event type convert

    ' Dictionary for getting index of any supported GEDCOM Event Name (or an alias)

#Region "REFERENCE DATASET SOURCE"
    ' Contains the original data to be read from the GEDCOM file.

    Protected Overridable Sub ProcessFAM(ByVal fam As FAM)
        ' Writes one tblFamilies row and one tblChildren row per child xref, and writes a
        ' tblMarriages row only when the family has both spouses. Missing xrefs are stored as
        ' empty strings rather than DBNull, so later ToString and Replace calls on these columns
        ' get text.
        Dim row As DataRow
        Dim sTempINDI As String
        Dim ifamid As Integer    'added.20140119

        row = dsDataSet.Tables("tblFamilies").NewRow()
        row("IDMR") = IIf(String.IsNullOrEmpty(fam.XREF), "", fam.XREF)
        row("IDIRHusb") = IIf(String.IsNullOrEmpty(fam.HUSBXREF), "", fam.HUSBXREF)
        row("HusbOrder") = 0
        row("IDIRWife") = IIf(String.IsNullOrEmpty(fam.WIFEXREF), "", fam.WIFEXREF)
        row("WifeOrder") = 0

        dsDataSet.Tables("tblFamilies").Rows.Add(row)

        If fam.CHILXREF IsNot Nothing Then
            For Each sTempINDI In fam.CHILXREF
                row = dsDataSet.Tables("tblChildren").NewRow()
                row("IDMR") = IIf(String.IsNullOrEmpty(fam.XREF), "", fam.XREF)
                row("IDIR") = sTempINDI
                dsDataSet.Tables("tblChildren").Rows.Add(row)
            Next
        End If


        ' The two empty branches skip families with a missing husband or wife, so ProcessMarriages
        ' only ever sees couples with both spouses.
        If String.IsNullOrEmpty(fam.HUSBXREF) Then
        ElseIf String.IsNullOrEmpty(fam.WIFEXREF) Then
        Else
            row = dsDataSet.Tables("tblMarriages").NewRow()
            Dim sID As String = ""
            ' The numeric part of the family xref is taken by deleting every "F", so "F12" becomes
            ' 12; a value that still fails to parse leaves mMaxFAMxref unchanged but the marriage
            ' row is still added.
            sID = fam.XREF.Replace("F", "")
            If Integer.TryParse(sID, ifamid) AndAlso ifamid > mMaxFAMxref Then
                mMaxFAMxref = ifamid
            End If
            row("HusbXRef") = IIf(String.IsNullOrEmpty(fam.HUSBXREF), "", fam.HUSBXREF)
            row("WifeXRef") = IIf(String.IsNullOrEmpty(fam.WIFEXREF), "", fam.WIFEXREF)
            ' MarrDate holds the first DATE that FillDTMgrDataSet saw after a MARR tag, or "" when
            ' the family had none.
            row("MarrDate") = IIf(String.IsNullOrEmpty(fam.MARRDATE), "", fam.MARRDATE)
            dsDataSet.Tables("tblMarriages").Rows.Add(row)
        End If

    End Sub


    ''' <summary>
    ''' Adds a tblSource row only when the source xref is present and its text after deleting every
    ''' "S" parses as an integer, for example "S7" gives 7; otherwise the new row is dropped and
    ''' nothing is written.
    ''' </summary>
    Protected Overridable Sub ProcessSOUR(ByVal source As SOUR)
        Dim sID As String
        Dim idxFlag As Integer

        Dim row As DataRow = dsDataSet.Tables("tblSource").NewRow()
        If String.IsNullOrEmpty(source.XREF) Then
            Exit Sub
        End If
        sID = source.XREF.Replace("S", "")
        If Integer.TryParse(sID, idxFlag) Then
            ' The maximum is raised before any column is filled, so it counts every source with a
            ' numeric xref.
            If idxFlag > mMaxSOURxref Then mMaxSOURxref = idxFlag
            'TMG User Editable Source Name
            Dim sLabel As String
            Dim sTitle As String
            sLabel = IIf(String.IsNullOrEmpty(source.ABBR), "", source.ABBR)
            sTitle = IIf(String.IsNullOrEmpty(source.TITL), "", source.TITL)
            ' SourceID and LegacyID both take the numeric part of the xref, so the two columns
            ' always match for rows added here.
            row("SourceID") = idxFlag
            row("LegacyID") = idxFlag
            row("Source Title") = sTitle
            row("Source Author") = IIf(String.IsNullOrEmpty(source.AUTH), "", source.AUTH)
            row("SourceLabel") = sLabel
            row("BulkCapture") = IIf(String.IsNullOrEmpty(source.BULK), "", source.BULK)
            ' The display name prefers the abbreviation and falls back to the title, for example
            ' ABBR "" and TITL "Parish register" gives "Parish register".
            row("Source Name") = IIf(String.IsNullOrEmpty(sLabel), sTitle, sLabel)
            ' The repository pointer may use either a "REPO" or an "R" prefix: "REPO3" and "R3"
            ' both reduce to 3. The "REPO" test must come first, because deleting only "R" from
            ' "REPO3" would leave "EPO3".
            If source.REPOXREF.Contains("REPO") = True Then
                sID = source.REPOXREF.Replace("REPO", "")
            Else
                sID = source.REPOXREF.Replace("R", "")
            End If
            ' An empty or non-numeric repository pointer becomes 0. REPOXREF is reset to "" when
            ' each SOUR record starts, so this value is text even when the source has no REPO tag.
            If Not Integer.TryParse(sID, idxFlag) Then idxFlag = 0

            row("IDAR") = idxFlag
            dsDataSet.Tables("tblSource").Rows.Add(row)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the repository-pointer parsing in ProcessSOUR, so a source's IDAR matches the IDAR
    ''' written here. A repository whose xref does not reduce to an integer gets no row.
    ''' </summary>
    Protected Overridable Sub ProcessREPO(ByVal repos As REPO)
        Dim row As DataRow = dsDataSet.Tables("tblRepos").NewRow()

        Dim sID As String = ""

        Dim iREPOID As Integer
        If repos.XREF.Contains("REPO") Then
            sID = repos.XREF.Replace("REPO", "")
        Else
            sID = repos.XREF.Replace("R", "")
        End If
        If Integer.TryParse(sID, iREPOID) Then
            ' mMaxREPOxref only tracks xrefs that parse, in the same way as the family, source and
            ' object maxima.
            If iREPOID > mMaxREPOxref Then mMaxREPOxref = iREPOID
            row("IDAR") = iREPOID
            row("XREFID") = IIf(String.IsNullOrEmpty(repos.XREF), "", repos.XREF)
            row("AddrName") = IIf(String.IsNullOrEmpty(repos.NAME), "", repos.NAME)
            row("Address1") = IIf(String.IsNullOrEmpty(repos.ADR1), "", repos.ADR1)
            row("Address2") = IIf(String.IsNullOrEmpty(repos.ADR2), "", repos.ADR2)
            row("City") = IIf(String.IsNullOrEmpty(repos.CITY), "", repos.CITY)
            row("State") = IIf(String.IsNullOrEmpty(repos.STAE), "", repos.STAE)
            row("ZipCode") = IIf(String.IsNullOrEmpty(repos.POST), "", repos.POST)
            row("Country") = IIf(String.IsNullOrEmpty(repos.CTRY), "", repos.CTRY)
            row("Phone1") = IIf(String.IsNullOrEmpty(repos.PHON1), "", repos.PHON1)
            row("Phone2") = IIf(String.IsNullOrEmpty(repos.PHON2), "", repos.PHON2)
            row("Email") = IIf(String.IsNullOrEmpty(repos.EMAIL), "", repos.EMAIL)
            row("HomePage") = IIf(String.IsNullOrEmpty(repos.HOMEPAGE), "", repos.HOMEPAGE)
            ' Notes are not read from the stream, so every repository row gets an empty AddrNotes.
            row("AddrNotes") = ""
            dsDataSet.Tables("tblRepos").Rows.Add(row)
        End If
    End Sub

    ''' <summary>
    ''' Runs once after all records are loaded. For each marriage row it finds the husband and the
    ''' wife in tblPeople by LinkedID, appends the marriage date to each spouse's MarriageYear, and
    ''' appends the husband's surname to the wife's MarriedNames. The husband pass must run first,
    ''' because the wife pass reuses the surname it captured.
    ''' </summary>
    Protected Overridable Sub ProcessMarriages()
        Dim sSpouseID, sCurrentSpouseYears, sCurrentSurname As String
        Dim arrFirstSearch() As DataRow
        Dim rowFirstSpouse As DataRow

        Dim dtPeople As DataTable
        dtPeople = dsDataSet.Tables("tblPeople")
        Dim dtMarriages As DataTable
        dtMarriages = dsDataSet.Tables("tblMarriages")
        Dim lngMarriageCounter As Integer
        lngMarriageCounter = 0

        Dim rowMarriages As DataRow
        For Each rowMarriages In dtMarriages.Rows

            sCurrentSurname = ""
            'Find the link based upon the pointers from the INDI (Husband) record to the FAM record
            sSpouseID = rowMarriages("HusbXRef").ToString.Replace("I", "")
            ' The xref is reduced to its number by deleting every "I" and "P", so "I23" or "P23"
            ' selects the row whose LinkedID is 23; the value is joined into the filter text
            ' unquoted, so it must be numeric.
            sSpouseID = sSpouseID.Replace("P", "")
            arrFirstSearch = dtPeople.Select("LinkedID = " & sSpouseID)

            For Each rowFirstSpouse In arrFirstSearch
                'Using the found row, build the information for the current row beyond the first
                sCurrentSurname = rowFirstSpouse("Surname").ToString
                ' Dates are appended with " | " rather than replaced: a husband already holding
                ' "1900" who appears in a 1910 marriage ends up with "1900 | 1910". An empty
                ' MarrDate still adds a separator once the column is non-empty.
                sCurrentSpouseYears = rowFirstSpouse("MarriageYear").ToString
                If sCurrentSpouseYears = String.Empty Then
                    rowFirstSpouse("MarriageYear") = rowMarriages("MarrDate").ToString
                Else
                    rowFirstSpouse("MarriageYear") = sCurrentSpouseYears & " | " & rowMarriages("MarrDate").ToString
                End If

            Next rowFirstSpouse


            'find the gedcom links using the Marriages and INDI tables
            'Find the link based upon the pointers from the INDI (Wife) record to the FAM record
            sSpouseID = rowMarriages("WifeXRef").ToString.Replace("I", "")
            sSpouseID = sSpouseID.Replace("P", "")
            arrFirstSearch = dtPeople.Select("LinkedID = " & sSpouseID)

            For Each rowFirstSpouse In arrFirstSearch
                'Using the found row, build the information for the current row beyond the first
                sCurrentSpouseYears = rowFirstSpouse("MarriageYear").ToString
                If sCurrentSpouseYears = String.Empty Then
                    rowFirstSpouse("MarriageYear") = rowMarriages("MarrDate").ToString
                Else
                    rowFirstSpouse("MarriageYear") = sCurrentSpouseYears & " | " & rowMarriages("MarrDate").ToString
                End If

                ' sCurrentSpouseYears is reused here to hold the wife's existing married names. If
                ' no husband row matched, sCurrentSurname is "", so an empty MarriedNames stays
                ' empty and a filled one is left as is, because every string contains "".
                sCurrentSpouseYears = rowFirstSpouse("MarriedNames").ToString
                If sCurrentSpouseYears = String.Empty Then
                    rowFirstSpouse("MarriedNames") = sCurrentSurname
                ElseIf sCurrentSpouseYears.Contains(sCurrentSurname) = False Then
                    rowFirstSpouse("MarriedNames") = sCurrentSpouseYears & " | " & sCurrentSurname
                End If
            Next rowFirstSpouse
            lngMarriageCounter += 1
        Next rowMarriages

    End Sub

    ''' <summary>
    ''' Maps an event name to its position in LegacyEventNames, or returns -1 when the name is not
    ''' in the list. The lookup is case-sensitive, because the dictionary uses the default string
    ''' comparer.
    ''' </summary>
    Public Function GetEventTypeIndex(ByVal pName As String) As Integer
        Dim iUBound As Integer
        iUBound = LegacyEventNames.GetUpperBound(0)
        ' The dictionary is built once and never rebuilt, so names added to LegacyEventNames after
        ' the first call are not found.
        If dictEventTypeIndex Is Nothing Then
            ' Construct dictionary on first use, so that it's guaranteed to be initialized after the names have been added.
            dictEventTypeIndex = New Dictionary(Of String, Integer)

            For idx As Integer = 0 To iUBound
                ' When a name appears more than once, the first index is kept and later duplicates
                ' are skipped, so the lookup never throws on a repeated key.
                If dictEventTypeIndex.ContainsKey(LegacyEventNames(idx)) Then
                Else
                    dictEventTypeIndex.Add(LegacyEventNames(idx), idx)
                End If
            Next
        End If

        If dictEventTypeIndex.ContainsKey(pName) Then
            Return dictEventTypeIndex(pName)
        Else
            Return -1
        End If

    End Function
    ''' <summary>
    ''' Converts a legacy event index into a GEDCOM event type through GEDCOMEventTypesGen. The -1
    ''' that GetEventTypeIndex returns for an unknown name maps to 4 instead of being used as an
    ''' array index.
    ''' </summary>
    Public Overridable Function GEDCOMEventTypes(iEvtType As Integer) As Integer
        If iEvtType = -1 Then
            GEDCOMEventTypes = 4
        Else
            GEDCOMEventTypes = GEDCOMEventTypesGen(iEvtType)
        End If
    End Function
    ''' <summary>
    ''' Only records the highest numeric object xref; no table row is written. The xref arrives here
    ''' with every "O" already removed by FillDTMgrDataSet, so "O5" parses as 5.
    ''' </summary>
    Protected Overridable Sub ProcessOBJE(ByVal media As OBJE)
        Dim iOBJEid As Integer
        If Integer.TryParse(media.XREF, iOBJEid) Then
            If iOBJEid > mMaxOBJExref Then mMaxOBJExref = iOBJEid
        End If
        ' Not yet supported

    End Sub
#End Region
#Region "PUBLIC FUNCTIONS"

    ''' <summary>
    ''' Both interface entry points lead to the same loader, so calling either rebuilds the DataSet
    ''' from the reader.
    ''' </summary>
    Public Overridable Function FillRefDataSet() As Boolean Implements IExtDataAccess.FillRefDataSet
        'this is a placeholder to allow the export to keep running.
        FillRefDataSet = FillDTMgrDataSet()
    End Function

    ''' <summary>
    ''' Streams gedcomReader element by element. Inode is the depth relative to the current
    ''' top-level record: a record's own start tag is seen at -1, its direct children at 0, and
    ''' deeper tags at 1 or more. Exactly one record flag is set while a record is open, because
    ''' flags are only set when Inode is -1 and are cleared when the closing tag brings the depth
    ''' back to -1. Returns True on success or when there is no reader, and False after reporting
    ''' any exception.
    ''' </summary>
    Public Overridable Function FillDTMgrDataSet() As Boolean Implements IExtDataAccess.FillDTMgrDataSet

        Dim Inode As Integer = -1 'Node Depth

        ' These holder objects are reused for every record of their kind, which is why each start
        ' tag below resets their fields before the children are read.
        Dim fam As New FAM
        Dim indi As New INDI
        Dim exob As New OBJE
        Dim repos As New REPO
        Dim source As New SOUR
        Dim peopleTable As DataTable
        Dim pk(0) As DataColumn

        Dim Ihead As Boolean = False
        Dim Ifamily As Boolean = False
        Dim Iindi As Boolean = False
        Dim Iattr As Boolean = False
        Dim Isource As Boolean = False
        Dim Irepos As Boolean = False
        Dim Iobjects As Boolean = False
        Dim Igedcom As Boolean = False
        Dim Idest As Boolean = False

        Dim Sheader As String
        Dim Svalue As String
        Dim Ihead_SOUR As Boolean = False

        Dim Idcnt As Integer

        Inode = -1

        indi.UID = ""
        Iindi = False
        Ifamily = False
        Isource = False
        Irepos = False
        Iobjects = False
        Ihead = False
        Igedcom = False
        Idest = False
        ' The tables are built before reading, because the Process methods index dsDataSet.Tables
        ' by name.
        ConstructDataSet()


        Try

            If Not gedcomReader Is Nothing Then
                While gedcomReader.Read
                    ' The GEDCOM root resets the depth at both its start and its end and is not
                    ' counted, so its children (HEAD, INDI, FAM and so on) are seen at depth -1.
                    If gedcomReader.Name = "GEDCOM" Then
                        Inode = -1
                    ElseIf gedcomReader.NodeType = XmlNodeType.EndElement Then   'changed.20130913
                        Inode = Inode - 1
                        ' Reaching -1 on a closing tag means a top-level record has just ended, so
                        ' its gathered object goes to its Process method. The order of these tests
                        ' does not matter, since at most one flag is set.
                        If Inode = -1 Then
                            If Ihead = True Then
                                Ihead = False
                                Idest = False
                                Ihead_SOUR = False
                                Igedcom = False
                            ElseIf Iindi = True Then
                                ProcessINDI(indi)
                                Iindi = False
                            ElseIf Ifamily = True Then
                                ProcessFAM(fam)
                                Ifamily = False
                            ElseIf Isource = True Then
                                ProcessSOUR(source)
                                Isource = False
                            ElseIf Irepos = True Then
                                ProcessREPO(repos)
                                Irepos = False
                            ElseIf Iobjects = True Then
                                ProcessOBJE(exob)
                                Iobjects = False
                            ElseIf Iattr = True Then
                                ' Any other top-level record is skipped as a whole; its children
                                ' were ignored while Iattr was set.
                                Iattr = False
                            End If
                        End If
                    ElseIf gedcomReader.NodeType = XmlNodeType.Element Then 'added.20120930
                        Sheader = gedcomReader.Name
                        Svalue = ""
                        ' Every attribute value is joined with " | " into one value, so a tag with
                        ' attributes "a" and "b" gives "a | b", a single attribute gives its plain
                        ' value, and a tag with no attributes gives "".
                        For Idcnt = 0 To gedcomReader.AttributeCount - 1
                            Svalue = Svalue & gedcomReader.GetAttribute(Idcnt)
                            If Idcnt < gedcomReader.AttributeCount - 1 And gedcomReader.AttributeCount > 1 Then
                                Svalue = Svalue & " | "
                            End If
                        Next Idcnt
                        If Ihead = True Then
                            ' HEAD children are matched case-insensitively, while the record
                            ' branches below compare names exactly. Ihead_SOUR marks that NAME and
                            ' VERS belong to the header's SOUR block, and CHAR or GEDC end that
                            ' block.
                            Select Case Sheader.ToUpper
                                Case "NAME"
                                    If Ihead_SOUR = True Then
                                        sSourceName = Svalue
                                    End If
                                Case "VERS"
                                    If Ihead_SOUR = True Then Me.sSourceVers = Svalue
                                Case "SOUR"
                                    Me.sHeaderSOUR = Svalue
                                    Idest = False
                                    Ihead_SOUR = True
                                    Igedcom = False
                                    ' A header source of "FTM" switches both this instance's file
                                    ' type and the global sync reference type.
                                    If Me.sHeaderSOUR.ToUpper = "FTM" Then mExtFileType = eFileInterfaceType.FTM : gbSyncFileRefType = mExtFileType
                                Case "DEST"
                                    Me.sHeaderDEST = Svalue
                                Case "CHAR"
                                    Me.sHeaderCHAR = Svalue
                                    Idest = True
                                    Ihead_SOUR = False
                                    Igedcom = False
                                Case "DATE"
                                    Me.sHeaderDATE = Svalue
                                Case "FORM"
                                    Me.sHeaderFORM = Svalue
                                Case "GEDC"
                                    Idest = False
                                    Ihead_SOUR = False
                                    Igedcom = True
                            End Select
                        ElseIf Iindi = True Then
                            ' For each field only the first value is kept. BIRTFLAG and DEATFLAG
                            ' route the next DATE to the birth or the death date, whichever event
                            ' was opened last.
                            Select Case Sheader
                                Case "NAME"
                                    ' NAME only counts as a direct child (Inode 0), so a NAME
                                    ' nested under another tag cannot replace the person's main
                                    ' name.
                                    If Inode = 0 And indi.Name = "" Then
                                        indi.Name = Svalue
                                        indi.BIRTFLAG = False
                                        indi.DEATFLAG = False
                                    End If
                                Case "GIVN"
                                    If indi.GIVN = "" Then
                                        indi.GIVN = Svalue
                                    End If
                                Case "SURN"
                                    If indi.SURN = "" Then
                                        indi.SURN = Svalue
                                    End If
                                Case "NPFX"
                                    If indi.NPFX = "" Then
                                        indi.NPFX = Svalue
                                    End If
                                Case "NSFX"
                                    If indi.NSFX = "" Then
                                        indi.NSFX = Svalue
                                    End If
                                Case "BIRT"
                                    indi.BIRTFLAG = True
                                    indi.DEATFLAG = False
                                Case "DEAT"
                                    indi.BIRTFLAG = False
                                    indi.DEATFLAG = True
                                Case "DATE"
                                    If indi.BIRTFLAG = True Then
                                        If indi.BIRIDATE = "" Then
                                            indi.BIRIDATE = Svalue
                                        End If
                                    ElseIf indi.DEATFLAG = True Then
                                        If indi.DEATDATE = "" Then
                                            indi.DEATDATE = Svalue
                                        End If
                                    End If
                                Case "SEX"
                                    If indi.SEX = "" Then
                                        indi.SEX = Svalue
                                    End If
                                Case "REFN"
                                    If indi.REFN = "" Then
                                        indi.REFN = Svalue
                                    End If
                                Case "AFN"
                                    If indi.AFN = "" Then
                                        indi.AFN = Svalue
                                    End If
                                Case "_FSFTID"
                                    If indi.FSFTID = "" Then
                                        indi.FSFTID = Svalue
                                    End If
                                Case "_UID"
                                    If indi.UID = "" Then    'changed.20120512
                                        indi.UID = Svalue
                                    End If
                                ' Any other direct child, such as a different event, clears both
                                ' flags, so its DATE is not taken as a birth or death date.
                                Case Else
                                    If Inode = 0 Then
                                        indi.BIRTFLAG = False
                                        indi.DEATFLAG = False
                                    End If
                            End Select
                        ElseIf Ifamily = True Then
                            ' Spouse slots fill in the order they appear. A second HUSB when
                            ' HUSBXREF is already set goes into WIFEXREF, and a second WIFE goes
                            ' into HUSBXREF. HUSB, WIFE and other direct children clear MARRFLAG,
                            ' so only a DATE that follows MARR is kept as the marriage date.
                            Select Case Sheader
                                Case "HUSB"
                                    fam.MARRFLAG = False
                                    If fam.HUSBXREF = "" Then
                                        fam.HUSBXREF = Svalue
                                    Else
                                        fam.WIFEXREF = Svalue
                                    End If
                                Case "WIFE"
                                    fam.MARRFLAG = False
                                    If fam.WIFEXREF = "" Then
                                        fam.WIFEXREF = Svalue
                                    Else
                                        fam.HUSBXREF = Svalue
                                    End If
                                Case "MARR"
                                    fam.MARRFLAG = True

                                Case "DATE"
                                    If fam.MARRFLAG = True Then
                                        If fam.MARRDATE = "" Then
                                            fam.MARRDATE = Svalue
                                        End If
                                    End If
                                Case "CHIL"
                                    ' The child list stays Nothing until the first CHIL tag, and
                                    ' ProcessFAM treats Nothing as a family with no children.
                                    If fam.CHILXREF Is Nothing Then fam.CHILXREF = New List(Of String)
                                    fam.CHILXREF.Add(Svalue)
                                Case Else
                                    If Inode = 0 Then
                                        fam.MARRFLAG = False    'added.20131011
                                    End If
                            End Select
                        ElseIf Isource = True Then
                            ' TITL, AUTH and ABBR each mark which field later CONT lines extend.
                            ' CONT text is appended with no separator, and any other direct child
                            ' ends the continuation.
                            Select Case Sheader
                                Case "TITL"
                                    source.TITL = Svalue
                                    source.TFlag = True
                                    source.BFlag = False
                                    source.AFlag = False
                                Case "AUTH"
                                    source.AUTH = Svalue
                                    source.TFlag = False
                                    source.BFlag = False
                                    source.AFlag = True
                                Case "ABBR"
                                    source.ABBR = Svalue
                                    source.TFlag = False
                                    source.BFlag = True
                                    source.AFlag = False
                                Case "REPO"
                                    source.REPOXREF = Svalue
                                Case "CONT"
                                    If source.TFlag Then
                                        source.TITL = source.TITL & Svalue
                                    ElseIf source.AFlag Then
                                        source.AUTH = source.AUTH & Svalue
                                    ElseIf source.BFlag Then
                                        source.ABBR = source.ABBR & Svalue
                                    End If
                                Case Else
                                    If Inode = 0 Then
                                        source.AFlag = False
                                        source.BFlag = False
                                        source.TFlag = False
                                    End If
                            End Select
                            ' BULK collects the value of every element inside the source, TITL and
                            ' CONT included, one per line, and the first value has no leading
                            ' newline.
                            If source.BULK = String.Empty Then
                                source.BULK = Svalue
                            Else
                                source.BULK = source.BULK & vbNewLine & Svalue
                            End If


                        ElseIf Irepos = True Then
                            ' Repository fields keep the last value seen, except PHON, where only
                            ' the first two phone numbers are kept and any later ones are dropped.
                            Select Case Sheader
                                Case "NAME"
                                    repos.NAME = Svalue
                                Case "ADR1"
                                    repos.ADR1 = Svalue
                                Case "ADR2"
                                    repos.ADR2 = Svalue
                                Case "CITY"
                                    repos.CITY = Svalue
                                Case "POST"
                                    repos.POST = Svalue
                                Case "STAE"
                                    repos.STAE = Svalue
                                Case "CTRY"
                                    repos.CTRY = Svalue
                                Case "PHON"
                                    If repos.PHON1 = String.Empty Then
                                        repos.PHON1 = Svalue
                                    ElseIf repos.PHON2 = String.Empty Then
                                        repos.PHON2 = Svalue
                                    End If
                                Case "WWW", "_URL"
                                    repos.HOMEPAGE = Svalue
                                Case "EMAIL"
                                    repos.EMAIL = Svalue
                            End Select
                        Else
                            ' Children of object and unknown records are ignored. At depth -1 a
                            ' new top-level record opens, and its first attribute is taken as its
                            ' xref.
                            If Iobjects = True Then
                            ElseIf Iattr = True Then
                            ElseIf Inode = -1 Then
                                Sheader = gedcomReader.Name
                                Select Case Sheader
                                    Case "HEAD"
                                        Ihead = True
                                        sSourceName = ""
                                        sSourceVers = ""
                                        sHeaderSOUR = ""
                                        sHeaderDATE = ""
                                        sHeaderDEST = ""
                                        sHeaderFORM = ""
                                        sHeaderCHAR = ""
                                    Case "INDI"
                                        Iindi = True
                                        ' Every INDI field is cleared because the same object is
                                        ' reused; without this, first-value-wins tests would keep
                                        ' the previous person's data.
                                        indi.XREF = gedcomReader.GetAttribute(0)
                                        indi.Name = ""
                                        indi.GIVN = ""
                                        indi.NPFX = ""
                                        indi.NSFX = ""
                                        indi.SURN = ""
                                        indi.BIRIDATE = ""
                                        indi.DEATDATE = ""
                                        indi.SEX = ""
                                        indi.BIRTFLAG = False
                                        indi.DEATFLAG = False
                                        indi.REFN = ""
                                        indi.AFN = ""
                                        indi.FSFTID = ""
                                        indi.UID = ""
                                    Case "FAM"
                                        Ifamily = True
                                        fam.XREF = gedcomReader.GetAttribute(0)
                                        fam.HUSBXREF = ""
                                        fam.WIFEXREF = ""
                                        fam.MARRDATE = ""
                                        fam.MARRFLAG = False
                                        ' Setting the child list to Nothing keeps the previous
                                        ' family's children out of this family.
                                        fam.CHILXREF = Nothing
                                    Case "SOUR"
                                        Isource = True
                                        source.XREF = gedcomReader.GetAttribute(0)
                                        source.TITL = ""
                                        source.AUTH = ""
                                        source.ABBR = ""
                                        source.BULK = ""
                                        source.REPOXREF = ""
                                    Case "REPO"
                                        Irepos = True
                                        repos.XREF = gedcomReader.GetAttribute(0)
                                        repos.NAME = ""
                                        repos.ADR1 = ""
                                        repos.ADR2 = ""
                                        repos.CITY = ""
                                        repos.STAE = ""
                                        repos.POST = ""
                                        repos.CTRY = ""
                                        repos.PHON1 = ""
                                        repos.PHON2 = ""
                                        repos.HOMEPAGE = ""
                                        repos.EMAIL = ""
                                    Case "OBJE"
                                        Iobjects = True
                                        ' Object xrefs are stored with every "O" removed, which is
                                        ' the form ProcessOBJE parses.
                                        exob.XREF = gedcomReader.GetAttribute(0).Replace("O", "")
                                    Case Else
                                        Iattr = True

                                End Select
                            End If
                        End If
                        ' The depth rises after the tag is handled, so a record's start tag is
                        ' matched at -1 and its children at 0.
                        Inode = Inode + 1
                    End If

                End While
                gedcomReader.Close()

                'Add a primary key in the form of LinkedID
                peopleTable = dsDataSet.Tables("tblPeople")
                ' LinkedID becomes the primary key of tblPeople. The values must be unique and not
                ' null, otherwise this assignment throws and the Catch below returns False.
                pk(0) = peopleTable.Columns("LinkedID")
                peopleTable.PrimaryKey = pk

                ' The first AcceptChanges commits the loaded rows before ProcessMarriages edits
                ' them; the second commits those edits.
                dsDataSet.AcceptChanges()
                ProcessMarriages()
                dsDataSet.AcceptChanges()

            End If
        Catch ex As Exception
            ' Any failure is shown to the user and the reader is closed. Rows added before the
            ' failure remain in dsDataSet, but the caller gets False.
            MessageBox.Show(ex.Message, "GEDCOM Reader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If gedcomReader IsNot Nothing Then gedcomReader.Close()
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Formats a date for output. When the setting is 1 the whole date is upper-cased, untrimmed.
    ''' Otherwise the date is lower-cased and trimmed, and the first letter of each run of letters
    ''' is capitalised: "12 JAN 1900" becomes "12 Jan 1900" and "ABT 1900" becomes "Abt 1900".
    ''' </summary>
    Public Overridable Function ConvertDate(ByVal sDate As String) As String
        Dim sNewDate As New StringBuilder
        Dim bFirstLetterCaps As Boolean

        'New setting allows the first letter of the month to be capitalized
        If ghtSettings("Use CAPS for month name") = 1 Then
            Return sDate.ToUpper
        Else
            sDate = sDate.ToLower.Trim
            bFirstLetterCaps = False
            Dim c As Char
            For Each c In sDate
                If Char.IsLetter(c) Then
                    If bFirstLetterCaps = False Then
                        c = Char.ToUpper(c)
                        bFirstLetterCaps = True
                    End If
                Else
                    ' Any non-letter, such as a space or digit, ends a word, so the next letter is
                    ' capitalised again.
                    bFirstLetterCaps = False
                End If
                sNewDate.Append(c)
            Next
            Return sNewDate.ToString
        End If

    End Function

#End Region

End Class
