' Adds, drops and alters tables, columns, indexes and stored queries, and runs one-off data
' conversion passes over people, surnames, sources, attached files and census relationships. Init
' stores the OleDb connection that the schema helpers, InitializeOtherSurnames,
' InitializeAltSurnames and FillSortedDates use, so it must be called before any of them.
' AbsorbLegacyLists, MoveAttachedFiles and SetupRelationshipList instead work on
' MCommon.gclsDAClooz's connection, and AbsorbLegacyLists also reads a second database through
' cLegacyDataAccess. InitializeOtherSurnames gathers person/document link rows into a DataTable
' and passes it to InitializeAltSurnames, which writes the AltSurnames text for each person. Long
' passes report through BeginInitialization, InitializationProgress and EndInitialization, and all
' messages go through WriteToLog, which picks a log file and an event family from the operation
' mode.
Imports System.IO
Imports Devart.Data.SQLite

Public Class cDBUpgrade

    ''' <summary>
    ''' Connection set by Init and shared by every schema helper and by the tblPeople passes. No
    ''' method here opens or closes it, so the caller must pass a connection that is already open
    ''' and must keep it open until these calls finish.
    ''' </summary>
    Private mconUpgrade As System.Data.OleDb.OleDbConnection

#Region "Events"

    ''' <summary>
    ''' Progress events for the conversion passes. MaxValue is not always 100: some callers pass a
    ''' count of tables or rows and then report a running count through InitializationProgress,
    ''' while others pass 100 and report 10, 20, 30 and so on.
    ''' </summary>
    Public Event BeginInitialization(ByVal Title As String, ByVal MaxValue As Integer)
    Public Event EndInitialization()
    Public Event InitializationError(ByVal ErrorMessage As String)
    Public Event InitializationLogMessage(ByVal LogMessage As String, ByVal TypeMessage As MCommon.eTypeLogMessage)
    Public Event InitializationProgress(ByVal percent As Integer)

    Public Event BeginUpgrade(ByVal Title As String, ByVal MaxValue As Integer)
    Public Event EndUpgrade()
    Public Event UpgradeError(ByVal ErrorMessage As String)
    ''' <summary>
    ''' Raised only by WriteToLog when the operation mode is Upgrade. Error messages carry the
    ''' exception text, and the other kinds carry the full message.
    ''' </summary>
    Public Event UpgradeLogMessage(ByVal LogMessage As String, ByVal TypeMessage As MCommon.eTypeLogMessage)
    Public Event UpgradeProgress(ByVal percent As Integer)

#End Region

