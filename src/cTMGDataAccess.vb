' Loads a genealogy file through MGenbridge into an in-memory DataSet of people, sources and
' repositories, then hands selected rows to the application's own people and source stores. Open
' checks the path and opens it, and FillDTMgrDataSet walks each individual: ProcessIndividual
' fills the base row, IsPrimaryName takes the first primary name, ProcessEvent gathers marriage
' dates and partner IDs, CheckSource adds newly cited sources and repositories, and
' ProcessMarriedNames turns partner IDs into surnames once everyone is loaded. GbName, GbEvent,
' GbWitness, GbCitation and GbSource take no record ID, so they work on state MGenbridge holds
' from earlier calls, and the call order matters. Dates are stored raw and converted by
' DisplayTMGDate only when rows are read or imported. ImportPeople and ImportSources use cDB_Sync
' links so that a later import updates earlier records instead of adding duplicates.
Option Explicit On
Option Strict Off
Imports Clooz.CBLPeople
Imports Clooz.CBLDictionary
Imports Clooz.CBLDoc
Imports Clooz.modOpenDatabase
Imports Janus.Windows.GridEX
Public Class cTMGDataAccess
    Inherits cGEDCOMDataAccess

    Private Const MODULE_NAME As String = "CTMGDataAccess."

    '20081218
    Dim conMain As New OleDb.OleDbConnection

    Friend mcomCommand As New OleDb.OleDbCommand

#Region "Constants"


    ''' <summary>
    ''' DisplayTMGDate checks the date prefixes below with StartsWith, after any question or BC
    ''' marker has been removed; the first prefix that matches picks the label printed before the
    ''' converted date.
    ''' </summary>
    Private Const TMG_BEFORE As String = "Before:"
    Private Const TMG_ABOUT As String = "About:"
    Private Const TMG_EST As String = "Estimated:"
    '20090128 added this constant - TMG date is "Calculated"
    Private Const TMG_CALC As String = "Calculated:"
    Private Const TMG_SAY As String = "Say:"
    Private Const TMG_CIRCA As String = "Circa:"
    Private Const TMG_EXACT As String = "Exact:"
    Private Const TMG_AFTER As String = "After:"
    ''' <summary>
    ''' Between, EstBetween, Range, Or and From-To carry a second date after a hyphen; when
    ''' DisplayTMGDate finds only one date, it prints the spelled-out label and adds the question
    ''' marker.
    ''' </summary>
    Private Const TMG_BETWN As String = "Between:"
    '20090128 added this constant
    Private Const TMG_ESTBTWN As String = "EstBetween:"
    Private Const TMG_RANGE As String = "Range:"
    Private Const TMG_OR As String = "Or:"
    Private Const TMG_FRTO As String = "From-To:"
    ''' <summary>
    ''' Irregular and literal dates are shown as the text that follows the prefix, with no date
    ''' parsing.
    ''' </summary>
    Private Const TMG_IRR As String = "Irreg:...."
    Private Const TMG_LIT As String = "Literal:...."
    '20121212 - moved here from cTMGFileIO
    Private Const TMG_BC As String = "BC:..."
    ''' <summary>
    ''' Only recognised at the very start of the raw string, before the BC marker is looked for.
    ''' </summary>
    Private Const TMG_QUES As String = "?...."
    ''' <summary>
    ''' Removed from anywhere after the first character of the string; its presence switches
    ''' TMGConvertDate to the dual-year form.
    ''' </summary>
    Private Const TMG_OLD As String = "(Old)"

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Returns False with an error box when the file is missing; otherwise the result of opening it
    ''' through MGenbridge.
    ''' </summary>
    Public Overrides Function Open(ByVal afilepath As String) As Boolean
        If Not IO.File.Exists(afilepath) Then
            MessageBox.Show(String.Format("{0}" & vbCrLf & "Does not exist.", afilepath), "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' The base-class properties are set before the connection is opened, so they hold even
        ' when OpenGB fails and False is returned.
        FilePath = afilepath
        Syncable = False
        AllowSharedEvents = True
        ExtFileType = eFileInterfaceType.TMG
        Return ConnectionOpen(FilePath)
    End Function

    ''' <summary>
    ''' Only the argument's length is tested; the path handed to OpenGB is the FilePath property,
    ''' which Open sets first.
    ''' </summary>
    Private Function ConnectionOpen(ByVal Connectionstring As String) As Boolean
        If Connectionstring.Length = 0 Then Return False

        Return MGenbridge.OpenGB(FilePath)
    End Function

    ''' <summary>
    ''' Returns True once ConnectionClose finishes; an exception raised while closing reaches the
    ''' caller, because ConnectionClose rethrows it.
    ''' </summary>
    Public Overrides Function Close() As Boolean
        ConnectionClose()
        Return True
    End Function

    ''' <summary>
    ''' CloseGB is called only while MGenbridge.bInUse is True, so calling this twice, or before
    ''' opening, does nothing.
    ''' </summary>
    Public Overrides Sub ConnectionClose()
        Try
            If MGenbridge.bInUse = True Then
                MGenbridge.CloseGB()
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' The reported state comes only from MGenbridge.bInUse; the OleDb connection field plays no
    ''' part.
    ''' </summary>
    Public Overrides Function ConnectionStateGet() As ConnectionState
        Try
            If MGenbridge.bInUse = True Then
                Return ConnectionState.Open
            Else
                Return ConnectionState.Closed
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' No version is read from the file, so callers get an empty string.
    ''' </summary>
    Public Overrides Function GetDBVersion() As String
        Dim strVersion As String = ""
        Return strVersion

    End Function
    ''' <summary>
    ''' Fills one people row from a "|"-separated individual record: field 0 is the person ID, 2 the
    ''' sex, 3 and 4 the raw birth and death dates, 19 the linked ID and 20 the remarks. An empty
    ''' field 0 leaves the row untouched, and any parse or index error is rethrown to
    ''' FillDTMgrDataSet.
    ''' </summary>
    Private Sub ProcessIndividual(ByVal sData As String, ByRef dRow As DataRow)
        Dim sSplitData() As String = sData.Split("|"c)

        If sSplitData(0) = "" Then
            'leave the row as is
            Exit Sub
        End If
        Try
            ' PersonID and UniqueID both take field 0, so they are equal for every row built here,
            ' and PersonID is the table's primary key.
            dRow("PersonID") = Integer.Parse(sSplitData(0))
            Dim iTest As Integer
            If IsDBNull(sSplitData(19)) Then
                dRow("LinkedID") = 0
            Else
                ' TryParse leaves iTest at 0 when it fails, so a non-numeric field 19 ends with
                ' LinkedID 0 after the assignment below, the same as the explicit branch.
                If Not Integer.TryParse(sSplitData(19), iTest) Then
                    dRow("LinkedID") = 0
                    'SHOULD BE A REASON WHY IT'S 0. POSSIBLY NEEDS TO BE DISPLAYED TO THE USER 
                    'AS 0's ARE VERY TROUBLESOME (fixed)
                End If
                dRow("LinkedID") = iTest
            End If
            dRow("UniqueID") = Integer.Parse(sSplitData(0))
            ' The dates are kept in raw form, for example "Before:1893/07/14"; DisplayTMGDate
            ' converts them only when a person is read or imported.
            dRow("BirthYear") = sSplitData(3)
            dRow("DeathYear") = sSplitData(4)
            dRow("Remarks") = sSplitData(20)
            ' Upper-casing lets ProcessEvent compare the value against "F" and "M" directly.
            dRow("Sex") = sSplitData(2).ToUpper()
        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    'i think this function is going to return a signal on whether it's the primary name.
    Private Function IsPrimaryName(ByVal sData As String, Optional ByRef dRow As DataRow = Nothing, Optional ByRef namestring As String = Nothing) As Boolean

        ' Returns True only when field 7 is "Y", which marks the record as a primary name. Field 0
        ' holds "~"-separated key=value name parts, and field 1 is a template listing parts in
        ' brackets; a part is used only when the template names it. With a row, it writes the name
        ' columns and then runs CheckSource; with a non-Nothing namestring, it builds a display
        ' name.
        Dim sSplitdata() As String = sData.Split("|"c)
        If sSplitdata(7) <> "Y" Then Return False

        Dim neatname() As String = sSplitdata(0).Split("~"c)
        Dim prefix As String = ""
        Dim given As String = ""
        Dim surname As String = ""
        Dim suffix As String = ""

        Dim nPosition As Integer
        Dim str1 As String
        Dim str2 As String
        Dim n As String
        ' Pieces with no "=" are skipped, and the value is everything after the first "=", so a
        ' value that itself contains "=" stays whole.
        For Each str1 In neatname
            nPosition = str1.IndexOf("=")
            If nPosition = -1 Then Continue For
            str2 = str1.Substring(0, nPosition)
            n = str1.Remove(0, nPosition + 1)
            Select Case str2
                ' Title and Prefix both write to prefix, so when both appear in the template the
                ' one that comes later in field 0 wins.
                Case "Title"
                    If sSplitdata(1).IndexOf("[Title]") > -1 Then prefix = n
                Case "Prefix"
                    If sSplitdata(1).IndexOf("[Prefix]") > -1 Then prefix = n
                Case "GivenName"
                    If sSplitdata(1).IndexOf("[GivenName]") > -1 Then given = n
                ' PreSurname replaces the surname and Surname appends to it with no space between:
                ' "PreSurname=van~Surname=Dyke" gives "vanDyke"; in the reverse order the
                ' PreSurname value replaces the Surname already read.
                Case "PreSurname"
                    If sSplitdata(1).IndexOf("[PreSurname]") > -1 Then surname = n
                Case "Surname"
                    If sSplitdata(1).IndexOf("[Surname]") > -1 Then surname &= n
                Case "Suffix"
                    If sSplitdata(1).IndexOf("[Suffix]") > -1 Then suffix = n
            End Select
        Next

        ' Only a caller that passes a non-Nothing string gets a display name; FillDTMgrDataSet
        ' passes none. Example: prefix "Dr", given "John", surname "Smith", suffix "Jr" gives "Dr
        ' John Smith, Jr".
        If namestring IsNot Nothing Then
            namestring = ""
            If prefix <> String.Empty Then
                namestring = prefix & " "
            End If
            namestring &= given & " " & surname
            If suffix <> String.Empty Then
                namestring &= ", " & suffix
            End If
            namestring = namestring.Trim
        End If

        ' GivenT joins the prefix, given name and suffix: "Dr", "John" and "Jr" give "Dr John,
        ' Jr"; with neither prefix nor suffix it equals Given.
        If dRow IsNot Nothing Then
            dRow("Prefix") = prefix
            dRow("Given") = given
            If prefix <> "" Then
                dRow("GivenT") = prefix & " " & given
            Else
                dRow("GivenT") = given
            End If
            If suffix <> "" Then dRow("GivenT") &= ", " & suffix
            dRow("Surname") = surname
            dRow("Suffix") = suffix
            'add the source without too much DB manipulation.
            CheckSource()

        End If

        ' A primary name returns True even when no part matched its template, leaving empty name
        ' columns; FillDTMgrDataSet stops scanning names at the first True.
        Return True

    End Function
    'Sub that does all preprocessing before event dates are collected.
    Private Sub ProcessEvent(ByVal sData As String, ByRef dRow As DataRow)
        ' Adds one event record (field 0 event ID, 1 and 4 the two principals' IDs, 7 the raw
        ' date) to the current person's row. Only marriage events change the row: their date is
        ' added to MarriageYear and, for people not marked male, the partner's ID to MarrIDs.
        ' Every event with a readable type also triggers CheckSource, so sources cited on it are
        ' collected.
        Dim iRetval As Integer
        ' The builders are output buffers that MGenbridge writes into; their capacities set the
        ' buffer sizes handed to each call.
        Dim sbTitle As New System.Text.StringBuilder(15000)
        Dim sbDesc As New System.Text.StringBuilder(2000)

        Dim sEventData() As String = sData.Split("|"c)
        Dim sTypeData() As String

        'check the indiv for marriage
        'find the marriages in the events of the individual.
        'this has to happen for each individual as importing a family citation will eventually lead 
        '   to a gbEvents call.
        'can't check the sources if not all events have been correctly linked.

        iRetval = MGenbridge.GbWitness(1, sbTitle, sbDesc)

        ' The witness scan runs before the event is parsed; a witness record whose role field
        ' starts with "N" or "n" and whose person field equals this row's UniqueID makes the whole
        ' event be skipped through the exit label.
        While iRetval = 0
            sTypeData = sbTitle.ToString.Split("|"c)
            If sTypeData(1).ToUpper.StartsWith("N") And dRow("UniqueID").ToString = sTypeData(0) Then

                GoTo GbEventsExit_
            End If
            iRetval = MGenbridge.GbWitness(0, sbTitle, sbDesc)

        End While

        Dim iEventID As Integer
        Dim sEventType As String

        ' A non-numeric event ID leaves the row as it was.
        If Integer.TryParse(sEventData(0), iEventID) = False Then Exit Sub
        ' The event ID selects the event type, whose name is field 1 of the reply; a non-zero
        ' return skips the event.
        iRetval = MGenbridge.GbTagTypeDirect(iEventID, sbTitle, sbDesc)

        If iRetval = 0 Then
            Dim sETdata() As String = sbTitle.ToString.Split("|"c)
            ' Lower-casing the type name makes the "marriage" test case-insensitive.
            sEventType = sETdata(1).ToLower

            'add the source without too much DB manipulation.
            CheckSource()

            ' FillDTMgrDataSet starts MarriageYear at "", and the DBNull check covers rows that
            ' arrive any other way.
            If sEventType = "marriage" Then
                'event date, type
                If IsDBNull(dRow("MarriageYear")) Then dRow("MarriageYear") = ""

                ' Several marriages build a " | "-joined list, for example "1890/05/02 |
                ' 1901/00/00"; DisplayTMGDates later splits it on "|" and converts each part.
                If String.IsNullOrEmpty(dRow("MarriageYear")) Then
                    dRow("MarriageYear") = sEventData(7)
                Else
                    dRow("MarriageYear") &= " | " & sEventData(7)
                End If
                ' MarrIDs holds "|"-joined person IDs of partners, which ProcessMarriedNames later
                ' resolves into surnames.
                If IsDBNull(dRow("MarrIDs")) Then dRow("MarrIDs") = ""

                'check if cur_indiv is male or female
                '***************************************************
                ' simplistic
                '***************************************************
                If CStr(dRow("Sex")) = "F" Then
                    '***************************************************
                    ' Female:add "marrid" to a list corresponding to name
                    '***************************************************
                    sbTitle.Length = 0
                    ' For a woman, the ID added is whichever principal is not her: field 1 when
                    ' she is principal 4, field 4 when she is principal 1. Example: fields 1 and 4
                    ' of "12" and "30" with UniqueID 30 add "12". An event naming her in both
                    ' places or in neither adds nothing.
                    If (sEventData(1) <> dRow("UniqueID").ToString) And (sEventData(4) = dRow("UniqueID").ToString) Then
                        '1 != id and 4 == id
                        If dRow("MarrIDs") <> "" Then
                            dRow("MarrIDs") &= "|" & sEventData(1)
                        Else
                            dRow("MarrIDs") = sEventData(1)
                        End If
                    ElseIf (sEventData(4) <> dRow("UniqueID").ToString) And (sEventData(1) = dRow("UniqueID").ToString) Then
                        '4 != id and 1 == id
                        If dRow("MarrIDs") <> "" Then
                            dRow("MarrIDs") &= "|" & sEventData(4)
                        Else
                            dRow("MarrIDs") = sEventData(4)
                        End If
                    End If

                ElseIf CStr(dRow("Sex")) <> "M" Then
                    ' For a sex other than F or M, only the case where this person is principal 4
                    ' adds principal 1; men get no partner IDs, so their MarriedNames stays empty.
                    If (sEventData(1) <> dRow("UniqueID").ToString) And (sEventData(4) = dRow("UniqueID").ToString) Then
                        If dRow("MarrIDs") <> "" Then
                            dRow("MarrIDs") &= "|" & sEventData(1)
                        Else
                            dRow("MarrIDs") = sEventData(1)
                        End If
                    End If
                End If
            End If

        End If

