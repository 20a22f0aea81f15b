' Reads a genealogy database in SQLite format through the Devart provider, opened read-only, and
' hands its people, sources, repositories and families to the rest of the program, while GEDCOM
' export comes from the inherited cGEDCOMDataAccess. Open chooses a schema flavour from the file
' extension and opens the one connection that every query in the class shares. FillDTMgrDataSet
' builds an in-memory DataSet: tblPeople comes from PersonTable and is then filled out by the
' Fill* passes, and tblSource follows. The GetPersonBy*, GetSourceBy* and Import* methods find
' their rows in that DataSet, so it must be filled before they are called. Per-person lookups
' through GetExternalPersonByID and its FillPerson* helpers, and the family builders, query the
' database directly instead. The rmVersion field, set in Open, decides whether note columns are
' read as text or as blobs and which link table supplies external IDs.
Imports System.Data.OleDb
Imports Devart.Data.SQLite
Imports System.Data.Common
Imports System.Xml
Imports System.IO
Imports Kjs.AppLife.Log
Imports System
Imports System.Runtime.InteropServices
Imports modGeneralRoutines
Imports Clooz.modOpenDatabase
Imports System.Text.RegularExpressions
Imports Clooz.modDateRoutines

''' <summary>
''' Adds reading and importing for the external database on top of the inherited GEDCOM writer. The
''' Export* and Accept* overrides near the end only set shared target flags and then defer to the
''' base class.
''' </summary>
Public Class cRMDataAccess
    Inherits cGEDCOMDataAccess

    ''' <summary>
    ''' Single connection used by every command in the class. ConnectionOpen sets its connection
    ''' string only while it is closed. ConnectionClose disposes it.
    ''' </summary>
    Private conMain As New SQLiteConnection
    ''' <summary>
    ''' Used only by GetExternalRepositoryByName, to clear the repository structure before it is
    ''' filled.
    ''' </summary>
    Private mcblDoc As New CBLDoc
    ''' <summary>
    ''' Schema selector, compared as a string throughout. "8" means Details and Note columns hold
    ''' text and external IDs come from FamilySearchTable. Any other value means those columns are
    ''' blobs decoded by GetStringFromBlob, and IDs come from LinkTable.
    ''' </summary>
    Private rmVersion As String = "7"

    ''' <summary>
    ''' Exposes the shared connection. GetRepositoryByID and GetRepositoryIDBySrcID create their
    ''' commands through this property, so replacing the connection here also redirects them.
    ''' </summary>
    Public Property Connection() As SQLiteConnection
        Get
            Return conMain
        End Get
        Set(ByVal Value As SQLiteConnection)
            conMain = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks the path, records it in FilePath, marks the source as syncable with shared events,
    ''' picks the schema version and opens the connection. A missing file shows an error box, clears
    ''' FilePath and returns False without touching the connection. Errors raised while opening
    ''' reach the caller from ConnectionOpen.
    ''' </summary>
    Public Overrides Function Open(ByVal afilepath As String) As Boolean
        If Not System.IO.File.Exists(afilepath) Then
            MessageBox.Show(String.Format("{0}" & vbCrLf & "Does not exist.", afilepath), "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            FilePath = ""
            Return False
        End If
        FilePath = afilepath

        AllowSharedEvents = True
        Syncable = True

        ' The comparison ignores case, so "Family.RMTREE" also selects version 8. Other extensions
        ' leave rmVersion as it was.
        If String.Compare(System.IO.Path.GetExtension(FilePath), ".rmtree", True) = 0 Then
            rmVersion = "8"
        End If

        ExtFileType = eFileInterfaceType.RootsMagic
        ' The connection string is built from FilePath, which was set just above, so a failed open
        ' still leaves FilePath pointing at the file.
        Return Me.ConnectionOpen(ConnectionString(FilePath))

    End Function

    ''' <summary>
    ''' Returns True when the connection is usable after the call. If the connection is already
    ''' open, the new string is ignored and True is returned, so the previously opened file keeps
    ''' being read. Any state other than Closed or Open returns False.
    ''' </summary>
    Private Function ConnectionOpen(ByVal Connectionstring As String) As Boolean

        Dim returnValue As Boolean

        ' Exit Function returns the function's default value, False, which matches what
        ' returnValue holds.
        If Connectionstring.Length = 0 Then
            returnValue = False
            Exit Function
        End If
        ' The connection string may only be assigned while the connection is closed, which is why
        ' it is set inside this branch.
        If conMain.State = ConnectionState.Closed Then
            conMain.ConnectionString = Connectionstring
            Try
                conMain.Open()
            Catch ex As Exception
                Throw ex
            End Try
            returnValue = True
        ElseIf conMain.State = ConnectionState.Open Then
            returnValue = True
        Else
            returnValue = False
        End If
        Return returnValue


    End Function

    ''' <summary>
    ''' Builds a Devart connection string: UTF-8 text (UTF16 off), read-only access, normal locking
    ''' and a five-second connect timeout. Because the file is opened read-only, every import in
    ''' this class writes only to the program's own tables through the CBL classes, never back to
    ''' this file.
    ''' </summary>
    Private Function ConnectionString(ByVal iFileDataBaseName As String) As String

        Dim tDBConnection As SQLiteConnectionStringBuilder = New SQLiteConnectionStringBuilder()
        tDBConnection.UTF16 = False
        tDBConnection.ReadOnlyDatabase = True
        tDBConnection.Locking = LockingMode.Normal
        tDBConnection.ConnectionTimeout = 5
        tDBConnection.DataSource = iFileDataBaseName
        Return tDBConnection.ConnectionString

    End Function

    ''' <summary>
    ''' Always reports True once ConnectionClose returns. Any exception from closing reaches the
    ''' caller.
    ''' </summary>
    Public Overrides Function Close() As Boolean
        ConnectionClose()
        Return True
    End Function

    ''' <summary>
    ''' Closes the connection if it is not already closed, clears every pooled SQLite connection in
    ''' the process (not only this one), and then disposes conMain.
    ''' </summary>
    Public Overrides Sub ConnectionClose()
        Try
            If Not conMain.State = ConnectionState.Closed Then
                conMain.Close()
            End If
            SQLiteConnection.ClearAllPools()
            conMain.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Reports the live state of the shared connection, for example Closed after ConnectionClose or
    ''' Open after a successful Open.
    ''' </summary>
    Public Overrides Function ConnectionStateGet() As ConnectionState

        Try
            Return conMain.State
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Reports no version for this format: the result is always an empty string.
    ''' </summary>
    Public Overrides Function GetDBVersion() As String

        Dim tversion As String = ""
        Return tversion

    End Function

    ''' <summary>
    ''' Counts SourceTable rows whose TemplateID is 0. That is the same case FillSourceInfo handles
    ''' by copying the Footnote field straight into BulkCapture. Returns 0 when the reader yields no
    ''' row.
    ''' </summary>
    Private Function GetCountUntypedSources() As Integer

        Dim strSQL As String = "SELECT COUNT(*) FROM [SourceTable] WHERE [SourceTable].[TemplateID]=:IDST"
        Dim mycom As New SQLiteCommand(strSQL, conMain)
        Dim mydatareader As SQLiteDataReader
        Dim prmParam As SQLiteParameter

        'The following line is required for working with empty databases
        mydatareader = Nothing

        ' The parameter is named without the colon. The provider matches it to the ":IDST"
        ' placeholder in the SQL text.
        prmParam = mycom.Parameters.Add("IDST", SQLiteType.Int, 4)
        prmParam.Value = 0

        mydatareader = mycom.ExecuteReader

        Dim count As Integer = 0
        If mydatareader.Read() Then

            count = CInt(mydatareader.GetInt32(0))

        End If

        Return count
    End Function

    ''' <summary>
    ''' Scans FactTypeTable in ID order and returns the first ID whose Name equals the argument
    ''' after the argument is trimmed. The stored name is not trimmed, and the comparison is
    ''' case-sensitive. Returns -1 when nothing matches, and callers put that value straight into
    ''' their SQL.
    ''' </summary>
    Private Function GetEventType(ByVal strEvent As String) As Integer

        Dim strSQL As String = "SELECT [FactTypeTable].[FactTypeID], [FactTypeTable].[Name] FROM [FactTypeTable] ORDER BY [FactTypeTable].[FactTypeID]"
        Dim mycom As New SQLiteCommand(strSQL, conMain)
        Dim ID As Integer = -1
        Dim mydatareader As SQLiteDataReader
        mydatareader = mycom.ExecuteReader

        'Find the correct ID for the birth date
        Do While mydatareader.Read
            If mydatareader("Name").ToString = strEvent.Trim Then
                ID = CInt(mydatareader("FactTypeId"))

                Exit Do
            End If
        Loop
        mydatareader.Close()
        mycom.Dispose()
        Return ID
    End Function

    ''' <summary>
    ''' Copies birth and death dates, ancestral file numbers and reference numbers from EventTable
    ''' into the matching tblPeople rows. The row is found by OwnerID = LinkedID. Rows come ordered
    ''' by owner, then type, then IsPrimary descending, so for each person and type the primary row
    ''' is applied first and any later row overwrites it. Must run after tblPeople has been filled
    ''' and renamed.
    ''' </summary>
    Private Sub FillEvents()
        'Adds birth, death and AFN data to the dataset
        'Assumes the source string in the form of MM/dd/yyyy
        Dim IDBirth As Integer = GetEventType("Birth")
        Dim IDDeath As Integer = GetEventType("Death")
        Dim IDAFN As Integer = GetEventType("Ancestral File Number")
        Dim IDRefNo As Integer = GetEventType("Reference No")
        'make the fields in EventTable match the property names

        Dim strSQL As String = "SELECT [EventTable].[EventType], [EventTable].[Date], [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[IsPrimary], [EventTable].[Details] " & _
                "FROM EventTable " & _
                "WHERE [EventTable].[EventType] IN ({0},{1},{2},{3}) " & _
                "ORDER BY [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[EventType], [EventTable].[IsPrimary] DESC"

        ' The four IDs are integers from GetEventType, so the IN list is plain digits, for example
        ' "IN (1,2,3,4)", or -1 for a name that was not found.
        strSQL = String.Format(strSQL, IDBirth, IDDeath, IDAFN, IDRefNo)

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim strRMDate As String = String.Empty
        Dim eventtype As Integer
        Dim blAFN As Integer

        Dim RefNumber As Integer
        Dim ownerType As Integer
        Dim rmdt As RMDate

        Dim dr() As DataRow
        Dim drEvent As DataRow

        ' LinkedID becomes the table's primary key. This makes every LinkedID unique, so each
        ' Select by LinkedID in the Fill passes returns at most one row.
        Dim tblPeople As DataTable = DataSet.Tables("tblPeople")
        Dim keys(0) As DataColumn
        keys(0) = tblPeople.Columns("LinkedID")
        tblPeople.PrimaryKey = keys
        Dim blobData As SQLiteBlob


        While mydatareader.Read
            strRMDate = mydatareader("Date").ToString.Trim
            eventtype = Convert.ToInt32(mydatareader("EventType"))
            ' Birth or death rows whose date is "." are skipped completely. Rows of other types
            ' with "." carry on.
            If strRMDate = "." And (eventtype = IDBirth Or eventtype = IDDeath) Then Continue While

            ' With blAFN at its initial 0, this test admits every AFN and reference-number row.
            ' Birth and death rows get through only when their date text is not empty.
            If eventtype = IDAFN Or eventtype = IDRefNo Or Not (blAFN = 0 AndAlso String.IsNullOrEmpty(strRMDate)) Then
                ' The date is converted for every admitted row, but only the birth and death
                ' branches below use the converted text.
                rmdt = New RMDate(strRMDate, True)
                strRMDate = rmdt.FormatedDate

                ownerType = Convert.ToInt32(mydatareader("OwnerType"))
                RefNumber = Convert.ToInt32(mydatareader("OwnerID"))
                ' RefNumber is an Int32 converted from OwnerID, so the filter is a plain numeric
                ' comparison such as "LinkedID = 42".
                dr = tblPeople.Select("LinkedID = " & RefNumber.ToString)
                ' An event whose owner has no person row only writes the owner ID to the console.
                ' The For Each below then runs over an empty array and changes nothing.
                If dr.Length < 1 Then
                    Console.WriteLine(RefNumber)
                End If
                For Each drEvent In dr
                    If eventtype = IDBirth Then
                        drEvent("BirthYear") = strRMDate
                    ElseIf eventtype = IDDeath Then
                        drEvent("DeathYear") = strRMDate
                    ElseIf eventtype = IDAFN Then
                        ' In version 8 files, Details is read as text and trimmed. In older files
                        ' the same column is a blob decoded as UTF-8. A null value leaves the AFN
                        ' column at its '' placeholder.
                        If rmVersion = "8" Then
                            If Not IsDBNull(mydatareader("Details")) Then
                                drEvent("AFN") = mydatareader("Details").ToString.Trim
                            End If
                        Else
                            blobData = mydatareader.GetSQLiteBlob("Details")
                            If Not IsDBNull(blobData) Then
                                drEvent("AFN") = GetStringFromBlob(blobData).Trim
                            End If
                        End If
                    ElseIf eventtype = IDRefNo Then
                        If rmVersion = "8" Then
                            If Not IsDBNull(mydatareader("Details")) Then
                                drEvent("RefNo") = mydatareader("Details").ToString.Trim
                            End If
                        Else
                            blobData = mydatareader.GetSQLiteBlob("Details")
                            If Not IsDBNull(blobData) Then
                                drEvent("RefNo") = GetStringFromBlob(blobData).Trim
                            End If
                        End If
                    Else
                        ' Reached only for an event type outside the four requested. It jumps to
                        ' the next reader row and skips the reset below, which does no harm
                        ' because the date is read again at the top of the loop.
                        Continue While  'Something very wrong
                    End If
                Next

            End If
            strRMDate = String.Empty
        End While
        mydatareader.Close()

        ' Marks every edit as accepted, so tblPeople reports no pending changes to any consumer
        ' that inspects row states.
        tblPeople.AcceptChanges()

    End Sub

    ''' <summary>
    ''' For each marriage event (owner type 1, joined to FamilyTable), appends the formatted date to
    ''' the MarriageYear of both the father and the mother. It also adds the father's surname to the
    ''' mother's MarriedNames. Rows are ordered by SortDate, so dates build up chronologically.
    ''' Example: a father with marriages dated D1 then D2 ends with "D1 | D2". Reads Surname, so it
    ''' must run after FillNames.
    ''' </summary>
    Private Sub FillMarriages()

        Dim IDMarriage As Integer = GetEventType("Marriage")

        Dim strSQL As String
        strSQL = String.Format("SELECT [EventTable].[EventType], [EventTable].[Date], [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[SortDate], [FamilyTable].[FamilyID], [FamilyTable].[FatherID], [FamilyTable].[MotherID] " & _
            "FROM [EventTable] INNER JOIN [FamilyTable] ON [EventTable].[OwnerID] = [FamilyTable].[FamilyID] " & _
            "WHERE [EventTable].[OwnerType] = 1 AND [EventTable].[EventType] = {0} " & _
            "ORDER BY [EventTable].[SortDate]", IDMarriage)

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim dt As DataTable = DataSet.Tables("tblPeople")
        Dim markdate As String
        Dim datapart As String
        Dim rmdt As RMDate
        Dim eventtype As Integer
        Dim ID As Integer
        Dim dtr As DataRow
        Dim dr() As DataRow
        Dim datapartex As String
        datapartex = ""

        While mydatareader.Read
            markdate = mydatareader("Date").ToString.Trim
            ' Marriages dated "." are left out of both spouses' lists.
            If markdate = "." Then Continue While

            rmdt = New RMDate(markdate, True)
            markdate = rmdt.FormatedDate
            eventtype = CInt(mydatareader("EventType"))

            ' The surname is reset for each event. If the father has no row (for example FatherID
            ' 0), the mother receives "" instead of the previous family's surname.
            datapartex = ""
            ID = Convert.ToInt32(mydatareader("FatherID"))
            dr = dt.Select("LinkedID = " & ID.ToString)
            For Each dtr In dr
                datapart = dtr("MarriageYear").ToString
                datapartex = dtr("Surname").ToString

                ' The WHERE clause already limits rows to IDMarriage, so this test always passes
                ' here.
                If eventtype = IDMarriage Then
                    If datapart = String.Empty Then
                        dtr("MarriageYear") = markdate
                    Else
                        dtr("MarriageYear") = datapart & " | " & markdate
                    End If
                End If
            Next

            ID = Convert.ToInt32(mydatareader("MotherID"))
            dr = dt.Select("LinkedID = " & ID.ToString)
            For Each dtr In dr
                datapart = dtr("MarriageYear").ToString
                If eventtype = IDMarriage Then
                    If datapart = String.Empty Then
                        dtr("MarriageYear") = markdate
                    Else
                        dtr("MarriageYear") = datapart & " | " & markdate
                    End If
                    ' The surname is added only when the existing list does not already contain
                    ' it, and the test is a substring match. Example: "" becomes "Smith"; adding
                    ' "Jones" gives "Smith | Jones"; adding "Smith" again leaves it unchanged. An
                    ' empty surname is never added, because every string contains "".
                    datapart = dtr("MarriedNames").ToString
                    If datapart = String.Empty Then
                        dtr("MarriedNames") = datapartex
                    ElseIf Not datapart.Contains(datapartex) Then
                        dtr("MarriedNames") = datapart & " | " & datapartex
                    End If
                End If
            Next
        End While
        mydatareader.Close()

        dt.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Loads the external person ID into the FSID column. Version 8 reads fsID from
    ''' FamilySearchTable rows with LinkType 0. Older files read extID from LinkTable rows with
    ''' extSystem 1 and LinkType 0. There is no ORDER BY, so when a person has several rows, the
    ''' last one the reader returns wins.
    ''' </summary>
    Private Sub FillFSFTId()
        Dim transStr As String
        Dim strSQL As String
        Dim fieldname As String
        If rmVersion = "8" Then
            strSQL = "SELECT [rmID], [fsID] FROM [FamilySearchTable] WHERE [LinkType] = 0"
            fieldname = "fsID"
        Else
            strSQL = "SELECT [rmID], [extID] FROM [LinkTable] WHERE (([extSystem] = 1) AND ([LinkType] = 0))"
            fieldname = "extID"
        End If

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim dt As DataTable
        Dim dr() As DataRow
        Dim drPerson As DataRow
        Dim ID As Integer

        dt = DataSet.Tables("tblPeople")

        While mydatareader.Read

            ID = Convert.ToInt32(mydatareader("rmID"))

            transStr = mydatareader(fieldname).ToString.Trim

            dr = dt.Select("LinkedID = " & ID.ToString)

            For Each drPerson In dr
                drPerson("FSID") = transStr
            Next
        End While
        mydatareader.Close()
        dt.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Fills name columns from primary NameTable rows with NameType 0, in NameID order, so a later
    ''' row for the same owner overwrites an earlier one. Surname is trimmed, while Given, Prefix
    ''' and Suffix are stored exactly as read. A null column becomes "" through ToString.
    ''' </summary>
    Private Sub FillNames()
        Dim strSQL As String
        strSQL = "SELECT [NameTable].[NameID], [NameTable].[OwnerID], [NameTable].[Surname], [NameTable].[Given], [NameTable].[Prefix], [NameTable].[Suffix], [NameTable].[IsPrimary] " & _
                "FROM [NameTable] " & _
                "WHERE ([NameTable].[IsPrimary] = 1 AND [NameTable].[NameType] = 0) " & _
                "ORDER BY [NameTable].[NameID]"

        Dim mycom As New SQLiteCommand(strSQL, conMain)

        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim names As String
        Dim name As String
        Dim dtp As DataTable
        Dim dr() As DataRow
        Dim drPerson As DataRow
        Dim given As String
        Dim prefix As String
        Dim suffix As String
        Dim ID As Integer
        dtp = DataSet.Tables("tblPeople")
        Do While mydatareader.Read
            ID = Convert.ToInt32(mydatareader("OwnerID"))

            name = mydatareader("Surname").ToString.Trim
            given = mydatareader("Given").ToString
            suffix = mydatareader("Suffix").ToString
            prefix = mydatareader("Prefix").ToString

            dr = dtp.Select("LinkedID = " & ID.ToString)
            For Each drPerson In dr
                ' GivenT combines prefix, given name and suffix. Example: prefix "Rev.", given
                ' "John", suffix "Jr." gives "Rev. John, Jr."; with an empty prefix and suffix,
                ' given "Mary" stays "Mary". The final Trim removes the space left by a prefix
                ' with an empty given name.
                names = IIf(String.IsNullOrEmpty(prefix), given, prefix & " " & given).ToString
                names = IIf(String.IsNullOrEmpty(suffix), names, names & ", " & suffix).ToString
                names = names.Trim

                drPerson("GivenT") = names
                drPerson("Surname") = name
                drPerson("Given") = given
                drPerson("Suffix") = suffix
                drPerson("Prefix") = prefix
            Next
        Loop
        mydatareader.Close()
        dtp.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Reference data and the transfer-manager data are the same DataSet for this format.
    ''' </summary>
    Public Overrides Function FillRefDataSet() As Boolean

        Return FillDTMgrDataSet()


    End Function

    ''' <summary>
    ''' Replaces DataSet with a fresh one. It loads PersonTable into tblPeople, with '' placeholder
    ''' columns that the Fill passes then populate, and then loads sources into tblSource. Progress
    ''' goes 20, 40, 60, 100 for people and then 80, 100 for sources. Either load logs and rethrows
    ''' on error, so the method returns True whenever it returns at all.
    ''' </summary>
    Public Overrides Function FillDTMgrDataSet() As Boolean
        'Populate the dataset with extended people info
        'Open the database to the people table
        Dim Success As Boolean = True

        DataSet = New DataSet
        Dim mycom As SQLiteCommand
        Dim strSortField As String
        Dim strSQL As String
        Dim myda As SQLiteDataAdapter

        Try

            ' The '' AS columns create empty string columns, so the Fill passes have somewhere to
            ' write text. PersonID is exposed as LinkedID, and every lookup by person ID in this
            ' class uses that name.
            strSQL = "SELECT [PersonID] AS [LinkedID], [UniqueID], '' AS [AlternatePersonID], '' AS [AltSurnames], [Note] AS [Remarks], '' AS [Surname], '' AS [GivenT], '' AS [Given], '' AS [Prefix], '' AS [Suffix], '' AS [MarriedNames], '' AS [BirthYear], '' AS [MarriageYear], '' AS [DeathYear], '' AS [AFN], '' AS [RefNo], '' AS [FSID] FROM [PersonTable] ORDER BY [PersonID]"
            mycom = New SQLiteCommand(strSQL, conMain)

            RaisePeopleStart("Reading RootsMagic Database...", 100)

            myda = New SQLiteDataAdapter(mycom)
            DataSet.Tables.Add(New DataTable)
            myda.Fill(DataSet.Tables(0))

            ' The table is renamed right after filling, because FillEvents and the other passes
            ' look it up by the name "tblPeople".
            DataSet.Tables(0).TableName = "tblPeople"
            RaisePeopleRowConverted(20)

            ' With no people, the event, name, ID and marriage passes are skipped, and an empty
            ' tblPeople is left with its placeholder columns.
            If DataSet.Tables.Count > 0 AndAlso DataSet.Tables(0).Rows.Count > 0 Then
                FillEvents()
                RaisePeopleRowConverted(40)

                ' FillNames must run before FillMarriages, because FillMarriages copies the
                ' father's Surname into the mother's MarriedNames.
                FillNames()
                FillFSFTId()
                RaisePeopleRowConverted(60)

                FillMarriages()
            End If

            RaisePeopleRowConverted(100)

        Catch ex As Exception
            WriteToLog("Error building Rootsmagic People list", ex.Message, eTypeLogMessage.Error)
            Throw ex
        End Try

        Dim mySourceCom As SQLiteCommand
        Dim strSourceSQL As String
        Dim mySourceDataAdapter As SQLiteDataAdapter
        Dim keys(0) As DataColumn
        Try
            RaisePeopleRowConverted(80)

            ' The LEFT JOIN keeps sources that have no template row, with null template columns.
            ' SourceID is duplicated as LegacyID because FillSourceInfo and the importers key on
            ' LegacyID. The raw Fields blob, TemplateID and template Footnote are kept so
            ' FillSourceInfo can render each source later.
            strSourceSQL = "SELECT [SourceTable].[SourceID], [SourceTable].[SourceID] AS [LegacyID], [SourceTable].[Name] AS [Source Name], [SourceTable].[Name] as [SourceLabel], '' AS [SourceTitle], '' AS [Source Author], '' as [SrcPubl], [SourceTable].[Comments] as [SrcNote], [SourceTable].[RefNumber] as [FilingRef], '' as [IDAR], [SourceTemplateTable].[Name] AS [Document Type], '' AS [BulkCapture], [SourceTable].[Fields], [SourceTable].[TemplateID], [SourceTemplateTable].[Footnote], [SourceTemplateTable].[FieldDefs] " & _
                    "FROM [SourceTable] LEFT JOIN [SourceTemplateTable] ON [SourceTable].[TemplateID] = [SourceTemplateTable].[TemplateID] " & _
                    "ORDER BY [SourceTable].[SourceID]"
            mySourceCom = New SQLiteCommand(strSourceSQL, conMain)

            mySourceDataAdapter = New SQLiteDataAdapter(mySourceCom)
            DataSet.Tables.Add(New DataTable)
            mySourceDataAdapter.Fill(DataSet.Tables(1))

            DataSet.Tables(1).TableName = "tblSource"
            ' SourceID becomes the key of tblSource, so each FillSourceInfo Select by SourceID
            ' matches at most one row.
            keys(0) = DataSet.Tables(1).Columns("SourceID")
            DataSet.Tables(1).PrimaryKey = keys

            RaisePeopleRowConverted(100)

        Catch ex As Exception
            WriteToLog("Error building Rootsmagic Source list", ex.Message, eTypeLogMessage.Error)
            Throw ex
        End Try

        RaisePeopleEnd(0)

        Return Success
    End Function

    ''' <summary>
    ''' Removes literal italic tags before CleanUnusedOptions runs. Otherwise "&lt;i&gt;" would be
    ''' treated as an optional group with no placeholder, and reduced to a stray "i".
    ''' </summary>
    Private Function ClearItalics(ByVal s As String) As String
        Dim i As String

        i = s.Replace("<i>", "")
        Return i.Replace("</i>", "")

    End Function

    ''' <summary>
    ''' Substitutes one field value into the template text held in sFootnote. The loop first strips
    ''' any modifier, turning "[Author:Reverse]" into "[Author]" by removing everything from the
    ''' colon up to the closing bracket. The replacement then swaps every "[Author]" for the value.
    ''' Example: "[Author:Reverse], [Title]." with Author = "Doe" gives "Doe, [Title].". Matching is
    ''' case-sensitive.
    ''' </summary>
    Private Sub FillSrcFields(ByVal s As String, ByVal strDef As String, ByRef sFootnote As String)
        Dim i, j As Integer

        strDef = String.Format("[{0}:", strDef)
        i = sFootnote.IndexOf(strDef)
        Do While i >= 0
            i = sFootnote.IndexOf(":", i)
            j = sFootnote.IndexOf("]", i)
            If j > 0 Then
                sFootnote = sFootnote.Remove(i, j - i)
            End If
            i = sFootnote.IndexOf(strDef)
        Loop

        ' Turns the search key "[Name:" into "[Name]", the plain placeholder left after modifiers
        ' were stripped.
        strDef = strDef.Replace(":", "]")
        sFootnote = sFootnote.Replace(strDef, s)
    End Sub

    ''' <summary>
    ''' Resolves optional groups written as "&lt;...&gt;". A group that still contains an unfilled
    ''' "[" placeholder is removed whole, angle brackets included. Otherwise only the two brackets
    ''' are removed and the text stays. A "&lt;" with no closing "&gt;" is dropped on its own.
    ''' Example: "Doe, Records&lt;, [Page]&gt;." gives "Doe, Records.", while "&lt;, p. 12&gt;"
    ''' gives ", p. 12".
    ''' </summary>
    Private Function CleanUnusedOptions(ByVal sFootnote As String) As String

        Dim i As Integer = sFootnote.IndexOf("<")
        Dim j As Integer = -1
        Do While i >= 0
            j = sFootnote.IndexOf(">", i)
            If j >= 0 Then
                ' Position i holds the "<" itself, so any "[" inside the group is found at an
                ' index greater than 0. This test therefore means "a placeholder is still
                ' present".
                If sFootnote.IndexOf("[", i, j - i) > 0 Then
                    sFootnote = sFootnote.Remove(i, j - i + 1)
                Else
                    sFootnote = sFootnote.Remove(j, 1)
                    sFootnote = sFootnote.Remove(i, 1)
                End If
            Else
                sFootnote = sFootnote.Remove(i, 1)
            End If
            i = sFootnote.IndexOf("<")
        Loop
        Return sFootnote
    End Function

    ''' <summary>
    ''' Walks XML made of Field elements, each holding Name and Value children, and returns a
    ''' dictionary of name to value. Text is captured only when the most recently opened element is
    ''' Name or Value. Double quotes in values are doubled. Example: Name "Title" and Value 'Parish
    ''' "Births"' give Title =&gt; 'Parish ""Births""'. A name that repeats in a second Field makes
    ''' Dictionary.Add throw.
    ''' </summary>
    Private Function GetFieldHash(ByVal xmlData As String) As Dictionary(Of String, String)

        Dim bNameFlag, bValFlag As Boolean
        Dim retHash As New Dictionary(Of String, String)
        Dim tname As String
        Dim reader As New XmlTextReader(New StringReader(xmlData))
        ' With no resolver, external DTDs and entities referenced by the blob are not fetched.
        reader.XmlResolver = Nothing
        bNameFlag = False
        bValFlag = False
        reader.WhitespaceHandling = WhitespaceHandling.None
        Dim tvalue As String
        While reader.Read()
            Select Case reader.NodeType
                Case XmlNodeType.Element
                    If reader.Name = "Name" Then
                        bNameFlag = True
                        bValFlag = False
                    ElseIf reader.Name = "Value" Then
                        bValFlag = True
                        bNameFlag = False
                    Else
                        bNameFlag = False
                        bValFlag = False
                    End If
                Case XmlNodeType.Text
                    If bNameFlag Then
                        tname = reader.Value
                    ElseIf bValFlag Then
                        tvalue = reader.Value.Replace("""", """""")
                    End If
                Case XmlNodeType.EndElement
                    If reader.Name = "Field" Then
                        ' Each pair is stored only when the Field element closes. Name and value
                        ' are then reset, so a Field without a Value text node stores "".
                        retHash.Add(tname, tvalue)
                        tname = ""
                        tvalue = ""
                    End If
            End Select
        End While
        Return retHash
    End Function

    ''' <summary>
    ''' Fills a source structure from the tblSource row whose SourceID equals udtSource.LegacyID.
    ''' The Fields blob is decoded to XML and turned into a field dictionary. For TemplateID 0, the
    ''' Footnote field becomes BulkCapture. Otherwise the template footnote is rendered with the
    ''' field values, and title, author, edition, film and publisher are picked from known field
    ''' names. Author and publisher names go through GetDictID, which can add entries to the name
    ''' dictionary. Without a loaded tblSource, the structure is left as it was.
    ''' </summary>
    Private Sub FillSourceInfo(ByRef udtSource As CBLDoc.Source)
        Dim blob As SQLiteBlob
        Dim blobData() As Byte
        Dim drs() As DataRow
        Dim tagfields As Dictionary(Of String, String)
        Dim sFootnote As String
        Dim srcID As Integer = udtSource.LegacyID
        tagfields = New Dictionary(Of String, String)
        Dim templateID As Integer
        Dim strFields As String
        Dim dr As DataRow
        Dim pos As Integer
        Dim strAuthor As String
        Dim kvp As KeyValuePair(Of String, String)

        If DataSet IsNot Nothing AndAlso DataSet.Tables.Count > 1 Then
            ' The value is written as a quoted literal, and DataTable expression evaluation
            ' converts it to the integer column's type.
            drs = DataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", srcID))
            For Each dr In drs
                blobData = CType(dr("Fields"), Byte())
                blob = New SQLiteBlob(blobData)
                strFields = GetStringFromBlob(blob)
                ' Keeps only the text from "<Root>" through "</Root>". The 7 is the length of
                ' "</Root>". Example: "<Root>…</Root>xyz" loses the trailing "xyz" before the XML
                ' reader sees it.
                pos = strFields.IndexOf("<Root>")
                If pos > -1 Then
                    strFields = strFields.Remove(0, pos)
                End If
                pos = strFields.IndexOf("</Root>")
                If pos > -1 And strFields.Length > pos + 7 Then
                    strFields = strFields.Remove(pos + 7, strFields.Length - pos - 7)
                End If
                ' A null TemplateID is treated as 0, and a null Footnote, which the LEFT JOIN
                ' gives for a missing template, becomes "".
                templateID = Convert.ToInt32(IIf(IsDBNull(dr("TemplateID")), 0, dr("TemplateID")))
                sFootnote = IIf(IsDBNull(dr("Footnote")), "", dr("Footnote")).ToString
                tagfields = GetFieldHash(strFields)

                If templateID = 0 Then
                    If tagfields.ContainsKey("Footnote") Then
                        udtSource.BulkCapture = tagfields("Footnote")
                    End If
                Else
                    sFootnote = ClearItalics(sFootnote)

                    For Each kvp In tagfields
                        FillSrcFields(kvp.Value, kvp.Key, sFootnote)
                    Next
                    udtSource.BulkCapture = CleanUnusedOptions(sFootnote)

                    ' Title is chosen from the first of these keys that is present. Title can take
                    ' SubTitle (after ": ") and CivilDivision (after ", "), and Cemetery can take
                    ' Location in parentheses. Example: Title "Births", SubTitle "Vol A",
                    ' CivilDivision "Kent" gives "Births: Vol A, Kent". When no key matches,
                    ' SourceTitle keeps whatever the caller set.
                    If tagfields.ContainsKey("Title") Then
                        udtSource.SourceTitle = tagfields("Title")
                        If tagfields.ContainsKey("SubTitle") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & ": " & tagfields("SubTitle")
                        End If
                        If tagfields.ContainsKey("CivilDivision") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & ", " & tagfields("CivilDivision")
                        End If
                    ElseIf tagfields.ContainsKey("Journal") Then
                        ' The article title takes whatever SourceTitle held on entry, before the
                        ' journal name replaces it.
                        udtSource.ArticleTitle = udtSource.SourceTitle
                        udtSource.SourceTitle = tagfields("Journal")
                    ElseIf tagfields.ContainsKey("Website Title") Then
                        udtSource.SourceTitle = tagfields("Website Title")
                    ElseIf tagfields.ContainsKey("Cemetery") Then
                        udtSource.SourceTitle = tagfields("Cemetery")
                        If tagfields.ContainsKey("Location") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & " (" & tagfields("Location") & ")"
                        End If
                    ElseIf tagfields.ContainsKey("CensusID") Then
                        udtSource.SourceTitle = tagfields("CensusID")
                        If tagfields.ContainsKey("Jurisdiction") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & ", " & tagfields("Jurisdiction")
                        End If
                        If tagfields.ContainsKey("CivilDivision") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & ", " & tagfields("CivilDivision")
                        End If
                        If tagfields.ContainsKey("Schedule") Then
                            udtSource.SourceTitle = udtSource.SourceTitle & ", " & tagfields("Schedule")
                        End If
                    ElseIf tagfields.ContainsKey("Church_Author") Then
                        udtSource.SourceTitle = tagfields("Church_Author")
                    ElseIf tagfields.ContainsKey("PubTitle") Then
                        udtSource.SourceTitle = tagfields("PubTitle")
                    End If

                    ' Author is taken from the first of Author, Compiler, Creator and Writer that
                    ' is present. tAuthor is cleared first, so a source with none of them reports
                    ' "" and keeps its existing AuthorID.
                    strAuthor = ""
                    If tagfields.ContainsKey("Author") Then
                        strAuthor = tagfields("Author")
                    ElseIf tagfields.ContainsKey("Compiler") Then
                        strAuthor = tagfields("Compiler")
                    ElseIf tagfields.ContainsKey("Creator") Then
                        strAuthor = tagfields("Creator")
                    ElseIf tagfields.ContainsKey("Writer") Then
                        strAuthor = tagfields("Writer")
                    End If
                    udtSource.tAuthor = ""
                    If strAuthor <> String.Empty Then
                        udtSource.AuthorID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, strAuthor)
                        udtSource.tAuthor = strAuthor
                    End If

                    If tagfields.ContainsKey("Edition") Then
                        udtSource.EditionNumber = tagfields("Edition")
                    End If
                    If tagfields.ContainsKey("Volume") Then
                        udtSource.VolumeNumber = tagfields("Volume")
                    End If
                    If tagfields.ContainsKey("Volumes") Then
                        udtSource.NumberOfVolumes = tagfields("Volumes")
                    End If

                    If tagfields.ContainsKey("Name") Then
                        udtSource.PersonName = tagfields("Name")
                    End If
                    If tagfields.ContainsKey("CertificateNo") Then
                        udtSource.CertificateNumber = tagfields("CertificateNo")
                    End If
                    If tagfields.ContainsKey("AccessDate") Then
                        ' CDate parses the text with the current culture. An unparsable access
                        ' date throws out of this method to the caller.
                        udtSource.DownloadDate = CDate(tagfields("AccessDate"))
                    End If
                    If tagfields.ContainsKey("FilmNo") Then
                        udtSource.SrcRollNum = tagfields("FilmNo")
                    ElseIf tagfields.ContainsKey("FilmID") Then
                        udtSource.SrcRollNum = tagfields("FilmID")
                    End If
                    If tagfields.ContainsKey("Publisher") Then
                        udtSource.PublisherID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, tagfields("Publisher"))
                    End If

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the whole blob from its start, closes it and decodes the bytes as UTF-8. A zero-length
    ''' blob gives an empty array and "". Because the blob is closed here, the same SQLiteBlob
    ''' object cannot be read again.
    ''' </summary>
    Private Function GetStringFromBlob(ByRef blob As SQLiteBlob) As String

        Dim blobData() As Byte = New Byte(CInt(blob.Length) - 1) {}
        blob.Seek(0, SeekOrigin.Begin)
        blob.Read(blobData, 0, blobData.Length)
        blob.Close()

        Return System.Text.Encoding.UTF8.GetString(blobData)

    End Function

    ''' <summary>
    ''' Returns the AddressTable row with the given ID, with every text field passed through
    ''' QuoteDoubler and nulls turned into "". An ID below 1 returns an empty repository with IDAR 0
    ''' without running a query. Errors are logged to the output log rather than rethrown.
    ''' </summary>
    Public Overrides Function GetRepositoryByID(ByVal IDAR As Integer) As CBLDoc.Repository

        Dim rep As New CBLDoc.Repository
        rep.IDAR = 0
        If IDAR < 1 Then Return rep

        Try
            Dim mycom As SQLiteCommand = Connection.CreateCommand()
            ' IDAR is an Integer, so the inlined value is plain digits.
            mycom.CommandText = String.Format("SELECT * FROM AddressTable WHERE [AddressTable].[AddressID] = {0} ORDER BY [AddressTable].[AddressID]", IDAR.ToString)
            Dim reader As SQLiteDataReader = mycom.ExecuteReader()
            Dim memo As SQLiteBlob
            If rmVersion = "8" Then
                While reader.Read()
                    rep.AddrName = QuoteDoubler(IIf(IsDBNull(reader("Name")), "", (reader("Name"))))
                    rep.Address1 = QuoteDoubler(IIf(IsDBNull(reader("Street1")), "", (reader("Street1"))))
                    rep.Address2 = QuoteDoubler(IIf(IsDBNull(reader("Street2")), "", (reader("Street2"))))
                    rep.City = QuoteDoubler(IIf(IsDBNull(reader("City")), "", (reader("City"))))
                    rep.State = QuoteDoubler(IIf(IsDBNull(reader("State")), "", (reader("State"))))
                    rep.ZipCode = QuoteDoubler(IIf(IsDBNull(reader("Zip")), "", (reader("Zip"))))
                    rep.Country = QuoteDoubler(IIf(IsDBNull(reader("Country")), "", (reader("Country"))))
                    rep.Phone1 = QuoteDoubler(IIf(IsDBNull(reader("Phone1")), "", (reader("Phone1"))))
                    rep.Phone2 = QuoteDoubler(IIf(IsDBNull(reader("Phone2")), "", (reader("Phone2"))))
                    rep.Email = QuoteDoubler(IIf(IsDBNull(reader("Email")), "", (reader("Email"))))
                    rep.HomePage = QuoteDoubler(IIf(IsDBNull(reader("URL")), "", (reader("URL"))))
                    rep.AddrNotes = QuoteDoubler(IIf(IsDBNull(reader("Note")), "", (reader("Note"))))
                    ' The reader is closed and the method returns on the first row, so only one
                    ' address is ever used.
                    reader.Close()
                    Return rep
                End While
            Else
                While reader.Read()
                    rep.AddrName = QuoteDoubler(IIf(IsDBNull(reader("Name")), "", (reader("Name"))))
                    rep.Address1 = QuoteDoubler(IIf(IsDBNull(reader("Street1")), "", (reader("Street1"))))
                    rep.Address2 = QuoteDoubler(IIf(IsDBNull(reader("Street2")), "", (reader("Street2"))))
                    rep.City = QuoteDoubler(IIf(IsDBNull(reader("City")), "", (reader("City"))))
                    rep.State = QuoteDoubler(IIf(IsDBNull(reader("State")), "", (reader("State"))))
                    rep.ZipCode = QuoteDoubler(IIf(IsDBNull(reader("Zip")), "", (reader("Zip"))))
                    rep.Country = QuoteDoubler(IIf(IsDBNull(reader("Country")), "", (reader("Country"))))
                    rep.Phone1 = QuoteDoubler(IIf(IsDBNull(reader("Phone1")), "", (reader("Phone1"))))
                    rep.Phone2 = QuoteDoubler(IIf(IsDBNull(reader("Phone2")), "", (reader("Phone2"))))
                    rep.Email = QuoteDoubler(IIf(IsDBNull(reader("Email")), "", (reader("Email"))))
                    rep.HomePage = QuoteDoubler(IIf(IsDBNull(reader("URL")), "", (reader("URL"))))
                    ' In older files the Note column is a blob, so it is read by ordinal and
                    ' decoded rather than compared with DBNull like the other columns.
                    memo = reader.GetSQLiteBlob(reader.GetOrdinal("Note"))
                    rep.AddrNotes = QuoteDoubler(GetStringFromBlob(memo))
                    reader.Close()
                    Return rep
                End While
            End If

            'reader returned no rows - so just return empty repository
            reader.Close()
            Return rep

        Catch ex As Exception
            OutputToLog(String.Format("Error reading repository ({0}) from RootsMagic.", IDAR), ex.Message, eTypeLogMessage.Error)
        End Try

    End Function

    ''' <summary>
    ''' Returns the first AddressID linked to the source through AddressLinkTable with OwnerType 3.
    ''' ExecuteScalar gives Nothing when no link exists, and Convert.ToInt32 turns that into 0, so 0
    ''' means "no repository". On error it logs and returns 0.
    ''' </summary>
    Public Function GetRepositoryIDBySrcID(ByVal IDSR As Integer) As Integer

        Dim IDAR As Integer
        Try
            Dim com As SQLiteCommand = Connection.CreateCommand
            com.CommandText = String.Format("SELECT AddressID FROM AddressLinkTable WHERE [AddressLinkTable].[OwnerType] = 3 AND [AddressLinkTable].[OwnerID] = {0}", IDSR.ToString)
            IDAR = Convert.ToInt32(com.ExecuteScalar())

            If IDAR = 0 Then
                IDAR = 0
            End If

            Return IDAR
        Catch ex As Exception
            OutputToLog(String.Format("Error reading repository link for source ({0}) from RootsMagic.", IDSR), ex.Message, eTypeLogMessage.Error)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns the first tblPeople row with the given UniqueID, copied into a Person value. When
    ''' nothing matches, or no DataSet is loaded, the result has UniqueID "" and default members;
    ''' callers test UniqueID to tell the difference.
    ''' </summary>
    Public Overrides Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person
        Dim newperson As CBLPeople.Person
        Dim drs As DataRow()
        newperson.UniqueID = ""

        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newperson

        drs = DataSet.Tables(0).Select(String.Format("UniqueID = '{0}'", UniqueID))

        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            newperson.UniqueID = CStr(dr("UniqueID"))
            newperson.LinkedID = CStr(dr("LinkedID"))
            newperson.Given = CStr(dr("Given"))
            newperson.Surname = CStr(dr("Surname"))
            newperson.Prefix = CStr(dr("Prefix"))
            newperson.Suffix = CStr(dr("Suffix"))
            newperson.BirthYear = CStr(dr("BirthYear"))
            newperson.MarriageYear = CStr(dr("MarriageYear"))
            newperson.DeathYear = CStr(dr("DeathYear"))
            newperson.MarriedNames = CStr(dr("MarriedNames"))
            newperson.AFN = CStr(dr("AFN"))
            newperson.RefNo = CStr(dr("RefNo"))
            newperson.FSID = CStr(dr("FSID"))

        End If
        Return newperson

    End Function

    ''' <summary>
    ''' LinkedID is placed in the filter unquoted, so it must be numeric text such as "42". The
    ''' first match is returned, in the same form as GetPersonByUniqueID.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person
        Dim newperson As CBLPeople.Person
        Dim drs As DataRow()
        newperson.UniqueID = ""

        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newperson

        drs = DataSet.Tables(0).Select("LinkedID = " & LinkedID)


        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            newperson.UniqueID = CStr(dr("UniqueID"))
            newperson.LinkedID = CStr(dr("LinkedID"))
            newperson.Given = CStr(dr("Given"))
            newperson.Surname = CStr(dr("Surname"))
            newperson.Prefix = CStr(dr("Prefix"))
            newperson.Suffix = CStr(dr("Suffix"))
            newperson.BirthYear = CStr(dr("BirthYear"))
            newperson.MarriageYear = CStr(dr("MarriageYear"))
            newperson.DeathYear = CStr(dr("DeathYear"))
            newperson.MarriedNames = CStr(dr("MarriedNames"))
            newperson.AFN = CStr(dr("AFN"))
            newperson.RefNo = CStr(dr("RefNo"))
            newperson.FSID = CStr(dr("FSID"))

        End If
        Return newperson

    End Function

    ''' <summary>
    ''' Matches on the RefNo column, the value ImportPeople stores as SyncID2. The argument goes
    ''' through MCommon.ApposDoubler before it is placed inside quotes.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person
        Dim newperson As CBLPeople.Person
        Dim drs As DataRow()
        newperson.UniqueID = ""

        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newperson

        drs = DataSet.Tables(0).Select(String.Format("RefNo = '{0}'", MCommon.ApposDoubler(LinkedID2)))


        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            newperson.UniqueID = CStr(dr("UniqueID"))
            newperson.LinkedID = CStr(dr("LinkedID"))
            newperson.Given = CStr(dr("Given"))
            newperson.Surname = CStr(dr("Surname"))
            newperson.Prefix = CStr(dr("Prefix"))
            newperson.Suffix = CStr(dr("Suffix"))
            newperson.BirthYear = CStr(dr("BirthYear"))
            newperson.MarriageYear = CStr(dr("MarriageYear"))
            newperson.DeathYear = CStr(dr("DeathYear"))
            newperson.MarriedNames = CStr(dr("MarriedNames"))
            newperson.AFN = CStr(dr("AFN"))
            newperson.RefNo = CStr(dr("RefNo"))
            newperson.FSID = CStr(dr("FSID"))

        End If
        Return newperson

    End Function


    ''' <summary>
    ''' Matches on the AFN column, the value ImportPeople stores as SyncID3.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person
        Dim newperson As CBLPeople.Person
        Dim drs As DataRow()
        newperson.UniqueID = ""

        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newperson

        drs = DataSet.Tables(0).Select(String.Format("AFN = '{0}'", MCommon.ApposDoubler(LinkedID3)))


        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            newperson.UniqueID = CStr(dr("UniqueID"))
            newperson.LinkedID = CStr(dr("LinkedID"))
            newperson.Given = CStr(dr("Given"))
            newperson.Surname = CStr(dr("Surname"))
            newperson.Prefix = CStr(dr("Prefix"))
            newperson.Suffix = CStr(dr("Suffix"))
            newperson.BirthYear = CStr(dr("BirthYear"))
            newperson.MarriageYear = CStr(dr("MarriageYear"))
            newperson.DeathYear = CStr(dr("DeathYear"))
            newperson.MarriedNames = CStr(dr("MarriedNames"))
            newperson.AFN = CStr(dr("AFN"))
            newperson.RefNo = CStr(dr("RefNo"))
            newperson.FSID = CStr(dr("FSID"))

        End If
        Return newperson

    End Function


    ''' <summary>
    ''' Matches on the FSID column, the value ImportPeople stores as SyncID4.
    ''' </summary>
    Public Overrides Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person
        Dim newperson As CBLPeople.Person
        Dim drs As DataRow()
        newperson.UniqueID = ""

        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newperson

        drs = DataSet.Tables(0).Select(String.Format("FSID = '{0}'", MCommon.ApposDoubler(LinkedID4)))


        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            newperson.UniqueID = CStr(dr("UniqueID"))
            newperson.LinkedID = CStr(dr("LinkedID"))
            newperson.Given = CStr(dr("Given"))
            newperson.Surname = CStr(dr("Surname"))
            newperson.Prefix = CStr(dr("Prefix"))
            newperson.Suffix = CStr(dr("Suffix"))
            newperson.BirthYear = CStr(dr("BirthYear"))
            newperson.MarriageYear = CStr(dr("MarriageYear"))
            newperson.DeathYear = CStr(dr("DeathYear"))
            newperson.MarriedNames = CStr(dr("MarriedNames"))
            newperson.AFN = CStr(dr("AFN"))
            newperson.RefNo = CStr(dr("RefNo"))
            newperson.FSID = CStr(dr("FSID"))

        End If
        Return newperson

    End Function

    ''' <summary>
    ''' Imports each checked grid row into the program's people table. A sync-file record for this
    ''' path is created or refreshed first. Each row then gets a sync link keyed by its UniqueID. An
    ''' unlinked person is added with the next PersonID. A linked one goes through a conflict dialog
    ''' and, if accepted, updates the existing person. A failure on one row is logged and the loop
    ''' carries on. Progress is raised after every row.
    ''' </summary>
    Public Overrides Sub ImportPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean)
        Dim peopleData As CBLPeople = New CBLPeople
        Dim dbs As New cDB_Sync
        Dim blanketYes As Boolean
        Dim rowPerson As DataRow
        Dim ctr As Integer = 0
        blanketYes = False
        Dim MarriageName As String
        Dim DoTheTransfer As Boolean = False

        RaisePeopleStart("Importing people from RootsMagic...", checkedRows.Length)

        dbs.CurrentExternalDBPath = Me.FilePath
        dbs.ExternalDBAccess = CType(Me, cGEDCOMDataAccess)
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim refPerson, newPerson As CBLPeople.Person
        Dim synclk As cDB_Sync.SyncLink
        'Added to make sure that SyncFile exists
        Dim fd As cDB_Sync.SyncFile = dbs.SyncFileGet(Me.FilePath)
        ' FileID -1 means this path has no sync-file record yet. After adding one, the record is
        ' read again to get the FileID assigned on insert.
        If fd.FileID = -1 Then
            fd.SyncFileType = eFileInterfaceType.RootsMagic
            fd.SyncFilePath = Me.FilePath
            fd.UpdateDate = Now.Date
            fd.UpdatedBy = MCommon.gstrUserName
            dbs.SyncFileManage(frmMain.enmActionTypes.atAdd, fd)
            fd = dbs.SyncFileGet(Me.FilePath)
        Else
            fd.UpdateDate = Now.Date
            dbs.SyncFileManage(frmMain.enmActionTypes.atUpdate, fd)
        End If
        Dim FileID As Integer = fd.FileID
        Dim RecType As cDB_Sync.eSyncRecType = cDB_Sync.eSyncRecType.Person

        For Each row In checkedRows
            rowPerson = CType(row.DataRow.Row, DataRow)
            Dim SyncLinkID As String
            Try
                'Get/Add SyncLink for this person
                synclk = dbs.SyncLinkGetByUniqueID(FileID, RecType, CStr(rowPerson.Item("UniqueID")))

                ' Keeps the link's previous SyncID before it is overwritten with the current
                ' LinkedID. The conflict dialog shows that older value for the existing person.
                SyncLinkID = synclk.SyncID
                synclk.SyncID = CStr(rowPerson.Item("LinkedID"))
                synclk.SyncID3 = CStr(rowPerson.Item("AFN"))
                synclk.SyncID2 = CStr(rowPerson.Item("RefNo"))
                synclk.SyncID4 = CStr(rowPerson.Item("FSID"))
                synclk.SyncUniqueID = CStr(rowPerson.Item("UniqueID"))
                synclk.SyncFileID = FileID
                synclk.CloozRecType = RecType
                synclk.UpdateDate = Now.Date
                synclk.UpdatedBy = MCommon.gstrUserName

                ' Next ID is the current maximum plus one, computed for each row. Because
                ' PersonAdd inserts before the next row, consecutive new people get consecutive
                ' IDs. For a linked person this value is replaced by the link's CloozID before the
                ' update.
                newPerson.PersonID = CStr(MaxIDGet("tblPeople", "PersonID") + 1)
                newPerson.UniqueID = ""
                newPerson.LinkedID = ""
                newPerson.AlternatePersonID = ""
                newPerson.Surname = CStr(rowPerson.Item("Surname"))
                ' Given takes the combined GivenT text (prefix, given name and suffix), not the
                ' bare given name.
                newPerson.Given = CStr(rowPerson.Item("GivenT"))
                newPerson.Prefix = CStr(rowPerson.Item("Prefix"))
                newPerson.Suffix = CStr(rowPerson.Item("Suffix"))
                newPerson.MarriedNames = CStr(rowPerson.Item("MarriedNames"))
                newPerson.AltSurnames = CStr(rowPerson.Item("MarriedNames"))
                newPerson.BirthYear = CStr(rowPerson.Item("BirthYear"))
                newPerson.DeathYear = CStr(rowPerson.Item("DeathYear"))
                newPerson.RefNo = CStr(rowPerson.Item("RefNo"))
                newPerson.AFN = CStr(rowPerson.Item("AFN"))
                newPerson.FSID = CStr(rowPerson.Item("FSID"))

                ' AdvancedImport chooses the alternate ID: 1 takes RefNo, 2 takes AFN, 3 takes
                ' FSID, each only when that value is non-empty. In every other case
                ' AlternatePersonID stays "".
                If AdvancedImport = 1 And Not String.IsNullOrEmpty(newPerson.RefNo) Then
                    newPerson.AlternatePersonID = newPerson.RefNo
                ElseIf AdvancedImport = 2 And Not String.IsNullOrEmpty(newPerson.AFN) Then
                    newPerson.AlternatePersonID = newPerson.AFN
                ElseIf AdvancedImport = 3 And Not String.IsNullOrEmpty(newPerson.FSID) Then
                    newPerson.AlternatePersonID = newPerson.FSID
                End If

                MarriageName = CStr(rowPerson.Item("MarriageYear"))
                newPerson.MarriageYear = MarriageName

                'Add the year only verions of date for sorting
                newPerson.SortBirth = MCommon.getSortDate(newPerson.BirthYear)
                newPerson.SortDeath = MCommon.getSortDate(newPerson.DeathYear)
                newPerson.SortMarriage = MCommon.getSortDate(newPerson.MarriageYear)
                newPerson.UpdateDate = Now.Date
                newPerson.UpdatedBy = MCommon.gstrUserName


                ' Link ID -1 means this external person has never been imported, so a new person
                ' and a new link are written.
                If synclk.ID = -1 Then
                    ' Values longer than 255 characters are cut to their first 255 and logged as a
                    ' warning. A 300-character marriage list therefore keeps characters 0 to 254.
                    If newPerson.MarriageYear.Length > 255 Then
                        newPerson.MarriageYear = newPerson.MarriageYear.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rowPerson("UniqueID"), rowPerson("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If
                    If newPerson.MarriedNames.Length > 255 Then
                        newPerson.MarriedNames = newPerson.MarriedNames.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rowPerson("UniqueID"), rowPerson("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If
                    peopleData.PersonAdd(newPerson)
                    synclk.CloozID = CInt(newPerson.PersonID)
                    dbs.SyncLinkManage(frmMain.enmActionTypes.atAdd, synclk)

                Else
                    'Person may exist in Clooz, check for conflicts.
                    refPerson = peopleData.PersonGet(synclk.CloozID)
                    refPerson.UniqueID = synclk.SyncUniqueID
                    refPerson.LinkedID = SyncLinkID
                    refPerson.AFN = synclk.SyncID3
                    refPerson.RefNo = synclk.SyncID2
                    refPerson.FSID = synclk.SyncID4


                    'Check for a conflict
                    If Not blanketYes Then
                        Dim DoIt As frmTransferConflict = New frmTransferConflict
                        DoIt.Left1 = "Name:"
                        DoIt.LeftContent1 = String.Format("{0}, {1}", rowPerson.Item("Surname"), rowPerson.Item("GivenT"))
                        DoIt.LeftContent2 = rowPerson.Item("UniqueID").ToString
                        DoIt.LeftContent3 = rowPerson.Item("LinkedID").ToString
                        DoIt.LeftContent4 = newPerson.BirthYear.ToString
                        DoIt.LeftContent5 = newPerson.DeathYear.ToString
                        DoIt.RightContent1 = String.Format("{0}, {1}", refPerson.Surname, refPerson.Given)
                        DoIt.RightContent2 = refPerson.UniqueID.ToString
                        DoIt.RightContent3 = refPerson.LinkedID.ToString
                        DoIt.RightContent4 = refPerson.BirthYear.ToString
                        DoIt.RightContent5 = refPerson.DeathYear.ToString
                        DoIt.ShowDateLines(True)
                        DoIt.TransferText = "imported"
                        DoIt.Source = "RootsMagic"
                        DoIt.Target = "Clooz"

                        If DoIt.ShowDialog = DialogResult.Yes Then
                            DoTheTransfer = True
                            blanketYes = DoIt.chkboxAll.Checked
                        Else
                            DoTheTransfer = False
                            blanketYes = DoIt.chkboxAll.Checked
                        End If
                        DoIt.Dispose()
                    End If

                    If DoTheTransfer Then
                        'Transfers selected.  Fill any DBNUll fields in Clooz person with
                        'imported (select) field data.

                        'newly imported data will be imported into Clooz fields.
                        newPerson.PersonID = CStr(synclk.CloozID)
                        ' These values equal the ones just read from the grid row, because the
                        ' link fields were overwritten with them above.
                        newPerson.AFN = synclk.SyncID3
                        newPerson.RefNo = synclk.SyncID2
                        newPerson.FSID = synclk.SyncID4

                        'Fill blanks with alt person data
                        newPerson.AlternatePersonID = refPerson.AlternatePersonID
                        newPerson.AltSurnames = refPerson.AltSurnames

                        ' Empty dates on the incoming side fall back to the existing person's
                        ' values. Non-empty incoming dates replace them.
                        If newPerson.BirthYear = String.Empty Then
                            newPerson.BirthYear = refPerson.BirthYear
                        End If
                        If newPerson.MarriageYear = String.Empty Then
                            newPerson.MarriageYear = refPerson.MarriageYear
                        End If
                        If newPerson.DeathYear = String.Empty Then
                            newPerson.DeathYear = refPerson.DeathYear
                        End If

                        If newPerson.MarriageYear.Length > 255 Then
                            newPerson.MarriageYear = newPerson.MarriageYear.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rowPerson("UniqueID"), rowPerson("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If
                        If newPerson.MarriedNames.Length > 255 Then
                            newPerson.MarriedNames = newPerson.MarriedNames.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", rowPerson("UniqueID"), rowPerson("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If


                        peopleData.PersonUpdate(newPerson)
                        dbs.SyncLinkManage(frmMain.enmActionTypes.atUpdate, synclk)

                    End If

                End If

            Catch ex As Exception
                WriteToLog(String.Format("Error importing RootsMagic person record {0} (IDIR: {1}).", rowPerson("UniqueID"), rowPerson("LinkedID")), ex.Message, eTypeLogMessage.Error)
            End Try
            ' Counts every processed row, including declined conflicts and rows that failed. The
            ' summary below reports this count.
            ctr += 1
            RaisePeopleRowConverted(ctr)

        Next
        ' The singular wording is used only when exactly one row was processed. Zero and larger
        ' counts use the plural.
        If ctr > 1 Or ctr = 0 Then
            WriteToLog(String.Format("Records for {0} people were imported.", ctr), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} person was imported.", ctr), "", eTypeLogMessage.Information)
        End If
        RaisePeopleEnd(0)
    End Sub

    ''' <summary>
    ''' Finds or creates a dictionary entry and returns its ID. DBNull or "" returns 0 without
    ''' adding anything. Matching compares column 1, trimmed and lower-cased, so " smith, john"
    ''' finds "Smith, John" and returns that row's column-0 ID. For a missing place or name, the ID
    ''' is computed as the maximum plus one before the insert. For location and event entries, -1 is
    ''' passed and the identity is read after the insert.
    ''' </summary>
    Private Function GetDictID(ByVal DictMode As CBLDictionary.DictionaryModesEnum, _
                ByVal Text As Object) As Integer

        Dim NewID As Integer
        Dim strArray() As String

        Dim dict As CBLDictionary
        Dim myDataset As DataSet

        'Short circut test for empty string - if text property is
        '"", then don't add anything, just return an ID of 0
        If IsDBNull(Text) Then
            Return 0
        ElseIf Text = "" Then
            Return 0
        End If

        Text = CStr(Text)

        'Get the current dataset
        dict = New CBLDictionary
        myDataset = dict.DictionaryDataGet(DictMode)

        'Look through the current dataset for an ID match
        Dim dr As DataRow
        ' The comparison calls Trim and ToLower on Object values, so it relies on late binding and
        ' on both values being strings.
        For Each dr In myDataset.Tables(0).Rows
            'if the ID is in the dataset, then return it
            If Not IsDBNull(dr(1)) Then
                'Case insensitive test
                If dr(1).trim.ToLower = Text.trim.ToLower Then
                    Return dr(0)
                End If
            End If
        Next

        'Item wasn't in the dictionary, so add it.
        strArray = New String() {CStr(Text)}

        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                NewID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmName
                NewID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                NewID = -1
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                NewID = -1
        End Select

        dict.DictionaryDataAdd(DictMode, NewID, strArray)

        If DictMode = CBLDictionary.DictionaryModesEnum.dmLocation Or _
           DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
            ' Location and event entries get their ID from the database identity after
            ' DictionaryDataAdd, which is why NewID was -1 for them.
            NewID = CloozIdentityGet()
        End If

        Return NewID

    End Function

    ''' <summary>
    ''' Finds a source by label, then title, then author if one is given. Every tblSource row with
    ''' the given SourceLabel is rendered through FillSourceInfo, and its computed title is
    ''' compared, trimmed, with the requested title. Two or more matches give SourceID -1 and a
    ''' one-time warning box. Exactly one match is rebuilt with its repository name. No match gives
    ''' SourceID -1.
    ''' </summary>
    Public Overrides Function GetSourceByTitle(ByRef title As String, ByRef label As String, ByRef author As String) As CBLDoc.Source
        Dim newsource As New CBLDoc.Source
        newsource.SourceID = -1

        Dim i As CBLDoc.Source
        If Not DataSet Is Nothing AndAlso DataSet.Tables.Count > 0 Then
            ' The label goes through MCommon.ApposDoubler before it is placed inside the quoted
            ' filter.
            Dim strSelect = String.Format("SourceLabel = '{0}'", MCommon.ApposDoubler(label))

            Dim drCollection() As DataRow = DataSet.Tables("tblSource").Select(strSelect)

            Dim dr As DataRow
            Dim ctr As Integer
            Dim testctr As Integer = 0
            Dim indx As Integer = 0
            For ctr = 0 To drCollection.Length - 1
                dr = drCollection(ctr)

                i = New CBLDoc.Source
                i.SourceID = CType(dr("SourceID"), Integer)
                i.LegacyID = CType(dr("LegacyID"), Integer)
                i.SourceLabel = CStr(IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel")))
                i.SourceTitle = CStr(IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle")))
                FillSourceInfo(i)

                If Not String.IsNullOrEmpty(author) Then
                    ' The title compared here is the one FillSourceInfo computed from the template
                    ' fields, not the '' placeholder column. indx keeps the last matching
                    ' position, which is used only when the count is exactly 1.
                    If i.SourceTitle.Trim = title.Trim And i.tAuthor.Trim = author.Trim Then
                        testctr += 1
                        indx = ctr
                    End If
                Else
                    If i.SourceTitle.Trim = title.Trim Then
                        testctr += 1
                        indx = ctr
                    End If
                End If
            Next

            If testctr > 1 Then
                ' The flag is set once the warning has been shown and is never reset here, so
                ' later ambiguous lookups return -1 silently.
                If bSourceMatchWarningDone = False Then
                    MessageBox.Show("Unable to identify unique match for all sources" & vbCrLf & "Multiple possible matches exist." & vbCrLf & "Resolve in the Data Transfer Manager.", "Source Match Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    bSourceMatchWarningDone = True
                End If
                newsource = New CBLDoc.Source
                newsource.SourceID = -1
                Return newsource
            ElseIf testctr > 0 Then
                dr = drCollection(indx)
                i = New CBLDoc.Source
                i.SourceID = CType(dr("SourceID"), Integer)
                i.LegacyID = CType(dr("LegacyID"), Integer)
                i.SourceLabel = CStr(IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel")))
                i.SourceTitle = CStr(IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle")))
                i.BulkCapture = CStr(IIf(IsDBNull(dr("BulkCapture")), "", dr("BulkCapture")))
                FillSourceInfo(i)
                If String.IsNullOrEmpty(i.SourceTitle) Then i.SourceTitle = CStr(IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle")))
                If String.IsNullOrEmpty(i.BulkCapture) Then i.BulkCapture = CStr(IIf(IsDBNull(dr("BulkCapture")), "", dr("BulkCapture")))
                ' Double quotes in BulkCapture are doubled, so the text 'see "x"' becomes 'see
                ' ""x""'.
                If Not i.BulkCapture Is Nothing AndAlso _
                    i.BulkCapture.IndexOf(Chr(34)) > -1 Then
                    i.BulkCapture = i.BulkCapture.Replace(Chr(34), Chr(34) & Chr(34))
                End If
                ' A repository ID of 0 from the link lookup means none. Otherwise only the
                ' repository name is copied, with & "" turning a Nothing name into "".
                i.IDAR = GetRepositoryIDBySrcID(i.SourceID)
                If i.IDAR > 0 Then
                    Dim rep As CBLDoc.Repository = GetRepositoryByID(i.IDAR)
                    i.tRepository = rep.AddrName & ""
                Else
                    i.tRepository = ""
                End If
                i.tPublisher = ""
            Else
                i = New CBLDoc.Source
                i.SourceID = -1
            End If

            Return i

        End If
        Return newsource
    End Function

    ''' <summary>
    ''' Builds a full source from the tblSource row with the given SourceID, the same way as a
    ''' unique match in GetSourceByTitle. Returns SourceID -1 when there is no DataSet or no such
    ''' row.
    ''' </summary>
    Public Overrides Function GetSourceBySrcID(ByVal srcID As String) As CBLDoc.Source
        Dim newsource As New CBLDoc.Source
        newsource.SourceID = -1

        Dim dr As DataRow
        Dim drs As DataRow()
        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Return newsource
        drs = DataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", srcID))
        If drs.Length > 0 Then
            dr = drs(0)
            newsource.SourceID = CType(dr("SourceID"), Integer)
            newsource.LegacyID = CType(dr("LegacyID"), Integer)
            newsource.SourceLabel = CStr(IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel")))
            newsource.SourceTitle = CStr(IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle")))
            newsource.BulkCapture = CStr(IIf(IsDBNull(dr("BulkCapture")), "", dr("BulkCapture")))
            FillSourceInfo(newsource)
            If Not newsource.BulkCapture Is Nothing AndAlso _
                             (( _
                                 newsource.BulkCapture.IndexOf(Chr(34)) > -1)) Then
                newsource.BulkCapture = newsource.BulkCapture.Replace(Chr(34), Chr(34) & Chr(34))
            End If
            newsource.IDAR = GetRepositoryIDBySrcID(newsource.SourceID)
            If newsource.IDAR > 0 Then
                newsource.tRepository = GetRepositoryByID(newsource.IDAR).AddrName & ""
            Else
                newsource.tRepository = ""
            End If
            newsource.tPublisher = ""
        End If

        Return newsource

    End Function


    ''' <summary>
    ''' Imports each checked grid row as a source, keyed in the sync links by LegacyID. A new source
    ''' gets the next source ID. Its repository is matched by name against existing repositories, or
    ''' added. A linked source goes through the same conflict dialog as people. imported counts only
    ''' sources actually added or updated, while ctr drives progress for every row. The source and
    ''' repository structures are cleared after each row so values cannot carry over.
    ''' </summary>
    Public Overrides Sub ImportSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean)
        Dim cblDocument As CBLDoc
        Dim cblp As CBLPeople = New CBLPeople
        Dim dbs As cDB_Sync
        Dim blanketYes As Boolean
        Dim rowSource As DataRow
        Dim idar As Integer
        Dim ctr As Integer = 0
        Dim imported As Integer = 0

        RaiseSourcesStart("Importing RootsMagic Sources...", checkedRows.Length)
        cblDocument = New CBLDoc
        blanketYes = False
        Dim DoTheTransfer As Boolean = False
        dbs = New cDB_Sync
        'Added to make sure that SyncFile exists
        dbs.CurrentExternalDBPath = Me.FilePath
        dbs.ExternalDBAccess = CType(Me, cGEDCOMDataAccess)
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim fd As cDB_Sync.SyncFile = dbs.SyncFileGet(Me.FilePath)
        If fd.FileID = -1 Then
            fd.SyncFileType = eFileInterfaceType.RootsMagic
            fd.SyncFilePath = Me.FilePath
            fd.UpdateDate = Now.Date
            fd.UpdatedBy = MCommon.gstrUserName
            dbs.SyncFileManage(frmMain.enmActionTypes.atAdd, fd)
            fd = dbs.SyncFileGet(Me.FilePath)
        Else
            fd.UpdateDate = Now.Date
            dbs.SyncFileManage(frmMain.enmActionTypes.atUpdate, fd)
        End If
        Dim FileID As Integer = fd.FileID
        Dim newRepos As CBLDoc.Repository
        Dim refSource, newsource As CBLDoc.Source
        Dim synclk As cDB_Sync.SyncLink
        Dim doc As CBLDoc.Source

        For Each row In checkedRows
            rowSource = CType(row.DataRow.Row, DataRow)
            ' Rows with an empty title, an empty label and a LegacyID of 1 or less are skipped.
            ' They are not counted in ctr and raise no progress.
            If String.IsNullOrEmpty(CStr(rowSource("SourceTitle"))) And _
               String.IsNullOrEmpty(CStr(rowSource("SourceLabel"))) And _
               (rowSource("LegacyID") <= 1) Then Continue For
            Try
                'Get/Add SyncLink for this source
                synclk = dbs.SyncLinkGetByUniqueID(FileID, cDB_Sync.eSyncRecType.Source, CStr(rowSource("LegacyID")))
                synclk.SyncID = CStr(rowSource("LegacyID"))
                synclk.SyncID2 = ""
                synclk.SyncID3 = ""
                synclk.SyncID4 = ""
                synclk.SyncUniqueID = CStr(rowSource("LegacyID"))
                synclk.SyncFileID = FileID
                synclk.CloozRecType = cDB_Sync.eSyncRecType.Source
                synclk.UpdateDate = Now.Date
                synclk.UpdatedBy = MCommon.gstrUserName

                newsource.SourceID = cblDocument.MaxSourceCloozeIDGet + 1
                newsource.SourceLabel = CStr(rowSource("Source Name"))
                newsource.LegacyID = CType(IIf(IsDBNull(rowSource("LegacyID")), 0, rowSource("LegacyID")), Integer)
                ' Concatenating with "" turns a null column into an empty string before CStr.
                ' Double quotes are then doubled, as is done for BulkCapture.
                newsource.SrcNote = CStr(rowSource("SrcNote") & "")
                If Not newsource.SrcNote Is Nothing AndAlso newsource.SrcNote.IndexOf(Chr(34)) > -1 Then
                    newsource.SrcNote = newsource.SrcNote.Replace(Chr(34), Chr(34) & Chr(34))
                End If
                newsource.FilingRef = CStr(rowSource("FilingRef") & "")
                If Not newsource.FilingRef Is Nothing AndAlso newsource.FilingRef.IndexOf(Chr(34)) > -1 Then
                    newsource.FilingRef = newsource.FilingRef.Replace(Chr(34), Chr(34) & Chr(34))
                End If
                newsource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesDocument

                FillSourceInfo(newsource)
                ' With no title derived from the template fields, the label doubles as the title.
                If String.IsNullOrEmpty(newsource.SourceTitle) Then newsource.SourceTitle = newsource.SourceLabel
                If Not newsource.BulkCapture Is Nothing AndAlso _
                                (( _
                                    newsource.BulkCapture.IndexOf(Chr(34)) > -1)) Then
                    newsource.BulkCapture = newsource.BulkCapture.Replace(Chr(34), Chr(34) & Chr(34))
                End If

                ' The repository link is looked up by LegacyID, because that is the SourceID in
                ' the external file.
                newsource.IDAR = GetRepositoryIDBySrcID(newsource.LegacyID)
                If newsource.IDAR > 0 Then
                    newRepos = GetRepositoryByID(newsource.IDAR)
                    ' A repository is added only when no existing one has the same name. The new
                    ' ID then comes from CloozIdentityGet. Otherwise the existing ID is reused.
                    idar = cblDocument.ReposIDbyName(newRepos.AddrName)
                    If idar = 0 Then
                        cblDocument.ReposManage(frmMain.enmActionTypes.atAdd, newRepos)
                        newsource.IDAR = CloozIdentityGet()
                    Else
                        newsource.IDAR = idar
                    End If
                End If

                newsource.UpdateDate = Now.Date
                newsource.UpdatedBy = MCommon.gstrUserName
                'Add source if it not yet in Clooz
                If synclk.ID = -1 Then
                    cblDocument.SourceManage(frmMain.enmActionTypes.atAdd, newsource)
                    synclk.CloozID = newsource.SourceID
                    dbs.SyncLinkManage(frmMain.enmActionTypes.atAdd, synclk)
                    imported += 1
                Else
                    'Might be a duplicate.  Do not add.
                    Dim obj As Object = cblDocument.SourceGet(CBLDoc.DocTypeEnum.dtSourcesDocument, synclk.CloozID)
                    If obj Is Nothing Then
                        ' If the linked source no longer exists, refSource takes the value of doc,
                        ' which is never assigned, so the dialog's right side shows default
                        ' values.
                        refSource = doc
                    Else
                        refSource = CType(obj, CBLDoc.Source)
                    End If
                    refSource.LegacyID = CType(IIf(IsDBNull(rowSource.Item("LegacyID")), "", rowSource.Item("LegacyID")), Integer)
                    'Check for a conflict
                    If Not blanketYes Then
                        Dim DoIt As frmTransferConflict = New frmTransferConflict
                        DoIt.Left1 = "Source:"
                        DoIt.LeftContent1 = String.Format("{0}", rowSource.Item("Source Name"))
                        DoIt.LeftContent2 = rowSource.Item("LegacyID").ToString
                        DoIt.LeftContent3 = "N/A"
                        DoIt.RightContent1 = String.Format("{0}", refSource.SourceTitle)
                        DoIt.RightContent2 = refSource.LegacyID.ToString
                        DoIt.RightContent3 = "N/A"
                        DoIt.TransferText = "imported"
                        DoIt.Source = "RootsMagic"
                        DoIt.Target = "Clooz"

                        If DoIt.ShowDialog = DialogResult.Yes Then
                            DoTheTransfer = True
                            blanketYes = DoIt.chkboxAll.Checked
                        Else
                            DoTheTransfer = False
                            blanketYes = DoIt.chkboxAll.Checked
                        End If
                        DoIt.Dispose()
                    End If

                    If DoTheTransfer Then
                        'newly imported data will be imported into Clooz fields.
                        newsource.SourceID = synclk.CloozID

                        'Fill blanks with alt source data
                        If newsource.SourceTitle = String.Empty Then newsource.SourceTitle = refSource.SourceTitle
                        If newsource.SourceLabel = String.Empty Then newsource.SourceLabel = refSource.SourceLabel
                        If newsource.AuthorID = 0 Then newsource.AuthorID = refSource.AuthorID
                        newsource.LegacyID = CType(IIf(IsDBNull(rowSource.Item("LegacyID")), 0, rowSource.Item("LegacyID")), Integer)
                        If newsource.DocumentTypeID = CBLDoc.DocTypeEnum.dtDocument Then newsource.DocumentTypeID = refSource.DocumentTypeID
                        newsource.Location = refSource.Location
                        If newsource.SrcNote = String.Empty Then newsource.SrcNote = refSource.SrcNote
                        If newsource.SrcMPub = String.Empty Then newsource.SrcMPub = refSource.SrcMPub
                        If newsource.SrcRollNum = String.Empty Then newsource.SrcRollNum = refSource.SrcRollNum
                        If newsource.FilingRef = String.Empty Then newsource.FilingRef = refSource.FilingRef
                        If newsource.SrcCallNum = String.Empty Then newsource.SrcCallNum = refSource.SrcCallNum
                        If newsource.BulkCapture = String.Empty Then newsource.BulkCapture = refSource.BulkCapture
                        If newsource.IDAR = 0 Then newsource.IDAR = refSource.IDAR


                        cblDocument.SourceManage(frmMain.enmActionTypes.atUpdate, newsource)

                        dbs.SyncLinkManage(frmMain.enmActionTypes.atUpdate, synclk)
                        imported += 1
                    End If

                End If

            Catch ex As Exception
                WriteToLog(String.Format("Error importing RootsMagic source record {0}.", newsource.LegacyID), ex.Message, _
                        eTypeLogMessage.Error)
            End Try

            'Make sure the source is always cleared, so incorrect data won't be carried
            'over to next record (in case the record is not fully filled for some reason)
            cblDocument.RepositoryClear(newRepos)
            cblDocument.SourceClear(newsource)

            ctr += 1
            RaiseSourcesRowConverted(ctr)

        Next

        ' Reports the number actually added or updated, using the singular wording only for
        ' exactly one.
        If imported > 1 Or imported = 0 Then
            WriteToLog(String.Format("Records for {0} sources were imported.", imported), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} source was imported.", imported), "", eTypeLogMessage.Information)
        End If
        RaiseSourcesEnd(0)
    End Sub
    ''' <summary>
    ''' Writes every message to Transfer.txt, then raises it to listeners. Information and Warning
    ''' raise the full text; Error raises only the error detail. Any other type is only written to
    ''' the file.
    ''' </summary>
    Private Sub WriteToLog(ByVal FullString As String, ByVal [Error] As String, ByVal e As eTypeLogMessage)
        OutputToLog(FullString, [Error], e, "Transfer.txt")
        If e = eTypeLogMessage.Information Then
            RaiseLogMessage(FullString, eTypeLogMessage.Information)
        ElseIf e = eTypeLogMessage.Error Then
            RaiseLogMessage([Error], eTypeLogMessage.Error)
        ElseIf e = eTypeLogMessage.Warning Then
            RaiseLogMessage(FullString, eTypeLogMessage.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Applies the FillEvents rules to a single person, binding OwnerID as a parameter instead of
    ''' scanning everyone. Birth and death rows dated "." or with an empty date are skipped. AFN and
    ''' RefNo come from Details as text in version 8 and from blobs otherwise. A later row of the
    ''' same type overwrites an earlier one.
    ''' </summary>
    Private Sub FillPersonEvents(ByRef person As CBLPeople.Person)
        'Assumes the source string in the form of MM/dd/yyyy
        Dim IDBirth As Integer = GetEventType("Birth")
        Dim IDDeath As Integer = GetEventType("Death")
        Dim IDAFN As Integer = GetEventType("Ancestral File Number")
        Dim IDRefNo As Integer = GetEventType("Reference No")
        Dim strRMDate As String = String.Empty
        'make the fields in EventTable match the property names
        Dim strSQL As String = "SELECT [EventTable].[EventType], [EventTable].[Date], [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[IsPrimary], [EventTable].[Details] " & _
        "FROM EventTable " & _
        "WHERE (([EventTable].[EventType] IN ({0},{1},{2},{3})) AND ([EventTable].[OwnerID] = :OwnerID)) " & _
        "ORDER BY [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[EventType], [EventTable].[IsPrimary] DESC"

        strSQL = String.Format(strSQL, IDBirth, IDDeath, IDAFN, IDRefNo)

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        ' LinkedID is bound as the ":OwnerID" parameter, so the value is never spliced into the
        ' SQL text, unlike the event-type IDs above.
        mycom.Parameters.Add(New SQLiteParameter("OwnerID", person.LinkedID))

        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim eventype As Integer
        Dim ownerType As Integer
        Dim rmdt As RMDate
        Dim blAFN As Integer
        Dim blobData As SQLiteBlob

        strRMDate = String.Empty
        Do While mydatareader.Read
            strRMDate = mydatareader("Date").ToString.Trim
            eventype = Convert.ToInt32(mydatareader("EventType"))
            If strRMDate = "." And (eventype = IDBirth Or eventype = IDDeath) Then
                Continue Do
            End If

            If eventype = IDAFN Or eventype = IDRefNo Or Not (blAFN = 0 AndAlso String.IsNullOrEmpty(strRMDate)) Then
                rmdt = New RMDate(strRMDate, True)
                strRMDate = rmdt.FormatedDate

                ownerType = Convert.ToInt32(mydatareader("OwnerType"))

                If eventype = IDBirth Then
                    person.BirthYear = strRMDate
                ElseIf eventype = IDDeath Then
                    person.DeathYear = strRMDate
                ElseIf eventype = IDAFN Then
                    If rmVersion = "8" Then
                        If Not IsDBNull(mydatareader("Details")) Then
                            person.AFN = mydatareader("Details").ToString.Trim
                        End If
                    Else
                        blobData = mydatareader.GetSQLiteBlob("Details")
                        If Not IsDBNull(blobData) Then
                            person.AFN = GetStringFromBlob(blobData).Trim
                        End If
                    End If
                ElseIf eventype = IDRefNo Then
                    If rmVersion = "8" Then
                        If Not IsDBNull(mydatareader("Details")) Then
                            person.RefNo = mydatareader("Details").ToString.Trim
                        End If
                    Else
                        blobData = mydatareader.GetSQLiteBlob("Details")
                        If Not IsDBNull(blobData) Then
                            person.RefNo = GetStringFromBlob(blobData).Trim
                        End If
                    End If
                Else
                    Continue Do
                End If
            End If
            strRMDate = String.Empty
        Loop

        mydatareader.Close()

    End Sub

    ''' <summary>
    ''' Appends the formatted date of each marriage in the person's families to MarriageYear,
    ''' separated by " | ", in SortDate order. The join is on OwnerID alone, so event rows of any
    ''' owner type and event type come back. The check on IDMarriage and owner type 1 keeps only
    ''' family marriages. Unlike FillMarriages, MarriedNames is not touched.
    ''' </summary>
    Private Sub FillPersonMarriages(ByRef person As CBLPeople.Person)

        Dim IDMarriage As Integer = GetEventType("Marriage")

        Dim strSQL As String
        strSQL = "SELECT [EventTable].[EventType], [EventTable].[Date], [EventTable].[OwnerType], [EventTable].[OwnerID], [EventTable].[SortDate], [FamilyTable].[FamilyID], [FamilyTable].[FatherID], [FamilyTable].[MotherID] " & _
        "FROM [FamilyTable] INNER JOIN [EventTable] ON [FamilyTable].[FamilyID] = [EventTable].[OwnerID] " & _
        "WHERE (([FamilyTable].[FatherID] = :IDIR) OR ([FamilyTable].[MotherID] = :IDIR)) " & _
        "ORDER BY [EventTable].[SortDate]"

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        mycom.Parameters.Add(New SQLiteParameter("IDIR", person.LinkedID))
        Dim ownerType As Integer

        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        Dim markdate As String
        Dim rmdt As RMDate
        Dim eventtype As Integer
        Dim testname As String = ""

        While mydatareader.Read
            markdate = mydatareader("Date").ToString.Trim
            ownerType = Convert.ToInt32(mydatareader("OwnerType"))
            If markdate = "." Then
                Continue While
            End If

            rmdt = New RMDate(markdate, True)
            markdate = rmdt.FormatedDate
            eventtype = CInt(mydatareader("EventType"))

            'Transfer this to the husband
            If eventtype = IDMarriage And ownerType = 1 Then
                ' LinkedID is converted to a number for the comparison, so "12" matches FatherID
                ' 12. A person is credited whether they appear as father or as mother.
                If CDbl(person.LinkedID) = Convert.ToInt32(mydatareader("FatherID")) Then
                    If person.MarriageYear = String.Empty Then
                        person.MarriageYear = markdate
                    Else
                        person.MarriageYear = person.MarriageYear & " | " & markdate
                    End If

                End If
                If CDbl(person.LinkedID) = Convert.ToInt32(mydatareader("MotherID")) Then
                    If person.MarriageYear = String.Empty Then
                        person.MarriageYear = markdate
                    Else
                        person.MarriageYear = person.MarriageYear & " | " & markdate

                    End If
                End If
            End If
        End While
        mydatareader.Close()

    End Sub

    ''' <summary>
    ''' Sets FSID from the person's first-party link row, using the same table choice as FillFSFTId.
    ''' With several rows the last one read wins. With none, FSID keeps the "" that
    ''' GetExternalPersonByID set before calling.
    ''' </summary>
    Private Sub FillPersonFSFTId(ByRef person As CBLPeople.Person)
        Dim strSQL As String
        Dim fieldname As String
        If rmVersion = "8" Then
            strSQL = "SELECT [rmID], [fsID] FROM [FamilySearchTable] WHERE (([LinkType] = 0) AND ([rmID] = :IDIR))"
            fieldname = "fsID"
        Else
            strSQL = "SELECT [rmID], [extID] FROM [LinkTable] WHERE (([extSystem] = 1) AND ([LinkType] = 0) AND ([rmID] = :IDIR))"
            fieldname = "extID"
        End If


        Dim mycom As New SQLiteCommand(strSQL, conMain)
        mycom.Parameters.Add(New SQLiteParameter("IDIR", person.LinkedID))
        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        While mydatareader.Read
            person.FSID = mydatareader(fieldname).ToString.Trim
        End While
        mydatareader.Close()

    End Sub


    ''' <summary>
    ''' Copies the primary name (NameType 0) of one person. Surname is trimmed and the other parts
    ''' are kept as stored. With no such row, the empty values set by the caller remain.
    ''' </summary>
    Private Sub FillPersonNames(ByRef person As CBLPeople.Person)
        Dim strSQL As String
        strSQL = "SELECT [NameTable].[NameID], [NameTable].[OwnerID], [NameTable].[Surname], [NameTable].[Given], [NameTable].[Prefix], [NameTable].[Suffix], [NameTable].[IsPrimary] " & _
        "FROM [NameTable] " & _
        "WHERE (([NameTable].[IsPrimary] = 1 AND [NameTable].[NameType] = 0) AND ([NameTable].[OwnerID] = :IDIR)) " & _
         "ORDER BY [NameTable].[NameID]"

        Dim mycom As New SQLiteCommand(strSQL, conMain)
        mycom.Parameters.Add(New SQLiteParameter("IDIR", person.LinkedID))
        Dim mydatareader As SQLiteDataReader = mycom.ExecuteReader
        While mydatareader.Read
            person.Surname = mydatareader("Surname").ToString.Trim
            person.Given = mydatareader("Given").ToString
            person.Suffix = mydatareader("Suffix").ToString
            person.Prefix = mydatareader("Prefix").ToString
        End While
        mydatareader.Close()

    End Sub

    ''' <summary>
    ''' Loads one external person into the structure passed in. The sync-file ID is resolved once
    ''' and cached on the instance. The person is then reset, found by UniqueID if one is given or
    ''' by LinkedID otherwise, mapped to a local PersonID through the sync links, and completed by
    ''' the four FillPerson passes. Returns False without querying when LinkedID is empty. Returns
    ''' True only when a PersonTable row is found.
    ''' </summary>
    Public Overrides Function GetExternalPersonByID(ByRef person As CBLPeople.Person) As Boolean

        Dim success As Boolean = False

        Dim dbsync As New cDB_Sync
        Dim SyncLookup As cDB_Sync.SyncLink
        'Added to make sure that SyncFile exists
        If SyncFileID = -1 Then
            Dim fd As cDB_Sync.SyncFile = dbsync.SyncFileGet(Me.FilePath)
            If fd.FileID = -1 Then
                fd.SyncFileType = eFileInterfaceType.RootsMagic
                fd.SyncFilePath = Me.FilePath
                fd.UpdateDate = Now.Date
                fd.UpdatedBy = MCommon.gstrUserName
                dbsync.SyncFileManage(frmMain.enmActionTypes.atAdd, fd)
                fd = dbsync.SyncFileGet(Me.FilePath)
            Else
                fd.UpdateDate = Now.Date
                dbsync.SyncFileManage(frmMain.enmActionTypes.atUpdate, fd)
            End If
            Me.SyncFileID = fd.FileID

        End If
        person.Given = ""
        person.Surname = ""
        person.BirthYear = ""
        person.DeathYear = ""
        person.MarriageYear = ""
        person.MarriedNames = ""
        person.Sex = ""
        person.Prefix = ""
        person.Suffix = ""
        person.AFN = ""
        person.RefNo = ""
        ' Because PersonID is reset to "-1" here, the sync-link lookup below runs for every person
        ' found with a positive LinkedID.
        person.PersonID = "-1"

        Dim stringSQL As String
        Dim tempNote As String
        Dim strLastName As String
        Dim sex As Integer
        Dim myReader As SQLiteDataReader
        Dim myCommand As SQLiteCommand
        Try
            ' The statement ends in "[PersonTable]." and the column and parameter are added below.
            ' The final text is, for example, "... WHERE [PersonTable].UniqueID = :UniqueID ORDER
            ' BY [PersonID]".
            stringSQL = "SELECT [PersonID], [UniqueID], [Sex], [Note] AS [Remarks] FROM [PersonTable] WHERE [PersonTable]."
            myCommand = New SQLiteCommand(stringSQL, conMain)
            ' LinkedID must be present even when the lookup will use UniqueID instead.
            If String.IsNullOrEmpty(person.LinkedID) Then
                Return False
            End If
            If Not String.IsNullOrEmpty(person.UniqueID) Then
                myCommand.CommandText = String.Format("{0}{1} :UniqueID ORDER BY [PersonID]", myCommand.CommandText, "UniqueID =")
                myCommand.Parameters.Add(New SQLiteParameter("UniqueID", person.UniqueID))
            Else
                myCommand.CommandText = String.Format("{0}{1} :PersonID ORDER BY [PersonID]", myCommand.CommandText, "PersonID =")
                myCommand.Parameters.Add(New SQLiteParameter("PersonID", person.LinkedID.ToString))
            End If
            myReader = myCommand.ExecuteReader
            person.Include = False
            tempNote = ""
            strLastName = ""
            While myReader.Read
                person.LinkedID = CStr(myReader("PersonID"))
                If String.IsNullOrEmpty(person.LinkedID) Then
                    person.IDIR = 0
                Else
                    ' A LinkedID that is not an integer leaves IDIR at 0, because TryParse writes
                    ' 0 on failure.
                    Integer.TryParse(person.LinkedID, person.IDIR)
                End If
                person.UniqueID = CStr(myReader("UniqueID"))
                person.Given = ""
                person.Surname = ""
                person.BirthYear = ""
                person.DeathYear = ""
                tempNote = ""
                strLastName = ""
                person.MarriageYear = ""
                person.MarriedNames = ""
                ' Sex codes map 0 to "M" and 1 to "F"; any other value becomes "?".
                sex = CInt(myReader("Sex"))
                If sex = 0 Then
                    person.Sex = "M"
                ElseIf sex = 1 Then
                    person.Sex = "F"
                Else
                    person.Sex = "?"
                End If
                person.FSID = ""
                person.AFN = ""
                person.RefNo = ""
                person.Prefix = ""
                person.Suffix = ""

                person.Include = True
                If person.LinkedID > 0 And (String.IsNullOrEmpty(person.PersonID) Or person.PersonID = "-1") Then
                    SyncLookup = dbsync.SyncLinkGetBySyncID(SyncFileID, person.LinkedID, cDB_Sync.eSyncRecType.Person)
                    ' A CloozID of 0 means no link exists, reported as "-1". Otherwise the linked
                    ' local ID is returned as text.
                    person.PersonID = CStr(IIf(SyncLookup.CloozID = 0, "-1", SyncLookup.CloozID.ToString))
                ElseIf String.IsNullOrEmpty(person.PersonID) Then
                    person.PersonID = "-1"
                End If
                success = True
            End While
            myReader.Close()
        Catch ex As OleDb.OleDbException
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try

        Try
            ' Include stays False when no row was found, so the fill passes and the ID flags are
            ' skipped.
            If person.Include Then
                FillPersonNames(person)
                FillPersonFSFTId(person)
                FillPersonEvents(person)
                FillPersonMarriages(person)
                If String.IsNullOrEmpty(person.RefNo) Then
                    person.IncRefNo = False
                Else
                    person.IncRefNo = True
                End If
                If String.IsNullOrEmpty(person.AFN) Then
                    person.IncAFN = False
                Else
                    person.IncAFN = True
                End If
                person.AlternatePersonID = ""
                ' mAdvancedExport 1 takes RefNo and 2 takes AFN as the alternate ID when
                ' non-empty. Any other value leaves it "".
                If mAdvancedExport = 1 And Not String.IsNullOrEmpty(person.RefNo) Then
                    person.AlternatePersonID = person.RefNo
                ElseIf mAdvancedExport = 2 And Not String.IsNullOrEmpty(person.AFN) Then
                    person.AlternatePersonID = person.AFN
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return success

    End Function

    ''' <summary>
    ''' Sources are never looked up one at a time for this format: the result is always False and
    ''' the structure is untouched.
    ''' </summary>
    Public Overrides Function GetExternalSourceByID(ByRef source As CBLDoc.Source) As Boolean
        Dim success As Boolean = False
        Return success
    End Function

    ''' <summary>
    ''' Scans AddressTable in ID order and fills the repository from the first row whose Name equals
    ''' AddrName exactly, with case counting. The structure is cleared and IDAR set to 0 before the
    ''' scan, so with no match the caller gets a cleared repository and False. An empty name returns
    ''' False before anything is cleared.
    ''' </summary>
    Public Overrides Function GetExternalRepositoryByName(ByRef repos As CBLDoc.Repository) As Boolean
        Dim success As Boolean = False
        Dim reposName As String = repos.AddrName
        If String.IsNullOrEmpty(reposName) Then
            Return False
        End If

        mcblDoc.RepositoryClear(repos)
        repos.IDAR = 0
        Try
            Dim memo As SQLiteBlob
            Dim strSQL As String = "SELECT * FROM AddressTable ORDER BY [AddressTable].[AddressID]"
            Dim reader As SQLiteDataReader
            Dim mycom As New SQLiteCommand(strSQL, conMain)
            reader = mycom.ExecuteReader
            While reader.Read
                If reposName = CStr(reader("Name")) Then
                    If rmVersion = "8" Then
                        repos.AddrName = QuoteDoubler(IIf(IsDBNull(reader("Name")), "", (reader("Name"))))
                        repos.Address1 = QuoteDoubler(IIf(IsDBNull(reader("Street1")), "", (reader("Street1"))))
                        repos.Address2 = QuoteDoubler(IIf(IsDBNull(reader("Street2")), "", (reader("Street2"))))
                        repos.City = QuoteDoubler(IIf(IsDBNull(reader("City")), "", (reader("City"))))
                        repos.State = QuoteDoubler(IIf(IsDBNull(reader("State")), "", (reader("State"))))
                        repos.ZipCode = QuoteDoubler(IIf(IsDBNull(reader("Zip")), "", (reader("Zip"))))
                        repos.Country = QuoteDoubler(IIf(IsDBNull(reader("Country")), "", (reader("Country"))))
                        repos.Phone1 = QuoteDoubler(IIf(IsDBNull(reader("Phone1")), "", (reader("Phone1"))))
                        repos.Phone2 = QuoteDoubler(IIf(IsDBNull(reader("Phone2")), "", (reader("Phone2"))))
                        repos.Email = QuoteDoubler(IIf(IsDBNull(reader("Email")), "", (reader("Email"))))
                        repos.HomePage = QuoteDoubler(IIf(IsDBNull(reader("URL")), "", (reader("URL"))))
                        repos.AddrNotes = QuoteDoubler(IIf(IsDBNull(reader("Note")), "", (reader("Note"))))
                    Else
                        repos.AddrName = QuoteDoubler(IIf(IsDBNull(reader("Name")), "", (reader("Name"))))
                        repos.Address1 = QuoteDoubler(IIf(IsDBNull(reader("Street1")), "", (reader("Street1"))))
                        repos.Address2 = QuoteDoubler(IIf(IsDBNull(reader("Street2")), "", (reader("Street2"))))
                        repos.City = QuoteDoubler(IIf(IsDBNull(reader("City")), "", (reader("City"))))
                        repos.State = QuoteDoubler(IIf(IsDBNull(reader("State")), "", (reader("State"))))
                        repos.ZipCode = QuoteDoubler(IIf(IsDBNull(reader("Zip")), "", (reader("Zip"))))
                        repos.Country = QuoteDoubler(IIf(IsDBNull(reader("Country")), "", (reader("Country"))))
                        repos.Phone1 = QuoteDoubler(IIf(IsDBNull(reader("Phone1")), "", (reader("Phone1"))))
                        repos.Phone2 = QuoteDoubler(IIf(IsDBNull(reader("Phone2")), "", (reader("Phone2"))))
                        repos.Email = QuoteDoubler(IIf(IsDBNull(reader("Email")), "", (reader("Email"))))
                        repos.HomePage = QuoteDoubler(IIf(IsDBNull(reader("URL")), "", (reader("URL"))))
                        memo = reader.GetSQLiteBlob(reader.GetOrdinal("Note"))
                        repos.AddrNotes = QuoteDoubler(GetStringFromBlob(memo))
                    End If
                    success = True
                    Exit While
                End If
            End While
            reader.Close()
        Catch ex As OleDb.OleDbException
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try

        Return success
    End Function

    ''' <summary>
    ''' Returns an open reader over the families in which idir is father or mother, with each
    ''' spouse's primary name. The inner joins leave out families whose father or mother has no
    ''' primary NameTable row. The caller must close the reader. An empty idir returns Nothing.
    ''' </summary>
    Public Function GetReaderForMarriages(ByVal idir As String) As IDataReader
        If String.IsNullOrEmpty(idir) Then
            Return Nothing
        End If

        Dim reader As SQLiteDataReader
        Try
            Dim strSQL As String = "SELECT FAM.FamilyID AS ID, FAM.FamilyID AS IDMR, FAM.FatherID AS IDIRHusb, FAM.HusbOrder AS HusbOrder, NH.Surname AS HusbSurname, NH.Given AS HusbGivenName, FAM.MotherID AS IDIRWife, FAM.WifeOrder AS WifeOrder, NW.Surname AS WifeSurname, NW.Given AS WifeGivenName " & _
                "FROM FamilyTable FAM INNER JOIN NameTable NH ON FAM.FatherID = NH.OwnerID INNER JOIN NameTable NW ON FAM.MotherID = NW.OwnerID " & _
                "WHERE NH.IsPrimary = 1 AND NW.IsPrimary = 1 AND (FAM.FatherID = :IDIR OR FAM.MotherID = :IDIR)"
            Dim mycom As New SQLiteCommand(strSQL, conMain)
            mycom.Parameters.Add(New SQLiteParameter("IDIR", idir))
            reader = mycom.ExecuteReader
        Catch ex As Exception
            Throw ex
        End Try
        Return reader
    End Function

    ''' <summary>
    ''' Returns an open reader over the ChildTable rows of one family, aliased to IDCR, IDMR and
    ''' IDIR. The caller must close it. Empty input returns Nothing.
    ''' </summary>
    Public Function GetReaderForChildren(ByVal mrin As String) As IDataReader
        If String.IsNullOrEmpty(mrin) Then
            Return Nothing
        End If

        Dim reader As SQLiteDataReader
        Try
            Dim strSQL As String = "SELECT RecID AS IDCR, FamilyID AS IDMR, ChildID AS IDIR FROM ChildTable WHERE FamilyID=:IDMR"
            Dim mycom As New SQLiteCommand(strSQL, conMain)
            mycom.Parameters.Add(New SQLiteParameter("IDMR", mrin))
            reader = mycom.ExecuteReader
        Catch ex As Exception
            Throw ex
        End Try
        Return reader
    End Function

    ''' <summary>
    ''' Returns an open reader over the ChildTable rows in which the person is the child, giving the
    ''' families of their parents. The caller must close it. Empty input returns Nothing.
    ''' </summary>
    Public Function GetReaderForParents(ByVal idir As String) As IDataReader
        If String.IsNullOrEmpty(idir) Then
            Return Nothing
        End If

        Dim reader As SQLiteDataReader
        Try
            Dim strSQL As String = "SELECT RecID AS IDCR, FamilyID AS IDMR, ChildID AS IDIR FROM ChildTable WHERE ChildID=:IDIR"
            Dim mycom As New SQLiteCommand(strSQL, conMain)
            mycom.Parameters.Add(New SQLiteParameter("IDIR", idir))
            reader = mycom.ExecuteReader
        Catch ex As Exception
            Throw ex
        End Try
        Return reader
    End Function

    ''' <summary>
    ''' Reads both parents of one family through the ByRef arguments. The LEFT JOINs keep families
    ''' that have a missing parent. A parent ID of 0 or less gets the surname "Unknown" and an empty
    ''' given name. Returns True when at least one parent ID is positive. With no family row the
    ''' ByRef values are untouched and False is returned.
    ''' </summary>
    Private Function getMRdetails(ByVal mrin As Integer, ByRef idirHusb As Integer, ByRef snameHusb As String, ByRef gnameHusb As String, ByRef idirWife As Integer, ByRef snameWife As String, ByRef gnameWife As String) As Boolean
        Dim found As Boolean
        Dim strSQL As String = String.Format("SELECT FAM.FatherID AS IDIRHusb, NH.Surname AS HusbSurname, NH.Given AS HusbGivenName, FAM.MotherID AS IDIRWife, NW.Surname AS WifeSurname, NW.Given AS WifeGivenName " & _
            "FROM FamilyTable FAM LEFT JOIN NameTable NH ON FAM.FatherID = NH.OwnerID AND NH.IsPrimary = 1 LEFT JOIN NameTable NW ON FAM.MotherID = NW.OwnerID AND NW.IsPrimary = 1 " & _
            "WHERE FAM.FamilyID = {0}", mrin)
        Dim reader As SQLiteDataReader
        Dim mycom As New SQLiteCommand(strSQL, conMain)
        reader = mycom.ExecuteReader
        found = False
        While reader.Read
            idirHusb = CInt(reader("IDIRHusb"))
            If idirHusb > 0 Then
                snameHusb = reader("HusbSurname").ToString
                gnameHusb = reader("HusbGivenName").ToString
                found = True
            Else
                snameHusb = "Unknown"
                gnameHusb = ""
            End If
            idirWife = CInt(reader("IDIRWife"))
            If idirWife > 0 Then
                snameWife = reader("WifeSurname").ToString
                gnameWife = reader("WifeGivenName").ToString
                found = True
            Else
                snameWife = "Unknown"
                gnameWife = ""
            End If
        End While
        reader.Close()
        Return found
    End Function

    ''' <summary>
    ''' Adds each child of the family as a "Child" member, loading the child through
    ''' GetExternalPersonByID while the child reader stays open. The details text joins the
    ''' non-empty dates: birth "1801" and death "1870" with no marriage give "b: 1801, d: 1870".
    ''' Children that GetExternalPersonByID cannot find are left out.
    ''' </summary>
    Private Sub AddChildrenToFamily(ByRef family As cFamily, ByVal mrin As Integer)
        Dim reader As SQLiteDataReader = CType(GetReaderForChildren(mrin.ToString), SQLiteDataReader)
        If reader IsNot Nothing Then
            While reader.Read
                Dim member As cFamilyMember
                Dim idir As Integer = CInt(reader("IDIR"))
                Dim child As CBLPeople.Person = New CBLPeople.Person
                child.LinkedID = idir.ToString
                If GetExternalPersonByID(child) Then
                    Dim bComma As Boolean = False
                    Dim details As New System.Text.StringBuilder
                    If child.BirthYear.Length > 0 Then
                        details.Append(String.Format("b: {0}", child.BirthYear))
                        bComma = True
                    End If
                    If child.MarriageYear.Length > 0 Then
                        If bComma Then
                            details.Append(", ")
                        End If
                        details.Append(String.Format("m: {0}", child.MarriageYear))
                        bComma = True
                    End If
                    If child.DeathYear.Length > 0 Then
                        If bComma Then
                            details.Append(", ")
                        End If
                        details.Append(String.Format("d: {0}", child.DeathYear))
                    End If
                    member = New cFamilyMember(child.PersonID, child.Given, child.Surname, child.Prefix, child.Suffix, idir, "", details.ToString, "Child", child.Sex, True)
                    member.ExistingFamMember = True
                    family.Add(member)
                End If
            End While
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds the family list for an export. For each person with a LinkedID, it adds the families
    ''' where they are a child (through ChildTable and getMRdetails), then the families where they
    ''' are a spouse (through GetReaderForMarriages). Each parent and the children become members
    ''' with a dates summary. famIndex maps each family ID to its list position, so a family reached
    ''' through several people is added only once.
    ''' </summary>
    Public Overrides Sub AddFamiliesToList(ByRef SyncExport As CSyncExport)
        Dim family As cFamily
        Dim famIndex As New Dictionary(Of Integer, Integer)
        Dim mrin As Integer
        Dim bComma As Boolean
        Dim reader As SQLiteDataReader
        Dim details As System.Text.StringBuilder
        Dim person As CBLPeople.Person
        Dim member As cFamilyMember
        Dim wife As CBLPeople.Person
        Dim gnameHusb, gnameWife As String
        Dim idx As Integer
        Dim idirHusb, idirWife As Integer
        Dim husband As CBLPeople.Person
        Dim husbName, wifeName As String
        Dim snameHusb, snameWife As String
        Dim husbSurname, husbGiven, wifeSurname, wifeGiven As String

        For Each person In SyncExport.People
            If Not String.IsNullOrEmpty(person.LinkedID) Then
                reader = CType(GetReaderForParents(person.LinkedID), SQLiteDataReader)
                If reader IsNot Nothing Then
                    While reader.Read
                        mrin = CInt(reader("IDMR"))
                        If Not famIndex.ContainsKey(mrin) Then
                            husbName = ""
                            wifeName = ""
                            ' When both parent IDs are 0 or less, the family is skipped and not
                            ' recorded in famIndex, so it is checked again for later people.
                            If getMRdetails(mrin, idirHusb, snameHusb, gnameHusb, idirWife, snameWife, gnameWife) Then
                                If idirHusb > 0 Then
                                    husband = New CBLPeople.Person
                                    husband.LinkedID = CStr(idirHusb)
                                    GetExternalPersonByID(husband)
                                    husbName = String.Format("{0} {1} {2} {3}", husband.Prefix, husband.Given, husband.Surname, husband.Suffix).Trim
                                End If
                                If idirWife > 0 Then
                                    wife = New CBLPeople.Person
                                    wife.LinkedID = CStr(idirWife)
                                    GetExternalPersonByID(wife)
                                    wifeName = String.Format("{0} {1} {2} {3}", wife.Prefix, wife.Given, wife.Surname, wife.Suffix).Trim
                                End If
                                ' Missing parents show as "Unknown" in the family's surnames,
                                ' because getMRdetails returned that value.
                                family = New cFamily(snameHusb, snameWife, mrin)
                                family.ExistingFamily = True
                                If idirHusb > 0 Then
                                    bComma = False
                                    details = New System.Text.StringBuilder
                                    If husband.BirthYear.Length > 0 Then
                                        details.Append(String.Format("b: {0}", husband.BirthYear))
                                        bComma = True
                                    End If
                                    If husband.MarriageYear.Length > 0 Then
                                        If bComma Then
                                            details.Append(", ")
                                        End If
                                        details.Append(String.Format("m: {0}", husband.MarriageYear))
                                        bComma = True
                                    End If
                                    If husband.DeathYear.Length > 0 Then
                                        If bComma Then
                                            details.Append(", ")
                                        End If
                                        details.Append(String.Format("d: {0}", husband.DeathYear))
                                    End If
                                    member = New cFamilyMember(husband.PersonID, husband.Given, husband.Surname, husband.Prefix, husband.Suffix, idirHusb, "", details.ToString, "Parent", husband.Sex, True)
                                    member.ExistingFamMember = True
                                    family.Add(member)
                                End If
                                If idirWife > 0 Then
                                    bComma = False
                                    details = New System.Text.StringBuilder
                                    If wife.BirthYear.Length > 0 Then
                                        details.Append(String.Format("b: {0}", wife.BirthYear))
                                        bComma = True
                                    End If
                                    If wife.MarriageYear.Length > 0 Then
                                        If bComma Then
                                            details.Append(", ")
                                        End If
                                        details.Append(String.Format("m: {0}", wife.MarriageYear))
                                        bComma = True
                                    End If
                                    If wife.DeathYear.Length > 0 Then
                                        If bComma Then
                                            details.Append(", ")
                                        End If
                                        details.Append(String.Format("d: {0}", wife.DeathYear))
                                    End If
                                    member = New cFamilyMember(wife.PersonID, wife.Given, wife.Surname, wife.Prefix, wife.Suffix, idirWife, "", details.ToString, "Parent", wife.Sex, True)
                                    member.ExistingFamMember = True
                                    family.Add(member)
                                End If
                                AddChildrenToFamily(family, mrin)
                                ' The family ID and its list position are recorded here, so the
                                ' later marriage pass for this or any other person does not add it
                                ' again.
                                idx = SyncExport.FamilyList.Add(family)
                                famIndex.Add(mrin, idx)
                            End If
                        End If
                    End While
                    reader.Close()
                End If

                reader = CType(GetReaderForMarriages(person.LinkedID), SQLiteDataReader)
                If reader IsNot Nothing Then
                    While reader.Read
                        mrin = CInt(reader("IDMR"))
                        If Not famIndex.ContainsKey(mrin) Then
                            idirHusb = CInt(reader("IDIRHusb"))
                            idirWife = CInt(reader("IDIRWife"))
                            husbName = ""
                            wifeName = ""
                            If idirHusb > 0 Then
                                husband = New CBLPeople.Person
                                husband.LinkedID = CStr(idirHusb)
                                GetExternalPersonByID(husband)
                                ' Family surnames come from the joined name columns of this
                                ' reader, while member names come from the person record loaded
                                ' through GetExternalPersonByID.
                                husbSurname = CStr(reader("HusbSurname"))
                                husbGiven = CStr(reader("HusbGivenName"))
                                husbName = String.Format("{0} {1} {2} {3}", husband.Prefix, husband.Given, husband.Surname, husband.Suffix).Trim
                            Else
                                husbSurname = "Unknown"
                                husbGiven = ""
                                husbName = String.Format("{0} {1}", husbSurname, husbGiven).Trim
                            End If
                            If idirWife > 0 Then
                                wife = New CBLPeople.Person
                                wife.LinkedID = CStr(idirWife)
                                GetExternalPersonByID(wife)
                                wifeSurname = CStr(reader("WifeSurname"))
                                wifeGiven = CStr(reader("WifeGivenName"))
                                wifeName = String.Format("{0} {1} {2} {3}", wife.Prefix, wife.Given, wife.Surname, wife.Suffix).Trim
                            Else
                                wifeSurname = "Unknown"
                                wifeGiven = ""
                                wifeName = String.Format("{0} {1}", wifeSurname, wifeGiven).Trim
                            End If
                            family = New cFamily(husbSurname, wifeSurname, mrin)
                            family.ExistingFamily = True
                            If idirHusb > 0 Then
                                bComma = False
                                details = New System.Text.StringBuilder
                                If husband.BirthYear.Length > 0 Then
                                    details.Append(String.Format("b: {0}", husband.BirthYear))
                                    bComma = True
                                End If
                                If husband.MarriageYear.Length > 0 Then
                                    If bComma Then
                                        details.Append(", ")
                                    End If
                                    details.Append(String.Format("m: {0}", husband.MarriageYear))
                                    bComma = True
                                End If
                                If husband.DeathYear.Length > 0 Then
                                    If bComma Then
                                        details.Append(", ")
                                    End If
                                    details.Append(String.Format("d: {0}", husband.DeathYear))
                                End If
                                member = New cFamilyMember(husband.PersonID, husband.Given, husband.Surname, husband.Prefix, husband.Suffix, idirHusb, "", details.ToString, "Parent", husband.Sex, True)
                                member.ExistingFamMember = True
                                family.Add(member)
                            End If
                            If idirWife > 0 Then
                                bComma = False
                                details = New System.Text.StringBuilder
                                If wife.BirthYear.Length > 0 Then
                                    details.Append(String.Format("b: {0}", wife.BirthYear))
                                    bComma = True
                                End If
                                If wife.MarriageYear.Length > 0 Then
                                    If bComma Then
                                        details.Append(", ")
                                    End If
                                    details.Append(String.Format("m: {0}", wife.MarriageYear))
                                    bComma = True
                                End If
                                If wife.DeathYear.Length > 0 Then
                                    If bComma Then
                                        details.Append(", ")
                                    End If
                                    details.Append(String.Format("d: {0}", wife.DeathYear))
                                End If
                                member = New cFamilyMember(wife.PersonID, wife.Given, wife.Surname, wife.Prefix, wife.Suffix, idirWife, "", details.ToString, "Parent", wife.Sex, True)
                                member.ExistingFamMember = True
                                family.Add(member)
                            End If
                            AddChildrenToFamily(family, mrin)
                            idx = SyncExport.FamilyList.Add(family)
                            famIndex.Add(mrin, idx)
                        End If
                    End While
                    reader.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Parses a date in two passes through modParseDate. Mode -2 is used first to detect a bad
    ''' date. On a bad date, the text is returned prefixed with ":" when bUseColon is set, or
    ''' returned unchanged with sortdate -1 otherwise; formatedDate is not set. On success it parses
    ''' again in mode 1, and FormatDate fills formatedDate and sortdate. A formatted date longer
    ''' than 30 characters is logged. Example: unparsable "spring" with bUseColon gives ":spring".
    ''' </summary>
    Friend Overrides Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String
        Dim flags As Integer = 0
        Dim strDate As String = origdate
        ' EnglishDates_ is shared module state, reset to 0 before every parse so a setting left by
        ' another caller does not carry over.
        modDateRoutines.EnglishDates_ = 0
        Dim parsedDate As String
        Dim parseMode As Integer = -2
        modParseDate.ParseDate(strDate, parsedDate, parseMode, flags)
        If modDateRoutines.BadDateFlag_ <> 0 Then
            If bUseColon Then
                Return ":" & origdate
            Else
                sortdate = -1
                Return origdate
            End If
        Else
            parseMode = 1
            modParseDate.ParseDate(strDate, parsedDate, parseMode, flags)
            modDateRoutines.FormatDate(parsedDate, formatedDate, sortdate)
            If formatedDate.Length > 30 Then
                OutputToLog(String.Format("Date of file: {0} was too long, and truncated.", formatedDate), "Correct this date using RootsMagic.", eTypeLogMessage.Error, logfilename)
            End If
            Return parsedDate
        End If
    End Function

    ''' <summary>
    ''' Each export entry point here sets MGEDCommon.Target to "3" and IncGedcom551 to True just
    ''' before delegating to the base class. Those shared values are then in place for the base call
    ''' whatever ran earlier.
    ''' </summary>
    Public Overrides Function AcceptExportedPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.AcceptExportedPeople(checkedRows, attached)
    End Function

    Public Overrides Function AcceptExportedSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.AcceptExportedSources(checkedRows, attached)
    End Function

    ''' <summary>
    ''' Uses the person's stored UniqueID when there is one. Otherwise it generates a new UID and
    ''' keeps it in TempUniqueID, leaving UniqueID itself empty.
    ''' </summary>
    Public Overrides Function GetINDIUID(ByRef udtPerson As CBLPeople.Person) As String
        Dim uid As String = ""
        If String.IsNullOrEmpty(udtPerson.UniqueID) Then
            uid = MGEDCommon.GetNewUID(True)
            udtPerson.TempUniqueID = uid
        Else
            uid = udtPerson.UniqueID
        End If
        Return uid
    End Function

    ''' <summary>
    ''' Seeds MaxIndiXREF from the highest PersonID only while it is 0, so new exported records are
    ''' numbered after existing people. ifnull makes an empty table give 0, in which case the query
    ''' runs again on the next call.
    ''' </summary>
    Protected Overrides Function GetNextINDIXREF() As Object
        If MaxIndiXREF = 0 Then
            Dim strSQL As String = "SELECT ifnull(max(PersonID),0) as MaxID FROM PersonTable;"
            Dim reader As SQLiteDataReader
            Dim mycom As New SQLiteCommand(strSQL, conMain)
            reader = mycom.ExecuteReader
            While reader.Read
                MaxIndiXREF = CInt(reader("MaxID"))
            End While
            reader.Close()
        End If
        Return MyBase.GetNextINDIXREF()
    End Function

    ''' <summary>
    ''' Sets MaxFamXREF from the highest FamilyID on every call, or 0 for an empty table, before the
    ''' base class numbers new families.
    ''' </summary>
    Protected Overrides Sub SetFAMXREF()
        Dim strSQL As String = "SELECT ifnull(max(FamilyID),0) as MaxID FROM FamilyTable;"
        Dim reader As SQLiteDataReader
        Dim mycom As New SQLiteCommand(strSQL, conMain)
        reader = mycom.ExecuteReader
        While reader.Read
            MaxFamXREF = CInt(reader("MaxID"))
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Same target setup as AcceptExportedPeople, before the base writes the document export.
    ''' </summary>
    Public Overrides Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.ExportDocument(SyncExport)
    End Function

    ''' <summary>
    ''' Same target setup before the base exports one person. The update flag is passed through
    ''' unchanged.
    ''' </summary>
    Public Overrides Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.ExportPerson(udtPerson, update)
    End Function

    ''' <summary>
    ''' Same target setup before the base exports sources.
    ''' </summary>
    Public Overrides Function ExportSource(ByRef SyncExport As CSyncExport) As Integer
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.ExportSource(SyncExport)
    End Function

    ''' <summary>
    ''' Same target setup before the base exports repositories.
    ''' </summary>
    Public Overrides Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer
        MGEDCommon.Target = CStr(3)
        IncGedcom551 = True
        Return MyBase.ExportRepository(SyncExport)
    End Function

    ''' <summary>
    ''' Delegates straight to the base implementation, without the Target and IncGedcom551 setup the
    ''' Export* overrides perform.
    ''' </summary>
    Public Overrides Function WriteGEDCOM(ByRef GEDFile As cGEDFile) As Boolean
        Return MyBase.WriteGEDCOM(GEDFile)
    End Function

    ''' <summary>
    ''' Plain delegation: the title text is built entirely by the base class.
    ''' </summary>
    Public Overrides Function GetTitleString(ByRef Src As CBLDoc.Source) As String
        Return MyBase.GetTitleString(Src)
    End Function

    ''' <summary>
    ''' Plain delegation: the publication text is built entirely by the base class.
    ''' </summary>
    Public Overrides Function GetPublString(ByRef Src As CBLDoc.Source) As String
        Return MyBase.GetPublString(Src)
    End Function

End Class
