''' <summary>
''' The rules of the common routines (MCommon) the jobs rest on, through the program's callers where
''' they have them: the business classes that name their parameters with FieldNameToParamName and
''' read rows back with SetToString and GetDefDate, the settings in tblSystem, the log files.
''' </summary>
Public Class CommonTests

    <Theory>
    <InlineData("ID", "@ID")>
    <InlineData("Business/Organization Name", "@Business/Organization Name")>
    <InlineData("@DocTypeIDStart", "@DocTypeIDStart")>
    Public Sub FieldNameToParamNamePutsOneAtSignBeforeTheColumn(ByVal strField As String, ByVal strExpected As String)
        ' CBLCensus.CensusLinkDataGet passes "@DocTypeIDStart" through it as well
        Assert.Equal(strExpected, FieldNameToParamName(strField))
    End Sub

    ''' <summary>The entry a census of this type keeps for one person, read as its form reads it.</summary>
    Private Shared Function CensusGet(ByVal docType As CBLDoc.DocTypeEnum, ByVal id As Integer) As ValueType
        Dim cbl As New CBLCensus
        Select Case docType
            Case CBLDoc.DocTypeEnum.dtDirectory : Return cbl.CensusSubstGet(docType, id)
            Case CBLDoc.DocTypeEnum.dtUK1881Census : Return cbl.UKCensusGet(docType, id)
            Case CBLDoc.DocTypeEnum.dtFR1851Census : Return cbl.FRCensusGet(docType, id)
            Case CBLDoc.DocTypeEnum.dtGR1819Census : Return cbl.FORCensusGet(docType, id, 0)
            Case CBLDoc.DocTypeEnum.dtCAN1901Census : Return CType(cbl.CANCensusGet(docType, id), ValueType)
            Case Else : Return CType(cbl.USCensusGet(docType, id, 0), ValueType)
        End Select
    End Function

    ''' <summary>
    ''' A census entry saved through CBLCensus.CensusUpdate, whose fill routine names each parameter
    ''' FieldNameToParamName(field) and sends it by position to the type's update query, reads back
    ''' with every field it sent in that field: a parameter out of place in the routine or the
    ''' query lands in another column.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtDirectory)>
    <InlineData(CBLDoc.DocTypeEnum.dtUK1881Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtFR1851Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtGR1819Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtCAN1901Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1880Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1850AgCensus)>
    Public Sub CensusEntrySavedByItsFillRoutineReadsBackFieldByField(ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (1, 'Lewis', 'Anne')")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblDocuments (DocumentID, DocumentTypeID) VALUES (1, " & CInt(docType) & ")")
        Dim cbl As New CBLCensus
        Dim id As Integer
        cbl.CensusLink(docType, "1", "1", "People", id)

        Dim details As ValueType = CensusGet(docType, id)
        ' the link's keys stay; CountryType of the other-country censuses is set by their forms, not read back
        Dim keys() As String = {"ID", "PersonID", "DocumentID", "DocumentTypeID", "CountryType"}
        Dim fields = details.GetType().GetFields().Where(Function(f) Not keys.Contains(f.Name)).ToList()
        For i As Integer = 0 To fields.Count - 1
            Dim t As Type = fields(i).FieldType
            Dim v As Object = If(t Is GetType(String), CObj(CStr(100 + i)), If(t Is GetType(Date), CObj(New Date(1901, 1, 1).AddDays(i)),
                              If(t Is GetType(Boolean), CObj(True), Convert.ChangeType(100 + i Mod 100, t))))
            fields(i).SetValue(details, v)
        Next
        cbl.CensusUpdate(docType, details)
        ' the fields sent under their own name (a few go under another column's name, e.g. Age as @Ages)
        Dim sent As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To gclsDAClooz.mcomCommand.Parameters.Count - 1
            sent(gclsDAClooz.mcomCommand.Parameters(i).ParameterName) = gclsDAClooz.mcomCommand.Parameters(i).Value
        Next

        Dim back As ValueType = CensusGet(docType, id)
        Dim wrong = fields.Where(Function(f) sent.ContainsKey(FieldNameToParamName(f.Name)) AndAlso Equals(sent(FieldNameToParamName(f.Name)), f.GetValue(details)) _
                                             AndAlso Not Equals(f.GetValue(details), f.GetValue(back))) _
                          .Select(Function(f) String.Format("{0}: {1} read back as {2}", f.Name, f.GetValue(details), f.GetValue(back))).ToList()
        Assert.True(sent.Count > 20, "parameters sent: " & sent.Count)
        Assert.True(wrong.Count = 0, String.Join(vbLf, wrong))
    End Sub

    <Fact>
    Public Sub NullTextsReadAsEmptyAndANullDateAsTheDefaultDate()
        TestEnv.NewDatabase()
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname) VALUES (1, 'Lewis')")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblBusiness (BusinessID, [Business/Organization Name]) VALUES (1, 'Mill')")
        Dim person As CBLPeople.Person = New CBLPeople().PersonGet(1)
        Assert.Equal("Lewis", person.Surname)
        Assert.Equal("", person.Given)
        Assert.Equal("", person.Remarks)
        Assert.Equal(New Date(1900, 1, 1), person.UpdateDate)
        Dim business As CBLBusiness.Business = New CBLBusiness().BusinessGet(1)
        Assert.Equal("Mill", business.BusinessName)
        Assert.Equal("", business.OwnerName)
        Assert.Equal(GetDefDate(), business.UpdateDate)
        ' a stored date comes back as it was stored
        gclsDAClooz.SQLExecuteNoQuery("UPDATE tblPeople SET UpdateDate = '2020-02-29 00:00:00'")
        Assert.Equal(New Date(2020, 2, 29), New CBLPeople().PersonGet(1).UpdateDate)
    End Sub

    <Theory>
    <InlineData("7", 5, "    7")>
    <InlineData("123456", 5, "123456")>
    <InlineData("3", 7, "      3")>
    <InlineData("", 5, "")>
    <InlineData(Nothing, 5, "")>
    Public Sub PaddedStrPadsLeftToTheWidth(ByVal strText As String, ByVal intWidth As Integer, ByVal strExpected As String)
        Assert.Equal(strExpected, PaddedStr(strText, intWidth))
    End Sub

    <Theory>
    <InlineData("O""Neil", "O""""Neil")>
    <InlineData("""Jack"" Smith", """""Jack"""" Smith")>
    <InlineData("Smith", "Smith")>
    <InlineData(Nothing, Nothing)>
    Public Sub QuoteDoublerDoublesEachDoubleQuote(ByVal strText As String, ByVal strExpected As String)
        Assert.Equal(strExpected, QuoteDoubler(strText))
    End Sub

    <Fact>
    Public Sub NameWithAQuoteInDoubleQuotedSqlIsStoredAsTyped()
        ' as the Legacy export builds its INSERTs: the value between double quotes, doubled
        TestEnv.NewDatabase()
        Dim strName As String = "John ""Jack"" O'Neil"
        Assert.Equal(1, gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (1, ""Smith"", """ & QuoteDoubler(strName) & """)"))
        Assert.Equal(strName, New CBLPeople().PersonGet(1).Given)
    End Sub

    <Fact>
    Public Sub SystemSettingsRoundTripThroughTheDatabaseFile()
        Dim strPath As String = TestEnv.NewDatabase()
        SystemDBInfoSet("3.48", "1/2/2020")
        SystemDBAltIDTypeSet(eIDType.RIN)
        SystemDBExtSrcIDTypeSet(3)
        SystemDBInfoSetValue("FileRootDirectory", "c:\files")
        ' closed and opened again, as File > Open does
        TestEnv.CloseDatabase()
        TestEnv.OpenDatabase()
        Dim strVersion As String = Nothing, strDate As String = Nothing
        SystemDBInfoGet(strVersion, strDate)
        Assert.Equal("3.48", strVersion)
        Assert.Equal("1/2/2020", strDate)
        Assert.Equal(eIDType.RIN, SystemDBAltIDTypeGet())
        Assert.Equal(3, SystemDBExtSrcIDTypeGet())
        Assert.Equal("c:\files", SystemDBInfoGet("FileRootDirectory"))
        ' a value set twice is stored once
        Assert.Equal(1, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblSystem WHERE [Parameter] = 'FileRootDirectory'").Rows(0)(0)))
        Assert.Null(SystemDBInfoGet("NoSuchParameter"))
        ' no primary sync file: none, and its ID is -1
        Dim strFile As String = Nothing, fileType As eFileInterfaceType
        Assert.Equal(-1, SystemDBSyncFileGet(strFile, fileType))
        Assert.Equal("None", strFile)
    End Sub

    <Fact>
    Public Sub OutputToLogAppendsInformationWarningsAndErrorsToTheLogFile()
        TestEnv.Init()
        Dim strLog As String = "CommonTests" & Guid.NewGuid().ToString("N") & ".txt"
        OutputToLog("Started.", "", eTypeLogMessage.Information, strLog)
        OutputToLog("Date too long.", "", eTypeLogMessage.Warning, strLog)
        OutputToLog("Error adding person 3.", "duplicate key", eTypeLogMessage.Error, strLog)
        Assert.Equal("Started." & vbCrLf & vbTab & "Date too long." & vbCrLf & "Error adding person 3." & vbCrLf & vbTab & "duplicate key" & vbCrLf,
                     File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, strLog)))
    End Sub

    ''' <summary>Date text as typed gives its stored code (month-name tables, modifier words).</summary>
    <Theory>
    <InlineData("15 maaliskuu 1850", "001503185000000000")>
    <InlineData("augusti 1850", "000008185000000000")>
    <InlineData("till 1860", "T00000186000000000")>
    <InlineData("8 Jun 1785-12 1788", "000806178500121788")>
    Public Sub DateTextParsesToItsCode(ByVal strDate As String, ByVal strExpected As String)
        TestEnv.NewDatabase()
        Dim strCode As String = Nothing
        modParseDate.ParseDate(strDate, strCode, 0, 0)
        Assert.Equal(strExpected, strCode)
    End Sub

    ''' <summary>A stored code shows its months and sorts on its own year; one without a first date sorts as 0.</summary>
    <Theory>
    <InlineData("000006000000071850", 3, "6-7-1850", 18500615)>
    <InlineData("001506000000071850", 1, "15 Jun-Jul 1850", 18500615)>
    <InlineData("001500000017061850", 1, "15-17 Jun 1850", 18500615)>
    <InlineData("001500000017060000", 1, "15/17 Jun", 615)>
    <InlineData("000000000017060000", 1, "", 0)>
    Public Sub CodedDateShowsItsMonthsAndSortsOnItsYear(ByVal strCode As String, ByVal intFormat As Integer, ByVal strText As String, ByVal lngKey As Long)
        TestEnv.NewDatabase()
        Dim strShown As String = Nothing, lngSort As Long = 1
        DateFormat_ = intFormat
        Try
            FormatDate(strCode, strShown, lngSort)
        Finally
            DateFormat_ = 1
        End Try
        Assert.Equal(strText, strShown)
        Assert.Equal(lngKey, lngSort)
    End Sub

    ''' <summary>A shift of a sort date (30-day months) borrows whole days and months, never leaving a day or month 00.</summary>
    <Theory>
    <InlineData(19970310, -10, 19970230)>
    <InlineData(19970120, -35, 19961215)>
    <InlineData(19970105, -365, 19951230)>
    <InlineData(19971230, 365, 19990105)>
    Public Sub SortDateShiftBorrowsWholeDaysAndMonths(ByVal lngSort As Long, ByVal lngDays As Long, ByVal lngExpected As Long)
        Assert.Equal(lngExpected, modDateRoutines.SortDatePlusSpecifiedDays(lngSort, lngDays))
    End Sub

    <Fact>
    Public Sub BeforeDateReadsWithOneSpace()
        TestEnv.NewDatabase()
        Assert.Equal(" before 1850", OnDate("before 1850", 0))
    End Sub

    <Fact>
    Public Sub PhraseGroupsTakeOnlyTheirOwnOptions()
        TestEnv.NewDatabase()
        Assert.Equal("He lived here, was ok", Conditional("He [::lived] here, [::was::is] ok", 0, 0, 0))
        Assert.Equal("he said a", Conditional("[:he] said [:a::b]", 0, 0, 0))
        Assert.Equal("buried in ashes", Conditional("[;;buried] in [;;ashes::urn]", 0, 0, 0))
    End Sub
End Class
