Imports System.Data.OleDb

''' <summary>
''' The IExtDataAccess lookups of people, sources and repositories in a Legacy family file, and the
''' writers that add or update its people (tblIR), sources (tblSR) and repositories (tblAR).
''' </summary>
Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    ' IDMR values handed out by GetNextMDIR whose tblMR row is not written yet; a failed insert
    ' leaves its IDMR here, and the next GetNextMDIR hands it out again.
    Private mMDirDeleteList As New List(Of Integer)

    ''' <summary>
    ''' The identity (autonumber) of the last row inserted on this connection.
    ''' </summary>
    Private Function LegacyIdentityGet() As Integer
        Dim cmd As New OleDbCommand("SELECT @@IDENTITY", conMain)
        Return CInt(cmd.ExecuteScalar())
    End Function

    ''' <summary>
    ''' The IDMR for a new marriage: a reserved one not yet written, else the highest in tblMR
    ''' plus one, which is then reserved until ClearMDirDeleteList.
    ''' </summary>
    Private Function GetNextMDIR() As Integer
        If mMDirDeleteList.Count > 0 Then Return mMDirDeleteList(0)
        Dim cmd As New OleDbCommand("SELECT MAX(IDMR) FROM tblMR", conMain)
        Dim maxID As Object = cmd.ExecuteScalar()
        Dim idmr As Integer = IIf(maxID Is Nothing OrElse IsDBNull(maxID), 0, maxID) + 1
        mMDirDeleteList.Add(idmr)
        Return idmr
    End Function

    ''' <summary>
    ''' Drops an IDMR from the reserved list once its tblMR row is written.
    ''' </summary>
    Private Sub ClearMDirDeleteList(ByVal idmr As Integer)
        mMDirDeleteList.Remove(idmr)
    End Sub

    ''' <summary>
    ''' The RIN for a new person: with the Legacy option UseDelIR the lowest RIN no person has,
    ''' else the highest RIN plus one.
    ''' </summary>
    Private Function GetNextIDIR() As Integer
        Dim idir As Integer = 1
        Dim cmd As New OleDbCommand("SELECT IDIR FROM tblIR WHERE IDIR > 0 ORDER BY IDIR", conMain)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        While reader.Read()
            If mbLegacyReuseRIN AndAlso CInt(reader(0)) > idir Then Exit While
            idir = CInt(reader(0)) + 1
        End While
        reader.Close()
        Return idir
    End Function

    ''' <summary>
    ''' Loads Legacy's locations (tblLR, keyed by IDLR) into the data set beside tblPeople and
    ''' tblSource.
    ''' </summary>
    Public Sub AddTblLRtoDS()
        If dsDataSet Is Nothing Then dsDataSet = New DataSet
        Dim adapter As New OleDbDataAdapter("SELECT * FROM tblLR", conMain)
        adapter.Fill(dsDataSet, "tblLR")
        dsDataSet.Tables("tblLR").PrimaryKey = New DataColumn() {dsDataSet.Tables("tblLR").Columns("IDLR")}
    End Sub

