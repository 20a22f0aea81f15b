''' <summary>
''' The Jet engine's replacement (stubs/OleDb*.vb) as the program reaches it: through its wrapper
''' COLEDBDataAccess and the upgrade code's cDBUpgrade, on a new database file made from the template.
''' </summary>
Public Class JetTests

    ''' <summary>Rows the dialect cases read: people, a repository, links, images, source types, sources, documents.</summary>
    Private Shared ReadOnly Rows As String() = {
        "INSERT INTO tblPeople (PersonID, Surname, Given, Prefix, Suffix) VALUES (1, 'Lewis', 'Anne', 'Dr', 'Jr')",
        "INSERT INTO tblPeople (PersonID, Surname, Given, Prefix, Suffix) VALUES (2, 'Phillips', 'John', NULL, '')",
        "INSERT INTO tblAR (IDAR, AddrName, City, State, Country) VALUES (1, 'Archives', 'Toronto', NULL, 'Canada')",
        "INSERT INTO tblBusinessFileLink (ID, BusinessID, DocumentID) VALUES (1, 1, 10)",
        "INSERT INTO tblBusinessFileLink (ID, BusinessID, DocumentID) VALUES (2, 2, 10)",
        "INSERT INTO tblPhotoFiles (PhotoFileID, [File]) VALUES (1, 'c:\img\mill.jpeg')",
        "INSERT INTO tblPhotoFiles (PhotoFileID, [File]) VALUES (2, 'c:\img\mill.jpg')",
        "INSERT INTO tblPhotoFiles (PhotoFileID, [File]) VALUES (3, NULL)",
        "INSERT INTO tblST (IDST, SrcType) VALUES (1, 'Vital records')",
        "INSERT INTO tblST (IDST, SrcType) VALUES (2, 'Census returns')",
        "INSERT INTO tblSource (SourceID, DigitalFile) VALUES (1, 'http://example.org/a')",
        "INSERT INTO tblSource (SourceID, DigitalFile) VALUES (2, 'c:\a.pdf')",
        "INSERT INTO tblCities (CityID, City) VALUES (1, 'Toronto')",
        "INSERT INTO tblCities (CityID, City) VALUES (2, 'Halifax')",
        "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, CityID, [Year]) VALUES (10, 6, 1, '1899')",
        "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, CityID, [Year]) VALUES (11, 7, 2, '1901')",
        "INSERT INTO tblPeopleFileLinkCensusSubst (ID, PersonID, DocumentID, DocumentTypeID) VALUES (1, 1, 10, 6)",
        "INSERT INTO tblPeopleFileLinkCensusSubst (ID, PersonID, DocumentID, DocumentTypeID) VALUES (2, 2, 10, 6)"}

    ''' <summary>
    ''' Each dialect case gets the same fresh database holding the Rows, so its expected text
    ''' depends only on its own statement and these rows.
    ''' </summary>
    Private Shared Sub NewDatabaseWithRows()
        TestEnv.NewDatabase()
        For Each strSQL As String In Rows
            ' Each INSERT must report exactly one row touched, so a row that fails to go in stops
            ' the test here instead of showing up later as a wrong result.
            Assert.Equal(1, gclsDAClooz.SQLExecuteNoQuery(strSQL))
        Next
    End Sub

    ''' <summary>A parameter as the callers make one (the program's OleDbParameter).</summary>
    Private Shared Function Param(ByVal strName As String, ByVal value As Object) As Object
        ' The parameter comes from the wrapper's own command, so it has the type the program's
        ' callers put in the ArrayList they pass to SPExecute.
        Dim p = gclsDAClooz.mcomCommand.CreateParameter()
        p.ParameterName = strName
        p.Value = value
        Return p
    End Function

    ''' <summary>A table as text: cells joined by ",", rows by "|", Null as "null".</summary>
    Private Shared Function Text(ByVal dt As DataTable) As String
        ' For example, rows (1, "Dr") and (2, Null) become "1,Dr|2,null", and an empty table
        ' becomes an empty string.
        Return String.Join("|", dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(o) If(IsDBNull(o), "null", CStr(o))))))
    End Function

    ''' <summary>
    ''' Statements as the code builds them (the file named in each case). A SELECT is read in the
    ''' columns its caller reads (all when none are named); another statement runs as the code runs
    ''' it, and the rows it touched are read back.
    ''' </summary>
    <Theory>
    <InlineData("cCloozDataAccess.vb: IIf, ! qualifiers, + concatenation, FROM(table)", "SELECT *, PersonID as UniqueID, PersonID as LinkedID, IIf([tblPeople]![Prefix]>'',[tblPeople]![Prefix]+' ','')+[tblPeople]![Given]+IIf([tblPeople]![Suffix]>'',', '+[tblPeople]![Suffix],'') AS GivenT FROM(tblPeople) ORDER BY Surname, Given",
                "GivenT,UniqueID", "Dr Anne, Jr,1|John,2")>
    <InlineData("CBLDictionary.vb: & with Null, SPACE, TRIM", "SELECT tblAR.IDAR, TRIM([AddrName] & SPACE(2) & [City] & SPACE(2) & [State] & SPACE(2) & [Country]) AS Repository FROM(tblAR) ORDER BY TRIM([AddrName] & SPACE(2) & [City] & SPACE(2) & [State] & SPACE(2) & [Country]);",
                "", "1,Archives  Toronto    Canada")>
    <InlineData("MDelete.vb: DELETE *", "DELETE * FROM tblBusinessFileLink WHERE BusinessID=1",
                "SELECT BusinessID FROM tblBusinessFileLink", "2")>
    <InlineData("frmDBUpgrade.QueryTexts.vb: IIf, Len, Right$, UCase$ in an UPDATE", "UPDATE tblPhotoFiles SET tblPhotoFiles.FileType = 'Picture' WHERE (IIf((Len([tblPhotoFiles]![File])>5),Right$(UCase$([tblPhotoFiles]![File]),5),'')='.JPEG')",
                "SELECT PhotoFileID, FileType FROM tblPhotoFiles ORDER BY PhotoFileID", "1,Picture|2,null|3,null")>
    <InlineData("frmDBUpgrade.Upgrade317To328.vb: UCASE, LEFT, a double-quoted string", "UPDATE tblSource SET [URL] = [DigitalFile] WHERE UCASE(LEFT(DigitalFile, 5))=""HTTP:"";",
                "SELECT SourceID, URL FROM tblSource ORDER BY SourceID", "1,http://example.org/a|2,null")>
    <InlineData("cLegacyDataAccess.TypesEventsAndReaders.vb: LIKE with %, double quotes", "SELECT tblST.IDST FROM tblST WHERE UCASE(tblST.SrcType) LIKE ""%CENSUS%""",
                "", "2")>
    <InlineData("CBLCommon.vb: a saved query joined as a table, DISTINCT", "SELECT DISTINCT pfl.DocumentTypeID AS DocumentTypeID, d.* FROM qryDocumentsCensusSubstGetAll d INNER JOIN tblPeopleFileLinkCensusSubst pfl ON d.DocumentID = pfl.DocumentID WHERE pfl.DocumentTypeID = 6",
                "DocumentTypeID,DocumentID,City,Year", "6,10,Toronto,1899")>
    <InlineData("frmReport.SelectedDataGet.vb: IN (SELECT DISTINCT ...)", "Select * from tblCities where CityID IN (Select DISTINCT CityID from tblDocuments WHERE DocumentTypeID IN (7)) Order By City",
                "", "2,Halifax")>
    <InlineData("text compared without case, as Jet does", "SELECT PersonID FROM tblPeople WHERE Surname = 'LEWIS' AND Given IN ('anne', 'x')",
                "", "1")>
    Public Sub JetSqlOfTheCodeRunsAsJetRanIt(ByVal what As String, ByVal strSQL As String, ByVal strRead As String, ByVal strExpected As String)
        NewDatabaseWithRows()
        Dim dt As DataTable
        ' The statement's first word picks the path. A SELECT is read from the first table
        ' SQLExecute returns. Any other statement must touch at least one row and is then checked
        ' through the query in strRead.
        If strSQL.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
            dt = gclsDAClooz.SQLExecute(strSQL).Tables(0)
            ' ToTable(False, names) keeps only the named columns, in that order, without merging
            ' duplicate rows. So "GivenT,UniqueID" cuts the SELECT * result down to two cells per
            ' row, giving "Dr Anne, Jr,1|John,2".
            If strRead <> "" Then dt = dt.DefaultView.ToTable(False, strRead.Split(","c))
        Else
            Assert.True(gclsDAClooz.SQLExecuteNoQuery(strSQL) > 0, what)
            ' For a statement that is not a SELECT, strRead holds the read-back query, so such a
            ' case needs a non-empty strRead.
            dt = TestEnv.Query(strRead)
        End If
        ' In the MDelete case the link for business 1 is deleted, so only the row with BusinessID
        ' 2 is left and the text is "2".
        Assert.Equal(strExpected, Text(dt))
    End Sub

    ''' <summary>
    ''' Rebuilds a saved query as the upgrade code does, then runs it by name through the wrapper.
    ''' </summary>
    <Fact>
    Public Sub SavedQueryFromTheUpgradeTextRunsByNameWithParametersByPosition()
        TestEnv.NewDatabase()
        ' There are three links, and only one matches the three parameter values in the order they
        ' are bound. The (3, 2, 1) row catches a binding that reverses that order.
        For Each strValues As String In {"1, 2, 3", "3, 2, 1", "1, 2, 4"}
            gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblSyncRecLink (SyncFileID, CloozRecType, CloozID) VALUES (" & strValues & ")")
        Next
        ' as frmDBUpgrade's step 3.30 replaces it
        Dim clsUpgrade As New cDBUpgrade
        ' cDBUpgrade works on the wrapper's open connection, so the query it adds is visible to
        ' the later SPExecute calls on gclsDAClooz.
        clsUpgrade.Init(gclsDAClooz.Connection)
        ' The old query of that name is deleted before a query with the same name is added.
        clsUpgrade.DeleteQuery("qrySyncRecLinkGetByCloozID")
        clsUpgrade.AddQuery("qrySyncRecLinkGetByCloozID", "[@SyncFileID] INT, [@CloozRecType] INT, [@CloozID] INT",
            "SELECT tblSyncRecLink.* FROM tblSyncRecLink WHERE ((((tblSyncRecLink.SyncFileID)=[@SyncFileID]) AND (tblSyncRecLink.CloozRecType = [@CloozRecType])) AND ((tblSyncRecLink.CloozID)=[@CloozID]))")

        ' names the query does not use: only the order binds
        Dim prms As New ArrayList From {Param("@c", 1), Param("@b", 2), Param("@a", 3)}
        ' Parameters bind by position: @c=1 goes to SyncFileID, @b=2 to CloozRecType and @a=3 to
        ' CloozID. Binding in name order (@a, @b, @c) would instead match the (3, 2, 1) row.
        Dim ds As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetByCloozID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prms)
        ' Only these three columns are compared, in a fixed order, so any other columns of
        ' tblSyncRecLink do not affect the text.
        Assert.Equal("1,2,3", Text(ds.Tables(0).DefaultView.ToTable(False, "SyncFileID", "CloozRecType", "CloozID")))

        ' a query with a parameter left out is refused, as Jet refused it
        Dim ex = Assert.ThrowsAny(Of Common.DbException)(Sub() gclsDAClooz.SPExecute("qrySyncRecLinkGetByCloozID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery,
                                                                                     New ArrayList From {Param("@a", 1)}))
        ' The failure is checked by its message text, so the exception must be a DbException whose
        ' message contains this wording.
        Assert.Contains("No value given", ex.Message)
    End Sub

    <Fact>
    Public Sub ValuesComeBackAsTheTypesTheCallersConvert()
        TestEnv.NewDatabase()
        ' A 29 February date with a time of day checks that the leap day and the hours, minutes
        ' and seconds all survive the round trip.
        Dim datUpdate As New Date(2020, 2, 29, 13, 45, 10)
        Dim abytThumb As Byte() = {0, 1, 2, 255}
        ' The command uses "?" placeholders, which take their values in the order they are added,
        ' so the loop's order must match the column list.
        Dim cmd = gclsDAClooz.Connection.CreateCommand()
        cmd.CommandText = "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, Head, [All], Thumbnail, UpdateDate, [Year]) VALUES (?, ?, ?, ?, ?, ?, ?)"
        ' The last value, DBNull, leaves Year empty, so the check below can confirm that its
        ' column type is still String when no value is stored.
        For Each v As Object In {7, 6, True, False, abytThumb, datUpdate, DBNull.Value}
            cmd.Parameters.AddWithValue("@p", v)
        Next
        Assert.Equal(1, cmd.ExecuteNonQuery())

        ' as CBLDoc.DocumentGet reads the document
        Dim row As DataRow = CType(gclsDAClooz.SPExecute("qryDocumentsGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery,
                                                         New ArrayList From {Param("@DocumentID", 7)}), DataSet).Tables(0).Rows(0)
        ' IsType checks the exact type, so an ID that came back as any other integer type would
        ' fail here.
        Assert.IsType(Of Integer)(row("DocumentID"))
        Assert.IsType(Of Integer)(row("DocumentTypeID"))
        Assert.Equal(True, row("Head"))
        Assert.Equal(False, row("All"))
        ' Assert.Equal compares the arrays element by element, so all four bytes, including 0 and
        ' 255, must come back unchanged.
        Assert.Equal(abytThumb, row("Thumbnail"))
        Assert.Equal(datUpdate, row("UpdateDate"))
        Assert.Equal(DBNull.Value, row("Year"))
        ' The column type is taken from the table's schema, because a Null cell carries no type of
        ' its own.
        Assert.Equal(GetType(String), row.Table.Columns("Year").DataType)
        ' a count, as MaxIDGet and the Find dialog read it
        Assert.IsType(Of Integer)(gclsDAClooz.SQLExecuteScalar("SELECT COUNT(*) FROM tblDocuments WHERE Head"))
    End Sub

    ''' <summary>
    ''' A duplicate key must fail in the same way both through CBLPeople and through the wrapper's
    ''' own SQLExecuteNoQuery.
    ''' </summary>
    <Fact>
    Public Sub DuplicateInsertRaisesTheErrorCodeTheCallersTest()
        TestEnv.NewDatabase()
        Dim clsPeople As New CBLPeople
        Dim p As CBLPeople.Person = Nothing
        ' PersonClear fills in the structure before the few fields set on the next line.
        clsPeople.PersonClear(p)
        p.PersonID = 1 : p.Surname = "Lewis" : p.AlternatePersonID = "A1" : p.UpdateDate = GetDefDate()
        clsPeople.PersonAdd(p)
        ' the same ID again
        Dim ex = Assert.ThrowsAny(Of Common.DbException)(Sub() clsPeople.PersonAdd(p))
        ' ErrorCode is compared as a plain number, so the exception must carry exactly this value.
        Assert.Equal(-2147467259, ex.ErrorCode)
        ' SQLExecuteNoQuery rolls back and rethrows that code
        Assert.Equal(-2147467259, Assert.ThrowsAny(Of Common.DbException)(Sub() gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname) VALUES (1, 'Again')")).ErrorCode)
        ' The refused insert leaves the first row as it was, so the surname is still "Lewis" and
        ' not "Again".
        Assert.Equal("Lewis", CStr(gclsDAClooz.SQLExecuteScalar("SELECT Surname FROM tblPeople WHERE PersonID = 1")))
    End Sub

    <Fact>
    Public Sub FileCanBeDeletedRightAfterClose()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "gone.cdb")
        ' The test works on a copy of the template in its own temporary folder, so it deletes
        ' nothing that other tests use.
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        Dim clsDA As New COLEDBDataAccess
        ' a Jet connection string with a backslash path, as the code builds it
        clsDA.ConnectionOpen(clsDA(strPath.Replace("/", "\")))
        Assert.Equal(1, clsDA.SQLExecuteNoQuery("INSERT INTO tblCities (CityID, City) VALUES (1, 'Toronto')"))
        ' The reader is opened and read so that the file has been in real use before it is closed.
        Dim rdr As Common.DbDataReader = clsDA.SPExecute("qryCitiesGetAll", COLEDBDataAccess.CommandExecuteEnum.enmExecuteReader)
        Assert.True(rdr.Read())
        ' The reader is closed first and the connection second, and the delete comes straight
        ' after both.
        rdr.Close()
        clsDA.ConnectionClose()
        ' The delete must succeed right after ConnectionClose, with no wait in between, and the
        ' next line confirms that the file is gone.
        File.Delete(strPath)
        Assert.False(File.Exists(strPath))
    End Sub
End Class