#Region "DB Modification"

    ''' <summary>
    ''' Each member's name is written straight into the DDL through ToString, so renaming a member
    ''' changes the SQL type that is sent. AddTable and AddColumn turn AUTONUMBER into
    ''' AUTOINCREMENT.
    ''' </summary>
    Public Enum ColumnType
        [INT]
        [TEXT]
        [MEMO]
        [NUMBER]
        [DATETIME]
        [CURRENCY]
        [AUTONUMBER]
        [YESNO]
    End Enum

    ''' <summary>
    ''' Only keeps the reference. Nothing is checked, and a Nothing connection shows up later as an
    ''' exception in the first helper that builds a command.
    ''' </summary>
    Public Sub Init(ByVal Conn As OleDb.OleDbConnection)
        mconUpgrade = Conn
    End Sub

    ''' <summary>
    ''' Runs any statement text on the shared connection. Unlike the Delete helpers, it lets errors
    ''' from ExecuteNonQuery reach the caller.
    ''' </summary>
    Public Sub SQLExecute(ByVal SQL As String)
        Dim cmd As OleDb.OleDbCommand

        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' This creates a table with one column, named after the enum value. A ColumnSize of -1 leaves
    ''' out the size, so TEXT with size 50 gives "TEXT(50)". Like AddColumn, it rewrites AUTONUMBER
    ''' as AUTOINCREMENT.
    ''' </summary>
    Public Sub AddTable(ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnType As ColumnType, Optional ByVal ColumnSize As Integer = -1, Optional ByVal ColumnNullable As Boolean = True)
        Dim ColumnDefine As String
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Dim Nullable As String
        If ColumnSize > -1 Then
            ColumnDefine = ColumnType.ToString & "(" & ColumnSize.ToString & ")"
        Else
            ColumnDefine = ColumnType.ToString
        End If
        If ColumnNullable Then
            Nullable = "NULL"
        Else
            Nullable = "NOT NULL"
        End If
        ColumnDefine = ColumnDefine.Replace("AUTONUMBER", "AUTOINCREMENT")
        ' Table and column names are put inside square brackets but are not escaped, so a name
        ' must not itself contain a closing bracket.
        SQLStmt = "CREATE TABLE [" & TableName & "]([" & ColumnName & "] " & ColumnDefine & " " & Nullable & ");"
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Every exception from the DROP is swallowed, including the one for a table that does not
    ''' exist. Callers cannot tell whether the drop happened, so it can be called repeatedly without
    ''' checking first.
    ''' </summary>
    Public Sub DeleteTable(ByVal TableName As String)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand

        Try
            SQLStmt = "DROP TABLE [" & TableName & "];"
            cmd = mconUpgrade.CreateCommand
            cmd.CommandText = SQLStmt
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' IndexFields goes into the parentheses unchanged, so the caller must supply the bracketed,
    ''' comma-separated list. With the defaults, AddIndex("tblX", "PK", "[ID]") sends CREATE UNIQUE
    ''' INDEX [PK] ON [tblX] ([ID]) WITH PRIMARY; and setting both flags to False sends a plain
    ''' CREATE INDEX.
    ''' </summary>
    Public Sub AddIndex(ByVal TableName As String, ByVal IndexName As String, ByVal IndexFields As String, Optional ByVal IndexPrimary As Boolean = True, Optional ByVal IndexUnique As Boolean = True)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Dim strExtra As String = String.Empty
        If IndexPrimary Then
            strExtra = " WITH PRIMARY"
        End If
        Dim strUnique As String
        strUnique = String.Empty
        If IndexUnique Then
            strUnique = "UNIQUE "
        End If
        SQLStmt = "CREATE " & strUnique & "INDEX [" & IndexName & "] ON [" & TableName & "] (" & IndexFields & ")" & strExtra & ";"
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Like DeleteTable, it swallows every error, so dropping an index that is not there does
    ''' nothing.
    ''' </summary>
    Public Sub DeleteIndex(ByVal TableName As String, ByVal IndexName As String)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Try
            SQLStmt = "DROP INDEX [" & IndexName & "] ON [" & TableName & "];"
            cmd = mconUpgrade.CreateCommand
            cmd.CommandText = SQLStmt
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The size test is &gt; -1, so a size of 0 still gives "(0)". For example,
    ''' AddColumn("tblPeople", "SortBirth", ColumnType.TEXT, 8) sends ALTER TABLE [tblPeople] ADD
    ''' COLUMN [SortBirth] TEXT(8) NULL; and passing ColumnNullable False ends it with NOT NULL
    ''' instead.
    ''' </summary>
    Public Sub AddColumn(ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnType As ColumnType, Optional ByVal ColumnSize As Integer = -1, Optional ByVal ColumnNullable As Boolean = True)
        Dim ColumnDefine As String
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Dim Nullable As String
        If ColumnSize > -1 Then
            ColumnDefine = ColumnType.ToString & "(" & ColumnSize.ToString & ")"
        Else
            ColumnDefine = ColumnType.ToString
        End If
        ' This helper, like AddTable, rewrites AUTONUMBER as AUTOINCREMENT in the column definition.
        ColumnDefine = ColumnDefine.Replace("AUTONUMBER", "AUTOINCREMENT")
        If ColumnNullable Then
            Nullable = "NULL"
        Else
            Nullable = "NOT NULL"
        End If
        SQLStmt = "ALTER TABLE [" & TableName & "] ADD COLUMN [" & ColumnName & "] " & ColumnDefine & " " & Nullable & ";"
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    Public Sub DeleteColumn(ByVal TableName As String, ByVal ColumnName As String)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Try
            SQLStmt = "ALTER TABLE [" & TableName & "] DROP COLUMN [" & ColumnName & "];"
            cmd = mconUpgrade.CreateCommand
            cmd.CommandText = SQLStmt
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the type and size text the same way as AddColumn but issues ALTER COLUMN. The enum
    ''' name is used as it is, so ChangeColumn("t", "c", ColumnType.MEMO, , False) sends ALTER TABLE
    ''' [t] ALTER COLUMN [c] MEMO NOT NULL;.
    ''' </summary>
    Public Sub ChangeColumn(ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnType As ColumnType, Optional ByVal ColumnSize As Integer = -1, Optional ByVal ColumnNullable As Boolean = True)
        Dim ColumnDefine As String
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Dim Nullable As String
        If ColumnSize > -1 Then
            ColumnDefine = ColumnType.ToString & "(" & ColumnSize.ToString & ")"
        Else
            ColumnDefine = ColumnType.ToString
        End If
        If ColumnNullable Then
            Nullable = "NULL"
        Else
            Nullable = "NOT NULL"
        End If
        SQLStmt = "ALTER TABLE [" & TableName & "] ALTER COLUMN [" & ColumnName & "] " & ColumnDefine & " " & Nullable & ";"
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The integer default is written as a quoted literal, so a value of 5 becomes SET DEFAULT '5'.
    ''' Trim has nothing to remove from an integer's text.
    ''' </summary>
    Public Sub ChangeColumnDefault(ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As Integer)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        SQLStmt = "ALTER TABLE [" & TableName & "] ALTER COLUMN [" & ColumnName & "] SET DEFAULT '" & ColumnValue.ToString.Trim & "';"
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' An empty Parameters string leaves out the parentheses. In VB a Nothing string also compares
    ''' equal to "", so Nothing takes the same branch. QueryText is placed after AS as given and
    ''' then gets a closing semicolon.
    ''' </summary>
    Public Sub AddQuery(ByVal QueryName As String, ByVal Parameters As String, ByVal QueryText As String)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        If Parameters = "" Then
            SQLStmt = "CREATE PROC [" & QueryName & "] AS " & QueryText & ";"
        Else
            SQLStmt = "CREATE PROC [" & QueryName & "](" & Parameters & ") AS " & QueryText & ";"
        End If
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = SQLStmt
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Swallows every error, so dropping a query that does not exist is silent.
    ''' </summary>
    Public Sub DeleteQuery(ByVal QueryName As String)
        Dim SQLStmt As String
        Dim cmd As OleDb.OleDbCommand
        Try
            SQLStmt = "DROP PROC [" & QueryName & "];"
            cmd = mconUpgrade.CreateCommand
            cmd.CommandText = SQLStmt
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Fill Table Data"

    ''' <summary>
    ''' The list is only read here; InitializeAltSurnames adds the name when this returns False.
    ''' Both sides are trimmed and upper-cased, so " lewis" matches "Lewis ". The search is a linear
    ''' scan of the list.
    ''' </summary>
    Private Function TestNameList(ByVal name As String, ByRef namelist As ArrayList) As Boolean
        'this function is used when initializing the "Other Surname" database field
        'it adds names to an array, but only of the name is not already in the 
        'array...
        '  returns TRUE if the name is on the list
        '  returns FALSE if name not found in array
        Dim buffer As String
        For Each buffer In namelist
            If name.Trim.ToUpper = buffer.Trim.ToUpper Then
                'this name is already on the list
                Return True
            End If
        Next buffer

        'name not on list; return false...
        Return False
    End Function

    ''' <summary>
    ''' Builds an in-memory table of link rows from the sixteen tables listed below and hands it to
    ''' InitializeAltSurnames. It returns False if tblPersonaNames is missing or empty, if any link
    ''' table cannot be read, or if InitializeAltSurnames reports a failure.
    ''' </summary>
    Public Function InitializeOtherSurnames(ByVal emode As MCommon.eTypeOperation) As Boolean
        'initializes all records in tblPeople so that each person
        'record has its other surnames (in AltSurnames field)
        'filled from the tblPeopleFileLink records:
        Dim strTables As String() = {"tblPeopleFileLink", _
                                    "tblPeopleFileLinkAllCensus", _
                                    "tblPeopleFileLinkCANCensus", _
                                    "tblPeopleFileLinkCANCensus_A", _
                                    "tblPeopleFileLinkCensusSubst", _
                                    "tblPeopleFileLinkDocument", _
                                    "tblPeopleFileLinkFORCensus", _
                                    "tblPeopleFileLinkFRCensus", _
                                    "tblPeopleFileLinkUKCensus", _
                                    "tblPeopleFileLinkUSCensus", _
                                    "tblPeopleFileLinkUSCensus_A", _
                                    "tblPeopleFileLinkUSCensus_B", _
                                    "tblPeopleFileLinkUSCensus_C", _
                                    "tblPeopleFileLinkUSCensus_D", _
                                    "tblPeopleFileLinkUSCensus_E", _
                                    "tblPeopleFileLinkUSCensus_F"}
        Dim strTable As String
        Dim cmd, cmdParam As OleDb.OleDbCommand
        Dim datordr As OleDb.OleDbDataReader = Nothing
        Dim intProgress As Integer
        Dim ds As New DataSet
        Dim dapter As OleDb.OleDbDataAdapter
        Dim dr As DataRow
        Dim bolRetVal As Boolean = True

        Try
            cmd = mconUpgrade.CreateCommand
            cmdParam = mconUpgrade.CreateCommand
            cmdParam.CommandText = "SELECT * FROM tblPersonaNames"

            ' Filling from tblPersonaNames gives the DataTable its columns, and its existing rows
            ' stay in it. The link rows are appended in memory only, because the adapter's Update
            ' is never called and tblPersonaNames is not changed.
            dapter = New OleDb.OleDbDataAdapter(cmdParam)
            dapter.Fill(ds)
            If ds.Tables.Count > 0 Then
                ' An empty tblPersonaNames stops the pass with False before any link table is
                ' read, and EndInitialization is still raised so the progress display can close.
                If ds.Tables(0).Rows.Count > 0 Then
                    'table has records...
                Else
                    'table tblPersonaNames has zero records; can't do initialization.
                    'write failure to log and exit:
                    WriteToLog("Error building persona name lists (for other surname field).", "Database is missing tblPersonaNames", MCommon.eTypeLogMessage.Error, emode)
                    RaiseEvent EndInitialization()
                    Return False
                End If
            Else
                WriteToLog("Error building persona name lists (for other surname field).", "Database is missing tblPersonaNames", MCommon.eTypeLogMessage.Error, emode)
                RaiseEvent EndInitialization()
                Return False
            End If

            ' The progress maximum is the number of link tables, 16, and InitializationProgress
            ' later reports how many have been read, from 1 to 16.
            intProgress = strTables.Length
            Dim intCount As Integer = 0
            RaiseEvent BeginInitialization("Getting names used in documents...", intProgress)
            For Each strTable In strTables
                'fetch all names used in documents or events (plus detail info)
                cmd.CommandText = "SELECT [ID], [PersonID], [DocumentID], [SurnameID], [GivenID] FROM " & strTable
                ' Every listed table must have these five columns. A missing table or column
                ' throws, and the Catch below ends the whole pass with False rather than skipping
                ' that table.
                datordr = cmd.ExecuteReader
                Do While datordr.Read
                    dr = ds.Tables(0).NewRow
                    ' Null IDs become 0 in the DataTable. A row whose SurnameID is 0 is later
                    ' skipped by InitializeAltSurnames, and a PersonID of 0 matches no person.
                    dr("DetailID") = CType(IIf(IsDBNull(datordr("ID")), 0, datordr("ID")), Integer)
                    dr("PersonID") = CType(IIf(IsDBNull(datordr("PersonID")), 0, datordr("PersonID")), Integer)
                    dr("DocumentID") = CType(IIf(IsDBNull(datordr("DocumentID")), 0, datordr("DocumentID")), Integer)
                    dr("SurnameID") = CType(IIf(IsDBNull(datordr("SurnameID")), 0, datordr("SurnameID")), Integer)
                    dr("GivenID") = CType(IIf(IsDBNull(datordr("GivenID")), 0, datordr("GivenID")), Integer)
                    ds.Tables(0).Rows.Add(dr)
                Loop
                datordr.Close()

                'increment the counter and progress bar:
                intCount += 1
                RaiseEvent InitializationProgress(intCount)
            Next
        Catch ex As Exception
            WriteToLog("Error building persona name lists (for other surname field)", ex.Message, eTypeLogMessage.Error, emode)
            ' The reader may still be open if a read failed partway through a table, so it is
            ' closed here before the method returns.
            If datordr IsNot Nothing AndAlso Not datordr.IsClosed Then datordr.Close()
            RaiseEvent EndInitialization()
            Return False
        End Try

        ' The gathering phase ends here before InitializeAltSurnames raises its own
        ' BeginInitialization, so the two phases appear as separate progress runs.
        RaiseEvent EndInitialization()
        If ds.Tables.Count > 0 Then
            ' The surname pass's result becomes this method's result, while the earlier failures
            ' return False directly.
            If Me.InitializeAltSurnames(ds.Tables(0), emode) = False Then
                bolRetVal = False
            End If
        Else
            WriteToLog("Initialization of other surnames successfully completed. (none found)", "", eTypeLogMessage.Information, emode)
        End If
        Return bolRetVal
    End Function

    ''' <summary>
    ''' For each person who has link rows, collects the distinct surnames of those links that differ
    ''' from the person's own Surname, joins them with " | ", and writes the result to AltSurnames
    ''' only when it differs from the stored text. The joined text has no bar at either end. For
    ''' example, with Surname "Lewis" and links to Lewes, LEWIS, Phillips and lewes, the result is
    ''' "Lewes | Phillips".
    ''' </summary>
    Public Function InitializeAltSurnames(ByRef dtPersona As DataTable, ByVal emode As MCommon.eTypeOperation) As Boolean
        'This special function fills a redundant data field in the tblPeople table.
        'The tblPeople table contains a field, "AltSurnames", that holds
        'records of all surnames, in alternate spelling, that might be used
        'with the person, in the text format:
        '        | Lewis | Lewes | Phillips | Phillipps |
        'To initialize this field for all the records in the table tblPeople,
        'this function must access the tblPeopleFileLink* tables and get the
        'surname info from the document/event corresponding to each person.
        'All other surnames for the person are fetched from the multi-value
        'list built by the InitializeOtherSurnames(ByVal emode As MCommon.eTypeOperation) function
        '
        'When called, the dtPersona parameter passed in contains all the data
        'from the Person/Document Links.

        Dim cmd As OleDb.OleDbCommand
        Dim drPersona As DataRow
        Dim dcKeys(1) As DataColumn
        Dim drLinks() As DataRow
        Dim intRecNum As Integer
        Dim orDataRead As OleDb.OleDbDataReader
        Dim bolRetVal As Boolean = True
        Dim dtSurname As New DataTable
        Dim dapter As OleDb.OleDbDataAdapter

        ' All of tblSurname is loaded once so each link's SurnameID can be looked up in memory
        ' instead of by one query per link.
        dapter = New OleDb.OleDbDataAdapter("SELECT * FROM tblSurname", mconUpgrade)
        dapter.Fill(dtSurname)

        ' The key on SurnameID is what lets Rows.Find work below. The surname text itself is read
        ' by position, drSurname(1), so the second column of tblSurname must hold it.
        dcKeys(0) = dtSurname.Columns("SurnameID")
        dtSurname.PrimaryKey = dcKeys

        intRecNum = 0
        Dim drSurname As DataRow
        Dim strLName As String = ""
        'define an integer for progress tracking when initializing the "Other Surnames" field:
        Dim intRCTotal As Integer

        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = "SELECT COUNT(*) FROM tblPeople"
        ' The person count only drives progress. Converting the Double from / to Integer rounds
        ' half to even, so 95 people give idvd 10, and 25 give 2.
        intRCTotal = CType(cmd.ExecuteScalar, Integer)
        If IsDBNull(intRCTotal) Then intRCTotal = 0
        ' An event fires each time the counter passes idvd, carrying 10, 20 and so on. The counter
        ' grows only for people who have link rows, so with 100 people of whom 50 have links, idvd
        ' is 10 and only four events fire (10 to 40).
        Dim idvd As Integer = CType(intRCTotal / 10, Integer)   'used to track progress
        Dim currval As Integer = 10
        intRCTotal = 0


        RaiseEvent BeginInitialization("Adding alternate surnames for each person...", 100)

        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = "SELECT * FROM tblPeople"
        orDataRead = cmd.ExecuteReader
        While (orDataRead.Read)
            Try
                ' Column 0 of tblPeople is taken as the person ID. The UPDATE below matches it
                ' against the PersonID column, so the two must be the same field.
                intRecNum = CType(orDataRead.Item(0), Integer)
                ' The DataTable Select filter is plain text, for example "PersonID = 42". It
                ' returns every link row for that person from all sixteen tables.
                drLinks = dtPersona.Select("PersonID = " & intRecNum.ToString)
                If Not (drLinks Is Nothing OrElse drLinks.Length = 0) Then
                    Dim v As Object
                    Dim lv As ArrayList
                    Dim strLink As String
                    Dim strAlts As String
                    Dim intSurname As Integer
                    Dim strBase As String = ""
                    lv = New ArrayList
                    strAlts = CType(IIf(IsDBNull(orDataRead.Item("AltSurnames")), "", orDataRead.Item("AltSurnames")), String)
                    strLName = CType(IIf(IsDBNull(orDataRead.Item("Surname")), "", orDataRead.Item("Surname")), String).Trim

                    For Each drPersona In drLinks
                        ' A SurnameID of 0, which includes a null in the source table, skips this
                        ' link without a warning.
                        intSurname = CType(drPersona("SurnameID"), Integer)
                        If intSurname > 0 Then
                            ' An ID that is not in tblSurname is logged as a warning, with the
                            ' document, personal file and detail IDs so the bad link can be found,
                            ' and the link is skipped. The person is still processed.
                            drSurname = dtSurname.Rows.Find(intSurname)
                            If drSurname Is Nothing Then
                                'the surname ID must be invalid; write a warning and skip this surname:
                                Dim cblThisDoc As New Clooz.CBLDoc
                                Dim intDocID As Integer
                                intDocID = CType(drPersona("DocumentID"), Integer)
                                Dim docThis As CBLDoc.Document
                                Try
                                    docThis = cblThisDoc.DocumentGet(CBLDoc.DocTypeEnum.dtDocument, intDocID)
                                Catch ex As Exception
                                    docThis.PersonalFileID = "<error>"
                                End Try
                                Dim intDetailID As Integer = CType(drPersona("DetailID"), Integer)
                                WriteToLog((String.Format("Warning:  Surname (ID: {0}; used in document ID: {1}, Personal File ID: {2}, Detail ID: {3}) is missing from the surname list.", intSurname, intDocID, docThis.PersonalFileID, intDetailID)), "", eTypeLogMessage.Warning, emode)
                                Continue For
                            Else
                                ' A surname row with a null or blank name yields an empty string,
                                ' which the next check skips.
                                strLink = CType(IIf(IsDBNull(drSurname(1)), "", drSurname(1)), String).Trim
                            End If
                        Else
                            Continue For
                        End If

                        If String.IsNullOrEmpty(strLink) Then
                            Continue For
                        End If

                        ' The person's own surname is left out without regard to case. Duplicates
                        ' among the other names are removed by TestNameList, and the first
                        ' spelling met is the one kept.
                        If strLink.ToUpper = strLName.ToUpper Then
                            Continue For
                        Else
                            If Not Me.TestNameList(strLink, lv) Then
                                lv.Add(strLink)
                            End If
                        End If
                    Next

                    'add the "other surnames" into the alternate string:
                    v = 0
                    If lv.Count > 0 Then
                        For Each n As String In lv
                            ' The first name is taken alone and each later one is appended after "
                            ' | ". v counts positions and indexes lv, so three names A, B and C
                            ' give "A | B | C".
                            strBase = CType(IIf((v) = 0, lv(CInt(v)), strBase & " | " & lv(CInt(v))), String)
                            v += 1
                        Next
                    End If

                    ' If the person's links give no other surnames, strBase stays empty. Any
                    ' non-empty AltSurnames is then cleared, and an already empty one causes no
                    ' write.
                    If strAlts <> strBase Then
                        cmd = mconUpgrade.CreateCommand
                        ' OleDb binds ? markers by position, not by name, so the two AddWithValue
                        ' calls must stay in this order.
                        cmd.CommandText = "UPDATE tblPeople SET AltSurnames = ? WHERE PersonID = ?"
                        cmd.Parameters.AddWithValue("AltSurnames", strBase)
                        cmd.Parameters.AddWithValue("PersonID", intRecNum)
                        cmd.ExecuteNonQuery()
                    End If
                    ' Counts only people who have at least one link row, which is why the progress
                    ' events may stop before 100.
                    intRCTotal += 1

                    If intRCTotal > idvd Then
                        RaiseEvent InitializationProgress(currval)
                        currval += 10
                        intRCTotal = 0
                    End If
                End If
            Catch ex As Exception
                ' A failure for one person is logged and marks the result False, but the loop
                ' continues with the next person.
                WriteToLog("Error processing persona names (for other surnames field)", ex.Message, eTypeLogMessage.Error, emode)
                bolRetVal = False
            End Try
        End While
        orDataRead.Close()

        WriteToLog("Initialization of alternate surnames successfully completed.", "", eTypeLogMessage.Information, emode)

        RaiseEvent EndInitialization()
        Return bolRetVal
    End Function

#End Region

#Region "Absorb Legacy Lists"

    ''' <summary>
    ''' Opens the other database through cLegacyDataAccess and imports its event types and
    ''' repositories, mapping each old ID to the newly created one. It then rewrites the EventID
    ''' fields in tblDocuments and tblPhotoFiles through those maps, and updates each tblSource row
    ''' from its matching row in the other database, adding locations as they are needed. Per-row
    ''' failures are logged and make the result False, but the pass continues. If the open fails, a
    ''' message box is shown and the method returns False at once.
    ''' </summary>
    Public Function AbsorbLegacyLists() As Boolean
        'This function grabs data from multiple lists in the
        'Legacy Clooz program (when upgrading) and adds them 
        'to the pertinent lists in the current Clooz program.
        'i.e. grab Source Repositories (tblAR, tblSR) and add
        'to current list (tblSource) to have each source 
        'assigned to the correct repository.

        Dim Legacy As New cLegacyDataAccess
        Dim intOld, intNew, intLR As Integer

        If Legacy.Open(MCommon.GetLegacyDatabasePath) = False Then
            MessageBox.Show("Attempt to open the Legacy database failed." & vbCrLf & "Repositories, event names, and some source information have not been upgraded properly.", "Legacy Data Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Dim cmd As OleDb.OleDbCommand = Legacy.Connection.CreateCommand
        Dim dlistET As Object
        ' The maps are declared As Object, so ContainsKey, Add and indexing are resolved late at
        ' run time against Dictionary(Of Integer, Integer). Each one maps an old ID to a new ID.
        dlistET = New Generic.Dictionary(Of Integer, Integer)
        Dim dlistAR As Object
        dlistAR = New Generic.Dictionary(Of Integer, Integer)
        Dim dlistLR As Object
        dlistLR = New Generic.Dictionary(Of Integer, Integer)
        Dim dlistSR As Object
        dlistSR = New Generic.Dictionary(Of Integer, Integer)
        Dim cD As CBLDictionary
        cD = New CBLDictionary
        Dim bolRetVal As Boolean = True

#Region "EventType fill"

        Dim strValues() As String
        Dim drOLE As OleDb.OleDbDataReader
        Dim strEventTypeLegacy As String
        Dim intRespCode As Integer

        RaiseEvent BeginInitialization("Consolidating data tables...", 100)
        Try
            'Fill EventType table:
            cmd.CommandText = "SELECT * FROM tblET WHERE IDET > 1"
            ' Only event types with IDET above 1 are read, and the check below repeats that rule,
            ' so old IDs 0 and 1 never get a mapping.
            drOLE = cmd.ExecuteReader()
            While drOLE.Read
                Try
                    intOld = CType(IIf(IsDBNull(drOLE.Item("IDET")), 0, drOLE.Item("IDET")), Integer)
                    strEventTypeLegacy = CType(IIf(IsDBNull(drOLE.Item("EventType")), String.Empty, drOLE.Item("EventType")), String)
                    If intOld > 1 Then
                        'write to the corresponding list:
                        ReDim strValues(0)
                        strValues(0) = strEventTypeLegacy
                        ' A response below 1 means the dictionary did not accept the value. The
                        ' row is then skipped with a message box and no mapping, so documents that
                        ' use that event later get 0.
                        intRespCode = cD.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmEvent, 0, strValues)

                        If intRespCode < 1 Then
                            'the value was not accepted; don't add it
                            MessageBox.Show(String.Format("Error writing to Event table, ID: {0}, Value: {1}.", "0", strEventTypeLegacy))
                            Continue While
                        End If
                        'add the old and new ID to the dictionary list:
                        intNew = MComboFly.CloozIdentityGet
                        ' intNew comes from MComboFly.CloozIdentityGet, read right after the add.
                        ' If the same IDET appeared twice, Dictionary.Add would throw and this
                        ' row's Catch would log it.
                        dlistET.Add(intOld, intNew)
                    End If
                Catch ex As Exception
                    WriteToLog((String.Format("Error adding event type ({0}) from Legacy.", intOld)), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
                    bolRetVal = False
                End Try
            End While
            drOLE.Close()
            RaiseEvent InitializationProgress(20)

#End Region

#Region "Repositories fill"

            'Fill Repositories table from list of repositories in both lists AR (repositories) and SR (repository types):
            Dim cblRepos As New CBLDoc
            Dim reposThis As New CBLDoc.Repository
            ' The join can return a repository once for each matching tblSR row. The ContainsKey
            ' check below makes sure each IDAR is added only once.
            cmd.CommandText = "SELECT tblAR.* FROM tblAR INNER JOIN tblSR ON tblAR.IDAR = tblSR.IDAR WHERE (((tblSR.IDAR)>1))"
            drOLE = cmd.ExecuteReader()
            While drOLE.Read

                Try
                    intOld = CType(IIf(IsDBNull(drOLE.Item("IDAR")), 0, drOLE.Item("IDAR")), Integer)
                    If Not dlistAR.ContainsKey(intOld) Then
                        ' One Repository object is reused for every row, and all twelve fields are
                        ' reassigned before each add, so no value carries over from the previous
                        ' row. QuoteDoubler is applied to each text value first.
                        reposThis.AddrName = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("AddrName")), "", drOLE.Item("AddrName")), String))
                        reposThis.Address1 = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Address1")), "", drOLE.Item("Address1")), String))
                        reposThis.Address2 = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Address2")), "", drOLE.Item("Address2")), String))
                        reposThis.City = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("City")), "", drOLE.Item("City")), String))
                        reposThis.State = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("State")), "", drOLE.Item("State")), String))
                        reposThis.ZipCode = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("ZipCode")), "", drOLE.Item("ZipCode")), String))
                        reposThis.Country = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Country")), "", drOLE.Item("Country")), String))
                        reposThis.Phone1 = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Phone1")), "", drOLE.Item("Phone1")), String))
                        reposThis.Phone2 = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Phone2")), "", drOLE.Item("Phone2")), String))
                        reposThis.Email = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("Email")), "", drOLE.Item("Email")), String))
                        reposThis.HomePage = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("HomePage")), "", drOLE.Item("HomePage")), String))
                        reposThis.AddrNotes = QuoteDoubler(CType(IIf(IsDBNull(drOLE.Item("AddrNotes")), "", drOLE.Item("AddrNotes")), String))
                        ' The add goes through CBLDoc.ReposManage, and the new ID is then read
                        ' with CloozIdentityGet in the same way as for event types.
                        cblRepos.ReposManage(frmMain.enmActionTypes.atAdd, reposThis)

                        intNew = MComboFly.CloozIdentityGet
                        dlistAR.Add(intOld, intNew)
                    End If
                Catch ex As Exception
                    WriteToLog((String.Format("Error adding repository ({0}) from Legacy.", intOld)), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
                    bolRetVal = False
                End Try
            End While
            drOLE.Close()
            RaiseEvent InitializationProgress(40)

#End Region

#Region "Reset the Document Event fields"

            'reset the documents table using the new EventType ID value:
            Dim imgThis As New CBLImage
            Dim cmdDoc As OleDb.OleDbCommand
            Dim intDocID, intOldEvent, intSrcID, intOldRepos, intNewRepos, intNewLocn As Integer
            Dim dr As DataRow
            Dim strSQL, strFilingRef As String
            ' This and the later passes read the main database through MCommon.gclsDAClooz, not
            ' the connection the old lists were read from.
            cmdDoc = MCommon.gclsDAClooz.Connection.CreateCommand
            cmdDoc.CommandText = "SELECT * FROM tblDocuments"
            drOLE = cmdDoc.ExecuteReader
            While drOLE.Read
                Try
                    intDocID = CType(IIf(IsDBNull(drOLE.Item("DocumentID")), 0, drOLE.Item("DocumentID")), Integer)
                    intOldEvent = CType(IIf(IsDBNull(drOLE.Item("EventID")), 0, drOLE.Item("EventID")), Integer)
                    ' EventIDs of 0 or 1 are left unchanged. A larger ID with no mapping is set to
                    ' 0, so a document with EventID 7 becomes 0 if IDET 7 was rejected above.
                    If intOldEvent > 1 Then
                        If dlistET.ContainsKey(intOldEvent) Then
                            intNew = dlistET(intOldEvent)
                        Else
                            intNew = 0
                        End If
                        ' Both values are integers formatted into the SQL, so no quoting is
                        ' needed.
                        strSQL = String.Format("UPDATE tblDocuments SET EventID = {0} WHERE DocumentID = {1}", intNew, intDocID)
                        MCommon.gclsDAClooz.SQLExecuteNoQuery(strSQL)
                    End If
                Catch ex As Exception
                    WriteToLog((String.Format("Error updating eventID {0} to {1} for Document: ID = {2}.", intOldEvent, intNew, intDocID)), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
                    bolRetVal = False
                End Try
            End While
            drOLE.Close()
            RaiseEvent InitializationProgress(60)

#End Region

#Region "Fill PhotoFiles' EventID field"

            'reset the PhotoFiles (tblPhotoFiles) eventID field:
            cmdDoc.CommandText = "SELECT * FROM tblPhotoFiles"
            drOLE = cmdDoc.ExecuteReader
            While drOLE.Read
                Try
                    intOld = CType(IIf(IsDBNull(drOLE.Item("PhotoFileID")), 0, drOLE.Item("PhotoFileID")), Integer)
                    intOldEvent = CType(IIf(IsDBNull(drOLE.Item("EventID")), 0, drOLE.Item("EventID")), Integer)
                    ' Same rule as for documents: IDs above 1 are remapped, and unmapped ones
                    ' become 0. intOld is reused here to hold the PhotoFileID.
                    If intOldEvent > 1 Then
                        If dlistET.ContainsKey(intOldEvent) Then
                            intNew = dlistET(intOldEvent)
                        Else
                            intNew = 0
                        End If
                        strSQL = String.Format("UPDATE tblPhotoFiles SET EventID = {0} WHERE PhotoFileID = {1}", intNew, intOld)
                        MCommon.gclsDAClooz.SQLExecuteNoQuery(strSQL)
                    End If
                Catch ex As Exception
                    WriteToLog((String.Format("Error updating eventID {0} to {1} for PhotoFile: ID = {2}.", intOldEvent, intNew, intOld)), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
                    bolRetVal = False
                End Try
            End While
            drOLE.Close()
            RaiseEvent InitializationProgress(80)

#End Region

#Region "SetupLocations Fill"

            Dim drLegacyLR As DataRow
            Dim strSourceData As String

            ' Loads the other database's tables, including tblLR, into Legacy.DataSet so the
            ' source and location rows can be found with Rows.Find below.
            Legacy.FillDTMgrDataSet()
            Legacy.AddTblLRtoDS()
            'Sources table...:
            cmdDoc.CommandText = "SELECT * FROM tblSource"
            drOLE = cmdDoc.ExecuteReader()
            While drOLE.Read

                Try
                    intOld = CType(IIf(IsDBNull(drOLE.Item("SourceID")), 0, drOLE.Item("SourceID")), Integer)
                    ' LegacyID links a current source to its row in the other database. Rows with
                    ' a LegacyID of 0 or 1 are not touched.
                    intSrcID = CType(IIf(IsDBNull(drOLE.Item("LegacyID")), 0, drOLE.Item("LegacyID")), Integer)
                    intLR = CType(IIf(IsDBNull(drOLE.Item("IDLR")), 0, drOLE.Item("IDLR")), Integer)

                    If intSrcID > 1 Then
                        'The Source ID is always used as the SourceID of the new (Legacy-based) version

                        If intOldEvent > 1 And dlistET.ContainsKey(intOldEvent) Then
                            intNew = dlistET(intOldEvent)
                        Else
                            intNew = 0
                        End If

                        ' A source whose legacy row is missing gets a warning and is skipped
                        ' entirely, so its repository, location and text fields stay as they were.
                        dr = Legacy.DataSet.Tables("tblSource").Rows.Find(intSrcID)  'source row stored in the Legacy database
                        If dr Is Nothing Then
                            WriteToLog((String.Format("Warning: Legacy Source ID {0} was missing from the Legacy database (Clooz Source ID: {1}).", intSrcID, intOld)), "", eTypeLogMessage.Warning, eTypeOperation.Upgrade)
                            Continue While
                        End If

                        'locn/repository:
                        If intLR > 1 Then
                            ' Each old IDLR is added to the location dictionary once and cached in
                            ' dlistLR. A rejected add sets the location to 0 and is not cached, so
                            ' the next source with the same IDLR tries the add again.
                            If Not dlistLR.ContainsKey(intLR) Then
                                drLegacyLR = Legacy.DataSet.Tables("tblLR").Rows.Find(intLR)  'row stored in old tblLR (find Country name)
                                If drLegacyLR Is Nothing Then
                                    'write to log and give warning:
                                    WriteToLog((String.Format("Warning: Location ({0}) used in Clooz Source ID {1} was missing from the Legacy database.", intLR, intOld)), "", eTypeLogMessage.Warning, eTypeOperation.Upgrade)
                                    'continue with the next record
                                    Continue While
                                End If

                                ' Appending "" turns a DBNull Location into an empty string
                                ' instead of failing the cast.
                                strSourceData = CType(drLegacyLR.Item("Location") & "", String)

                                ReDim strValues(0)
                                strValues(0) = strSourceData
                                intRespCode = cD.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmLocation, 0, strValues)
                                If intRespCode < 1 Then
                                    'the value was not accepted; don't add it
                                    MessageBox.Show(String.Format("Error writing to Location table, ID: {0}, Value: {1}.", intLR, strSourceData))
                                    intNewLocn = 0
                                Else
                                    'add the old and new ID to the dictionary list:
                                    intNewLocn = MComboFly.CloozIdentityGet()
                                    dlistLR.Add(intLR, intNewLocn)
                                End If
                            Else
                                intNewLocn = dlistLR(intLR)
                            End If
                        Else
                            intNewLocn = 0
                        End If

                        ' CInt on a null IDAR throws, and the row's Catch logs the error and skips
                        ' the update. Repository IDs of 0 or 1, and unmapped ones, become 0.
                        intOldRepos = CInt(dr.Item("IDAR"))

                        If intOldRepos > 1 Then
                            If dlistAR.ContainsKey(intOldRepos) Then
                                intNewRepos = dlistAR(intOldRepos)
                            Else
                                intNewRepos = 0
                            End If
                        Else
                            intNewRepos = 0
                        End If

                        Dim strSrcNote, strSrcMPub, strSrcRollNum, strPubInfo, strSrcCallNum As String
                        ' Each text value is placed inside a double-quoted literal in the UPDATE
                        ' below, so embedded quotes are doubled: Box "A" becomes Box ""A"". The &
                        ' "" turns a DBNull into an empty string.
                        strSrcNote = CType(dr.Item("SrcNote") & "", String)
                        If strSrcNote IsNot Nothing Then
                            If strSrcNote.IndexOf(""""c) > -1 Then
                                strSrcNote = strSrcNote.Replace("""", """""")
                            End If
                        End If

                        strSrcMPub = CType(dr.Item("SrcMPub") & "", String)
                        If strSrcMPub IsNot Nothing Then
                            If strSrcMPub.IndexOf(""""c) > -1 Then
                                strSrcMPub = strSrcMPub.Replace("""", """""")
                            End If
                        End If

                        strSrcRollNum = CType(dr.Item("SrcRollNum") & "", String)
                        If strSrcRollNum IsNot Nothing Then
                            If strSrcRollNum.IndexOf(""""c) > -1 Then
                                strSrcRollNum = strSrcRollNum.Replace("""", """""")
                            End If
                        End If

                        strFilingRef = CType(dr.Item("FilingRef") & "", String)
                        If strFilingRef IsNot Nothing Then
                            If strFilingRef.IndexOf(""""c) > -1 Then
                                strFilingRef = strFilingRef.Replace("""", """""")
                            End If
                        End If

                        strSrcCallNum = CType(dr.Item("SrcCallNum") & "", String)
                        If strSrcCallNum IsNot Nothing Then
                            If strSrcCallNum.IndexOf(""""c) > -1 Then
                                strSrcCallNum = strSrcCallNum.Replace("""", """""")
                            End If
                        End If

                        ' Source type and publisher are combined into one two-line text that is
                        ' stored in BulkCapture. For example, type Census and publisher X give
                        ' "Source Type: Census ", a line break, and "Publisher Info: X".
                        strPubInfo = String.Format("Source Type: {0} " & vbCrLf & "Publisher Info: {1}", dr.Item("Document Type"), dr.Item("SrcPubl"))
                        If strPubInfo IsNot Nothing Then
                            If strPubInfo.IndexOf(""""c) > -1 Then
                                strPubInfo = strPubInfo.Replace("""", """""")
                            End If
                        End If

                        ' IDST is always reset to 0. The WHERE is on LegacyID, so every current
                        ' source sharing that LegacyID gets the same values.
                        strSQL = String.Format("UPDATE tblSource SET IDAR = {0}, IDST = 0, IDLR = {1}, SrcNote = ""{2}"", SrcMPub = ""{3}"", SrcRollNum = ""{4}"", FilingRef = ""{5}"", SrcCallNum = ""{6}"", BulkCapture = ""{7}"" WHERE LegacyID = {8}", intNewRepos, intNewLocn, strSrcNote, strSrcMPub, strSrcRollNum, strFilingRef, strSrcCallNum, strPubInfo, intSrcID)
                        MCommon.gclsDAClooz.SQLExecuteNoQuery(strSQL)
                    End If
                Catch ex As Exception
                    WriteToLog((String.Format("Error transfering Legacy Source: ID = {0}.", intOld)), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
                    bolRetVal = False
                End Try
            End While
            drOLE.Close()
        Catch ex As Exception
            ' Reached only by errors outside the per-row Try blocks, such as a failed
            ' ExecuteReader. The remaining passes are then skipped, but the closing steps after
            ' this block still run.
            WriteToLog("Error while consolidating Legacy source/repository data into Clooz.", ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
            bolRetVal = False
        End Try

#End Region

        ' The other database's connection is closed only on this path. The early return after a
        ' failed open never reached the point where a command was created on it.
        RaiseEvent EndInitialization()
        Legacy.Connection.Close()
        WriteToLog("Consolidation of Legacy source/repository data into Clooz completed.", "", eTypeLogMessage.Information, eTypeOperation.Upgrade)
        Return bolRetVal
    End Function

#End Region

#Region "Convert Files Section"

    ''' <summary>
    ''' Finds the tblPhotoFiles record for the given path or creates a new one, then adds a link
    ''' from that file to the source or document refId. The link is added whether or not the file
    ''' record already existed. An empty path or file type returns without doing anything.
    ''' </summary>
    Private Sub AddAttachedFile(ByVal Path As String, ByVal ftype As String, ByVal refId As Integer, ByVal refType As Integer, ByVal desc As String)

        'Add the selected file to the PhotFiles table
        'getting the proper extension type, blob, and thumbnail

        Dim imagedocLink As CBLImage.DocPhotoLink
        Dim imgstruct As CBLImage.ImageStruct
        Dim img As New CBLImage
        Dim pid As Integer = -1
        Dim odr As OleDb.OleDbDataReader = Nothing
        If String.IsNullOrEmpty(Path) Then
            Exit Sub
        End If

        If ftype = "" Then Exit Sub

        Try
            'Does the PhotoFile already exist? If so reuse its id
            If Path.Contains("""") Then Path = Path.Replace("""", "")
            ' Double quotes were removed from Path first, because the lookup places the path
            ' inside a double-quoted literal.
            Dim cmd As OleDb.OleDbCommand = MCommon.gclsDAClooz.Connection.CreateCommand
            cmd.CommandText = "SELECT PhotoFileID FROM tblPhotoFiles WHERE File= """ & Path & """"
            odr = cmd.ExecuteReader
            While odr.Read
                pid = CType(odr("PhotoFileID"), Integer)
                Exit While
            End While
            ' Only the first matching PhotoFileID is used, so if several records share a path,
            ' later ones are ignored.
            If pid >= 0 Then
                'existing PhotoFile; only the link is added
            Else
                'New PhotoFile so generate a unique id
                imgstruct.PhotoFileID = img.MaxDocIDGet + 1 'max image id + 1 = new id

                ' The new ID is one more than CBLImage.MaxDocIDGet, so it depends on that maximum
                ' being read again for each new file.
                pid = imgstruct.PhotoFileID
                imgstruct.PhotoFile = ""
                imgstruct.File = Path
                imgstruct.FileType = ftype
                imgstruct.DocumentTypeID = 97
                imgstruct.UpdateDate = Now.Date
                imgstruct.UpdatedBy = gstrUserName

                'FileType can hold a process (Frame, FreeHand, Word) at times so we need to reset to the "Dominant" filetype
                'based on the file extension.
                If ftype = "Picture" Then
                    Dim ext As String = ""
                    ' Only a "Picture" entry is reclassified by its extension: .JPG stays Picture,
                    ' while for example .PDF becomes Document. Any other file type text, such as
                    ' Word, is stored unchanged.
                    ext = System.IO.Path.GetExtension(Path).ToUpper
                    If ext = ".BMP" Or ext = ".JPG" Or ext = ".GIF" _
                        Or ext = ".PNG" Or ext = ".TIF" Or ext = ".WMF" Then
                        ftype = "Picture"
                    Else
                        ftype = "Document"
                    End If
                End If
                imgstruct.FileType = ftype

                'Is the file a picture? If so create a thumbnail. If not go no further
                If ftype = "Picture" Or ftype = "Document" Then
                    ' A thumbnail is made only for a Picture whose file exists. A missing file
                    ' logs a warning, but the record is still added, without a thumbnail.
                    If System.IO.File.Exists(Path) Then
                        If ftype = "Picture" Then imgstruct.Thumbnail = cDBImage.CreateThumbnailBytes(Path, 100)
                    Else
                        'publish error & leave
                        WriteToLog(String.Format("File not found (Thumbnail not generated): {0} ", Path), "", eTypeLogMessage.Warning, eTypeOperation.Upgrade)
                    End If
                End If
                'Add PhotoFile to table tblPhotoFiles
                img.ImageManage(frmMain.enmActionTypes.atAdd, imgstruct)
            End If

            'Now add to DocPhoto table table tblDocPhoto
            imagedocLink.Caption = ""
            imagedocLink.RefID = refId
            imagedocLink.PhotoFileID = pid
            imagedocLink.RefType = refType
            imagedocLink.Description = desc
            ' The link uses pid for both new and reused file records, with an empty caption. The
            ' description is the document's Description, or empty for sources.
            img.DocPhotoLinkManage(frmMain.enmActionTypes.atAdd, imagedocLink)
            odr.Close()
        Catch ex As Exception
            Dim svctyp As String = "Type not specifed -"
            ' refType is turned into a word for the log line only. Values other than Document and
            ' Source keep the default text.
            Select Case refType
                Case DigitalFilesView.eRefType.Document
                    svctyp = "Document"
                Case DigitalFilesView.eRefType.Source
                    svctyp = "Source"
            End Select
            WriteToLog(String.Format("Error moving attached file: {0}  ({1} ID: {2})", Path, svctyp, refId), ex.Message, eTypeLogMessage.Error, eTypeOperation.Upgrade)
            If odr IsNot Nothing AndAlso Not odr.IsClosed Then odr.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Runs AddAttachedFile for each source's DigitalFile and then for each document's File,
    ''' whenever both the path and the FileType are non-empty. Each table has its own progress run,
    ''' whose maximum is that table's row count and whose progress value is the number of rows read.
    ''' </summary>
    Public Sub MoveAttachedFiles()
        Dim cmd As OleDb.OleDbCommand
        Dim value, filetype, desc As String
        Dim sourceid, drcount, srccount As Integer
        Dim refType As DigitalFilesView.eRefType
        Dim odr As OleDb.OleDbDataReader
        Dim counter As Integer = 0
        drcount = 0
        srccount = 0
        refType = DigitalFilesView.eRefType.Source

        'Initialize progress control:
        cmd = MCommon.gclsDAClooz.Connection.CreateCommand
        cmd.CommandText = "SELECT COUNT(*) FROM tblSource"
        ' The counts are only used as progress maximums, and the reads below do not rely on them.
        srccount = CType(cmd.ExecuteScalar, Integer)
        If IsDBNull(srccount) Then srccount = 0
        cmd.CommandText = "SELECT COUNT(*) FROM tblDocuments"
        drcount = CType(cmd.ExecuteScalar, Integer)
        If IsDBNull(drcount) Then drcount = 0

        RaiseEvent BeginInitialization("Building image link table for Sources...", srccount)
        'get source images:
        cmd.CommandText = "SELECT * FROM tblSource"
        desc = ""
        odr = cmd.ExecuteReader()
        ' Errors inside AddAttachedFile are logged there. A null SourceID or DocumentID makes the
        ' CType here throw, and that exception leaves this method.
        While (odr.Read)
            value = CType(IIf(IsDBNull(odr.Item("DigitalFile")), "", odr.Item("DigitalFile")), String)
            filetype = CType(IIf(IsDBNull(odr.Item("FileType")), "", odr.Item("FileType")), String)
            sourceid = CType(odr.Item("SourceID"), Integer)

            If value <> String.Empty And filetype <> String.Empty Then

                AddAttachedFile(value, filetype, sourceid, refType, desc)
            End If
            counter += 1
            RaiseEvent InitializationProgress(counter)
        End While
        odr.Close()
        RaiseEvent EndInitialization()

        'get document iamages:
        refType = DigitalFilesView.eRefType.Document
        ' Sources are read and closed before documents, and the same command object is reused with
        ' new text.
        cmd.CommandText = "SELECT * FROM tblDocuments"
        odr = cmd.ExecuteReader()
        counter = 0
        RaiseEvent BeginInitialization("Building image link table for Documents...", drcount)
        While odr.Read
            value = CType(IIf(IsDBNull(odr.Item("File")), "", odr.Item("File")), String)
            filetype = CType(IIf(IsDBNull(odr.Item("FileType")), "", odr.Item("FileType")), String)
            desc = CType(IIf(IsDBNull(odr.Item("Description")), "", odr.Item("Description")), String)
            sourceid = CType(odr.Item("DocumentID"), Integer)

            If value <> String.Empty And filetype <> String.Empty Then

                AddAttachedFile(value, filetype, sourceid, refType, desc)
            End If
            counter += 1
            RaiseEvent InitializationProgress(counter)
        End While
        odr.Close()
        RaiseEvent EndInitialization()

    End Sub

#End Region

#Region "Convert Census Relationships"

    ''' <summary>
    ''' For each row in the six census link tables, adds its relationship text to the relationship
    ''' dictionary. It then sets RelationID in all six tables on every row whose text equals that
    ''' value. Rows that already have a RelationID, or have blank text, are only counted. The
    ''' closing log line reports the rows processed and the number of relationship values added.
    ''' </summary>
    Public Sub SetupRelationshipList()
        'This procedure scans each of the 6 census subject tables - 
        'tblPeopleFileLink*Census tables (*=UK, CAN, FOR, FR, USCensus_C and USCensus_D).
        'that have a 'Relationship' field and transfers the Relationship info to a dictionary
        'table, assigning a unique ID. It then uses the ID to set the proper ID in the 
        ' Census subject table rather than the relationship descriptor.

        Const strRELATION As String = "Relation"
        Const strRELATIONSHIP_FIELD As String = "Relationship"
        Dim CensusTables() As String = {"tblPeopleFileLinkUKCensus", _
                                        "tblPeopleFileLinkCANCensus", _
                                        "tblPeopleFileLinkFORCensus", _
                                        "tblPeopleFileLinkFRCensus", _
                                        "tblPeopleFileLinkUSCensus_C", _
                                        "tblPeopleFileLinkUSCensus_D"}
        Dim cmd, cmdUpdate As OleDb.OleDbCommand
        Dim intMaxRecs As Integer = 0
        Dim strTable, strRelationship, strSQL As String
        Dim intLinkID, intRelationID, intResponse, intCount, intTypeCount As Integer
        Dim cD As CBLDictionary
        Dim dsRelations As DataSet
        Dim modeRelationship As CBLDictionary.DictionaryModesEnum
        Dim drOLE As OleDb.OleDbDataReader

        cmd = MCommon.gclsDAClooz.Connection.CreateCommand()
        For Each strTable In CensusTables
            cmd.CommandText = String.Format("SELECT COUNT(*) FROM {0}", strTable)
            cmd.CommandType = CommandType.Text
            ' ExecuteScalar returns an Object that is added late-bound to the running total, so
            ' the progress maximum is the sum of the six tables' row counts. A missing table
            ' throws here, before any progress starts.
            intMaxRecs += cmd.ExecuteScalar
        Next

        RaiseEvent BeginInitialization("Building List of Census Relationships...", intMaxRecs)
        intCount = 0
        cD = New CBLDictionary
        dsRelations = New DataSet
        modeRelationship = CBLDictionary.DictionaryModesEnum.dmRelationship

        cmdUpdate = MCommon.gclsDAClooz.Connection.CreateCommand
        intTypeCount = 0
        For Each strTable In CensusTables
            cmd.CommandText = String.Format("SELECT * FROM {0}", strTable)
            cmd.CommandType = CommandType.Text
            drOLE = cmd.ExecuteReader()
            While drOLE.Read
                ' A null ID makes CType throw, and there is no Try in this method, so the error
                ' ends the pass.
                intLinkID = CType(drOLE.Item("ID"), Integer)
                ' A null RelationID counts as 0, which marks the row as still needing an ID.
                intRelationID = CType(IIf(IsDBNull(drOLE.Item("RelationID")), 0, drOLE.Item("RelationID")), Integer)
                Select Case strTable
                    Case "tblPeopleFileLinkUKCensus", "tblPeopleFileLinkCANCensus"
                        strRelationship = CType(IIf(IsDBNull(drOLE.Item("Relation")), "", drOLE.Item("Relation")), String)
                    Case "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D"
                        strRelationship = CType(IIf(IsDBNull(drOLE.Item("Relationship")), "", drOLE.Item("Relationship")), String)
                End Select
                strRelationship = strRelationship.Trim

                'Add the record to the dictionary table and get the ID assigned by the TA:
                If intRelationID = 0 And Not String.IsNullOrEmpty(strRelationship) Then
                    ' The text is trimmed before it is added, and a response above 0 means it was
                    ' accepted. A rejected value gets no ID, and its rows keep RelationID 0.
                    intResponse = cD.DictionaryDataAdd(modeRelationship, -1, New String() {strRelationship})
                    If intResponse > 0 Then
                        'the record was added
                        intRelationID = MComboFly.CloozIdentityGet
                        intTypeCount += 1

                        'actual SQL statement to update ID in the census tables:
                        For Each strUpdTable As String In CensusTables
                            ' Each table is updated through the column that holds its text, so one
                            ' new ID is applied to matching rows in all six tables at once.
                            ' Doubling the quotes lets text that contains a quote still match.
                            Select Case strUpdTable
                                Case "tblPeopleFileLinkUKCensus", "tblPeopleFileLinkCANCensus"
                                    ' The UK and CAN tables keep the text in a column named
                                    ' Relation, and the other four use Relationship. This Select
                                    ' and the one that reads the text must list each table under
                                    ' the same column name.
                                    ' Quotes are doubled inside the double-quoted literal: 'the "head"' becomes 'the ""head""'.
                                    strSQL = String.Format("UPDATE {0} SET [RelationID] = {1} WHERE [Relation]=""{2}""", strUpdTable, intRelationID, strRelationship.Replace("""", """"""))
                                Case "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D"
                                    strSQL = String.Format("UPDATE {0} SET [RelationID] = {1} WHERE [Relationship]=""{2}""", strUpdTable, intRelationID, strRelationship.Replace("""", """"""))
                            End Select
                            ' The same update command is reused, with only its text changing for
                            ' each table.
                            cmdUpdate.CommandText = strSQL
                            cmdUpdate.ExecuteNonQuery()
                        Next

                    End If
                End If

                'increment the progress tracking value:
                intCount += 1
                RaiseEvent InitializationProgress(intCount)
            End While
            drOLE.Close()
        Next
        RaiseEvent EndInitialization()
        WriteToLog(String.Format("Relationship list setup completed. Records Processed: {0}, including {1} different relationships", intCount, intTypeCount), "", eTypeLogMessage.Information, eTypeOperation.Upgrade)
    End Sub

#End Region

#Region "Fill Sorted Dates"

    ''' <summary>
    ''' Computes SortBirth, SortMarriage and SortDeath from BirthYear, MarriageYear and DeathYear
    ''' through MCommon.getSortDate for every person, and writes them when at least one is
    ''' non-empty. Errors for one person are logged and the loop continues, and no result is
    ''' returned.
    ''' </summary>
    Public Sub FillSortedDates(ByVal emode As MCommon.eTypeOperation)
        'initializes all records in tblPeople so that each person
        'record has its birth/marriage/death 4-digit date in YYYYMMDD
        'format used to allow sorting by date.
        '
        Dim strBirth, strMarriage, strDeath, strPlus4Birth, strPlus4Marr, strPlus4Death, strSQL As String
        Dim intCurrentPerson, intMaxCount As Integer
        Dim cmd As OleDb.OleDbCommand
        Dim orDataRead As OleDb.OleDbDataReader
        intCurrentPerson = 0

        'used to track progress
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = "SELECT COUNT(*) FROM tblPeople"
        intMaxCount = CType(cmd.ExecuteScalar, Integer)
        ' Same progress scheme as InitializeAltSurnames, but the counter grows for every person.
        ' With 100 people, idvd is 10 and an event fires after every 11th person, giving 10, 20 up
        ' to 90.
        Dim idvd As Integer = CType(intMaxCount / 10, Integer)   'used to track progress
        Dim currval As Integer = 10
        intMaxCount = 0

        RaiseEvent BeginInitialization("Generating sort date values for vital events...", 100)
        '
        cmd = mconUpgrade.CreateCommand
        cmd.CommandText = "SELECT * FROM tblPeople"
        orDataRead = cmd.ExecuteReader
        While (orDataRead.Read)
            Try
                intCurrentPerson = CType(orDataRead.Item(0), Integer)
                strBirth = CType(IIf(IsDBNull(orDataRead.Item("BirthYear")), "", orDataRead.Item("BirthYear")), String)
                strMarriage = CType(IIf(IsDBNull(orDataRead.Item("MarriageYear")), "", orDataRead.Item("MarriageYear")), String)
                strDeath = CType(IIf(IsDBNull(orDataRead.Item("DeathYear")), "", orDataRead.Item("DeathYear")), String)

                ' Null year fields become empty strings before conversion. The update below runs
                ' only if at least one of the three results is non-empty.
                strPlus4Birth = MCommon.getSortDate(strBirth)
                strPlus4Marr = MCommon.getSortDate(strMarriage)
                strPlus4Death = MCommon.getSortDate(strDeath)

                If strPlus4Birth <> String.Empty OrElse strPlus4Marr <> String.Empty _
                                                     OrElse strPlus4Death <> String.Empty Then

                    Dim cmdUpdate As OleDb.OleDbCommand = mconUpgrade.CreateCommand()
                    ' All three sort values are written as double-quoted text, including any that
                    ' came back empty, and the PersonID is taken from column 0 of the row.
                    cmdUpdate.CommandText = "UPDATE tblPeople SET SortBirth = """ & strPlus4Birth.ToString & """, SortMarriage = """ & strPlus4Marr.ToString & """, SortDeath = """ & strPlus4Death.ToString & """ WHERE PersonID = " & intCurrentPerson.ToString
                    cmdUpdate.ExecuteNonQuery()

                End If
                intMaxCount += 1

                If intMaxCount > idvd Then
                    RaiseEvent InitializationProgress(currval)
                    currval += 10
                    intMaxCount = 0
                End If
            Catch ex As Exception
                ' The error is logged in the caller's mode, and the person is skipped without
                ' stopping the pass.
                WriteToLog("Error generating sort date values", ex.Message, eTypeLogMessage.Error, emode)
            End Try
        End While
        orDataRead.Close()
        WriteToLog("Initialization of sorted date fields successfully completed.", "", eTypeLogMessage.Information, emode)

        RaiseEvent EndInitialization()
    End Sub

#End Region

#Region "Write to Log/Convert Routines"

    ''' <summary>
    ''' Initialize mode writes to Conversion.txt and raises InitializationLogMessage, and Upgrade
    ''' mode writes to DB_Upgrade.txt and raises UpgradeLogMessage. Any other mode writes nothing.
    ''' The file gets both texts, but the event carries the Error text for errors and FullString for
    ''' information and warnings.
    ''' </summary>
    Private Sub WriteToLog(ByVal FullString As String, ByVal [Error] As String, ByVal e As eTypeLogMessage, ByVal operation As eTypeOperation)
        If operation = eTypeOperation.Initialize Then
            MCommon.OutputToLog(FullString, [Error], e, "Conversion.txt")
            If e = eTypeLogMessage.Information Then
                RaiseEvent InitializationLogMessage(FullString, eTypeLogMessage.Information)
            ElseIf e = eTypeLogMessage.Error Then
                ' Error callers pass ex.Message as Error, so the event shows the exception text,
                ' while the file entry also has the context sentence from FullString.
                RaiseEvent InitializationLogMessage([Error], eTypeLogMessage.Error)

            ElseIf e = eTypeLogMessage.Warning Then
                RaiseEvent InitializationLogMessage(FullString, eTypeLogMessage.Warning)
            End If
        ElseIf operation = eTypeOperation.Upgrade Then
            MCommon.OutputToLog(FullString, [Error], e, "DB_Upgrade.txt")
            If e = eTypeLogMessage.Information Then
                RaiseEvent UpgradeLogMessage(FullString, eTypeLogMessage.Information)
            ElseIf e = eTypeLogMessage.Error Then
                RaiseEvent UpgradeLogMessage([Error], eTypeLogMessage.Error)

            ElseIf e = eTypeLogMessage.Warning Then
                RaiseEvent UpgradeLogMessage(FullString, eTypeLogMessage.Warning)
            End If
        End If
    End Sub

#End Region

End Class