GbEventsExit_:
    End Sub
    ''' <summary>
    ''' Builds a new DataSet with tblPeople, tblSource and tblRepository at indexes 0, 1 and 2; the
    ''' rest of the class addresses the tables by these indexes, so their order must not change.
    ''' Calling it replaces any data loaded before.
    ''' </summary>
    Private Sub SetupDataSet()
        DataSet = New System.Data.DataSet()

        DataSet.Tables.Add(New DataTable)
        DataSet.Tables(0).TableName = "tblPeople"

        DataSet.Tables.Add(New DataTable)
        DataSet.Tables(1).TableName = "tblSource"

        DataSet.Tables.Add(New DataTable)
        DataSet.Tables(2).TableName = "tblRepository"

        With DataSet.Tables(0)
            .Columns.Add("PersonID", System.Type.GetType("System.Int32"))
            .Columns.Add("LinkedID", System.Type.GetType("System.Int32"))
            .Columns.Add("UniqueID", System.Type.GetType("System.Int32"))
            .Columns.Add("Surname", System.Type.GetType("System.String"))
            .Columns.Add("Given", System.Type.GetType("System.String"))
            .Columns.Add("Prefix", System.Type.GetType("System.String"))
            .Columns.Add("Suffix", System.Type.GetType("System.String"))
            .Columns.Add("GivenT", System.Type.GetType("System.String"))
            .Columns.Add("MarriedNames", System.Type.GetType("System.String"))
            .Columns.Add("BirthYear", System.Type.GetType("System.String"))
            .Columns.Add("MarriageYear", System.Type.GetType("System.String"))
            .Columns.Add("DeathYear", System.Type.GetType("System.String"))
            .Columns.Add("Remarks", System.Type.GetType("System.String"))
            .Columns.Add("MarrIDs", System.Type.GetType("System.String"))
            .Columns.Add("Sex", System.Type.GetType("System.String"))
        End With

        ' PersonID is the primary key, so adding a second row with the same person ID raises a
        ' constraint exception, which FillDTMgrDataSet catches, aborting the load.
        Dim mdcCols() As DataColumn = {DataSet.Tables(0).Columns("PersonID")}
        DataSet.Tables(0).PrimaryKey = mdcCols

        With DataSet.Tables(1)
            .Columns.Add("SourceID", System.Type.GetType("System.Int32"))
            .Columns.Add("LegacyID", System.Type.GetType("System.String"))
            .Columns.Add("Source Name", System.Type.GetType("System.String"))
            .Columns.Add("SourceLabel", System.Type.GetType("System.String"))
            .Columns.Add("SourceTitle", System.Type.GetType("System.String"))
            .Columns.Add("SrcPubl", System.Type.GetType("System.String"))
            .Columns.Add("SrcNote", System.Type.GetType("System.String"))
            .Columns.Add("FilingRef", System.Type.GetType("System.String"))
            .Columns.Add("Document Type", System.Type.GetType("System.String"))
            .Columns.Add("BulkCapture", System.Type.GetType("System.String"))
            .Columns.Add("Author", System.Type.GetType("System.String"))
            .Columns.Add("ReposID", System.Type.GetType("System.Int32"))
        End With

        ' CheckSource looks up SourceID before adding, which keeps this key unique.
        Dim mdcSources() As DataColumn = {DataSet.Tables(1).Columns("SourceID")}
        DataSet.Tables(1).PrimaryKey = mdcSources

        With DataSet.Tables(2)
            .Columns.Add("ReposID", System.Type.GetType("System.Int32"))
            .Columns.Add("Place", System.Type.GetType("System.String"))
            .Columns.Add("Name", System.Type.GetType("System.String"))
            .Columns.Add("NameShort", System.Type.GetType("System.String"))
            .Columns.Add("Remark", System.Type.GetType("System.String"))
            .Columns.Add("Addressee", System.Type.GetType("System.String"))
            .Columns.Add("Street", System.Type.GetType("System.String"))
            .Columns.Add("City", System.Type.GetType("System.String"))
            .Columns.Add("County", System.Type.GetType("System.String"))
            .Columns.Add("State", System.Type.GetType("System.String"))
            .Columns.Add("Country", System.Type.GetType("System.String"))
            .Columns.Add("Postal", System.Type.GetType("System.String"))
            .Columns.Add("Phone", System.Type.GetType("System.String"))
        End With

        ' ReposID is checked with Select before each insert for the same reason.
        Dim mdcRepos() As DataColumn = {DataSet.Tables(2).Columns("ReposID")}
        DataSet.Tables(2).PrimaryKey = mdcRepos

    End Sub
    ''' <summary>
    ''' Scans the citations MGenbridge currently has in view; for each cited source ID not yet in
    ''' tblSource, it adds a source row and, when a repository is returned, a repository row with
    ''' its place details. It has no parameters, so the caller's preceding MGenbridge calls decide
    ''' which citations it sees, and it can run many times per person because existing IDs are
    ''' skipped.
    ''' </summary>
    Sub CheckSource()
        'This sub checks for a source. if the source isn't listed, it gets the source info.
        'This sub should be called from any other sub to reduce extraneous lines of code/goto statements.

        Dim iRetval As Integer
        ' Separate buffers from the caller's, so the caller's last reply survives this scan.
        Dim sbTitle As New System.Text.StringBuilder(15000)
        Dim sbDesc As New System.Text.StringBuilder(2000)

        'find all the sources for the individual
        iRetval = -1
        Dim cstr_data() As String
        Dim iSourceID As Integer
        Dim sr_data() As String
        Dim iAR_ID As Integer

        ' Citation scans start with 1 and step with 0 until a non-zero return; field 2 of each
        ' citation holds the source ID.
        iRetval = MGenbridge.GbCitation(1, sbTitle, sbDesc)

        While iRetval = 0
            cstr_data = sbTitle.ToString.Split("|"c)

            ' A citation with an empty source field is passed over; a non-numeric one makes
            ' Integer.Parse throw, which ends up in FillDTMgrDataSet's handler.
            If cstr_data(2) <> "" Then
                iSourceID = Integer.Parse(cstr_data(2))
                'check if this source has already been done. 
                sbTitle.Length = 0
                ' The inner loop walks the GbSource replies; once the cited ID has been added,
                ' every later pass finds it with Select and only steps on, so the new row takes
                ' its fields from the first reply of the scan.
                iAR_ID = MGenbridge.GbSource(1, sbTitle, sbDesc)
                While iAR_ID = 0
                    ' The ID goes unquoted into the filter, which works because field 2 was parsed
                    ' as an integer above.
                    Dim sr() As DataRow = DataSet.Tables(1).Select("SourceID = " & cstr_data(2))
                    'check if it exists
                    If sr.Length = 0 Then
                        sr_data = sbTitle.ToString.Split("|"c)

                        Dim drCur As DataRow = DataSet.Tables(1).NewRow
                        drCur.BeginEdit()
                        drCur("SourceID") = iSourceID
                        drCur("LegacyID") = iSourceID.ToString
                        ' Source fields used: 2 label, 4 title (also stored as the name), 5
                        ' document type, 11 note, 12 author, 14 bulk capture; LegacyID is the
                        ' source ID as text.
                        drCur("Source Name") = sr_data(4)
                        drCur("SourceLabel") = sr_data(2)
                        drCur("SourceTitle") = sr_data(4)
                        drCur("Document Type") = sr_data(5)

                        drCur("SrcNote") = sr_data(11)
                        drCur("Author") = sr_data(12)
                        drCur("BulkCapture") = sr_data(14)

                        '20100824
                        sbTitle.Length = 0
                        ' The repository reply is read only while building a new source row; a
                        ' non-zero return leaves ReposID empty on that source.
                        iAR_ID = MGenbridge.GbRepository(1, sbTitle, sbDesc)

                        If iAR_ID = 0 Then
                            Dim drCurRepos As DataRow = DataSet.Tables(2).NewRow()
                            'repositories/author info
                            Dim repos_data() As String = sbTitle.ToString.Split("|"c)
                            Dim iPlace As Integer = 0

                            ' Field 7 is taken as the repository ID; when it is empty the source
                            ' is linked to ReposID 0.
                            If repos_data(7) <> "" Then iPlace = Integer.Parse(repos_data(7))

                            ' The source always gets the ReposID, but a repository row is created
                            ' only the first time that ID appears.
                            Dim rdr() As DataRow = DataSet.Tables(2).Select("ReposID = " & iPlace.ToString)
                            drCur("ReposID") = iPlace

                            If rdr.Length = 0 Then
                                drCurRepos.BeginEdit()
                                drCurRepos("ReposID") = iPlace
                                drCurRepos("Name") = repos_data(1)
                                drCurRepos("Remark") = repos_data(3)
                                drCurRepos("NameShort") = repos_data(0)
                                drCurRepos("Place") = repos_data(2)
                                '20100824
                                sbTitle.Length = 0
                                ' Field 2 is a place ID whose place record supplies the address.
                                ' iRetval is reused here; the outer loop's value is reset by the
                                ' next GbCitation call before it is tested again.
                                If repos_data(2) <> "" Then
                                    'get the place
                                    iRetval = MGenbridge.GbPlacesDirect(Integer.Parse(repos_data(2)), sbTitle, sbDesc)
                                    If iRetval = 0 Then
                                        repos_data = sbTitle.ToString.Split("|"c)
                                        ' Place field 0 is a "~"-separated list of key=value
                                        ' parts; only the keys listed fill columns, with Detail
                                        ' going to Street.
                                        Dim p() As String = repos_data(0).Split("~"c)
                                        Dim nPosition As Integer
                                        Dim str1 As String
                                        Dim str2 As String
                                        Dim n As String
                                        For Each str1 In p
                                            nPosition = str1.IndexOf("=")
                                            If nPosition = -1 Then Continue For
                                            str2 = str1.Substring(0, nPosition)
                                            n = str1.Remove(0, nPosition + 1)
                                            Select Case str2
                                                Case "Addressee" : drCurRepos("Addressee") = n
                                                Case "Detail" : drCurRepos("Street") = n
                                                Case "City" : drCurRepos("City") = n
                                                Case "State" : drCurRepos("State") = n
                                                Case "County" : drCurRepos("County") = n
                                                Case "Country" : drCurRepos("Country") = n
                                                Case "Postal" : drCurRepos("Postal") = n
                                                Case "Phone" : drCurRepos("Phone") = n
                                            End Select
                                        Next
                                    End If
                                End If

                                drCurRepos.EndEdit()
                                DataSet.Tables(2).Rows.Add(drCurRepos)
                            End If
                        End If

                        ' The source row is added whether or not a repository was found, and only
                        ' after its ReposID has been set.
                        drCur.EndEdit()
                        DataSet.Tables(1).Rows.Add(drCur)
                    End If

                    sbTitle.Length = 0
                    ' The buffer is cleared before each step because MGenbridge writes its next
                    ' reply into the same builder.
                    iAR_ID = MGenbridge.GbSource(0, sbTitle, sbDesc)
                End While
            End If

            sbTitle.Length = 0
            ' Stepping the citation scan only after the inner source scan has finished keeps the
            ' two scans from being interleaved.
            iRetval = MGenbridge.GbCitation(0, sbTitle, sbDesc)

        End While
    End Sub
    'process marriage names
    Private Sub ProcessMarriedNames()
        ' Must run after every person is loaded, because a partner's row may come later in the
        ' file than the row that names them.
        If DataSet.Tables.Count > 0 Then
            For Each drCur As DataRow In DataSet.Tables(0).Rows
                ' Rows with no partner IDs keep the MarriedNames value set during loading.
                If IsDBNull(drCur("MarrIDs")) OrElse String.IsNullOrEmpty(drCur("MarrIDs")) Then Continue For
                Dim marrname() As String = CType(drCur("MarrIDs"), String).Split("|"c)

                ' The surnames are rebuilt from scratch, so running this twice does not duplicate
                ' them.
                drCur("MarriedNames") = ""
                If marrname Is Nothing Then Continue For
                If marrname.Length > 0 Then
                    For Each marrPerson As String In marrname
                        ' Partner IDs go unquoted into the filter against the integer PersonID
                        ' column; IDs with no matching row add nothing.
                        Dim namerows() As DataRow = DataSet.Tables(0).Select("PersonID = " & marrPerson)
                        If namerows.Length > 0 Then
                            Dim namerow As DataRow = namerows(0)
                            ' Surnames are joined with " | ": partners 12 and 30 with surnames
                            ' "Brown" and "Hill" give "Brown | Hill".
                            If drCur("MarriedNames") = "" Then
                                drCur("MarriedNames") = namerow("Surname")
                            Else
                                drCur("MarriedNames") &= " | " & namerow("Surname")
                            End If
                        End If
                    Next
                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' The reference data set is the same one the transfer manager uses, so both calls rebuild it.
    ''' </summary>
    Public Overrides Function FillRefDataSet() As Boolean
        Return FillDTMgrDataSet()
    End Function
    ''' <summary>
    ''' Rebuilds the DataSet from the open file. The first individual reply's field 0 is the number
    ''' of individuals expected; individual IDs are then requested from 1 upward until that many
    ''' have been read or MGenbridge returns a negative value. Returns True when done or when the
    ''' file reports none, and False after any exception, which is shown to the user; MGenbridge's
    ''' session is closed on both paths.
    ''' </summary>
    Public Overrides Function FillDTMgrDataSet() As Boolean
        Dim iRetval As Integer
        Dim iNameRetval As Integer
        Dim iEventRetval As Integer
        '********************************************************
        ' dTmg_Exp.frm
        ' dTmg_XML.bas
        '********************************************************
        Dim sbTitle As New System.Text.StringBuilder(15000)
        Dim sbDesc As New System.Text.StringBuilder(2000)

        ' iIndiv is the expected count, iIndivCount the number read so far, and iID the next
        ' individual ID to request.
        Dim iIndivCount As Integer = 0
        Dim iIndiv As Integer = 0
        Dim iID As Integer = 1
        Dim lNoOfRecords As Integer = 0
        Dim iRows As Integer = 0
        Dim drCur As DataRow

        Try

            ' The tables are recreated first, so a failed or empty load leaves empty tables, not
            ' the previous data.
            SetupDataSet()

            ' If not present
            iRetval = MGenbridge.GbIndiv(0, sbTitle, sbDesc)
            ' A non-zero return, an empty reply or a non-numeric count returns True with the empty
            ' tables, and GbClose is not reached on these paths.
            If iRetval <> 0 Then
                Return True
            End If
            Dim sIndivData() As String = sbTitle.ToString.Split("|"c)
            If sIndivData.Length = 0 Then
                Return True
            End If
            If Integer.TryParse(sIndivData(0), iIndiv) = False Then
                'no need to display this as it is into the wackiness

                Return True
            End If
            ' A count of 0 skips the loop; a positive non-zero return for one ID (a gap in the
            ' numbering) skips only that ID, while a negative return ends the loop.
            While iIndiv > 0 And iRetval > -1
                ' This call also fixes the individual that the name, event, witness and citation
                ' calls below work on.
                iRetval = MGenbridge.GbIndiv(iID, sbTitle, sbDesc)
                If iRetval = 0 Then

                    iIndivCount += 1
                    drCur = DataSet.Tables(0).NewRow
                    drCur.BeginEdit()
                    ' MarriageYear and MarriedNames start empty so ProcessEvent can append to them
                    ' and a person with no marriages shows "" instead of DBNull.
                    drCur("MarriageYear") = ""
                    drCur("MarriedNames") = ""
                    ' ProcessIndividual must run first, because ProcessEvent compares event
                    ' principals with the UniqueID and Sex it sets.
                    ProcessIndividual(sbTitle.ToString, drCur)

                    'add the source without too much DB manipulation.
                    CheckSource()

                    sbTitle.Length = 0
                    iNameRetval = MGenbridge.GbName(1, sbTitle, sbDesc)

                    ' Names are scanned until the first primary one; later names, including later
                    ' primary ones, are ignored.
                    While iNameRetval = 0

                        '20100824
                        If IsPrimaryName(sbTitle.ToString, drCur) Then GoTo GbNamesExit_

                        sbTitle.Length = 0
                        iNameRetval = MGenbridge.GbName(0, sbTitle, sbDesc)

                    End While

