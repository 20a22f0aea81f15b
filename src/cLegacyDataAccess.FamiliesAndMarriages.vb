' Builds family groups from an external genealogy database and writes marriage, child-link and
' preference records back to it over the OLE DB connection conMain. AddFamiliesToList walks each
' linked person in the export. For each one it reads the families where the person is a child and
' those where the person is a spouse, and builds one cFamily per marriage ID, holding the parents
' plus the children that AddChildrenToFamily adds. For writing, AddMRRec finds or inserts a tblMR
' row for a couple and attaches media, source detail and witness links, AddCRRec inserts a child
' link, and UpdateIRPrefMR sets a person's preferred marriage. Failures set the shared
' mbExportError flag and are written to logfilename; the count helpers then return 0, while the
' insert and update methods rethrow.
Imports System.Text
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Clooz.CBLPeople
Imports Clooz.CeleObject
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices


Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    'tranlation from PersonID to #IR...

    ' Keep track if any errors so far.
    'Keep track whether a document export is in progress when adding media.
    'log file name here.

    'Original name for generic update

    Private Sub AddChildrenToFamily(ByRef family As cFamily, mrin As Integer)
        ' Reads each child row of marriage mrin, loads that person by IDIR and adds them to family
        ' with the role "Child". A row whose GetExternalPersonByID call returns False is skipped.
        ' A Nothing reader adds no children.
        Dim reader As OleDbDataReader
        'get just the children
        reader = GetReaderForChildren(mrin.ToString())
        If Not reader Is Nothing Then
            'read all children records
            While reader.Read()
                Dim rin As Integer = CInt(reader("IDIR"))
                Dim p As Person = New Person()
                p.LinkedID = rin.ToString()
                If GetExternalPersonByID(p) = True Then
                    ' Builds a short summary such as "b: 1850, d: 1910". Each part is added only
                    ' when its year is non-empty, and bcomma adds the separator only after an
                    ' earlier part. A person with only a death year therefore gets "d: 1910" with
                    ' no leading comma, and one with no years gets an empty string.
                    Dim dates As StringBuilder = New StringBuilder
                    Dim bcomma As Boolean = False
                    If p.BirthYear.Length > 0 Then
                        dates.Append(String.Format("b: {0}", p.BirthYear))
                        bcomma = True
                    End If

                    If p.MarriageYear.Length > 0 Then
                        If bcomma Then dates.Append(", ")
                        dates.Append(String.Format("m: {0}", p.MarriageYear))
                        bcomma = True
                    End If

                    If p.DeathYear.Length > 0 Then
                        If bcomma Then dates.Append(", ")
                        dates.Append(String.Format("d: {0}", p.DeathYear))
                    End If

                    ' The member carries both the exported PersonID and the database record id
                    ' rin, together with the dates summary built above and the role "Child".
                    Dim FamilyMember As cFamilyMember = New cFamilyMember(p.PersonID, p.Given, p.Surname, p.Prefix, p.Suffix, rin, "", dates.ToString, "Child", p.Sex, True)

                    family.Add(FamilyMember)
                End If
            End While
            'don't forget to close it..
            reader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Makes two passes for each person: first the families where the person is a child, then the
    ''' families where the person is husband or wife. FamiliesMemoryHash maps each marriage ID to
    ''' its index in SyncExport.FamilyList. A family reached through several exported members (a
    ''' father, a mother and two children, say) is therefore built only once, the first time its ID
    ''' is seen.
    ''' </summary>
    Public Sub AddFamiliesToList(ByRef SyncExport As CSyncExport) Implements IExtDataAccess.AddFamiliesToList

        'This will be a dictionary of the IDMR, and the index to the family list....
        Dim FamiliesMemoryHash As New Dictionary(Of Integer, Integer)

        'put all the marriages in a list, 
        Dim mrin As Integer
        Dim hasDates As Boolean
        Dim reader As OleDbDataReader
        Dim hSql As StringBuilder
        Dim curPerson As Person
        Dim hFamMember As cFamilyMember

        'A little bit redundant, but we'll make it as easy to understand as possible...
        For Each curPerson In SyncExport.People
            ' People without a LinkedID have no database record, so they contribute no families.
            If Not String.IsNullOrEmpty(curPerson.LinkedID) Then

                reader = GetReaderForParents(curPerson.LinkedID)
                If Not reader Is Nothing Then
                    ' output each mrin.. 
                    While reader.Read()
                        ' Each row read here names a marriage in which curPerson is a child, so
                        ' these families supply the person's parents.
                        mrin = CInt(reader("IDMR"))
                        ' A family already in the hash is skipped whole, because its parents and
                        ' children were added when it was first built.
                        If FamiliesMemoryHash.ContainsKey(mrin) = False Then
                            Dim husbgivenname As String = ""
                            Dim wifegivenname As String = ""

                            ' We are going to get the names in HERE for PARENTS...
                            Dim husband As Person, wife As Person

                            Dim husbid As Integer, wifeid As Integer, husbprefix As String, wifeprefix As String
                            Dim husbsurname As String, wifesurname As String
                            ' getMRdetails fills the husband and wife IDs, surnames and prefixes
                            ' through ByRef arguments. When it returns False the family is neither
                            ' built nor put into the hash, so a later member of the same marriage
                            ' can try again.
                            If getMRdetails(mrin, husbid, husbsurname, husbprefix, wifeid, wifesurname, wifeprefix) = True Then
                                ' An ID of 0 or less means that side of the marriage is empty, so
                                ' no Person is loaded for it and no member is added for it further
                                ' down.
                                If husbid > 0 Then
                                    husband = New Person()
                                    husband.LinkedID = husbid
                                    GetExternalPersonByID(husband)
                                    husbgivenname = String.Format("{0} {1} {2} {3}", husband.Prefix, husband.Given, husband.Surname, husband.Suffix).Trim
                                End If
                                If wifeid > 0 Then
                                    wife = New Person()
                                    wife.LinkedID = wifeid
                                    GetExternalPersonByID(wife)
                                    wifegivenname = String.Format("{0} {1} {2} {3}", wife.Prefix, wife.Given, wife.Surname, wife.Suffix).Trim
                                End If

                                ' The family is named from the surnames that getMRdetails
                                ' returned, not from the Person records loaded just above.
                                Dim fam As New cFamily(husbsurname, wifesurname, mrin)
                                ' The husband variable is assigned only when husbid > 0, and the
                                ' same test guards its use here. The wife block below relies on
                                ' the same pairing.
                                If husbid > 0 Then
                                    hasDates = False
                                    hSql = New StringBuilder
                                    ' Same dates summary as in AddChildrenToFamily: a husband with
                                    ' a birth and a marriage year gives "b: 1820, m: 1845".
                                    If husband.BirthYear.Length > 0 Then
                                        hSql.Append(String.Format("b: {0}", husband.BirthYear))
                                        hasDates = True
                                    End If

                                    If husband.MarriageYear.Length > 0 Then
                                        If hasDates Then hSql.Append(", ")
                                        hSql.Append(String.Format("m: {0}", husband.MarriageYear))
                                        hasDates = True
                                    End If

                                    If husband.DeathYear.Length > 0 Then
                                        If hasDates Then hSql.Append(", ")
                                        hSql.Append(String.Format("d: {0}", husband.DeathYear))
                                    End If
                                    hFamMember = New cFamilyMember(husband.PersonID, husband.Given, husband.Surname, husband.Prefix, husband.Suffix, husbid, "", hSql.ToString, "Parent", husband.Sex, True)
                                    fam.Add(hFamMember)
                                End If

                                If wifeid > 0 Then
                                    hasDates = False
                                    hSql = New StringBuilder
                                    If wife.BirthYear.Length > 0 Then
                                        hSql.Append(String.Format("b: {0}", wife.BirthYear))
                                        hasDates = True
                                    End If

                                    If wife.MarriageYear.Length > 0 Then
                                        If hasDates Then hSql.Append(", ")
                                        hSql.Append(String.Format("m: {0}", wife.MarriageYear))
                                        hasDates = True
                                    End If

                                    If wife.DeathYear.Length > 0 Then
                                        If hasDates Then hSql.Append(", ")
                                        hSql.Append(String.Format("d: {0}", wife.DeathYear))
                                    End If
                                    hFamMember = New cFamilyMember(wife.PersonID, wife.Given, wife.Surname, wife.Prefix, wife.Suffix, wifeid, "", hSql.ToString, "Parent", wife.Sex, True)
                                    fam.Add(hFamMember)
                                End If

                                ' Children are added after both parents, so within each family the
                                ' members run parents first, then children in reader order.
                                AddChildrenToFamily(fam, mrin)

                                ' The value returned by FamilyList.Add is what the hash stores as
                                ' the family's position.
                                Dim idx2 As Integer = SyncExport.FamilyList.Add(fam)

                                ' The ID is recorded only after the family is complete and in the
                                ' list, so a failure earlier in this block leaves the marriage
                                ' free to be retried.
                                FamiliesMemoryHash.Add(mrin, idx2)

                            End If
                        End If
                    End While
                    reader.Close()
                End If

                'get the spouses of this individual...
                reader = GetReaderForMarriages(curPerson.LinkedID)
                ' Second pass: marriages in which this person is a spouse. Here the husband and
                ' wife IDs and the stored surnames come straight from the marriage row, not from
                ' getMRdetails.
                If Not reader Is Nothing Then
                    Dim wifeid As Integer
                    Dim husbid As Integer
                    ' output each mrin.. 
                    While reader.Read()
                        mrin = CInt(reader("IDMR"))
                        If FamiliesMemoryHash.ContainsKey(mrin) = False Then
                            Dim husbgivenname As String
                            Dim wifegivenname As String

                            ' Output the Marriage Record, and also the marriage record.
                            husbid = CInt(reader("IDIRHusb"))
                            ' Both ID columns are cast with CInt, so every marriage row must hold
                            ' a value in both. Zero then marks a missing spouse, as in the first
                            ' pass.
                            wifeid = CInt(reader("IDIRWife"))
                            Dim husbname As String = ""
                            Dim wifename As String = ""

                            'Husband stuff.
                            Dim husband As Person, wife As Person
                            Dim husblastname As String
                            Dim wiflastname As String
                            ' With a husband present, the family's husband-side name is the
                            ' surname stored on the marriage row. Without one it is "Unknown". For
                            ' example, a row with IDIRHusb 0 and WifeSurname "Smith" yields
                            ' cFamily("Unknown", "Smith", mrin) with only the wife as a member.
                            If husbid > 0 Then
                                husband = New Person()
                                husband.LinkedID = husbid
                                GetExternalPersonByID(husband)
                                husblastname = CType(reader("HusbSurname"), String)
                                husbgivenname = CType(reader("HusbGivenName"), String)
                                husbname = String.Format("{0} {1} {2} {3}", husband.Prefix, husband.Given, husband.Surname, husband.Suffix).Trim
                            Else
                                husblastname = "Unknown"
                                husbgivenname = ""
                                husbname = String.Format("{0} {1}", husblastname, husbgivenname).Trim
                            End If

                            'Wife Stuff
                            If wifeid > 0 Then
                                wife = New Person()
                                wife.LinkedID = wifeid
                                GetExternalPersonByID(wife)
                                wiflastname = CType(reader("WifeSurname"), String)
                                wifegivenname = CType(reader("WifeGivenName"), String)
                                wifename = String.Format("{0} {1} {2} {3}", wife.Prefix, wife.Given, wife.Surname, wife.Suffix).Trim
                            Else
                                wiflastname = "Unknown"
                                wifegivenname = ""
                                wifename = String.Format("{0} {1}", wiflastname, wifegivenname).Trim
                            End If


                            ' Unlike the first pass, the name pair here comes from the marriage
                            ' row or the "Unknown" fallback.
                            Dim fam As New cFamily(husblastname, wiflastname, mrin)
                            If husbid > 0 Then
                                hasDates = False
                                hSql = New StringBuilder
                                If husband.BirthYear.Length > 0 Then
                                    hSql.Append(String.Format("b: {0}", husband.BirthYear))
                                    hasDates = True
                                End If

                                If husband.MarriageYear.Length > 0 Then
                                    If hasDates Then hSql.Append(", ")
                                    hSql.Append(String.Format("m: {0}", husband.MarriageYear))
                                    hasDates = True
                                End If

                                If husband.DeathYear.Length > 0 Then
                                    If hasDates Then hSql.Append(", ")
                                    hSql.Append(String.Format("d: {0}", husband.DeathYear))
                                End If
                                hFamMember = New cFamilyMember(husband.PersonID, husband.Given, husband.Surname, husband.Prefix, husband.Suffix, husbid, "", hSql.ToString, "Parent", husband.Sex, True)
                                fam.Add(hFamMember)
                            End If

                            If wifeid > 0 Then
                                hasDates = False
                                hSql = New StringBuilder
                                If wife.BirthYear.Length > 0 Then
                                    hSql.Append(String.Format("b: {0}", wife.BirthYear))
                                    hasDates = True
                                End If

                                If wife.MarriageYear.Length > 0 Then
                                    If hasDates Then hSql.Append(", ")
                                    hSql.Append(String.Format("m: {0}", wife.MarriageYear))
                                    hasDates = True
                                End If

                                If wife.DeathYear.Length > 0 Then
                                    If hasDates Then hSql.Append(", ")
                                    hSql.Append(String.Format("d: {0}", wife.DeathYear))
                                End If
                                hFamMember = New cFamilyMember(wife.PersonID, wife.Given, wife.Surname, wife.Prefix, wife.Suffix, wifeid, "", hSql.ToString, "Parent", wife.Sex, True)
                                fam.Add(hFamMember)
                            End If

                            ' The children are loaded by the same marriage ID, so a family found
                            ' from either side ends up with the same membership.
                            AddChildrenToFamily(fam, mrin)

                            Dim idx2 As Integer = SyncExport.FamilyList.Add(fam)

                            ' Recording the ID here also stops the first pass from rebuilding this
                            ' family when a later person in the loop turns out to be one of its
                            ' children.
                            FamiliesMemoryHash.Add(mrin, idx2)

                        End If
                    End While
                    reader.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads one tblIR row by IDIR and returns its fields through ByRef parameters. The names are
    ''' passed through QuoteDoubler before they are returned, and AddMRRec places them in its INSERT
    ''' text as they come back. If no row matches, every output keeps the value the caller passed
    ''' in. A Gender value other than 0, 1 or 2 leaves sex unchanged.
    ''' </summary>
    Private Sub getIRdetails(ByVal idir As Integer, ByRef surname As String, ByRef givenname As String, _
                        ByRef sortdate As Integer, ByRef sex As String, ByRef idmrPref As Integer, ByRef idmrParents As Integer)

        Dim cmd As OleDbCommand
        cmd = conMain.CreateCommand()

        cmd.CommandText = String.Format("SELECT IDIR, Surname, GivenName, BirthSD, Gender, IDMRPref, IDMRParents FROM tblIR WHERE IDIR={0}", idir)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        Dim found As Boolean = False

        Try
        ' The Finally closes the reader even when a cast throws, for example on a DBNull BirthSD,
        ' which CType cannot turn into an Integer.
        While (reader.Read())
            surname = QuoteDoubler(CType(reader("Surname"), String))
            givenname = QuoteDoubler(CType(reader("GivenName"), String))
            sortdate = CType(reader("BirthSD"), Integer)
            Dim sex_int As Integer = CType(reader("Gender"), Integer)
            idmrPref = CType(reader("IDMRPref"), Integer)
            idmrParents = CType(reader("IDMRParents"), Integer)
            ' Gender code 0 gives "M", 1 gives "F" and 2 gives "?".
            Select Case sex_int
                Case 0
                    sex = "M"
                Case 1
                    sex = "F"
                Case 2
                    sex = "?"
            End Select

        End While
        Finally
        reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when at least one tblCR row links idir to mrin, and sets IDCR to the last such
    ''' row read. When there is no match, IDCR keeps the caller's value and the result is False.
    ''' </summary>
    Private Function CR_Exists(ByVal idir As Integer, ByVal mrin As Integer, ByRef IDCR As Integer) As Boolean

        Dim cmd As OleDbCommand
        cmd = conMain.CreateCommand()

        cmd.CommandText = String.Format("SELECT IDCR, IDIR, IDMR FROM tblCR WHERE (IDIR={0} AND IDMR={1})", idir, mrin)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        Dim found As Boolean = False

        While (reader.Read())
            IDCR = CType(reader("IDCR"), Integer)
            found = True
        End While
        reader.Close()

        Return found
    End Function

    ''' <summary>
    ''' Counts the child links of marriage mrin. Any error is logged and sets mbExportError, and the
    ''' method then returns 0, the same as a marriage with no children.
    ''' </summary>
    Friend Function GetCRCount(ByVal mrin As Integer) As Integer
        Dim recCount As Integer
        Dim cmd As OleDbCommand
        cmd = conMain.CreateCommand()
        Try
            cmd.CommandText = String.Format("SELECT COUNT(*) FROM tblCR WHERE IDMR={0}", mrin)
            recCount = CInt(cmd.ExecuteScalar())
            If IsDBNull(recCount) OrElse recCount = 0 Then
                recCount = 0
            End If
        Catch ex As Exception
            mbExportError = True
            OutputToLog("Error checking child-parent count in Legacy.", ex.Message, eTypeLogMessage.Error, logfilename)
        End Try
        Return recCount
    End Function

    ''' <summary>
    ''' Inserts a child link and returns the identity of the new row. The current child count
    ''' becomes the new row's ORDER, so children are numbered 0, 1, 2 in the order they are added.
    ''' Only the first child gets PrefChild 1. For example, with two children already linked, the
    ''' new one gets ORDER 2 and PrefChild 0.
    ''' </summary>
    Private Function AddCRRec(ByVal idir As Integer, ByVal mrin As Integer) As Integer
        Dim IDCRiden As Integer
        Dim recCountCR As Integer = GetCRCount(mrin)
        Dim prefChild As Integer
        If recCountCR = 0 Then
            prefChild = 1
        Else
            prefChild = 0
        End If

        Dim strSql As String
        strSql = String.Format("INSERT INTO tblCR (IDMR, IDIR, [ORDER], PrefChild) VALUES ({0}, {1}, {2}, {3})", mrin, idir, recCountCR, prefChild)
        Dim cmd As OleDbCommand = New OleDbCommand(strSql, conMain)

        Try
            cmd.ExecuteNonQuery()
            OutputToLog(String.Format("Child with RIN {0} added to family (MRIN {1}).", idir, mrin), "", eTypeLogMessage.Information, logfilename)
        Catch ex As Exception
            mbExportError = True
            OutputToLog(String.Format("Error adding child-parent record.  SQL String: {0}", strSql), ex.Message, eTypeLogMessage.Error, logfilename)
            ' After logging, the exception is rethrown, so the caller sees the failure and no
            ' identity is read.
            Throw ex
        End Try

        ' The identity is read straight after the insert, with no other command on conMain between
        ' the two.
        IDCRiden = LegacyIdentityGet()

        Return IDCRiden

    End Function
    ''' <summary>
    ''' ptype is appended to the column name, so "Husb" counts rows where IDIRHusb matches and
    ''' "Wife" counts rows where IDIRWife matches. For example, GetMRCount(12, "Wife") counts the
    ''' marriages where person 12 is the wife. Errors are logged, set mbExportError and return 0.
    ''' </summary>
    Friend Function GetMRCount(ByVal idir As Integer, ByVal ptype As String) As Integer
        Dim recCount As Integer
        Dim cmd As OleDbCommand
        cmd = conMain.CreateCommand()
        Try
            cmd.CommandText = String.Format("SELECT COUNT(*) FROM tblMR WHERE IDIR{0} = {1}", ptype, idir)
            recCount = CInt(cmd.ExecuteScalar())
            If IsDBNull(recCount) OrElse recCount = 0 Then
                recCount = 0
            End If
        Catch ex As Exception
            mbExportError = True
            OutputToLog("Error checking marriage count in Legacy.", ex.Message, eTypeLogMessage.Error, logfilename)
        End Try
        Return recCount
    End Function

    ''' <summary>
    ''' Place holder - does any validation, processing etc... 
    ''' </summary>
    ''' <param name="origdate">Clooz-held date</param>
    ''' <param name="formatedDate"></param>
    ''' <returns>Date for legacy storage</returns>
    ''' <remarks></remarks>
    Friend Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String Implements IExtDataAccess.GetStoredDate
        ' Parses origdate twice. The first pass, with FourDigit, only tests it through
        ' BadDateFlag_. A bad date is returned with a ":" prefix when bUseColon is set, leaving
        ' sortdate untouched; otherwise it is returned unchanged with sortdate set to -1. A good
        ' date is parsed again with SimpleFormat, and FormatDate fills formatedDate and sortdate.
        ' The standardized text is returned. EnglishDates_ is shared state, and it is reset on
        ' every call.
        Dim settings As Integer = 0
        Dim revisedDate As String
        Dim tmpDate As String = origdate
        EnglishDates_ = EnglishOutputEnum.DefaultDisplay
        Dim stdDate As String
        Dim mindate As Integer = ParseDateFormatting.FourDigit

        Call ParseDate(tmpDate, stdDate, mindate, settings)
        If BadDateFlag_ Then
            If bUseColon Then
                revisedDate = ":" & origdate
            Else
                sortdate = -1
                revisedDate = origdate
            End If
        Else
            mindate = ParseDateFormatting.SimpleFormat
            Call ParseDate(tmpDate, stdDate, mindate, settings)
            Call FormatDate(stdDate, formatedDate, sortdate)
            ' The length check only writes a log entry; formatedDate is returned as FormatDate
            ' produced it.
            If formatedDate.Length > IDERTYPE_INDIV_EVENTS Then
                OutputToLog(String.Format("Date of file: {0} was too long, and truncated.", formatedDate), "Correct this date using Legacy.", eTypeLogMessage.Error, logfilename)
            End If
            revisedDate = stdDate
        End If

        Return revisedDate
    End Function

    ''' <summary>
    ''' Stores a document event as an alternate form of an existing marriage. The event's name is
    ''' replaced through AltLegacyEventNames. When no alternate name exists, the method logs, sets
    ''' mbExportError and returns 0 without writing anything. Because docevent is ByRef, the caller
    ''' sees the renamed EventTypeName.
    ''' </summary>
    Private Function AddAltMarriage(ByVal idmr As Integer, _
            ByRef docevent As Clooz.DocumentEvent, _
            ByRef id As Integer) As Integer
        Dim IDERrec As Integer

        Dim original As String = AltLegacyEventNames(docevent.CloozEventType)

        If Not String.IsNullOrEmpty(original) Then
            docevent.EventTypeName = original
        Else
            mbExportError = True
            OutputToLog(String.Format("Marriage vital event not added: {0}", docevent.EventTypeName), "(No alternate form available.)", eTypeLogMessage.Error, logfilename)
            Return 0
        End If
        ' A type ID of 0 or less skips the insert, so IDERrec stays 0 and the caller treats the
        ' result as nothing added.
        Dim EventTypeID As Integer = GetEventType(docevent, False)

        If EventTypeID > 0 Then
            ' With a major version below 8, the event record is tied to the marriage directly
            ' through idmr. From version 8 on, it is created against id and then linked to idmr by
            ' a separate link record.
            If mDBMajorVersion < 8 Then
                IDERrec = AddEventRecord(docevent, 20, "", EventTypeID, idmr)
            Else
                'Need to bump this up so it can be linked along with other multiple events...
                IDERrec = AddEventRecord(docevent, 20, "", EventTypeID, id)
                Dim evPerson As New EventPerson
                AddEventLinkRecord(docevent, 20, evPerson, IDERrec, idmr, 20)
            End If
        End If

        Return IDERrec
    End Function

    ''' <summary>
    ''' Only adds a marriage record if no  
    ''' If needs to create a marriage record, will add as an option - ERecord for GEDCOM, marriage for Clooz
    ''' </summary>
    ''' <param name="idirHusb"></param>
    ''' <param name="idirWife"></param>
    ''' <param name="idsr"></param>
    ''' <param name="docevent"></param>
    ''' <param name="id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AddMRRec(ByVal idirHusb As Integer, ByVal idirWife As Integer, ByVal idsr As Integer, ByRef docevent As Clooz.DocumentEvent, ByRef id As Integer, Optional ByVal AddAlt As Boolean = False) As Integer

        ' id is cleared first so that it stays 0 unless GetMarriageEvent or the insert sets it. A
        ' return of -1 from GetMarriageEvent means the couple has no marriage record; that is the
        ' only case that inserts one. For an existing marriage, with a document event and AddAlt
        ' set, the event is stored as an alternate marriage instead. In every path the marriage ID
        ' is returned.
        id = 0

        Dim MRrecID As Integer = GetMarriageEvent(idirHusb, idirWife, id)
        Dim MRRecID_Alt As Integer = 0


        If MRrecID = -1 Then
            ' The new marriage ID comes from GetNextMDIR and is written explicitly as IDMR. id, by
            ' contrast, receives the row identity after the insert.
            MRrecID = GetNextMDIR()
            'Add a marriage record - get some data, possibly...
            Dim husbsurname As String = ""
            Dim husbgivenname As String = ""

            Dim wifesurname As String = ""
            Dim wifegivenname As String = ""

            ' The order values are the number of marriages each spouse already has, counted in
            ' both the husband and wife columns. PrefMar starts at 1 and drops to 0 when that
            ' count is above 0 or the spouse is absent. For example, a husband with one earlier
            ' marriage and a wife with none give HusbOrder 1, HusbPrefMar 0, WifeOrder 0 and
            ' WifePrefMar 1.
            Dim husbNumPrior As Integer = 0
            Dim wifeNumPrior As Integer = 0

            Dim husbBirthSD As Integer = -99999999
            Dim wifeBirthSD As Integer = -99999999
            Dim currentdate As DateTime = Date.Now

            Dim sex As String = "?"
            Dim husbprefmar As Integer = 1
            Dim wifeprefmar As Integer = 1

            'get the prior marriages for the gentleman...
            If idirHusb > 0 Then
                husbNumPrior = GetMRCount(idirHusb, "Husb")
                husbNumPrior += GetMRCount(idirHusb, "Wife")
                If husbNumPrior > 0 Then
                    husbprefmar = 0
                End If
            Else
                husbprefmar = 0
            End If

            If idirWife > 0 Then
                wifeNumPrior = GetMRCount(idirWife, "Wife")
                wifeNumPrior += GetMRCount(idirWife, "Husb")
                If wifeNumPrior > 0 Then
                    wifeprefmar = 0
                End If
            Else
                wifeprefmar = 0
            End If

            'get the maximum date from the Update Date...
            Dim datenow As Integer = currentdate.Year * 10000 + currentdate.Month * 100 + currentdate.Day
            Dim timenow As String = String.Format("{0}:{1}", currentdate.Hour.ToString("D2"), currentdate.Minute.ToString("D2"))

            Dim IDMR_Pref As Integer = 0
            Dim IDMR_Parent As Integer = 0

            ' getIRdetails supplies the names and birth sort dates. Its sex, IDMR_Pref and
            ' IDMR_Parent outputs are not used here. If a person has no tblIR row, their names
            ' stay empty and their birth sort date stays -99999999 in the inserted row.
            If (idirHusb > 0) Then
                getIRdetails(idirHusb, husbsurname, husbgivenname, husbBirthSD, sex, IDMR_Pref, IDMR_Parent)
            End If
            If (idirWife > 0) Then
                getIRdetails(idirWife, wifesurname, wifegivenname, wifeBirthSD, sex, IDMR_Pref, IDMR_Parent)
            End If

            'Marriage Particulars...
            Dim marrdate As String = ""
            Dim marrsortdate As Integer = -99999999
            Dim locatID As Integer = 1

            If husbNumPrior > 0 Then
                husbprefmar = 0
            End If

            If wifeNumPrior > 0 Then
                wifeprefmar = 0
            End If

            ' Without a document event, the marriage gets an empty MarD and location 1. An event
            ' with an empty date still sets the location. AddLocation returning 0 also falls back
            ' to 1.
            If Not docevent Is Nothing Then
                'Get the primary event for the marriage...
                If Not String.IsNullOrEmpty(docevent.EventDate) Then
                    marrdate = docevent.EventStoredDate
                    marrsortdate = docevent.EventSortDate
                End If
                locatID = AddLocation(docevent.EventLocation, 0)
                If locatID = 0 Then locatID = 1
            End If


            Dim SQLString As String
            ' The version test is a string comparison against "7b". Only the branch taken when
            ' mDBVersion does not sort below "7b" adds the MarriedNameRule column, set to 1.
            If mDBVersion < "7b" Then
                ' Each doubled quote inside these VB literals puts one double-quote character into
                ' the SQL, so the text values are double-quoted. Of the text values, only marrdate
                ' goes through QuoteDoubler here; the names arrive from getIRdetails already
                ' processed.
                SQLString = "INSERT INTO tblMR(IDMR, IDIRHusb, HusbOrder, HusbSurname, HusbGivenName, HusbBirthSD, HusbPrefMar," & _
                            "IDIRWife, WifeOrder, WifeSurname, WifeGivenName, WifeBirthSD, WifePrefMar, MarD, IDLRMar, Added, AddedTime, Updated, UpdatedTime) VALUES(" & _
                             MRrecID.ToString & "," & _
                             idirHusb.ToString & "," & _
                            husbNumPrior.ToString & ",""" & _
                             husbsurname & """,""" & _
                             husbgivenname & """," & _
                             husbBirthSD.ToString & "," & _
                             husbprefmar.ToString & "," & _
                             idirWife.ToString & "," & _
                             wifeNumPrior.ToString & ",""" & _
                             wifesurname & """,""" & _
                             wifegivenname & """," & _
                             wifeBirthSD & "," & _
                             wifeprefmar.ToString & ",""" & _
                             QuoteDoubler(marrdate) & """," & _
                             locatID & "," & _
                             datenow & ",""" & _
                             timenow & """," & _
                             datenow & ",""" & _
                             timenow & """" & _
                             " )"
            Else
                Dim MarriedNameRule As Integer = 1
                SQLString = "INSERT INTO tblMR(IDMR, IDIRHusb, HusbOrder, HusbSurname, HusbGivenName, HusbBirthSD, HusbPrefMar," & _
                            "IDIRWife, WifeOrder, WifeSurname, WifeGivenName, WifeBirthSD, WifePrefMar, MarD, IDLRMar, Added, AddedTime, Updated, UpdatedTime, MarriedNameRule) VALUES(" & _
                             MRrecID.ToString & "," & _
                             idirHusb.ToString & "," & _
                            husbNumPrior.ToString & ",""" & _
                             husbsurname & """,""" & _
                             husbgivenname & """," & _
                             husbBirthSD.ToString & "," & _
                             husbprefmar.ToString & "," & _
                             idirWife.ToString & "," & _
                             wifeNumPrior.ToString & ",""" & _
                             wifesurname & """,""" & _
                             wifegivenname & """," & _
                             wifeBirthSD & "," & _
                             wifeprefmar.ToString & ",""" & _
                             QuoteDoubler(marrdate) & """," & _
                             locatID & "," & _
                             datenow & ",""" & _
                             timenow & """," & _
                             datenow & ",""" & _
                             timenow & """," & _
                             MarriedNameRule & _
                             " )"


            End If


            Dim cmd As OleDbCommand = New OleDbCommand(SQLString, conMain)

            Try
                cmd.ExecuteNonQuery()
                ' id receives the identity of the inserted marriage row. It is read before any
                ' other command runs on conMain.
                id = LegacyIdentityGet()

                ClearMDirDeleteList(MRrecID)
                OutputToLog(String.Format("New marriage record (family) established ({0}), Husb: {1}  Wife: {2}.", MRrecID, idirHusb, idirWife), "", eTypeLogMessage.Information, logfilename)

                'Export media...
                If Not docevent Is Nothing Then
                ' Media is attached to the new MRrecID with type code 20, the same code written to
                ' EventTypeID here. For the log message, a backslash is appended to FilePath
                ' before FileName unless the entry is "<URL>". That change is written back into
                ' the MediaRec, so its FilePath keeps the trailing backslash.
                docevent.EventTypeID = 20
                If docevent.IncMedia Then
                    For Each media As MediaRec In docevent.Media
                        If media.Include Then
                            Dim bRes As Boolean = AddFileToLegacy(media.FilePath, MRrecID, 20, media)
                            If bRes Then
                                If mbDocumentExportInProgress Then
                                    If media.FileName = "<URL>" Then
                                        OutputToLog(String.Format("Marriage media added: {0}", media.FilePath), "", eTypeLogMessage.Information, logfilename)
                                    Else
                                        If Not media.FilePath.EndsWith("\") Then media.FilePath = media.FilePath & "\"
                                        OutputToLog(String.Format("Marriage media added: {0}", media.FilePath & media.FileName), "", eTypeLogMessage.Information, logfilename)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If


                'Store relationships in tblMR - RelHusb, RelWife are the relationships...
                'For now, just ignor those values...
                Dim evPerson As EventPerson
                ' mtransPersIDtoIDIR maps PersonIDs to IDIRs. Source detail is added only for the
                ' event person who maps to the husband. From major version 8 on, each included,
                ' non-primary person with a mapping also gets a witness link to the new row id.
                For Each evPerson In docevent.EventPersons
                    If mtransPersIDtoIDIR.ContainsKey(evPerson.CloozPersonID) AndAlso mtransPersIDtoIDIR(evPerson.CloozPersonID) = idirHusb Then
                        AddSourceDetail(idsr, MRrecID, 20, evPerson)
                    End If

                    'Now add the witnesses if apprpriate...
                    If mDBMajorVersion >= 8 AndAlso evPerson.Include And Not evPerson.Primary Then
                        If mtransPersIDtoIDIR.ContainsKey(evPerson.CloozPersonID) Then
                            Dim idir As Integer = mtransPersIDtoIDIR(evPerson.CloozPersonID)
                            AddEventLinkRecord(docevent, IDERTYPE_MARR_WITNESS, evPerson, id, idir, 0)
                        End If
                    End If

                Next
                End If
            Catch ex As Exception
                ' A failure in the insert or in any of the follow-up steps is logged with the full
                ' SQL and rethrown. By then id may already hold the new row's identity.
                mbExportError = True
                OutputToLog(String.Format("Error adding marriage record.  SQL String: {0}", SQLString), ex.Message, eTypeLogMessage.Error, logfilename)
                Throw ex
            End Try
        ElseIf Not docevent Is Nothing And AddAlt Then
            ' The name set here is overwritten inside AddAltMarriage when an alternate name
            ' exists. After that call, EventTypeID becomes IDERTYPE_MARR_WITNESS. Media, source
            ' detail and witness links go to the alternate event record MRRecID_Alt, and all of
            ' them are skipped when AddAltMarriage returned 0. The method still returns the
            ' existing marriage ID.
            docevent.EventTypeName = "Alt. Marriage"
            MRRecID_Alt = AddAltMarriage(MRrecID, docevent, id)
            docevent.EventTypeID = IDERTYPE_MARR_WITNESS
            If MRRecID_Alt > 0 Then
            If docevent.IncMedia Then
                For Each media As MediaRec In docevent.Media
                    If media.Include Then
                        ' Media for the alternate event is attached with the IDERTYPE_INDIV_EVENTS
                        ' type, not the code 20 used for a new marriage.
                        Dim bRes As Boolean = AddFileToLegacy(media.FilePath, MRRecID_Alt, IDERTYPE_INDIV_EVENTS, media)
                        If bRes Then
                            If mbDocumentExportInProgress Then
                                If media.FileName = "<URL>" Then
                                    OutputToLog(String.Format("Marriage media added: {0}", media.FilePath & media.FileName), "", eTypeLogMessage.Information, logfilename)
                                Else
                                    If Not media.FilePath.EndsWith("\") Then media.FilePath = media.FilePath & "\"
                                    OutputToLog(String.Format("Marriage media added: {0}", media.FilePath & media.FileName), "", eTypeLogMessage.Information, logfilename)
                                End If
                            End If
                        End If
                    End If
                Next
            End If


            'Store relationships in tblMR - RelHusb, RelWife are the relationships...
            'For now, just ignore those values...
            Dim evPerson As EventPerson
            For Each evPerson In docevent.EventPersons
                ' As in the new-marriage path, only the event person mapped to the husband gets
                ' source detail, here recorded against the alternate event with code 31.
                If mtransPersIDtoIDIR.ContainsKey(evPerson.CloozPersonID) AndAlso mtransPersIDtoIDIR(evPerson.CloozPersonID) = idirHusb Then
                    AddSourceDetail(idsr, MRRecID_Alt, 31, evPerson)
                End If


                If mDBMajorVersion >= 8 AndAlso evPerson.Include And Not evPerson.Primary Then
                    ' Witness links here also require a non-zero mapped IDIR, and they are
                    ' attached to MRRecID_Alt with code 20.
                    If mtransPersIDtoIDIR.ContainsKey(evPerson.CloozPersonID) AndAlso mtransPersIDtoIDIR(evPerson.CloozPersonID) <> 0 Then
                        Dim idir As Integer = mtransPersIDtoIDIR(evPerson.CloozPersonID)
                        AddEventLinkRecord(docevent, 20, evPerson, MRRecID_Alt, idir, 0)
                    End If
                End If

            Next
            End If
        End If

        ' An existing marriage that has no AddAlt request, or a Nothing docevent, reaches here
        ' with nothing written, and its ID is returned unchanged.
        Return MRrecID

    End Function

    ''' <summary>
    ''' Update a person's MR preference
    ''' </summary>
    ''' <param name="mrin"></param>
    ''' <param name="idir"></param>
    ''' <remarks></remarks>
    Private Sub UpdateIRPrefMR(ByVal mrin As Integer, ByVal idir As Integer, Optional ByVal bForce As Boolean = False)

        ' Sets tblIR.IDMRPref to mrin for person idir, but only when the person has no preferred
        ' marriage yet (IDMRPref 0 or less) or bForce is True. For example, a person whose
        ' IDMRPref is 7 keeps 7 unless forced, while one with 0 gets mrin. If getIRdetails finds
        ' no row, idmrPref stays 0 and the UPDATE still runs.
        Dim datenow As Integer
        Dim timenow As String
        Dim currentdate As DateTime = Date.Now
        Dim surname As String, givenname As String
        Dim sortdate As Integer
        Dim idmrPref As Integer, idmrParents As Integer, explanation As String
        'get the maximum date from the Update Date...
        datenow = currentdate.Year * 10000 + currentdate.Month * 100 + currentdate.Day

        timenow = String.Format("{0}:{1}", currentdate.Hour.ToString("D2"), currentdate.Minute.ToString("D2"))
        explanation = ""
        idmrPref = 0
        idmrParents = 0

        ' explanation only receives the sex value from getIRdetails; just idmrPref decides whether
        ' the update runs.
        getIRdetails(idir, surname, givenname, sortdate, explanation, idmrPref, idmrParents)

        Dim strupdate As String

        If (idmrPref > 0) And (Not bForce) Then
        Else
            strupdate = String.Format("UPDATE tblIR SET IDMRPref = {0} WHERE IDIR = {1}", mrin.ToString, idir.ToString)
            Dim cmdupdate As OleDbCommand = New OleDbCommand(strupdate, conMain)

            Try
                cmdupdate.ExecuteNonQuery()
            Catch ex As Exception
                mbExportError = True
                OutputToLog(String.Format("Updating Indiv MR Preference, SQL: {0}", strupdate), ex.Message, eTypeLogMessage.Error, logfilename)
                ' Update failures are logged with the SQL text, set mbExportError and are rethrown
                ' to the caller.
                Throw ex
            End Try
        End If


    End Sub

End Class
