' Reads a genealogy database over an OleDb connection in two ways: into a DataSet of people and
' sources for bulk use, or into a single Person object looked up by ID. FillDTMgrDataSet loads
' tblPeople and tblSource with queries chosen by database version, then calls ProcessMarriages.
' ProcessMarriages folds each tblMR marriage row into the people rows' MarriageYear and
' MarriedNames columns. GetExternalPersonByID first makes sure a sync-file record exists and
' caches its ID in mSyncFileID, then reads one person and passes it to ProcessMarriagesByID. All
' methods share conMain, dsDataSet and the version fields mDBVersion and mDBMajorVersion.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    ''' <summary>
    ''' Appends marriage dates, and wives' married surnames, onto rows already loaded in tblPeople.
    ''' It must run after FillDTMgrDataSet has filled and named that table, because it looks the
    ''' table up by name and writes into the placeholder MarriageYear and MarriedNames columns from
    ''' that query.
    ''' </summary>
    Private Sub ProcessMarriages()
        Dim objOleCmd As OleDbCommand
        Dim strSexHusb As String
        Dim iOleReader As OleDbDataReader
        Dim drRow As DataRow
        Dim objPeopleTable As DataTable
        Dim drRows() As DataRow
        Dim iID As Integer
        Dim keys(0) As DataColumn
        Dim dataKeys As DataColumn()
        Dim strExisting As String
        Dim strHusb As String
        Dim strWife As String
        Dim iRCnt As Integer
        'set PK
        objPeopleTable = dsDataSet.Tables("tblPeople")
        ' Making LinkedID the primary key lets Select find people by it; assigning the key throws
        ' if LinkedID holds duplicate or null values.
        keys(0) = objPeopleTable.Columns("LinkedID")
        dataKeys = keys
        objPeopleTable.PrimaryKey = dataKeys

        objOleCmd = conMain.CreateCommand
        objOleCmd.CommandText = "SELECT * FROM tblMR"

        iOleReader = objOleCmd.ExecuteReader
        iRCnt = 0
        Try

        Do While iOleReader.Read
            strHusb = ""
            strSexHusb = ""
            strWife = ""
            ' A husband ID of 0 skips the whole marriage row, so its wife is not updated and iRCnt
            ' does not count it.
            iID = CInt(iOleReader("IDIRHusb"))
            If iID = 0 Then
                Continue Do
            End If
            ' Because LinkedID is the key, Select returns zero or one row; with no match, strHusb
            ' and strSexHusb stay empty, which later blocks the married-name step for the wife.
            drRows = objPeopleTable.Select("LinkedID = " & iID)
            For Each drRow In drRows
                strHusb = drRow("Surname").ToString
                strSexHusb = drRow("Sex").ToString
                strExisting = drRow("MarriageYear").ToString
                If strExisting = String.Empty Then
                    drRow("MarriageYear") = iOleReader("MarD")
                Else
                    ' Several marriages accumulate with " | " between them, e.g. an existing
                    ' "1850" plus a MarD of "1862" gives "1850 | 1862".
                    drRow("MarriageYear") = strExisting & " | " & iOleReader("MarD")
                End If
            Next


            ' A wife ID of 0 ends the row after the husband's date has already been appended.
            iID = CInt(iOleReader("IDIRWife"))
            If iID = 0 Then
                Continue Do
            End If
            drRows = objPeopleTable.Select("LinkedID = " & iID)
            For Each drRow In drRows
                strWife = drRow("Sex").ToString
                strExisting = drRow("MarriageYear").ToString
                If strExisting = String.Empty Then
                    drRow("MarriageYear") = iOleReader("MarD")
                Else
                    drRow("MarriageYear") = strExisting & " | " & iOleReader("MarD")
                End If
                'If the opposite sex process the customized married names
                If strWife = "1" And strWife <> strSexHusb And Not String.IsNullOrEmpty(strHusb) Then
                    strExisting = drRow("MarriedNames").ToString
                    If strExisting = String.Empty Then
                        drRow("MarriedNames") = strHusb
                    ElseIf Not strExisting.Contains(strHusb) Then
                        drRow("MarriedNames") = strExisting & " | " & strHusb
                    End If
                End If
            Next
            iRCnt = iRCnt + 1
        Loop
        ' AcceptChanges makes the appended values the table's unchanged state rather than pending
        ' modifications.
        objPeopleTable.AcceptChanges()

        Finally
            ' Closing the reader in Finally releases it even when a row update throws, so conMain
            ' can run later commands.
            iOleReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Both interface members load the same DataSet.
    ''' </summary>
    Public Function FillRefDataSet() As Boolean Implements IExtDataAccess.FillRefDataSet
        Return FillDTMgrDataSet()
    End Function


    ''' <summary>
    ''' Rebuilds dsDataSet on every call, with tblPeople at index 0 and tblSource at index 1, then
    ''' adds marriages. It returns True only when nothing threw; every failure is rethrown to the
    ''' caller rather than turned into False.
    ''' </summary>
    Public Function FillDTMgrDataSet() As Boolean Implements IExtDataAccess.FillDTMgrDataSet
        'NOTE: Tables in the dataset
        '0. tblPeople
        '1. tblSource

        dsDataSet = New System.Data.DataSet
        Dim oleAdapt As OleDbDataAdapter
        Dim oleAdapt2 As OleDbDataAdapter
        Dim keys(0) As DataColumn
        Dim dataKeys As DataColumn()


        Dim oleCmd As OleDbCommand
        Dim oleCmd2 As OleDbCommand
        Dim oleException As OleDbException
        Dim objException As Exception

        Try
            ' mDBVersion is compared as text, not as a number, so character order decides: "8a"
            ' and "9" pass, "7n" does not.
            If mDBVersion.ToLower >= "8" Then
                RepairMediaRecs()
            End If
            oleCmd = conMain.CreateCommand
            oleCmd2 = conMain.CreateCommand

            dsDataSet = New System.Data.DataSet

            RaiseEvent PeopleStart("Reading Legacy Database...", 100)

            ' The version text picks where FSID comes from: below "7l" (e.g. "7k") it is an empty
            ' literal; from "7l" to before "7n" (e.g. "7m") it comes from tblIR; from "7n" on it
            ' comes from tblFS. All three queries return the same column names, so later code sees
            ' one table shape.
            If mDBVersion.ToLower < "7l" Then
                ' WHERE ID > 1 leaves out records with ID 0 and 1. GivenT adds prefix and title
                ' only when they are non-empty, e.g. Prefix "Dr", GivenName "John", Title "Jr"
                ' gives "Dr John, Jr". The empty MarriedNames and MarriageYear columns are
                ' placeholders that ProcessMarriages fills later.
                oleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                        "'' AS AlternatePersonID, '' AS AltSurnames, " &
                        "tblIR.Surname as Surname, " &
                        "IIf([tblIR]![Prefix]>'',[tblIR]![Prefix]+' ','')+[tblIR]![GivenName]+IIf([tblIR]![Title]>'',', '+[tblIR]![Title],'') AS GivenT, " &
                        "tblIR.GivenName AS Given, " &
                        "tblIR.Prefix as Prefix, " &
                        "tblIR.Title as Suffix, " &
                        "'' AS MarriedNames, " &
                        "tblIR.Gender as Sex, " &
                        "tblIR.BirthD AS BirthYear, '' AS MarriageYear, " &
                        "tblIR.DeathD AS DeathYear, " &
                        "tblIR.UserRef AS RefNo, " &
                        "tblIR.AncestralRef as AFN, " &
                        "'' as FSID " &
                        "FROM tblIR WHERE tblIR.ID > 1"
            ElseIf mDBVersion.ToLower < "7n" Then
                oleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                        "'' AS AlternatePersonID, '' AS AltSurnames, " &
                        "tblIR.Surname as Surname, " &
                        "IIf([tblIR]![Prefix]>'',[tblIR]![Prefix]+' ','')+[tblIR]![GivenName]+IIf([tblIR]![Title]>'',', '+[tblIR]![Title],'') AS GivenT, " &
                        "tblIR.GivenName AS Given, " &
                        "tblIR.Prefix as Prefix, " &
                        "tblIR.Title as Suffix, " &
                        "'' AS MarriedNames, " &
                        "tblIR.Gender as Sex, " &
                        "tblIR.BirthD AS BirthYear, '' AS MarriageYear, " &
                        "tblIR.DeathD AS DeathYear, " &
                        "tblIR.UserRef AS RefNo, " &
                        "tblIR.AncestralRef as AFN, " &
                        "tblIR.FSID as FSID FROM tblIR WHERE tblIR.ID > 1"
            Else
                ' The LEFT JOIN keeps people who have no tblFS row, leaving their FSID null.
                oleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                        "'' AS AlternatePersonID, '' AS AltSurnames, " &
                        "tblIR.Surname as Surname, " &
                        "IIf([tblIR]![Prefix]>'',[tblIR]![Prefix]+' ','')+[tblIR]![GivenName]+IIf([tblIR]![Title]>'',', '+[tblIR]![Title],'') AS GivenT, " &
                        "tblIR.GivenName AS Given, " &
                        "tblIR.Prefix as Prefix, " &
                        "tblIR.Title as Suffix, " &
                        "'' AS MarriedNames, " &
                        "tblIR.Gender as Sex, " &
                        "tblIR.BirthD AS BirthYear, '' AS MarriageYear, " &
                        "tblIR.DeathD AS DeathYear, " &
                        "tblIR.UserRef AS RefNo, " &
                        "tblIR.AncestralRef as AFN, " &
                        "tblFS.FSID as FSID FROM tblIR " &
                        "LEFT JOIN tblFS ON tblIR.IDIR = tblFS.IDIR WHERE tblIR.ID > 1"
            End If

            oleAdapt = New OleDbDataAdapter(oleCmd)
            dsDataSet.Tables.Add(New DataTable)
            oleAdapt.Fill(dsDataSet.Tables(0))
            ' The table is renamed after Fill; ProcessMarriages finds it by the name "tblPeople",
            ' so this rename must stay before that call.
            dsDataSet.Tables(0).TableName = "tblPeople"

            RaiseEvent PeopleRowConverted(50)

            'Mgr IS Prior to 7.0
            If mDBMajorVersion <= 6 Then
                ' Major version 6 and below read SrcRollNum and SrcMPub from tblSR; later versions
                ' return empty values under the same names, so tblSource keeps one set of columns.
                ' Source Name falls back to SrcTitle when SrcName is null, and the INNER JOIN
                ' drops sources whose IDST has no tblST row.
                oleCmd2.CommandText = "SELECT tblSR.IDSR AS SourceID, " &
                        "tblSR.IDSR AS LegacyID, " &
                        "tblSR.SrcTitle AS [SourceTitle], " &
                        "tblSr.SrcName as [SourceLabel], " &
                        "tblSR.SrcAuthor AS [Source Author], " &
                        "IIF(tblSR.SrcName IS NULL, tblSR.SrcTitle, tblSR.SrcName) AS [Source Name], " &
                        "tblSR.SrcPubl as [SrcPubl], " &
                        "tblSR.SrcNote as [SrcNote], " &
                        "tblSR.SrcCallNum as [SrcCallNum], " &
                        "tblSR.SrcRollNum as [SrcRollNum], " &
                        "tblSR.SrcMPub as [SrcMPub], " &
                        "tblSR.FilingRef as [FilingRef], " &
                        "tblSR.IDAR as [IDAR], " &
                        "tblST.SrcType AS [Document Type] " &
                        "FROM tblSR INNER JOIN tblST ON tblSR.IDST = tblST.IDST " &
                        "WHERE [tblSR].[IDSR] > 1"
            Else
                oleCmd2.CommandText = "SELECT tblSR.IDSR AS SourceID, " &
                        "tblSR.IDSR AS LegacyID, " &
                        "tblSR.SrcTitle AS [SourceTitle], " &
                        "tblSr.SrcName as [SourceLabel], " &
                        "tblSR.SrcAuthor AS [Source Author], " &
                        "IIF(tblSR.SrcName IS NULL, tblSR.SrcTitle, tblSR.SrcName) AS [Source Name], " &
                        "tblSR.SrcPubl as [SrcPubl], " &
                        "tblSR.SrcNote as [SrcNote], " &
                        "tblSR.SrcCallNum as [SrcCallNum], " &
                        Chr(34) & Chr(34) & " as [SrcRollNum], " &
                        Chr(34) & Chr(34) & " as [SrcMPub], " &
                        "tblSR.FilingRef as [FilingRef], " &
                        "tblSR.IDAR as [IDAR], " &
                        "tblST.SrcType AS [Document Type] " &
                        "FROM tblSR INNER JOIN tblST ON tblSR.IDST = tblST.IDST " &
                        "WHERE [tblSR].[IDSR] > 1"
            End If
            oleAdapt2 = New OleDbDataAdapter(oleCmd2)
            dsDataSet.Tables.Add(New DataTable)
            oleAdapt2.Fill(dsDataSet.Tables(1))
            dsDataSet.Tables(1).TableName = "tblSource"

            'tblSource
            keys(0) = dsDataSet.Tables(1).Columns("SourceID")
            ' Keying tblSource on SourceID allows lookups with Rows.Find; assigning the key throws
            ' if an ID repeats.
            dataKeys = keys
            dsDataSet.Tables(1).PrimaryKey = dataKeys

            RaiseEvent PeopleEnd(0)

        Catch oleException
            ' Rethrowing means any load error reaches the caller and ProcessMarriages never runs
            ' on a half-built DataSet.
            Throw oleException
        Catch objException
            Throw objException
        End Try

        Try
            ' This runs only after both tables are loaded, because it reads tblPeople.
            ProcessMarriages()
        Catch objException
            Throw objException
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Adds marriage dates, and for women their husbands' surnames, to one Person filled by
    ''' GetExternalPersonByID, then reformats each collected date through DisplayDate. It expects
    ''' MarriageYear and MarriedNames to start empty and Sex to be "M", "F" or "?", as that caller
    ''' leaves them.
    ''' </summary>
    Private Sub ProcessMarriagesByID(ByRef person As CBLPeople.Person)
        'NOTE: Tables in the dataset
        '0. tblPeople
        '1. tblSources

        Dim strHusb As String
        Dim strSex As String
        Dim oleCmd As OleDbCommand
        Dim oleReader As OleDbDataReader
        Dim strMarr As String
        Dim strTemp As String
        Dim values() As String
        Dim value As String
        ' Without a LinkedID there is no key to query by, and the CInt calls below would fail on
        ' empty text.
        If String.IsNullOrEmpty(person.LinkedID) Then
            Exit Sub
        End If
        oleCmd = conMain.CreateCommand
        ' OleDb binds ? placeholders by position, so the two parameters must be added in this
        ' order; their names play no part in matching.
        oleCmd.CommandText = "SELECT * FROM tblMR WHERE tblMR.IDIRHusb=? OR tblMR.IDIRWife=?"
        oleCmd.Parameters.AddWithValue("@IDIRHusb", CInt(person.LinkedID))
        oleCmd.Parameters.AddWithValue("@IDIRWife", CInt(person.LinkedID))

        oleReader = oleCmd.ExecuteReader
        Try
        Do While oleReader.Read
            strHusb = ""
            ' strSex holds the husband ID text here and the wife ID text later, not a sex value. A
            ' husband ID of 0 skips the row, so a wife gains nothing from a marriage recorded
            ' without a husband.
            strSex = oleReader("IDIRHusb").ToString
            If CDbl(strSex) = 0 Then
                Continue Do
            End If
            ' HusbSurname is read straight from tblMR, whereas ProcessMarriages takes the surname
            ' from the husband's people row.
            strHusb = oleReader("HusbSurname").ToString
            'pull applicable person
            If strSex = person.LinkedID Then
                strMarr = person.MarriageYear
                If strMarr = String.Empty Then
                    ' A null MarD adds an empty entry, e.g. "1850" followed by a null MarD gives
                    ' "1850 | ".
                    person.MarriageYear = IIf(IsDBNull(oleReader("MarD")), "", oleReader("MarD"))
                Else
                    person.MarriageYear = strMarr & " | " & IIf(IsDBNull(oleReader("MarD")), "", oleReader("MarD"))
                End If
            End If
            strSex = oleReader("IDIRWife")
            If CDbl(strSex) = 0 Then
                Continue Do
            End If
            If strSex = person.LinkedID Then
                strMarr = person.MarriageYear.ToString
                If strMarr = String.Empty Then
                    person.MarriageYear = IIf(IsDBNull(oleReader("MarD")), "", oleReader("MarD"))
                Else
                    person.MarriageYear = strMarr & " | " & IIf(IsDBNull(oleReader("MarD")), "", oleReader("MarD"))
                End If
                'If the opposite sex process the customized married names
                If person.Sex = "F" Then
                    strMarr = person.MarriedNames.ToString
                    If strMarr = String.Empty Then
                        person.MarriedNames = strHusb
                    ElseIf Not strMarr.Contains(strHusb) Then
                        person.MarriedNames = strMarr & " | " & strHusb
                    End If
                End If
            End If
        Loop
        Finally
            oleReader.Close()
        End Try
        ' Trim drops the trailing space that a null last MarD leaves, e.g. "1850 | " becomes "1850
        ' |".
        person.MarriageYear = person.MarriageYear.Trim

        'do the dates format
        strTemp = ""

        strTemp = person.MarriageYear
        ' Splitting on " | " turns "1850 | 1862" into two values, each passed through DisplayDate
        ' and rejoined with the same separator. Tokens that are exactly "|" are skipped; an empty
        ' token between two adjacent separators is still passed to DisplayDate.
        values = strTemp.Split(New String() {" | "}, StringSplitOptions.None)
        strTemp = String.Empty
        For Each value In values
            If value = "|" Then
                Continue For
            End If
            If strTemp = String.Empty Then
                strTemp = modDateRoutines.DisplayDate(value)
            Else
                strTemp = strTemp & " | " & modDateRoutines.DisplayDate(value)
            End If
        Next

        person.MarriageYear = strTemp

        ' Trimming keeps MarriedNames free of surrounding spaces.
        person.MarriedNames = person.MarriedNames.Trim
    End Sub


    ''' <summary>
    ''' Fills the passed Person from one tblIR record, chosen by UniqueID when set and by LinkedID
    ''' otherwise, maps it to a sync-database PersonID and then adds its marriages. It returns True
    ''' only if a record was read. With an empty LinkedID it returns False after clearing the
    ''' person's fields; database errors are rethrown.
    ''' </summary>
    Public Function GetExternalPersonByID(ByRef person As CBLPeople.Person) As Boolean Implements IExtDataAccess.GetExternalPersonByID
        'NOTE: Tables in the dataset
        '0. tblPeople
        '1. tblSources
        Dim Living As Byte
        Dim blnSuccess As Boolean = False
        Dim syncDB As New cDB_Sync
        Dim objSyncFile As cDB_Sync.SyncFile
        Dim objOleCmd As System.Data.OleDb.OleDbCommand
        Dim oleException As OleDbException
        Dim objException As Exception

        ' mSyncFileID caches the sync file for strFilePath, so this lookup runs only on the first
        ' call for this instance. A FileID of -1 means no record exists yet; after the add, the
        ' record is read back to get its assigned ID. An existing record only has its UpdateDate
        ' refreshed.
        If mSyncFileID = -1 Then
            objSyncFile = syncDB.SyncFileGet(strFilePath)
            If objSyncFile.FileID = -1 Then
                objSyncFile.SyncFileType = eFileInterfaceType.Legacy
                objSyncFile.SyncFilePath = strFilePath
                objSyncFile.UpdateDate = Now.Date
                objSyncFile.UpdatedBy = gstrUserName
                syncDB.SyncFileManage(frmMain.enmActionTypes.atAdd, objSyncFile)
                objSyncFile = syncDB.SyncFileGet(strFilePath)
            Else
                objSyncFile.UpdateDate = Now.Date
                syncDB.SyncFileManage(frmMain.enmActionTypes.atUpdate, objSyncFile)
            End If
            mSyncFileID = objSyncFile.FileID
        End If

        ' Clearing first means a lookup that finds no row leaves the person blank, with IsLiving
        ' True and PersonID Nothing, rather than keeping stale values.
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
        person.IsLiving = True
        person.PersonID = Nothing

        Dim iBirth As Integer
        Dim strChris As String
        Dim strBuried As String
        Dim iSex As Integer
        Try
            objOleCmd = conMain.CreateCommand
            ' Uses the same version choice as FillDTMgrDataSet. Each CommandText ends in "WHERE
            ' tblIR." so the column test appended below completes it.
            If mDBVersion.ToLower < "7l" Then
                objOleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                            "tblIR.Surname as Surname, tblIR.GivenName AS Given, " &
                            "tblIR.Prefix as Prefix, tblIR.Title as Suffix, " &
                            "tblIR.Gender as Sex, " &
                            "tblIR.BirthD AS BirthYear, tblIR.DeathD AS DeathYear, " &
                            "tblIR.ChrisD, tblIR.IDLRBirth, tblIR.IDLRDeath, tblIR.IDLRChris, " &
                            "tblIR.UserRef AS RefNo, tblIR.AncestralRef as AFN, '' as FSID, " &
                            "tblIR.BuriedD, tblIR.IDLRBuried, tblIR.Living " &
                            "FROM tblIR WHERE tblIR."
            ElseIf mDBVersion.ToLower < "7n" Then
                objOleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                            "tblIR.Surname as Surname, tblIR.GivenName AS Given, " &
                            "tblIR.Prefix as Prefix, tblIR.Title as Suffix, " &
                            "tblIR.Gender as Sex, '' AS MarriedNames, " &
                            "tblIR.BirthD AS BirthYear, tblIR.DeathD AS DeathYear, " &
                            "tblIR.ChrisD, tblIR.IDLRBirth, tblIR.IDLRDeath, tblIR.IDLRChris, " &
                            "tblIR.UserRef AS RefNo, tblIR.AncestralRef as AFN, tblIR.FSID as FSID, " &
                            "tblIR.BuriedD, tblIR.IDLRBuried, tblIR.Living " &
                            "FROM tblIR WHERE tblIR."
            Else
                objOleCmd.CommandText = "SELECT tblIR.ID AS UniqueID, tblIR.IDIR AS LinkedID, " &
                            "tblIR.Surname as Surname, tblIR.GivenName AS Given, " &
                            "tblIR.Prefix as Prefix, tblIR.Title as Suffix, " &
                            "tblIR.Gender as Sex, " &
                            "tblIR.BirthD AS BirthYear, tblIR.DeathD AS DeathYear, " &
                            "tblIR.ChrisD, tblIR.IDLRBirth, tblIR.IDLRDeath, tblIR.IDLRChris, " &
                            "tblIR.UserRef AS RefNo, tblIR.AncestralRef as AFN, tblFS.FSID as FSID, " &
                            "tblIR.BuriedD, tblIR.IDLRBuried, tblIR.Living " &
                            "FROM tblIR LEFT JOIN tblFS ON tblIR.IDIR = tblFS.IDIR WHERE tblIR."
            End If
            ' This check comes after the sync-file work and the field clearing, so both still
            ' happen on this path.
            If String.IsNullOrEmpty(person.LinkedID) Then
                Return False
            End If
            ' UniqueID (tblIR.ID) wins when both keys are set, e.g. UniqueID "17" with LinkedID
            ' "42" queries "tblIR.ID = ?" bound to 17.
            If Not String.IsNullOrEmpty(person.UniqueID) Then
                objOleCmd.CommandText = String.Format("{0}{1}", objOleCmd.CommandText, "ID = ?")
                objOleCmd.Parameters.AddWithValue("@ID", CInt(person.UniqueID))
            Else
                objOleCmd.CommandText = String.Format("{0}{1}", objOleCmd.CommandText, "IDIR = ?")
                objOleCmd.Parameters.AddWithValue("@IDIR", CInt(person.LinkedID))
            End If

            Dim iOleReader As OleDbDataReader
            iOleReader = objOleCmd.ExecuteReader
            ' Include stays False unless a row is read, and later decides whether marriages are
            ' processed.
            person.Include = False
            iBirth = 0
            strChris = ""
            strBuried = ""

            Do While iOleReader.Read
                ' LinkedID and UniqueID are overwritten from the row, so a lookup by UniqueID also
                ' sets the matching LinkedID. Integer.TryParse sets IDIR to 0 when the text is not
                ' a whole number.
                person.LinkedID = iOleReader("LinkedID")
                If String.IsNullOrEmpty(person.LinkedID) Then
                    person.IDIR = 0
                Else
                    Integer.TryParse(person.LinkedID, person.IDIR)
                End If
                person.UniqueID = iOleReader("UniqueID")
                person.Given = IIf(IsDBNull(iOleReader("Given")), "", iOleReader("Given"))
                person.Surname = IIf(IsDBNull(iOleReader("Surname")), "", iOleReader("Surname"))
                ' DBNull dates become empty text before DisplayDate; christening and burial dates
                ' are kept only locally, to decide their include flags.
                person.BirthYear = modDateRoutines.DisplayDate(IIf(IsDBNull(iOleReader("BirthYear")), "", iOleReader("BirthYear")))
                person.DeathYear = modDateRoutines.DisplayDate(IIf(IsDBNull(iOleReader("DeathYear")), "", iOleReader("DeathYear")))
                strChris = modDateRoutines.DisplayDate(IIf(IsDBNull(iOleReader("ChrisD")), "", iOleReader("ChrisD")))
                strBuried = modDateRoutines.DisplayDate(IIf(IsDBNull(iOleReader("BuriedD")), "", iOleReader("BuriedD")))
                person.MarriageYear = ""
                person.MarriedNames = ""
                ' Gender 0 maps to "M", 1 to "F" and any other value to "?"; ProcessMarriagesByID
                ' relies on "F".
                iSex = CInt(iOleReader("Sex"))
                If iSex = 0 Then
                    person.Sex = "M"
                ElseIf iSex = 1 Then
                    person.Sex = "F"
                Else
                    person.Sex = "?"
                End If
                person.FSID = IIf(IsDBNull(iOleReader("FSID")), "", iOleReader("FSID"))
                person.AFN = IIf(IsDBNull(iOleReader("AFN")), "", iOleReader("AFN"))
                person.RefNo = IIf(IsDBNull(iOleReader("RefNo")), "", iOleReader("RefNo"))
                person.Prefix = IIf(IsDBNull(iOleReader("Prefix")), "", iOleReader("Prefix"))
                person.Suffix = IIf(IsDBNull(iOleReader("Suffix")), "", iOleReader("Suffix"))
                ' A null Living counts as 0, and 0 means living, so IsLiving is False only for a
                ' nonzero flag.
                Living = If(IsDBNull(iOleReader("Living")), 0, CByte(iOleReader("Living")))
                If Living = 0 Then
                    person.IsLiving = True
                Else
                    person.IsLiving = False
                End If
                person.Include = True

                ' iBirth is reused for each place ID. Each event is included when it has a
                ' formatted date or a nonzero place ID, e.g. no birth date with IDLRBirth 5 still
                ' sets IncBirth True.
                iBirth = CInt(iOleReader("IDLRBirth"))
                If String.IsNullOrEmpty(person.BirthYear) And iBirth = 0 Then
                    person.IncBirth = False
                Else
                    person.IncBirth = True
                End If
                iBirth = CInt(iOleReader("IDLRChris"))
                If String.IsNullOrEmpty(strChris) And iBirth = 0 Then
                    person.IncChris = False
                Else
                    person.IncChris = True
                End If
                iBirth = CInt(iOleReader("IDLRDeath"))
                If String.IsNullOrEmpty(person.DeathYear) And iBirth = 0 Then
                    person.IncDeath = False
                Else
                    person.IncDeath = True
                End If
                iBirth = CInt(iOleReader("IDLRBuried"))
                If String.IsNullOrEmpty(strBuried) And iBirth = 0 Then
                    person.IncBuried = False
                Else
                    person.IncBuried = True
                End If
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
                ' mAdvancedExport picks the alternate ID: 1 uses RefNo and 2 uses AFN. Any other
                ' value, or an empty source field, leaves it empty.
                If mAdvancedExport = 1 And Not String.IsNullOrEmpty(person.RefNo) Then
                    person.AlternatePersonID = person.RefNo
                ElseIf mAdvancedExport = 2 And Not String.IsNullOrEmpty(person.AFN) Then
                    person.AlternatePersonID = person.AFN
                End If
                ' PersonID was reset to Nothing above, so the first row always enters this block.
                ' A positive LinkedID is looked up in this file's sync links, and a CloozID of 0
                ' becomes "-1". A LinkedID of 0 or below gives "-1" directly.
                If CDbl(person.LinkedID) > 0 And String.IsNullOrEmpty(person.PersonID) Then
                    Dim syncLinkRec As cDB_Sync.SyncLink
                    syncLinkRec = syncDB.SyncLinkGetBySyncID(mSyncFileID, person.LinkedID, cDB_Sync.eSyncRecType.Person)
                    person.PersonID = IIf(syncLinkRec.CloozID = 0, "-1", syncLinkRec.CloozID.ToString)
                ElseIf String.IsNullOrEmpty(person.PersonID) Then
                    person.PersonID = "-1"
                End If
                ' Success means at least one row was read.
                blnSuccess = True
            Loop
            iOleReader.Close()

        Catch oleException
            Throw oleException
        Catch objException
            Throw objException
        End Try

        Try
            ' Include is True only when a row was read, so marriages are added only for a person
            ' actually found. This must follow the loop because ProcessMarriagesByID uses the Sex
            ' and LinkedID set there.
            If person.Include Then
                ProcessMarriagesByID(person)
            End If
        Catch objException
            Throw objException
        End Try


        Return blnSuccess

    End Function

End Class