' The event scan starts with an empty buffer so no leftover name text is parsed as an event.
GbNamesExit_:
                    sbTitle.Length = 0
                    iEventRetval = MGenbridge.GbEvent(1, sbTitle, sbDesc)

                    While iEventRetval = 0
' Every event is passed to ProcessEvent; only marriages change the row.
ProcessEvent_:
                        ProcessEvent(sbTitle.ToString, drCur)
                        sbTitle.Length = 0
                        iEventRetval = MGenbridge.GbEvent(0, sbTitle, sbDesc)
                    End While

                    ' add a new person into the database
                    ' update indiv with person name
GbEventsExit_:
                    sbTitle.Length = 0
                    drCur.EndEdit()
                    ' Adding the row here enforces the PersonID primary key; a duplicate ID throws
                    ' and ends the load through the handler.
                    DataSet.Tables(0).Rows.Add(drCur)

                    ' Stopping at the expected count avoids requesting IDs beyond the last
                    ' individual.
                    If iIndivCount >= iIndiv Then
                        GoTo GbIndivExit_
                    End If

                End If

                ' The ID advances even when no record came back, so numbering gaps are stepped
                ' over.
                iID = iID + 1

            End While

GbIndivExit_:
            ' AcceptChanges marks the loaded rows unchanged; the married-name pass runs after it,
            ' so rows it fills show as modified.
            DataSet.AcceptChanges()
            MGenbridge.GbClose(sbDesc)

            ' Runs after GbClose because it only reads and writes the DataSet.
            ProcessMarriedNames()
            Return True
        Catch ex As Exception
            ' The session is closed before the message so the file is released even when loading
            ' fails part-way.
            MGenbridge.GbClose(sbDesc)
            MsgBox("Project Name: CLOOZ." + vbCrLf + "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name + vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Try
        End Try
        Return False

    End Function

#Region "Date Formatting Functions"
    ''' <summary>
    ''' Turns a "yyyy/mm/dd" date, where zero parts mean unknown, into display text holding only the
    ''' known parts. Example with abbreviated months: "1893/07/14" gives "14 Jul 1893", "1893/07/00"
    ''' gives "Jul 1893", and "0000/07/14" gives "14 Jul". A string shorter than ten characters or
    ''' with non-digits in those places throws from Substring or Integer.Parse.
    ''' </summary>
    Private Function TMGConvertDate(ByVal DateStr As String, ByVal old As Boolean) As String
        Dim iYear As Integer = 0
        Dim iMonth As Integer = 0
        Dim iDay As Integer = 0
        Dim blnYear As Boolean
        Dim blnMonth As Boolean
        Dim blnDay As Boolean
        Dim sMonth As String
        Dim sYear As String
        Dim sDay As String
        Dim sReturn As String

        ' The fixed offsets match the pattern IsDate accepts, which is what DisplayTMGDate checks
        ' before calling this.
        iYear = Integer.Parse(DateStr.Substring(0, 4))
        iMonth = Integer.Parse(DateStr.Substring(5, 2))
        iDay = Integer.Parse(DateStr.Substring(8, 2))

        blnYear = iYear > 0
        blnMonth = iMonth > 0
        blnDay = iDay > 0
        ' An all-zero date gives an empty string and skips the Date construction.
        If iYear = 0 And iMonth = 0 And iDay = 0 Then
            'weirdly high convert month day to 1/1/9900
            TMGConvertDate = ""
        Else
            If blnDay = False Then iDay = 1
            If blnMonth = False Then iMonth = 1
            If blnYear = False Then iYear = 9900
            Dim dteTmp As Date
            dteTmp = New Date(iYear, iMonth, iDay)

            'sMonthLen format set in utilities module
            Dim sMonthLen As String = "MMM"
            ' MonthLen_ set to 1 selects full month names; any other value gives abbreviations.
            ' The names follow the current culture.
            If MonthLen_ = 1 Then sMonthLen = "MMMM"
            sYear = dteTmp.ToString("yyyy")
            sMonth = dteTmp.ToString(sMonthLen)
            sDay = dteTmp.ToString("dd")
            sReturn = ""
            If blnYear Then sReturn = sYear
            ' A day with no month, or a day alone, matches none of these cases and leaves the
            ' result empty.
            If blnYear And blnMonth And blnDay Then
                sReturn = sDay & " " & sMonth & " " & sYear
            ElseIf blnYear And blnMonth Then
                sReturn = sMonth & " " & sYear
            ElseIf blnMonth And blnDay Then
                sReturn = sDay & " " & sMonth
            ElseIf blnYear Then
                sReturn = sYear
            ElseIf blnMonth Then
                sReturn = sMonth
            End If
            If sReturn Is Nothing Then
                sReturn = ""
                Debug.Print("Convert Date")
            End If

            ' MonthCaps_ upper-cases the whole result, month name included.
            If MonthCaps_ Then sReturn = sReturn.ToUpper
            ' Dual-year form for dates flagged old: the suffix comes from the following year.
            ' Example 1750: iCentury is 1750 - 1700 + 1 = 51, not a multiple of 10, so the last
            ' digit of 1751 gives "1750/1". For 1759, iCentury is 60, giving "1759/60"; for 1799,
            ' iCentury is 100, giving "1799/1800".
            If old And blnYear Then
                Dim iCentury As Integer = 0
                iCentury = iYear - ((iYear \ 100) * 100) + 1
                iYear = iYear + 1
                Dim sTmpCentury, sTmpYear As String
                sTmpCentury = iCentury.ToString.Trim
                sTmpYear = iYear.ToString.Trim
                If iCentury > 99 Then
                    sReturn &= "/" & iYear.ToString
                ElseIf iCentury = (iCentury \ 10) * 10 Then
                    sReturn &= "/" & iCentury.ToString
                Else
                    sReturn &= "/" & sTmpYear(3)
                End If
            End If

            TMGConvertDate = sReturn.Trim

        End If

    End Function


    ''' <summary>
    ''' True only for ten or more characters whose first ten are four digits, "/", two digits, "/",
    ''' two digits, as in "1893/07/14"; zeros pass. It shadows the Visual Basic IsDate function
    ''' inside this class.
    ''' </summary>
    Private Function IsDate(ByVal s As String) As Boolean

        Dim blnRet_ As Boolean
        If s.Length < 10 Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(0)) Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(1)) Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(2)) Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(3)) Then
            blnRet_ = False
        ElseIf s.Substring(4, 1) <> "/" Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(5)) Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(6)) Then
            blnRet_ = False
        ElseIf s.Substring(7, 1) <> "/" Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(8)) Then
            blnRet_ = False
        ElseIf Not Char.IsDigit(s(9)) Then
            blnRet_ = False
        Else
            blnRet_ = True
        End If

        Return blnRet_

    End Function
    ''' <summary>
    ''' Splits a " | "-joined marriage list on "|", converts each part with DisplayTMGDate and
    ''' rejoins the results with " | ". An empty input gives one empty part and returns "".
    ''' </summary>
    Private Function DisplayTMGDates(ByVal MarriageStr As String) As String
        Dim dmstr As String = MarriageStr
        Dim sMarriageDates() As String = dmstr.Split("|"c)
        Dim i As Integer
        Dim str1 As String = ""
        ' Each part is trimmed before and after conversion, so the spaces around the separators
        ' and the trailing space DisplayTMGDate can add are removed.
        For i = 0 To sMarriageDates.Length - 1
            '20080818 - MMF
            sMarriageDates(i) = DisplayTMGDate(sMarriageDates(i).Trim).Trim

        Next
        Dim l As Integer
        For l = 0 To sMarriageDates.Length - 1
            If str1 = String.Empty Then
                str1 = sMarriageDates(l)
            Else
                str1 &= " | " & sMarriageDates(l)
            End If
        Next

        Return str1
    End Function
    ''' <summary>
    ''' Converts one raw date string into display text. The question and BC markers are removed and
    ''' remembered, literal and irregular text is returned verbatim, and otherwise the first
    ''' ten-character date is located and labelled by the prefix in front of it, with a second date
    ''' after a hyphen for two-date forms. Text after a single date is appended, and "?: " and " BC"
    ''' are added last.
    ''' </summary>
    Private Function DisplayTMGDate(ByVal TMGDateStr As String) As String

        '*************************************************************
        ' Reference of TMG Display format is in the help line in cell B4
        ' on the DateScratchpad.xls XL sheet.
        '*************************************************************
        Dim b As Integer = -1
        Dim E As Integer = -1
        Dim len_ As Integer
        Dim rest_ As String
        Dim sDispString As String
        Dim sTemp As String
        Dim bIsOld As Boolean
        Dim bIsQuestion As Boolean
        Dim bIsBC As Boolean

        ' 20090225 - MOVED UP ABOVE THE SOON TO BE UNUSED DECLARATION
        sTemp = TMGDateStr
        len_ = sTemp.Length()

        bIsBC = False
        bIsQuestion = False
        ' strip off '?...', 'bc...'
        rest_ = ""

        ' A string that is only the question marker, with nothing after it, gives "".
        If sTemp.StartsWith(TMG_QUES) Then
            bIsQuestion = True
            If len_ > TMG_QUES.Length Then
                sTemp = TMGDateStr.Substring(TMG_QUES.Length, len_ - (TMG_QUES.Length))
                len_ = sTemp.Length()
            Else
                DisplayTMGDate = ""
                Exit Function
            End If
        End If

        ' The BC test runs on what is left after the question marker, so "?...." must come before
        ' "BC:..." for both to be seen.
        If sTemp.StartsWith(TMG_BC) Then
            bIsBC = True
            If len_ > TMG_BC.Length Then
                sTemp = sTemp.Substring(TMG_BC.Length, len_ - (TMG_BC.Length))
                len_ = sTemp.Length()
            Else
                DisplayTMGDate = ""
                Exit Function
            End If
        End If

        ' if 'lit:.' exists as first 7 chars
        If sTemp.StartsWith(TMG_LIT) Then
            ' Question and BC are mutually exclusive here: with both markers only "?: " is shown.
            ' The same holds for the irregular branch below.
            If len_ > TMG_LIT.Length Then
                Dim dReturn As Object
                dReturn = sTemp.Substring(TMG_LIT.Length, len_ - TMG_LIT.Length)
                If bIsQuestion Then
                    dReturn = "?: " + CType(dReturn, String)
                ElseIf bIsBC Then
                    dReturn &= " BC"
                End If
                DisplayTMGDate = dReturn
            Else
                DisplayTMGDate = ""
                Exit Function
            End If
        ElseIf sTemp.StartsWith(TMG_IRR) Then
            ' if 'irr.....' exists as first 7 chars
            If len_ > TMG_IRR.Length Then
                Dim dreturn As Object
                dreturn = sTemp.Substring(TMG_IRR.Length, len_ - TMG_IRR.Length)
                If bIsQuestion Then
                    dreturn = "?: " + CType(dreturn, String)
                ElseIf bIsBC Then
                    dreturn &= " BC"
                End If
                DisplayTMGDate = dreturn
            Else
                DisplayTMGDate = ""
                Exit Function
            End If
        Else
            ' this must be one of the 15 or so "[.....]14/07/1893" cases
            ' or some other date, like "22/05/1903".
            '   to get the var format, which we prefer, just take our separated column info and 
            '   string the 4 or 5 subparts of the date together, appropriately.

            'first, strip off the "old. "
            Dim old As Boolean

            old = False

            ' Each removal sets the old flag, which TMGConvertDate uses for the dual-year form of
            ' every date in this string.
            While sTemp.IndexOf(TMG_OLD) > 0
                old = True
                sTemp = sTemp.Replace(TMG_OLD, "")
                len_ = sTemp.Length()
            End While

            ' i is the last start index at which ten characters fit; a string shorter than ten
            ' characters finds no date and leaves rest_ empty, so the result is only the question
            ' and BC markers.
            Dim i As Integer = len_ - 10
            ' 20090316 - BUG RESULTING FROM LEN_ BEING LESS THAN 10.
            If i >= 0 Then

                '20090604 - HUGE 'FIX' TO THE WAY DATES SHOULD BE RETRIEVED AND PROCESSED
                For iStart As Integer = 0 To i
                    Dim mystr As String
                    mystr = sTemp.Substring(iStart, 10)
                    If IsDate(mystr) Then
                        b = iStart
                        Exit For
                    End If
                Next

                If b > -1 Then

                    '20090604 - reworked this with a wide-gulf-span concept.
                    ' NOTES: it was also throwing an error with find("-"c)

                    Dim secondPassNeeded As Boolean = False
                    ' A second date is sought only when a hyphen follows the first one directly.
                    ' Example "Between:1890/01/01-1895/00/00": the first date is found at 8, the
                    ' hyphen at 18 and the second date at 19, giving "01 Jan 1890 - 1895".
                    If len_ > b + 11 Then
                        If sTemp.Substring(b + 10, 1) = "-" Then secondPassNeeded = True
                    End If

                    If secondPassNeeded And i >= (b + 11) Then
                        For iEnd As Integer = b + 11 To i
                            Dim mystr As String
                            mystr = sTemp.Substring(iEnd, 10)
                            If IsDate(mystr) Then
                                E = iEnd
                                Exit For
                            End If
                        Next
                    ElseIf len_ > (b + 10) Then
                        ' For a single date, whatever follows it is kept to be appended:
                        ' "1893/07/14 Chicago" gives "14 Jul 1893 Chicago" before markers are
                        ' added.
                        rest_ = sTemp.Substring(b + 10, len_ - (b + 10))
                    End If

                Else
                    ' With no date anywhere, the whole remaining string is shown as it is.
                    rest_ = sTemp

                End If
            End If

            sDispString = ""
            If b = -1 Then

                sDispString = rest_

                If bIsQuestion Then sDispString = "?: " + sDispString
                If bIsBC Then sDispString &= " BC"
                DisplayTMGDate = sDispString
                Exit Function

            ElseIf b > 0 Then

                ' show for Before:, About:, Estimated:, Exact:, After:
                If sTemp.StartsWith(TMG_BEFORE) Then
                    ' The prefix picks the label, and a date that does not sit right after a known
                    ' prefix gives no date text, leaving only any trailing text.
                    sDispString = "Bef. " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_ABOUT) Then
                    sDispString = "Abt. " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_EST) Then
                    sDispString = "Est. " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_CALC) Then
                    sDispString = "Calc. " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_SAY) Then
                    sDispString = "Say: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_CIRCA) Then
                    sDispString = "Circa " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_EXACT) Then
                    sDispString = TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_AFTER) Then
                    sDispString = "Aft. " + TMGConvertDate(sTemp.Substring(b, 10), old)
                ElseIf sTemp.StartsWith(TMG_BETWN) Then
                    ' E stays -1 when no second date was found; then the single-date label is used
                    ' and the result is marked with "?: ".
                    If E > 10 Then
                        sDispString = TMGConvertDate(sTemp.Substring(b, 10), old) + " - " + TMGConvertDate(sTemp.Substring(E, 10), old)
                    Else
                        bIsQuestion = True
                        sDispString = "Between: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                    End If
                ElseIf sTemp.StartsWith(TMG_ESTBTWN) Then
                    If E > 10 Then
                        sDispString = "Est. " + TMGConvertDate(sTemp.Substring(b, 10), old) + " - " + TMGConvertDate(sTemp.Substring(E, 10), old)
                    Else
                        bIsQuestion = True
                        sDispString = "Est. Between: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                    End If
                ElseIf sTemp.StartsWith(TMG_RANGE) Then
                    If E > 10 Then
                        sDispString = TMGConvertDate(sTemp.Substring(b, 10), old) + " to " + TMGConvertDate(sTemp.Substring(E, 10), old)
                    Else
                        bIsQuestion = True
                        sDispString = "Range: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                    End If
                ElseIf sTemp.StartsWith(TMG_OR) Then
                    If E > 10 Then
                        sDispString = TMGConvertDate(sTemp.Substring(b, 10), old) + " or " + TMGConvertDate(sTemp.Substring(E, 10), old)
                    Else
                        bIsQuestion = True
                        sDispString = "Or: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                    End If
                ElseIf sTemp.StartsWith(TMG_FRTO) Then
                    If E > 10 Then
                        sDispString = "From: " + TMGConvertDate(sTemp.Substring(b, 10), old) + " To: " + TMGConvertDate(sTemp.Substring(E, 10), old)
                    Else
                        bIsQuestion = True
                        sDispString = "From/To: " + TMGConvertDate(sTemp.Substring(b, 10), old)
                    End If
                End If
            ElseIf b = 0 Then
                'applies to "date", "before:" and "estimated:"
                sDispString = TMGConvertDate(sTemp.Substring(b, 10), old)
            Else
                '20100408 - ("before,..." WITH "(OLD)" BECOMING "-1" AND TREATED INCORRECTLY)
                sDispString = ""
            End If

            ' show rest, if applicable
            ' Note that this will result in a number of unexpected "BC" placements.
            ' for instance: "02 Nov 1605 BC |Dubb;" is okay and "After: 08 Sep 1452 BC Extr;BEF. POW..." is goowy.
            sDispString &= " " & rest_
            ' "?: " goes in front and " BC" at the very end, after any trailing text, for example
            ' "14 Jul 1893 Chicago BC".
            If bIsQuestion Then sDispString = "?: " + sDispString
            If bIsBC Then sDispString &= " BC"

            DisplayTMGDate = sDispString


        End If


    End Function