#Region "People"
    ''' <summary>
    ''' First person of tblPeople (loaded by FillDTMgrDataSet) whose column equals value; a person
    ''' with an empty UniqueID when none does.
    ''' </summary>
    Private Function GetPersonByColumn(ByVal column As String, ByVal value As String) As CBLPeople.Person
        Dim person As CBLPeople.Person
        person.UniqueID = ""
        If String.IsNullOrEmpty(value) Then Return person
        If dsDataSet Is Nothing OrElse dsDataSet.Tables("tblPeople") Is Nothing Then FillDTMgrDataSet()
        Dim drs() As DataRow = dsDataSet.Tables("tblPeople").Select(String.Format("{0} = '{1}'", column, MCommon.ApposDoubler(value)))
        If drs.Length > 0 Then
            Dim dr As DataRow = drs(0)
            person.UniqueID = dr("UniqueID").ToString
            person.LinkedID = dr("LinkedID").ToString
            Integer.TryParse(person.LinkedID, person.IDIR)
            person.Surname = dr("Surname").ToString
            person.Given = dr("Given").ToString
            person.Prefix = dr("Prefix").ToString
            person.Suffix = dr("Suffix").ToString
            person.MarriedNames = dr("MarriedNames").ToString
            person.BirthYear = dr("BirthYear").ToString
            person.MarriageYear = dr("MarriageYear").ToString
            person.DeathYear = dr("DeathYear").ToString
            person.RefNo = dr("RefNo").ToString
            person.AFN = dr("AFN").ToString
            person.FSID = dr("FSID").ToString
            Select Case dr("Sex").ToString
                Case "0"
                    person.Sex = "M"
                Case "1"
                    person.Sex = "F"
                Case Else
                    person.Sex = "?"
            End Select
        End If
        Return person
    End Function

    ''' <summary>
    ''' UniqueID is the tblIR row ID.
    ''' </summary>
    Public Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByUniqueID
        Return GetPersonByColumn("UniqueID", UniqueID)
    End Function

    ''' <summary>
    ''' LinkedID is the RIN (IDIR).
    ''' </summary>
    Public Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID
        Return GetPersonByColumn("LinkedID", LinkedID)
    End Function

    ''' <summary>
    ''' The numbered IDs are the user reference (2), the ancestral file number (3) and the
    ''' FamilySearch ID (4).
    ''' </summary>
    Public Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID2
        Return GetPersonByColumn("RefNo", LinkedID2)
    End Function

    Public Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID3
        Return GetPersonByColumn("AFN", LinkedID3)
    End Function

    Public Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID4
        Return GetPersonByColumn("FSID", LinkedID4)
    End Function

    ''' <summary>
    ''' A text as the exporters hand it, with double quotes doubled for SQL text (QuoteDoubler), as
    ''' it is stored: with single double quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return If(value, "").Replace("""""", """")
    End Function

    ''' <summary>
    ''' Legacy's Gender: 0 male, 1 female, 2 unknown.
    ''' </summary>
    Private Function LegacyGender(ByVal sex As String) As Integer
        If sex = "M" Then Return 0
        If sex = "F" Then Return 1
        Return 2
    End Function

    ''' <summary>
    ''' Writes the FamilySearch ID: before 7l there is none, before 7n it sits on tblIR, later in
    ''' tblFS.
    ''' </summary>
    Private Sub SetLegacyFSID(ByVal idir As Integer, ByVal fsid As String)
        If String.IsNullOrEmpty(fsid) OrElse mDBVersion.ToLower < "7l" Then Return
        Dim cmd As New OleDbCommand("", conMain)
        If mDBVersion.ToLower < "7n" Then
            cmd.CommandText = "UPDATE tblIR SET FSID = ? WHERE IDIR = ?"
        Else
            cmd.CommandText = "DELETE FROM tblFS WHERE IDIR = ?"
            cmd.Parameters.AddWithValue("@IDIR", idir)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO tblFS(FSID, IDIR) VALUES(?, ?)"
        End If
        cmd.Parameters.AddWithValue("@FSID", fsid)
        cmd.Parameters.AddWithValue("@IDIR", idir)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Adds the person to tblIR under a new RIN and gives back UniqueID (the row ID), LinkedID and
    ''' IDIR (the RIN) on udtPerson. Birth and death years go in as Legacy stored and sort dates; a
    ''' death date marks the person as not living.
    ''' </summary>
    Private Sub AddPersonToLegacy(ByRef udtPerson As CBLPeople.Person)
        Dim idir As Integer = GetNextIDIR()
        Dim birthSD As Integer = -99999999
        Dim deathSD As Integer = -99999999
        Dim formated As String = ""
        Dim birthD As String = ""
        Dim deathD As String = ""
        If Not String.IsNullOrEmpty(udtPerson.BirthYear) Then birthD = GetStoredDate(udtPerson.BirthYear, birthSD, formated)
        If Not String.IsNullOrEmpty(udtPerson.DeathYear) Then deathD = GetStoredDate(udtPerson.DeathYear, deathSD, formated)

        Dim cmd As New OleDbCommand("INSERT INTO tblIR(IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, BirthSD, DeathD, DeathSD, " & _
            "IDLRBirth, IDLRChris, IDLRDeath, IDLRBuried, Living, UserRef, AncestralRef, IDMRPref, IDMRParents) " & _
            "VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, 0, 0, 0, ?, ?, ?, 0, 0)", conMain)
        cmd.Parameters.AddWithValue("@IDIR", idir)
        cmd.Parameters.AddWithValue("@Surname", SqlText(udtPerson.Surname))
        cmd.Parameters.AddWithValue("@GivenName", SqlText(udtPerson.Given))
        cmd.Parameters.AddWithValue("@Prefix", SqlText(udtPerson.Prefix))
        cmd.Parameters.AddWithValue("@Title", SqlText(udtPerson.Suffix))
        cmd.Parameters.AddWithValue("@Gender", LegacyGender(udtPerson.Sex))
        cmd.Parameters.AddWithValue("@BirthD", birthD)
        cmd.Parameters.AddWithValue("@BirthSD", birthSD)
        cmd.Parameters.AddWithValue("@DeathD", deathD)
        cmd.Parameters.AddWithValue("@DeathSD", deathSD)
        cmd.Parameters.AddWithValue("@Living", IIf(deathD = "", 0, 1))
        cmd.Parameters.AddWithValue("@UserRef", SqlText(udtPerson.RefNo))
        cmd.Parameters.AddWithValue("@AncestralRef", SqlText(udtPerson.AFN))
        cmd.ExecuteNonQuery()

        udtPerson.UniqueID = LegacyIdentityGet().ToString
        udtPerson.IDIR = idir
        udtPerson.LinkedID = idir.ToString
        SetLegacyFSID(idir, udtPerson.FSID)
    End Sub

    ''' <summary>
    ''' Rewrites the names, gender and reference numbers of the tblIR row with the person's
    ''' UniqueID, and its birth and death dates where the person has them.
    ''' </summary>
    Private Sub UpdatePersonInLegacy(ByRef udtPerson As CBLPeople.Person)
        Dim cmd As New OleDbCommand("UPDATE tblIR SET Surname = ?, GivenName = ?, Prefix = ?, Title = ?, Gender = ?, UserRef = ?, AncestralRef = ? WHERE ID = ?", conMain)
        cmd.Parameters.AddWithValue("@Surname", SqlText(udtPerson.Surname))
        cmd.Parameters.AddWithValue("@GivenName", SqlText(udtPerson.Given))
        cmd.Parameters.AddWithValue("@Prefix", SqlText(udtPerson.Prefix))
        cmd.Parameters.AddWithValue("@Title", SqlText(udtPerson.Suffix))
        cmd.Parameters.AddWithValue("@Gender", LegacyGender(udtPerson.Sex))
        cmd.Parameters.AddWithValue("@UserRef", SqlText(udtPerson.RefNo))
        cmd.Parameters.AddWithValue("@AncestralRef", SqlText(udtPerson.AFN))
        cmd.Parameters.AddWithValue("@ID", CInt(udtPerson.UniqueID))
        cmd.ExecuteNonQuery()

        Dim sortdate As Integer = -99999999
        Dim formated As String = ""
        For Each evt As String In New String() {"Birth", "Death"}
            Dim year As String = IIf(evt = "Birth", udtPerson.BirthYear, udtPerson.DeathYear)
            If String.IsNullOrEmpty(year) Then Continue For
            sortdate = -99999999
            Dim stored As String = GetStoredDate(year, sortdate, formated)
            cmd = New OleDbCommand(String.Format("UPDATE tblIR SET {0}D = ?, {0}SD = ? WHERE ID = ?", evt), conMain)
            cmd.Parameters.AddWithValue("@D", stored)
            cmd.Parameters.AddWithValue("@SD", sortdate)
            cmd.Parameters.AddWithValue("@ID", CInt(udtPerson.UniqueID))
            cmd.ExecuteNonQuery()
        Next

        Dim idir As Integer
        If Integer.TryParse(udtPerson.LinkedID, idir) Then SetLegacyFSID(idir, udtPerson.FSID)
    End Sub
#End Region

#Region "Sources and repositories"
    ''' <summary>
    ''' One repository of tblAR; IDAR 0 when idar is below 1 or has no row.
    ''' </summary>
    Public Function GetRepositoryByID(ByVal idar As Integer) As CBLDoc.Repository Implements IExtDataAccess.GetRepositoryByID
        Return GetLegacyRepository("IDAR", idar)
    End Function

    Private Function GetLegacyRepository(ByVal column As String, ByVal value As Object) As CBLDoc.Repository
        Dim repos As CBLDoc.Repository
        mcblDoc.RepositoryClear(repos)
        If column = "IDAR" AndAlso CInt(value) < 1 Then Return repos
        Dim cmd As New OleDbCommand(String.Format("SELECT * FROM tblAR WHERE {0} = ?", column), conMain)
        cmd.Parameters.AddWithValue("@" & column, value)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        If reader.Read() Then
            repos.IDAR = CInt(reader("IDAR"))
            repos.AddrName = reader("AddrName").ToString
            repos.Address1 = reader("Address1").ToString
            repos.Address2 = reader("Address2").ToString
            repos.City = reader("City").ToString
            repos.State = reader("State").ToString
            repos.ZipCode = reader("ZipCode").ToString
            repos.Country = reader("Country").ToString
            repos.Phone1 = reader("Phone1").ToString
            repos.Phone2 = reader("Phone2").ToString
            repos.Email = reader("Email").ToString
            repos.HomePage = reader("HomePage").ToString
            repos.AddrNotes = reader("AddrNotes").ToString
        End If
        reader.Close()
        Return repos
    End Function

    ''' <summary>
    ''' Finds the Legacy repository by its ID (repos.ExtID, when above -1) or else by its name, and
    ''' copies it into repos. True when found.
    ''' </summary>
    Public Function GetExternalRepositoryByName(ByRef repos As CBLDoc.Repository) As Boolean Implements IExtDataAccess.GetExternalRepositoryByName
        Dim found As CBLDoc.Repository
        If repos.ExtID > -1 Then
            found = GetLegacyRepository("IDAR", repos.ExtID)
        Else
            found = GetLegacyRepository("AddrName", If(repos.AddrName, ""))
        End If
        found.ExtID = repos.ExtID
        repos = found
        Return repos.IDAR > 0
    End Function

    ''' <summary>
    ''' Finds the Legacy source whose IDSR is source.LegacyID and copies its fields into source.
    ''' True when found.
    ''' </summary>
    Public Function GetExternalSourceByID(ByRef source As CBLDoc.Source) As Boolean Implements IExtDataAccess.GetExternalSourceByID
        If source.LegacyID < 1 Then Return False
        If dsDataSet Is Nothing OrElse dsDataSet.Tables("tblSource") Is Nothing Then FillDTMgrDataSet()
        Dim found As CBLDoc.Source = GetSourceBySrcID(CStr(source.LegacyID))
        source.SourceID = found.SourceID
        source.SourceTitle = found.SourceTitle
        source.SourceLabel = found.SourceLabel
        source.BulkCapture = found.BulkCapture
        source.IDAR = found.IDAR
        source.tAuthor = found.tAuthor
        source.tRepository = found.tRepository
        source.tPublisher = found.tPublisher
        source.LegacySrcTitle = found.SourceTitle
        source.LegacySrcAuthor = found.tAuthor
        source.LegacySrcPubl = found.tPublisher
        source.LegacySrcName = found.SourceLabel
        Return source.SourceID > 0
    End Function

    ''' <summary>
    ''' Adds the repository to tblAR and returns its new IDAR.
    ''' </summary>
    Private Function AddRespositoryToLegacy(ByVal repos As CBLDoc.Repository) As Integer
        Dim cmd As New OleDbCommand("INSERT INTO tblAR(AddrName, Address1, Address2, City, State, ZipCode, Country, Phone1, Phone2, Email, HomePage, AddrNotes) " & _
            "VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", conMain)
        cmd.Parameters.AddWithValue("@AddrName", If(repos.AddrName, ""))
        cmd.Parameters.AddWithValue("@Address1", If(repos.Address1, ""))
        cmd.Parameters.AddWithValue("@Address2", If(repos.Address2, ""))
        cmd.Parameters.AddWithValue("@City", If(repos.City, ""))
        cmd.Parameters.AddWithValue("@State", If(repos.State, ""))
        cmd.Parameters.AddWithValue("@ZipCode", If(repos.ZipCode, ""))
        cmd.Parameters.AddWithValue("@Country", If(repos.Country, ""))
        cmd.Parameters.AddWithValue("@Phone1", If(repos.Phone1, ""))
        cmd.Parameters.AddWithValue("@Phone2", If(repos.Phone2, ""))
        cmd.Parameters.AddWithValue("@Email", If(repos.Email, ""))
        cmd.Parameters.AddWithValue("@HomePage", If(repos.HomePage, ""))
        cmd.Parameters.AddWithValue("@AddrNotes", If(repos.AddrNotes, ""))
        cmd.ExecuteNonQuery()
        Return LegacyIdentityGet()
    End Function

    ''' <summary>
    ''' Parameters of a tblSR row in the order SrcName, SrcTitle, SrcAuthor, SrcPubl, SrcNote,
    ''' SrcCallNum, FilingRef, IDST, then SrcRollNum and SrcMPub for files of version 6 or lower.
    ''' </summary>
    Private Function LegacySourceColumns(ByVal cmd As OleDbCommand, ByVal udtSource As CBLDoc.Source) As String
        cmd.Parameters.AddWithValue("@SrcName", SqlText(udtSource.SourceLabel))
        cmd.Parameters.AddWithValue("@SrcTitle", SqlText(udtSource.SourceTitle))
        cmd.Parameters.AddWithValue("@SrcAuthor", If(udtSource.LegacySrcAuthor, ""))
        cmd.Parameters.AddWithValue("@SrcPubl", If(udtSource.LegacySrcPubl, ""))
        cmd.Parameters.AddWithValue("@SrcNote", SqlText(udtSource.SrcNote))
        cmd.Parameters.AddWithValue("@SrcCallNum", SqlText(udtSource.SrcCallNum))
        cmd.Parameters.AddWithValue("@FilingRef", SqlText(udtSource.FilingRef))
        cmd.Parameters.AddWithValue("@IDST", GetSourceTypeIndex(If(udtSource.LegacySrcType, ""), udtSource.SourceTitle))
        If mDBMajorVersion > 6 Then Return "SrcName, SrcTitle, SrcAuthor, SrcPubl, SrcNote, SrcCallNum, FilingRef, IDST"
        cmd.Parameters.AddWithValue("@SrcRollNum", SqlText(udtSource.SrcRollNum))
        cmd.Parameters.AddWithValue("@SrcMPub", SqlText(udtSource.SrcMPub))
        Return "SrcName, SrcTitle, SrcAuthor, SrcPubl, SrcNote, SrcCallNum, FilingRef, IDST, SrcRollNum, SrcMPub"
    End Function

    ''' <summary>
    ''' Adds the source to tblSR under the Legacy repository in udtSource.IDAR, with an empty source
    ''' text as GetSourceByIDSR reads it, and gives back its new IDSR in LegacyID and LegacyIDSR.
    ''' </summary>
    Private Sub AddSourceToLegacy(ByRef udtSource As CBLDoc.Source)
        Dim cmd As New OleDbCommand("", conMain)
        Dim columns As String = LegacySourceColumns(cmd, udtSource)
        cmd.Parameters.AddWithValue("@IDAR", udtSource.IDAR)
        cmd.CommandText = String.Format("INSERT INTO tblSR({0}, IDAR, SrcText) VALUES({1}, '')", columns, String.Join(", ", Enumerable.Repeat("?", cmd.Parameters.Count)))
        cmd.ExecuteNonQuery()
        udtSource.LegacyID = LegacyIdentityGet()
        udtSource.LegacyIDSR = udtSource.LegacyID
    End Sub

    ''' <summary>
    ''' Adds a source from this database with its repository: udtSource.IDAR names the repository
    ''' here; the Legacy repository of the same name is used, or the repository is added. Gives
    ''' back the new IDSR in LegacyID and LegacyIDSR.
    ''' </summary>
    Private Sub AddSourceReposToLegacy(ByRef udtSource As CBLDoc.Source)
        Dim legacySource As CBLDoc.Source = udtSource
        legacySource.IDAR = 0
        If udtSource.IDAR > 0 Then
            Dim repos As CBLDoc.Repository = mcblDoc.ReposGet(udtSource.IDAR)
            repos.ExtID = -1
            If GetExternalRepositoryByName(repos) Then
                legacySource.IDAR = repos.IDAR
            Else
                legacySource.IDAR = AddRespositoryToLegacy(mcblDoc.ReposGet(udtSource.IDAR))
            End If
        End If
        AddSourceToLegacy(legacySource)
        udtSource.LegacyID = legacySource.LegacyID
        udtSource.LegacyIDSR = legacySource.LegacyIDSR
    End Sub

    ''' <summary>
    ''' Rewrites the text fields and type of the tblSR row whose IDSR is udtSource.LegacyID; its
    ''' repository stays.
    ''' </summary>
    Private Sub UpdateSourceInLegacy(ByRef udtSource As CBLDoc.Source)
        Dim cmd As New OleDbCommand("", conMain)
        Dim columns As String = LegacySourceColumns(cmd, udtSource)
        cmd.Parameters.AddWithValue("@IDSR", udtSource.LegacyID)
        cmd.CommandText = String.Format("UPDATE tblSR SET {0} = ? WHERE IDSR = ?", columns.Replace(", ", " = ?, "))
        cmd.ExecuteNonQuery()
    End Sub
#End Region

End Class