#End Region


    ''' <summary>
    ''' Returns the first tblPeople row with this UniqueID as a Person, with dates converted for
    ''' display; an empty UniqueID on the result means no match, no data set or no tables.
    ''' </summary>
    Public Overrides Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person
        Dim rows() As DataRow
        Dim retPerson As New CBLPeople.Person
        retPerson.UniqueID = ""
        If DataSet IsNot Nothing Then
            If DataSet.Tables.Count > 0 Then
                ' UniqueID is matched as a quoted literal against the integer column.
                rows = DataSet.Tables(0).Select(String.Format("UniqueID = '{0}'", UniqueID))
                If rows.Length > 0 Then
                    With rows(0)
                        retPerson.UniqueID = .Item("UniqueID").ToString
                        retPerson.LinkedID = .Item("LinkedID").ToString
                        retPerson.Given = .Item("Given")
                        retPerson.Surname = .Item("Surname")
                        retPerson.Prefix = .Item("Prefix")
                        retPerson.Suffix = .Item("Suffix")
                        ' Name columns are assigned without DBNull checks, so they rely on
                        ' IsPrimaryName having filled them; a person who never got a primary name
                        ' has DBNull in those columns.
                        retPerson.BirthYear = DisplayTMGDate(.Item("BirthYear"))
                        retPerson.MarriageYear = DisplayTMGDates(.Item("MarriageYear"))
                        retPerson.DeathYear = DisplayTMGDate(.Item("DeathYear"))
                        retPerson.MarriedNames = CType(IIf(IsDBNull(.Item("MarriedNames")), "", .Item("MarriedNames")), String)
                        retPerson.AFN = ""
                        retPerson.RefNo = ""
                        retPerson.FSID = ""
                    End With
                End If
            End If
        End If
        Return retPerson
    End Function


    ''' <summary>
    ''' Same as GetPersonByUniqueID but matched on LinkedID, which goes unquoted into the filter and
    ''' so must be numeric text; several people with LinkedID 0 make this return the first of them.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person
        Dim rows() As DataRow
        Dim retPerson As New CBLPeople.Person
        retPerson.UniqueID = ""
        If DataSet IsNot Nothing Then
            If DataSet.Tables.Count > 0 Then
                rows = DataSet.Tables(0).Select("LinkedID = " & LinkedID)
                If rows.Length > 0 Then
                    With rows(0)
                        retPerson.UniqueID = .Item("UniqueID").ToString
                        retPerson.LinkedID = .Item("LinkedID").ToString
                        retPerson.Given = .Item("Given")
                        retPerson.Surname = .Item("Surname")
                        retPerson.Prefix = .Item("Prefix")
                        retPerson.Suffix = .Item("Suffix")
                        retPerson.BirthYear = DisplayTMGDate(.Item("BirthYear"))
                        retPerson.MarriageYear = DisplayTMGDates(.Item("MarriageYear"))
                        retPerson.DeathYear = DisplayTMGDate(.Item("DeathYear"))
                        retPerson.MarriedNames = CType(IIf(IsDBNull(.Item("MarriedNames")), "", .Item("MarriedNames")), String)
                        retPerson.AFN = ""
                        retPerson.RefNo = ""
                        retPerson.FSID = ""
                    End With
                End If
            End If
        End If
        Return retPerson
    End Function
    ''' <summary>
    ''' There is no second linked ID, so this returns a Person whose empty UniqueID signals no
    ''' match; the next two overloads do the same.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person
        Dim retPerson As New CBLPeople.Person
        retPerson.UniqueID = ""
        Return retPerson
    End Function
    Public Overrides Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person
        Dim retPerson As New CBLPeople.Person
        retPerson.UniqueID = ""
        Return retPerson
    End Function
    Public Overrides Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person
        Dim retPerson As New CBLPeople.Person
        retPerson.UniqueID = ""
        Return retPerson
    End Function
    ''' <summary>
    ''' Builds a Repository from the tblRepository row with this ID, mapping DBNull to "" and
    ''' passing each text through QuoteDoubler. An ID below 1 returns Nothing at once; an ID with no
    ''' row makes reading rows(0) fail, and that exception is logged and Nothing is returned.
    ''' </summary>
    Public Overrides Function GetRepositoryByID(ByVal IDAR As Integer) As Repository
        Dim rows() As DataRow
        Dim rRow As DataRow
        Dim objData As New CBLDoc
        Dim retData As Repository = Nothing
        Dim repEmpty As New Repository

        repEmpty.IDAR = 0
        If IDAR < 1 Then
            GoTo exitfalse
        End If
        Try
            rows = DataSet.Tables(2).Select("ReposID = " & IDAR.ToString)
            If rows Is Nothing Then
                GoTo exitfalse
            End If
            rRow = rows(0)
            With repEmpty

                ' Addressee and County are loaded but not copied; Address2, the second phone,
                ' email and home page are always blank.
                .AddrName = QuoteDoubler(CType(IIf(IsDBNull(rRow("Name")), "", rRow("Name")), String))
                .Address1 = QuoteDoubler(CType(IIf(IsDBNull(rRow("Street")), "", rRow("Street")), String))
                .Address2 = ""
                .City = QuoteDoubler(CType(IIf(IsDBNull(rRow("City")), "", rRow("City")), String))
                .State = QuoteDoubler(CType(IIf(IsDBNull(rRow("State")), "", rRow("State")), String))
                .ZipCode = QuoteDoubler(CType(IIf(IsDBNull(rRow("Postal")), "", rRow("Postal")), String))
                .Country = QuoteDoubler(CType(IIf(IsDBNull(rRow("Country")), "", rRow("Country")), String))
                .Phone1 = QuoteDoubler(CType(IIf(IsDBNull(rRow("Phone")), "", rRow("Phone")), String))
                .Phone2 = ""
                .Email = ""
                .HomePage = ""
                .AddrNotes = QuoteDoubler(CType(IIf(IsDBNull(rRow("Remark")), "", rRow("Remark")), String))
            End With
            retData = repEmpty

        Catch ex As Exception
            OutputToLog(String.Format("Error reading repository ({0}) from TMG.", IDAR), ex.Message, eTypeLogMessage.Error, 2)
        End Try
exitfalse:
        Return retData
    End Function

    'new code
    Public Overrides Sub ImportPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean)
        ' Imports the checked grid rows as people. For each row a sync link keyed by the file's
        ' UniqueID decides whether to add a new person or, after an optional conflict prompt,
        ' update the linked one. Errors on a row are logged and the loop moves on; progress events
        ' fire once per row, and a summary is logged at the end.
        Dim objPeople As New CBLPeople

        Dim rRow As DataRow
        Dim lCount As Integer = 0
        Dim blnAllConflicts As Boolean = False
        Dim blnUpdateRecord As Boolean = False
        Dim newPerson As CBLPeople.Person
        Dim curPerson As CBLPeople.Person
        Dim strLegacyID As String
        RaisePeopleStart("Importing people from The Master Genealogist...", checkedRows.Length())

        ' cDB_Sync keeps the links between rows in this file and stored records, scoped by the
        ' file path.
        Dim sync As New cDB_Sync
        sync.CurrentExternalDBPath = Me.FilePath
        sync.ExternalDBAccess = Me

        Dim syncFile As cDB_Sync.SyncFile
        Dim syncLink As cDB_Sync.SyncLink
        Dim lngSyncFile As Integer
        Dim type As cDB_Sync.eSyncRecType
        Dim chkRow As GridEXRow

        ' A file with no sync record yet gets one added and read back so its new FileID can be
        ' used; a known file just has its update date refreshed.
        syncFile = sync.SyncFileGet(Me.FilePath)
        If syncFile.FileID = -1 Then
            syncFile.SyncFileType = eFileInterfaceType.TMG
            syncFile.SyncFilePath = Me.FilePath
            syncFile.UpdateDate = Now.Date()
            syncFile.UpdatedBy = gstrUserName
            sync.SyncFileManage(frmMain.enmActionTypes.atAdd, syncFile)
            syncFile = sync.SyncFileGet(Me.FilePath)
        Else
            syncFile.UpdateDate = Now.Date()
            sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, syncFile)
        End If
        lngSyncFile = syncFile.FileID
        type = cDB_Sync.eSyncRecType.Person


        For Each chkRow In checkedRows
            rRow = chkRow.DataRow.Row
            Try

                'check if record exists already
                syncLink = sync.SyncLinkGetByUniqueID(lngSyncFile, type, rRow("UniqueID").ToString)
                ' The link's previous SyncID is kept before it is overwritten; on the update path
                ' it is shown in the conflict dialog as the stored person's linked ID.
                strLegacyID = syncLink.SyncID

                ' The link fields are set the same way for new and existing links; they are saved
                ' only after the person has been added, or updated when the user accepts.
                syncLink.SyncID = rRow("LinkedID").ToString
                syncLink.SyncID2 = ""
                syncLink.SyncID3 = ""
                syncLink.SyncID4 = ""
                syncLink.SyncUniqueID = rRow("UniqueID").ToString
                syncLink.SyncFileID = lngSyncFile
                syncLink.CloozRecType = type
                syncLink.UpdateDate = Now.Date()
                syncLink.UpdatedBy = MCommon.gstrUserName

                'set core values and then expand in attached or detached sections.
                newPerson.PersonID = CType(MCommon.MaxIDGet("tblPeople", "PersonID") + 1, String)
                ' The new person's PersonID is one above the current maximum, taken before the
                ' link is checked; the update path replaces it with the linked ID.
                newPerson.UniqueID = ""
                newPerson.LinkedID = ""
                newPerson.AlternatePersonID = ""
                newPerson.Surname = rRow("Surname")
                ' GivenT carries the prefix and suffix folded into the given name, and
                ' MarriedNames also becomes the alternate surnames.
                newPerson.Given = rRow("GivenT")
                newPerson.Prefix = rRow("Prefix")
                newPerson.Suffix = rRow("Suffix")
                newPerson.MarriedNames = rRow("MarriedNames")
                newPerson.AltSurnames = rRow("MarriedNames")
                ' Dates are converted to display text first, and the sort keys are derived from
                ' that text.
                newPerson.BirthYear = DisplayTMGDate(rRow("BirthYear"))
                newPerson.DeathYear = DisplayTMGDate(rRow("DeathYear"))
                newPerson.MarriageYear = DisplayTMGDates(rRow("MarriageYear"))
                newPerson.SortBirth = MCommon.getSortDate(newPerson.BirthYear)
                newPerson.SortDeath = MCommon.getSortDate(newPerson.DeathYear)
                newPerson.SortMarriage = MCommon.getSortDate(newPerson.MarriageYear)
                newPerson.AFN = ""
                newPerson.RefNo = ""
                newPerson.FSID = ""
                newPerson.UpdateDate = Now.Date()
                newPerson.UpdatedBy = MCommon.gstrUserName

                ' An ID of -1 on the link means this UniqueID has never been imported from this
                ' file.
                If syncLink.ID = -1 Then
                    'no currently existing link.
                    If newPerson.MarriageYear.Length > 255 Then
                        ' Marriage dates and married names are cut to 255 characters with a
                        ' warning, on both the add and update paths.
                        newPerson.MarriageYear = newPerson.MarriageYear.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rRow("UniqueID"), rRow("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If
                    If newPerson.MarriedNames.Length > 255 Then
                        newPerson.MarriedNames = newPerson.MarriedNames.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rRow("UniqueID"), rRow("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If


                    objPeople.PersonAdd(newPerson)
                    syncLink.CloozID = newPerson.PersonID
                    sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, syncLink)
                Else

                    ' The stored person is loaded only for the conflict dialog; its IDs are
                    ' overwritten here for display, not saved.
                    curPerson = objPeople.PersonGet(syncLink.CloozID)

                    'set the new sync record to have the IDs.
                    curPerson.UniqueID = syncLink.SyncUniqueID
                    curPerson.LinkedID = strLegacyID
                    'get the legacy ID info (stored in TMG specific section of cloozID)
                    curPerson.AFN = ""
                    curPerson.RefNo = ""
                    curPerson.FSID = ""


                    ' Once "apply to all" is ticked, later conflicts are not shown and reuse the
                    ' last answer held in blnUpdateRecord, whether Yes or No.
                    If blnAllConflicts = False Then
                        Dim dialog As New frmTransferConflict

                        dialog.Left1 = "Name:"
                        dialog.LeftContent1 = String.Format("{0}, {1}", rRow("Surname"), rRow("GivenT"))
                        dialog.LeftContent2 = rRow("UniqueID").ToString
                        dialog.LeftContent3 = rRow("LinkedID").ToString
                        dialog.LeftContent4 = newPerson.BirthYear.ToString
                        dialog.LeftContent5 = newPerson.DeathYear.ToString

                        dialog.RightContent1 = String.Format("{0}, {1}", curPerson.Surname, curPerson.Given)
                        dialog.RightContent2 = curPerson.UniqueID.ToString
                        dialog.RightContent3 = curPerson.LinkedID.ToString
                        dialog.RightContent4 = curPerson.BirthYear.ToString
                        dialog.RightContent5 = curPerson.DeathYear.ToString

                        dialog.ShowDateLines(True)
                        dialog.TransferText = "imported"
                        dialog.Source = "The Master Genealogist"
                        dialog.Target = "Clooz"
                        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                            blnUpdateRecord = True
                            blnAllConflicts = dialog.chkboxAll.Checked
                        Else
                            blnUpdateRecord = False
                            blnAllConflicts = dialog.chkboxAll.Checked
                        End If
                        dialog.Dispose()
                    End If
                    If blnUpdateRecord = True Then

                        ' The update keeps the stored person's ID, alternate ID and alternate
                        ' surnames, and the incoming imported values replace the rest.
                        newPerson.PersonID = syncLink.CloozID
                        newPerson.AlternatePersonID = curPerson.AlternatePersonID
                        newPerson.AltSurnames = curPerson.AltSurnames
                        'newperson = curperson might? be cleaner 
                        If newPerson.BirthYear = String.Empty Then newPerson.BirthYear = curPerson.BirthYear
                        ' Empty incoming dates keep the stored values; a non-empty incoming date
                        ' replaces the stored one.
                        If newPerson.MarriageYear = String.Empty Then newPerson.MarriageYear = curPerson.MarriageYear
                        If newPerson.DeathYear = String.Empty Then newPerson.DeathYear = curPerson.DeathYear


                        If newPerson.MarriageYear.Length > 255 Then
                            newPerson.MarriageYear = newPerson.MarriageYear.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rRow("UniqueID"), rRow("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If
                        If newPerson.MarriedNames.Length > 255 Then
                            newPerson.MarriedNames = newPerson.MarriedNames.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rRow("UniqueID"), rRow("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If


                        objPeople.PersonUpdate(newPerson)
                        sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, syncLink)
                    End If
                End If

            Catch ex As Exception

                ' The row's PersonID and the PersonID computed for it go in the log entry; the
                ' error text is what WriteToLog raises to listeners.
                WriteToLog(String.Format("Error importing TMG person record {0} (Clooz: {1}).", rRow("PersonID").ToString(), newPerson.PersonID), ex.Message, eTypeLogMessage.Error)

            End Try

            ' Counted even when the row failed or the user declined the update, so the summary
            ' reports rows handled.
            lCount += 1
            RaisePeopleRowConverted(lCount)

        Next

        ' Exactly one row gives the singular message; zero and two or more give the plural.
        If lCount > 1 Or lCount = 0 Then
            WriteToLog(String.Format("Records for {0} people were imported.", lCount), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} person was imported.", lCount), "", eTypeLogMessage.Information)
        End If

        RaisePeopleEnd(0)

    End Sub

    ''' <summary>
    ''' Returns the ID of the dictionary entry that matches Text case-insensitively after trimming,
    ''' adding a new entry when none matches. DBNull and "" return 0 without touching the
    ''' dictionary. Place and name entries get one above their table's current maximum; location and
    ''' event entries are added with -1 and their ID is then read back from
    ''' MComboFly.CloozIdentityGet.
    ''' </summary>
    Private Function GetDictID(ByVal DictMode As DictionaryModesEnum, ByVal Text As Object) As Integer
        Dim rowDict As DataRow
        Dim dsDict As System.Data.DataSet
        Dim objDict As CBLDictionary
        Dim intFlyID As Integer
        Dim strEntry() As String
        If IsDBNull(Text) Then
            Return 0
        ElseIf Text = "" Then
            Return 0
        End If
        Text = CType(Text, String)
        objDict = New CBLDictionary
        dsDict = objDict.DictionaryDataGet(DictMode)
        For Each rowDict In dsDict.Tables(0).Rows
            'identify a dictionary entry that is the
            'same as that passed without case sensitivity. 
            If IsDBNull(rowDict(1)) = False AndAlso rowDict(1).trim.ToLower = Text.trim.ToLower Then Return CType(rowDict(0), Integer)

        Next

        'insert a new dictionary record
        ReDim strEntry(0)
        ' The new entry holds the text exactly as passed, untrimmed.
        strEntry(0) = Text
        Select Case DictMode
            Case DictionaryModesEnum.dmPlace
                intFlyID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
            Case DictionaryModesEnum.dmName
                intFlyID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
            Case DictionaryModesEnum.dmLocation
                intFlyID = -1
            Case DictionaryModesEnum.dmEvent
                intFlyID = -1
        End Select
        objDict.DictionaryDataAdd(DictMode, intFlyID, strEntry)
        ' For these two modes the ID is assigned when the entry is stored, so it can only be read
        ' after DictionaryDataAdd.
        If DictMode = DictionaryModesEnum.dmLocation Or DictMode = DictionaryModesEnum.dmEvent Then

            'Get the current value of that ID from the server
            intFlyID = MComboFly.CloozIdentityGet()

        End If

        Return intFlyID

    End Function
    ''' <summary>
    ''' Finds the loaded source whose title and label both equal the arguments exactly. No data, no
    ''' match or more than one match returns a Source with SourceID -1; several matches also show a
    ''' warning while bSourceMatchWarningDone is False. The author argument is not used in the
    ''' match.
    ''' </summary>
    Public Overrides Function GetSourceByTitle(ByRef title As String, ByRef label As String, ByRef author As String) As Source
        Dim rows() As DataRow
        Dim rowDoc As DataRow
        Dim retData As Source
        Dim intIDAR As Integer
        Dim intCounter As Integer = 0

        Dim msb As New System.Text.StringBuilder(15000)

        retData.SourceID = -1
        intIDAR = -1
        If DataSet IsNot Nothing Then
            If DataSet.Tables.Count > 0 Then
                ' ApposDoubler is applied to both values before they go inside single quotes in
                ' the filter.
                rows = DataSet.Tables("tblSource").Select(String.Format("(SourceTitle = '{0}') and (SourceLabel = '{1}')", MCommon.ApposDoubler(title), MCommon.ApposDoubler(label)))
                If rows.Length() > 1 Then

                    If bSourceMatchWarningDone = False Then
                        MessageBox.Show("Unable to identify unique match for all sources" & vbCrLf & "Multiple possible matches exist." & vbCrLf & "Resolve in the Data Transfer Manager.", "Source Match Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                    GoTo exitfalse
                End If

                If rows.Length > 0 Then
                    rowDoc = rows(0)
                    With retData
                        .SourceID = CType(rowDoc("SourceID"), Integer)
                        .IDAR = CType(IIf(IsDBNull(rowDoc("ReposID")), 0, rowDoc("ReposID")), Integer)

                        .SourceLabel = CType(IIf(IsDBNull(rowDoc("SourceLabel")), "", rowDoc("SourceLabel")), String)
                        .SourceTitle = CType(IIf(IsDBNull(rowDoc("SourceTitle")), "", rowDoc("SourceTitle")), String)
                        .BulkCapture = CType(IIf(IsDBNull(rowDoc("BulkCapture")), "", rowDoc("BulkCapture")), String)

                        .tAuthor = ""
                        ' The repository name is looked up only for a positive ID, because
                        ' GetRepositoryByID returns Nothing for IDs below 1.
                        If .IDAR > 0 Then
                            .tRepository = GetRepositoryByID(.IDAR).AddrName
                        Else
                            .tRepository = ""
                        End If

                        .tPublisher = "" 'legacy doesn't have an equivalent, so why pass empty data post-query?
                    End With

                End If
            End If
        End If
exitfalse:
        Return retData
    End Function

    ''' <summary>
    ''' Returns the first tblSource row with this ID, filled as in GetSourceByTitle; SourceID stays
    ''' -1 when nothing matches.
    ''' </summary>
    Public Overrides Function GetSourceBySrcID(ByVal srcID As String) As Source
        Dim rows() As DataRow
        Dim rowDoc As DataRow
        Dim retData As Source

        Dim msb As New System.Text.StringBuilder(15000)

        retData.SourceID = -1
        If DataSet IsNot Nothing Then
            If DataSet.Tables.Count > 0 Then
                ' The ID is quoted in the filter and compared with the integer SourceID column.
                rows = DataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", srcID))
                If rows.Length > 0 Then
                    rowDoc = rows(0)
                    With retData
                        .SourceID = CType(rowDoc("SourceID"), Integer)
                        .IDAR = CType(IIf(IsDBNull(rowDoc("ReposID")), 0, rowDoc("ReposID")), Integer)

                        .SourceLabel = CType(IIf(IsDBNull(rowDoc("SourceLabel")), "", rowDoc("SourceLabel")), String)
                        .SourceTitle = CType(IIf(IsDBNull(rowDoc("SourceTitle")), "", rowDoc("SourceTitle")), String)
                        .BulkCapture = CType(IIf(IsDBNull(rowDoc("BulkCapture")), "", rowDoc("BulkCapture")), String)

                        .tAuthor = ""
                        If .IDAR > 0 Then
                            .tRepository = GetRepositoryByID(.IDAR).AddrName
                        Else
                            .tRepository = ""
                        End If

                        .tPublisher = "" 'legacy doesn't have an equivalent, so why pass empty data post-query?
                    End With

                End If
                'if more than one, then just pass the first one found.
            End If
        End If
        Return retData
    End Function

    'new code
    Public Overrides Sub ImportSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean)
        ' Imports the checked grid rows as source documents. Each row is linked through cDB_Sync
        ' by its LegacyID; new sources are added, and linked ones are updated when the user
        ' accepts a conflict prompt, with empty incoming fields taking the stored values. A
        ' repository is matched by name or added first, and only rows actually added or updated
        ' count towards the final summary.
        Dim objPeople As New CBLPeople
        Dim rRow As DataRow
        Dim lCount As Integer = 0
        Dim imported As Integer = 0
        Dim srcRec As Source
        Dim lTgtSrcRec As Source
        Dim rTmp As Repository
        RaiseSourcesStart("Importing TMG Sources...", checkedRows.Length())


        Dim retval As Integer
        Dim newdoc As New CBLDoc
        Dim blnAllConflicts As Boolean = False
        Dim blnUpdateRecord As Boolean = False

        Dim sync As New cDB_Sync
        sync.CurrentExternalDBPath = Me.FilePath
        sync.ExternalDBAccess = Me

        Dim syncFile As cDB_Sync.SyncFile
        Dim syncLink As cDB_Sync.SyncLink
        Dim lngSyncFile As Integer

        Dim chkRow As GridEXRow

        ' The sync file record is found or created exactly as in ImportPeople, so both imports
        ' share one FileID for the file.
        syncFile = sync.SyncFileGet(Me.FilePath)
        If syncFile.FileID = -1 Then
            syncFile.SyncFileType = eFileInterfaceType.TMG
            syncFile.SyncFilePath = Me.FilePath
            syncFile.UpdateDate = Now.Date()
            syncFile.UpdatedBy = gstrUserName
            sync.SyncFileManage(frmMain.enmActionTypes.atAdd, syncFile)
            syncFile = sync.SyncFileGet(Me.FilePath)
        Else
            syncFile.UpdateDate = Now.Date()
            sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, syncFile)
        End If
        lngSyncFile = syncFile.FileID

        For Each chkRow In checkedRows
            rRow = chkRow.DataRow.Row
            Try

                ' Rows with an empty title, an empty label and a LegacyID of 1 or less are
                ' skipped; they count neither as handled nor as imported.
                If CType(String.IsNullOrEmpty(rRow("SourceTitle")) And String.IsNullOrEmpty(rRow("SourceLabel")) And (rRow("LegacyID") <= 1), Boolean) Then
                    Continue For
                End If
                'check if record exists already
                syncLink = sync.SyncLinkGetByUniqueID(lngSyncFile, cDB_Sync.eSyncRecType.Source, rRow("LegacyID"))

                ' LegacyID is the source ID as text, stored both as the link's SyncID and as its
                ' unique ID.
                syncLink.SyncID = rRow("LegacyID")
                syncLink.SyncID2 = ""
                syncLink.SyncID3 = ""
                syncLink.SyncID4 = ""
                syncLink.SyncUniqueID = rRow("LegacyID")
                syncLink.SyncFileID = lngSyncFile
                syncLink.CloozRecType = cDB_Sync.eSyncRecType.Source
                syncLink.UpdateDate = Now.Date()
                syncLink.UpdatedBy = MCommon.gstrUserName

                ' The new SourceID is one above the current maximum, taken before the link is
                ' checked; an update replaces it with the linked ID.
                srcRec.SourceID = newdoc.MaxSourceCloozeIDGet() + 1

                srcRec.SourceLabel = rRow("SourceLabel").ToString
                srcRec.SourceTitle = rRow("SourceTitle").ToString
                ' Double quotes are doubled in the title, bulk capture, note and filing reference
                ' before storage.
                If Not srcRec.SourceTitle Is Nothing Then
                    If srcRec.SourceTitle.IndexOf(""""c) > -1 Then
                        srcRec.SourceTitle = srcRec.SourceTitle.Replace("""", """""")
                    End If
                End If

                srcRec.BulkCapture = rRow("BulkCapture").ToString
                If Not srcRec.BulkCapture Is Nothing Then
                    If srcRec.BulkCapture.IndexOf(""""c) > -1 Then
                        srcRec.BulkCapture = srcRec.BulkCapture.Replace("""", """""")
                    End If
                End If

                srcRec.LegacyID = CType(IIf(IsDBNull(rRow("LegacyID")), 0, rRow("LegacyID")), Integer)

                srcRec.SrcNote = rRow("SrcNote") & ""
                If Not srcRec.SrcNote Is Nothing Then
                    If srcRec.SrcNote.IndexOf(""""c) > -1 Then
                        srcRec.SrcNote = srcRec.SrcNote.Replace("""", """""")
                    End If
                End If

                srcRec.FilingRef = rRow("FilingRef") & ""
                If Not srcRec.FilingRef Is Nothing Then
                    If srcRec.FilingRef.IndexOf(""""c) > -1 Then
                        srcRec.FilingRef = srcRec.FilingRef.Replace("""", """""")
                    End If
                End If
                srcRec.DocumentTypeID = DocTypeEnum.dtSourcesDocument

                'check for repository
                If String.IsNullOrEmpty(srcRec.SourceTitle) Then
                    ' A source with no title takes its label as the title, so it is never stored
                    ' untitled when a label exists.
                    srcRec.SourceTitle = srcRec.SourceLabel
                End If

                ' A missing or zero repository ID leaves the source with no repository.
                srcRec.IDAR = CType(If(IsDBNull(rRow("ReposID")), 0, rRow("ReposID")), Integer)
                If srcRec.IDAR > 0 Then
                    rTmp = GetRepositoryByID(srcRec.IDAR)
                    ' The repository is matched by name; when 0 comes back it is added, and the ID
                    ' just assigned is read back from MComboFly.CloozIdentityGet.
                    retval = newdoc.ReposIDbyName(rTmp.AddrName)
                    If retval = 0 Then
                        newdoc.ReposManage(frmMain.enmActionTypes.atAdd, rTmp)
                        srcRec.IDAR = MComboFly.CloozIdentityGet()
                    Else
                        srcRec.IDAR = retval
                    End If
                End If
                srcRec.UpdateDate = Now.Date()
                srcRec.UpdatedBy = MCommon.gstrUserName

                ' An ID of -1 on the link means this source has never been imported from this
                ' file.
                If syncLink.ID = -1 Then
                    newdoc.SourceManage(frmMain.enmActionTypes.atAdd, srcRec)
                    syncLink.CloozID = srcRec.SourceID
                    sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, syncLink)
                    imported += 1
                Else
                    'get the record to update
                    lTgtSrcRec = CType(newdoc.SourceGet(DocTypeEnum.dtSourcesDocument, syncLink.CloozID), Source)
                    ' The stored source's LegacyID is replaced by this row's so the dialog
                    ' compares matching IDs; the stored record itself is not saved.
                    lTgtSrcRec.LegacyID = CType(IIf(IsDBNull(rRow("LegacyID")), "", rRow("LegacyID")), Integer)
                    ' As in ImportPeople, "apply to all" makes later conflicts reuse the last
                    ' answer without showing the dialog.
                    If blnAllConflicts = False Then
                        Dim dialog As New frmTransferConflict


                        dialog.Left1 = "Source:"
                        dialog.LeftContent1 = String.Format("{0}", rRow("SourceTitle"))
                        dialog.LeftContent2 = rRow("LegacyID").ToString()
                        dialog.LeftContent3 = "N/A"

                        dialog.RightContent1 = String.Format("{0}", lTgtSrcRec.SourceTitle)
                        dialog.RightContent2 = lTgtSrcRec.LegacyID.ToString()
                        dialog.RightContent3 = "N/A"

                        dialog.TransferText = "imported"
                        dialog.Source = "Legacy"
                        dialog.Target = "Clooz"
                        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.Yes Then
                            blnUpdateRecord = True
                            blnAllConflicts = dialog.chkboxAll.Checked
                        Else
                            blnUpdateRecord = False
                            blnAllConflicts = dialog.chkboxAll.Checked
                        End If
                        dialog.Dispose()
                    End If
                    If blnUpdateRecord = True Then

                        ' The stored source's ID is kept, and each empty incoming field, zero
                        ' author or zero repository takes the stored value; the location is always
                        ' taken from the stored record.
                        srcRec.SourceID = syncLink.CloozID
                        If srcRec.SourceTitle = String.Empty Then srcRec.SourceTitle = lTgtSrcRec.SourceTitle
                        If srcRec.SourceLabel = String.Empty Then srcRec.SourceLabel = lTgtSrcRec.SourceLabel
                        If srcRec.AuthorID = 0 Then srcRec.AuthorID = lTgtSrcRec.AuthorID
                        srcRec.LegacyID = CType(IIf(IsDBNull(rRow("LegacyID")), 0, rRow("LegacyID")), Integer)
                        If srcRec.DocumentTypeID = DocTypeEnum.dtDocument Then srcRec.DocumentTypeID = lTgtSrcRec.DocumentTypeID
                        srcRec.Location = lTgtSrcRec.Location
                        If srcRec.SrcNote = String.Empty Then srcRec.SrcNote = lTgtSrcRec.SrcNote
                        If srcRec.SrcMPub = String.Empty Then srcRec.SrcMPub = lTgtSrcRec.SrcMPub
                        If srcRec.SrcRollNum = String.Empty Then srcRec.SrcRollNum = lTgtSrcRec.SrcRollNum
                        If srcRec.FilingRef = String.Empty Then srcRec.FilingRef = lTgtSrcRec.FilingRef
                        If srcRec.SrcCallNum = String.Empty Then srcRec.SrcCallNum = lTgtSrcRec.SrcCallNum
                        If srcRec.BulkCapture = String.Empty Then srcRec.BulkCapture = lTgtSrcRec.BulkCapture
                        If srcRec.IDAR = 0 Then srcRec.IDAR = lTgtSrcRec.IDAR 'repository/author info
                        newdoc.SourceManage(frmMain.enmActionTypes.atUpdate, srcRec)
                        sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, syncLink)
                        imported += 1
                    End If
                End If

            Catch ex As Exception
                ' The failing row is logged by its legacy ID and the loop moves on to the next
                ' row.
                WriteToLog(String.Format("Error importing TMG source record {0}.", srcRec.LegacyID), ex.Message, eTypeLogMessage.Error)
            End Try
            ' Both records are reused for every row, so they are cleared after each one to keep
            ' values from carrying over, including after a failure.
            newdoc.RepositoryClear(rTmp)
            newdoc.SourceClear(srcRec)
            lCount += 1
            RaiseSourcesRowConverted(lCount)

        Next

        ' Singular only when exactly one source was imported, counting added and updated ones but
        ' not skipped rows.
        If imported > 1 Or imported = 0 Then
            WriteToLog(String.Format("Records for {0} sources were imported.", imported), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} source was imported.", imported), "", eTypeLogMessage.Information)
        End If


        RaiseSourcesEnd(0)

    End Sub


    ''' <summary>
    ''' Export of people and sources, the title and publication strings, and external lookups all
    ''' use the base-class behaviour unchanged.
    ''' </summary>
    Public Overrides Function AcceptExportedPeople(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean) As Boolean
        Return MyBase.AcceptExportedPeople(checkedRows, attached)
    End Function

    Public Overrides Function AcceptExportedSources(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean) As Boolean
        Return MyBase.AcceptExportedSources(checkedRows, attached)
    End Function
    ''' <summary>
    ''' Writes every entry to the Transfer.txt log and raises it to listeners: information and
    ''' warnings send the full message, errors send only the error text, and other types are only
    ''' written to the file.
    ''' </summary>
    Private Sub WriteToLog(ByVal FullString As String, ByVal Error_ As String, ByVal e As eTypeLogMessage)

        OutputToLog(FullString, Error_, e, "Transfer.txt")
        If e = MCommon.eTypeLogMessage.Information Then
            Me.RaiseLogMessage(FullString, eTypeLogMessage.Information)
        ElseIf e = eTypeLogMessage.Error Then
            Me.RaiseLogMessage(Error_, eTypeLogMessage.Error)
        ElseIf e = eTypeLogMessage.Warning Then
            Me.RaiseLogMessage(FullString, eTypeLogMessage.Warning)
        End If

    End Sub

    Public Overrides Function GetTitleString(ByRef Src As Source) As String
        Return MyBase.GetTitleString(Src)
    End Function
    Public Overrides Function GetPublString(ByRef Src As Source) As String
        Return MyBase.GetPublString(Src)
    End Function
    Public Overrides Function ExportSource(ByRef SyncExport As CSyncExport) As Integer
        Return MyBase.ExportSource(SyncExport)
    End Function
    Public Overrides Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer
        Return MyBase.ExportRepository(SyncExport)
    End Function
    Public Overrides Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional update As Boolean = True) As Integer
        Return MyBase.ExportPerson(udtPerson, update)

    End Function
    Public Overrides Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean
        Return MyBase.ExportDocument(SyncExport)
    End Function
    Public Overrides Function GetExternalPersonByID(ByRef person As CBLPeople.Person) As Boolean
        Return MyBase.GetExternalPersonByID(person)
    End Function

    Public Overrides Function GetExternalSourceByID(ByRef source As CBLDoc.Source) As Boolean
        Return MyBase.GetExternalSourceByID(source)
    End Function

    Public Overrides Function GetExternalRepositoryByName(ByRef repos As CBLDoc.Repository) As Boolean
        Return MyBase.GetExternalRepositoryByName(repos)
    End Function

    ''' <summary>
    ''' Families are not added to the export list for this file type.
    ''' </summary>
    Public Overrides Sub AddFamiliesToList(ByRef SyncExport As CSyncExport)
        '20110113
    End Sub

    ''' <summary>
    ''' Parses a date string twice through ParseDate: first with sort format -2 to check it, then
    ''' with format 1 for FormatDate to fill the formatted text and the sort value. A date that
    ''' fails the check comes back unchanged, prefixed with ":" when bUseColon is True, or with
    ''' sortdate set to -1 otherwise. A valid date returns the text as ParseDate records it.
    ''' </summary>
    Friend Overrides Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String
        Dim EngYes As Integer = 0 'to toggle over to english

        Dim work As String = origdate
        EnglishDates_ = 0
        Dim G_DateAsEntered As String
        Dim G_SortFormat As Integer = -2
        ' EnglishDates_ is set to 0 just before the first parse.
        ParseDate(work, G_DateAsEntered, G_SortFormat, EngYes)
        If BadDateFlag_ Then
            If bUseColon Then
                Return ":" & origdate
            Else
                sortdate = -1
                Return origdate
            End If
        Else
            ' The second parse runs only for dates that passed the first one.
            G_SortFormat = 1
            ParseDate(work, G_DateAsEntered, G_SortFormat, EngYes)
            FormatDate(G_DateAsEntered, formatedDate, sortdate)
            ' A formatted date over 30 characters is only logged; it is still returned through
            ' formatedDate unchanged.
            If formatedDate.Length() > 30 Then
                OutputToLog(String.Format("Date of file: {0} was too long, and truncated.", formatedDate), "Correct this date using TMG.", MCommon.eTypeLogMessage.Error, logfilename)
            End If
            Return G_DateAsEntered
        End If


    End Function

#End Region

End Class
