' Stand-in for the Crystal Reports viewer. The report renderer and the report definitions
' (Reports\*.rpt) are not part of this program, so this plain viewer shows each report's rows: the
' program's own saved queries (qryReport* and the others named below) compute them from the
' record or the selection, one grid per table, with Print (through a print preview) and Close.
Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' The form gathers every table of one report into mdsReport and then shows them as tabs and prints
''' them. Each public Show method fetches its rows through QueryTable, SavedQueryTable or
''' gclsDAClooz, narrows and orders them in memory with RowsIn, RowsEqual and SortedRows, and adds
''' them with AddRecord (one record as Field/Value rows) or AddTable (a list). It ends with
''' ShowTables, which opens the form modally. The print handlers walk the same mdsReport, keeping
''' their place across pages in the mintPrint* fields.
''' </summary>
Public Class frmReportView

    ''' <summary>Which links of a document the census report lists.</summary>
    Public Enum ReportTypeEnum
        Person = 1
        Business = 2
        Both = 3
    End Enum

    ''' <summary>
    ''' The single-record header of a document; the caller's DocumentID is the only value.
    ''' </summary>
    Private Const DOCUMENT_SQL As String = "SELECT tblDocuments.DocumentID, tblDocumentType.DocumentType, tblDocuments.PersonalFileID, " & _
        "tblDocuments.[Year], tblDocuments.[Roll#], tblDocuments.ED, tblDocuments.SD, tblStreet.StreetNo, tblStreet.Street, tblCities.City, " & _
        "tblTownship.Township, tblCounty.County, tblState.State, tblCountry.Country, tblDocuments.Description " & _
        "FROM ((((((tblDocuments LEFT JOIN tblDocumentType ON tblDocuments.DocumentTypeID = tblDocumentType.DocumentTypeID) " & _
        "LEFT JOIN tblStreet ON tblDocuments.StreetID = tblStreet.StreetID) LEFT JOIN tblCities ON tblDocuments.CityID = tblCities.CityID) " & _
        "LEFT JOIN tblTownship ON tblDocuments.TownshipID = tblTownship.TownshipID) LEFT JOIN tblCounty ON tblDocuments.CountyID = tblCounty.CountyID) " & _
        "LEFT JOIN tblState ON tblDocuments.StateID = tblState.StateID) LEFT JOIN tblCountry ON tblDocuments.CountryID = tblCountry.CountryID " & _
        "WHERE tblDocuments.DocumentID = ?"

    ''' <summary>
    ''' Lists the documents whose TitleID equals the one parameter, which ShowSourceReport passes as
    ''' the SourceID. The LEFT JOIN keeps a document that has no type row, leaving its DocumentType
    ''' empty.
    ''' </summary>
    Private Const SOURCE_DOCUMENTS_SQL As String = "SELECT tblDocuments.DocumentID, tblDocumentType.DocumentType, tblDocuments.PersonalFileID, " & _
        "tblDocuments.[Year], tblDocuments.Description FROM tblDocuments LEFT JOIN tblDocumentType ON tblDocuments.DocumentTypeID = tblDocumentType.DocumentTypeID " & _
        "WHERE tblDocuments.TitleID = ? ORDER BY tblDocuments.DocumentID"

    ' The lists of the "All ..." and "Selected ..." reports, each document with its linked people.
    Private Const CENSUS_LIST_SQL As String = "SELECT q.*, tblPeople.Surname, tblPeople.Given FROM qryReportCensus AS q " & _
        "LEFT JOIN tblPeople ON q.PersonID = tblPeople.PersonID"
    ''' <summary>
    ''' Going through the link table yields one row per linked person, so a document linked to three
    ''' people appears three times. A document with no link still appears once, with Surname and
    ''' Given empty.
    ''' </summary>
    Private Const SUBST_LIST_SQL As String = "SELECT q.*, tblPeople.Surname, tblPeople.Given FROM (qryReportSubst AS q " & _
        "LEFT JOIN tblPeopleFileLinkCensusSubst AS pfl ON q.DocumentID = pfl.DocumentID) LEFT JOIN tblPeople ON pfl.PersonID = tblPeople.PersonID"
    ''' <summary>
    ''' Same shape as SUBST_LIST_SQL, with the document link table joined to the document report
    ''' query.
    ''' </summary>
    Private Const DOCUMENT_LIST_SQL As String = "SELECT q.*, tblPeople.Surname, tblPeople.Given FROM (qryReportDoc AS q " & _
        "LEFT JOIN tblPeopleFileLinkDocument AS pfl ON q.DocumentID = pfl.DocumentID) LEFT JOIN tblPeople ON pfl.PersonID = tblPeople.PersonID"
    ''' <summary>
    ''' Same shape again, using the building query and tblPeopleFileLink; FamilyTable uses it for
    ''' the Buildings branch.
    ''' </summary>
    Private Const BUILDING_LIST_SQL As String = "SELECT q.*, tblPeople.Surname, tblPeople.Given FROM (qryReportBuildingAll AS q " & _
        "LEFT JOIN tblPeopleFileLink AS pfl ON q.DocumentID = pfl.DocumentID) LEFT JOIN tblPeople ON pfl.PersonID = tblPeople.PersonID"

    ''' <summary>
    ''' Holds every table of the report in tab and print order. AddRecord and AddTable append to it,
    ''' and ShowTables and PrintPage read it. Nothing in this form clears it, so ShowTables also
    ''' shows tables added by an earlier call on the same instance.
    ''' </summary>
    Private mdsReport As New DataSet
    ''' <summary>
    ''' These three fields and mblnPrintTitle are the print cursor. They record the table, the row
    ''' and the first column of the band where the next PrintPage call resumes, and whether the
    ''' title still has to be drawn.
    ''' </summary>
    Private mintPrintTable As Integer
    Private mintPrintRow As Integer
    Private mintPrintColumn As Integer
    Private mblnPrintTitle As Boolean

#Region "Reports"

    ''' <summary>
    ''' A list report of frmReport (all people, all businesses): Report.Query gives the rows.
    ''' </summary>
    Public Sub ShowReport(ByVal Report As frmReport.Report)
        ' A report with no query stops here with a message, before any table is added or the form
        ' is shown.
        If String.IsNullOrEmpty(Report.Query) Then
            MsgBox("Please select a report.", MsgBoxStyle.Critical, "Reports")
            Return
        End If
        Dim dt As DataTable = gclsDAClooz.SQLExecute(Report.Query).Tables(0)
        ' Report.ID 2 names the tab Businesses; any other ID names it People.
        dt.TableName = IIf(Report.ID = 2, "Businesses", "People")
        AddTable(dt)
        ShowTables(Report.ReportTitle, Report.Name)
    End Sub

    ''' <summary>
    ''' One person with the documents the person is linked to; Primary keeps the documents where the
    ''' person is the primary one. AltIDItem 1 to 4 shows the prime external file's ID (SyncID to
    ''' SyncID4) as the alternate ID.
    ''' </summary>
    Public Sub ShowPersonReport(ByVal PersonID As Integer, ByVal Primary As Boolean, ByVal AltIDItem As Integer)
        ' The person record is added first so it becomes the first tab. ApplySyncIDs must run
        ' before AddRecord, because AddRecord copies the values as text at that moment.
        Dim dtPerson As DataTable = QueryTable("Person", "SELECT * FROM qryReportPeople WHERE PersonID = ?", PersonID)
        ApplySyncIDs(dtPerson, "PersonID", "AlternatePersonID", AltIDItem, cDB_Sync.eSyncRecType.Person)
        AddRecord(dtPerson)
        ' PersonID is the saved query's first parameter and Primary its second, so the documents
        ' can be limited to those where the person is primary.
        Dim dtDocs As DataTable = SavedQueryTable("Documents", "qryReportPersonUnion", PersonID, Primary)
        ' Adds a DocumentType name column beside DocumentTypeID, unless the query already returns
        ' one.
        AddDocumentTypeNames(dtDocs)
        AddTable(dtDocs)
        ShowTables("Person Report", RecordCaption(dtPerson, "Surname", "Given"))
    End Sub

    ''' <summary>
    ''' Shows one business record followed by its linked documents, both looked up by the business
    ''' ID. The subtitle joins the name and owner name that are not blank.
    ''' </summary>
    Public Sub ShowBusinessReport(ByVal BusinessID As Integer)
        Dim dtBusiness As DataTable = QueryTable("Business", "SELECT * FROM qryReportBusiness WHERE ID = ?", BusinessID)
        AddRecord(dtBusiness)
        Dim dtDocs As DataTable = QueryTable("Documents", "SELECT * FROM qryReportBusinessUnion WHERE BusinessID = ?", BusinessID)
        AddDocumentTypeNames(dtDocs)
        AddTable(dtDocs)
        ShowTables("Business Report", RecordCaption(dtBusiness, "Business/Organization Name", "Owner Name"))
    End Sub

    ''' <summary>
    ''' One census, census substitute or document with the people and/or businesses linked to it.
    ''' A FullPath ending in People or Business picks that side; otherwise ReportType does.
    ''' </summary>
    Public Sub ShowCensusReport(ByVal DocumentID As Integer, ByVal DocumentTypeID As Integer, ByVal FullPath As String, ByVal ReportType As ReportTypeEnum)
        Dim enmDocType As CBLDoc.DocTypeEnum = CType(DocumentTypeID, CBLDoc.DocTypeEnum)
        ' ReportType sets the sides first. Person gives people only, Business gives businesses
        ' only, and Both gives both, until the path or document type below overrides them.
        Dim blnPeople As Boolean = (ReportType = ReportTypeEnum.Person Or ReportType = ReportTypeEnum.Both)
        Dim blnBusiness As Boolean = (ReportType = ReportTypeEnum.Business Or ReportType = ReportTypeEnum.Both)
        ' A missing path is treated as empty, so the EndsWith tests below are false and ReportType
        ' decides.
        If FullPath Is Nothing Then FullPath = ""
        ' Business directories always show businesses only, whatever ReportType says. For example,
        ' a dtDirBusFarm document asked for with Both ends with blnPeople False and blnBusiness
        ' True.
        If FullPath.EndsWith("Business") Or enmDocType = CBLDoc.DocTypeEnum.dtDirBusPopulation Or enmDocType = CBLDoc.DocTypeEnum.dtDirBusFarm Then
            blnPeople = False
            blnBusiness = True
        ElseIf FullPath.EndsWith("People") Then
            blnPeople = True
            blnBusiness = False
        End If

        Dim dtDocument As DataTable = QueryTable("Document", DOCUMENT_SQL, DocumentID)
        AddRecord(dtDocument)
        If blnPeople Then
            ' The last argument chooses the people side (False) or the business side (True).
            ' DocumentLinks returns Nothing for a document type that has no business list, and
            ' then no tab is added.
            Dim dt As DataTable = DocumentLinks(enmDocType, DocumentID, FullPath, False)
            If dt IsNot Nothing Then AddTable(dt)
        End If
        If blnBusiness Then
            Dim dt As DataTable = DocumentLinks(enmDocType, DocumentID, FullPath, True)
            If dt IsNot Nothing Then AddTable(dt)
        End If
        ' The title is the document's type name plus " Report". The subtitle joins PersonalFileID
        ' and Year, leaving out whichever is blank.
        ShowTables(RecordCaption(dtDocument, "DocumentType", "") & " Report", RecordCaption(dtDocument, "PersonalFileID", "Year"))
    End Sub

    Public Sub ShowBuildingReport(ByVal DocumentID As Integer, ByVal DocumentTypeID As Integer, ByVal FullPath As String)
        Dim dtDocument As DataTable = QueryTable("Building", DOCUMENT_SQL, DocumentID)
        AddRecord(dtDocument)
        ' This empty branch is needed. "No Business or People" does not end with "Business", so
        ' without this test the path would reach Else and add a people table.
        If FullPath.EndsWith("No Business or People") Then
        ElseIf FullPath.EndsWith("Business") Then
            ' The saved query is read in full and then narrowed in memory to the rows of this
            ' DocumentID.
            AddTable(RowsEqual(SavedQueryTable("Businesses", "qryReportBuildingBusiness"), "DocumentID", DocumentID))
        Else
            AddTable(RowsEqual(SavedQueryTable("People", "qryReportBuildingPeople"), "DocumentID", DocumentID))
        End If
        ShowTables("Building Report", RecordCaption(dtDocument, "PersonalFileID", "Street"))
    End Sub

    Public Sub ShowResearchLog(ByVal DocumentID As Integer, ByVal DocumentTypeID As Integer, ByVal FullPath As String)
        ' The log record comes from the research list query, which takes the research document
        ' type as its parameter, narrowed to this DocumentID. A path that ends in neither
        ' "Business" nor "People" gets both the people and the business tables.
        Dim dtLog As DataTable = RowsEqual(SavedQueryTable("Research Log", "qryResearchGetAll", CInt(CBLDoc.DocTypeEnum.dtResearch)), "DocumentID", DocumentID)
        AddRecord(dtLog)
        If Not FullPath.EndsWith("Business") Then
            AddTable(RowsEqual(SavedQueryTable("People", "qryReportResearchPeople"), "DocumentID", DocumentID))
        End If
        If Not FullPath.EndsWith("People") Then
            AddTable(RowsEqual(SavedQueryTable("Businesses", "qryReportResearchBusiness"), "DocumentID", DocumentID))
        End If
        ShowTables("Research Log Report", RecordCaption(dtLog, "SD", "Search Objective"))
    End Sub

    ''' <summary>One source with the documents that cite it.</summary>
    Public Sub ShowSourceReport(ByVal FullPath As String, ByVal SourceID As Integer)
        Dim dtSource As DataTable = QueryTable("Source", "SELECT * FROM qryReportSources WHERE SourceID = ?", SourceID)
        ' Location names are filled while the table still belongs to the DataSet that QueryTable
        ' made for it.
        FillDSWithLocationNames(dtSource.DataSet)
        AddRecord(dtSource)
        AddTable(QueryTable("Documents", SOURCE_DOCUMENTS_SQL, SourceID))
        ' The title uses the path's last segment. For example, "A\B" gives "B Source Report". A
        ' path with no backslash gets LastIndexOf -1, so the whole path is used.
        ShowTables(FullPath.Substring(FullPath.LastIndexOf("\") + 1) & " Source Report", RecordCaption(dtSource, "SourceTitle", ""))
    End Sub

    ''' <summary>One photo or map with the people or businesses linked to it.</summary>
    Public Sub ShowSingleImageReport(ByVal PhotoFileID As Integer, ByVal FullPath As String)
        Dim dtImage As DataTable = QueryTable("Image", "SELECT * FROM qryReportImageAll WHERE PhotoFileID = ?", PhotoFileID)
        ' Events are filled before AddRecord turns the record into Field/Value text.
        FillEvents(dtImage)
        AddRecord(dtImage)
        Dim blnBusiness As Boolean = FullPath.EndsWith("Business")
        Dim dtLinks As DataTable
        ' "Map\" anywhere in the path selects the map link queries, narrowed to this PhotoFileID.
        ' Photos instead take the link data of the image editor for the chosen side, and that
        ' table is renamed to match the tab.
        If FullPath.IndexOf("Map\") >= 0 Then
            If blnBusiness Then
                dtLinks = RowsEqual(SavedQueryTable("Businesses", "qryReportImageMapBusiness"), "PhotoFileID", PhotoFileID)
            Else
                dtLinks = RowsEqual(SavedQueryTable("People", "qryReportImageMapPeople"), "PhotoFileID", PhotoFileID)
            End If
        Else
            Dim cImage As New CBLImage
            dtLinks = cImage.LinkDataGet(IIf(blnBusiness, CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtPhoto), CStr(PhotoFileID)).Tables(0)
            dtLinks.TableName = IIf(blnBusiness, "Businesses", "People")
        End If
        AddTable(dtLinks)
        ShowTables(IIf(FullPath.IndexOf("Map\") >= 0, "Map Report", "Photo Report"), RecordCaption(dtImage, "PhotoFile", "Description"))
    End Sub

    ''' <summary>All buildings, censuses, census substitutes, documents or research logs, in the order the node names.</summary>
    Public Sub ShowBYReport(ByVal FullPath As String)
        ' FamilyTable chooses the rows by the path's first segment, and SortedRows chooses the
        ' order by its last. For example, "Censuses\By Year" lists the census rows by Year and
        ' then DocumentID, with the title "Censuses Report" and the subtitle "Censuses - By Year".
        Dim dt As DataTable = FamilyTable(FullPath)
        AddTable(SortedRows(dt, FullPath))
        ShowTables(ReportTitle(FullPath), FullPath.Replace("\", " - "))
    End Sub

    Public Sub ShowImagesReport(ByVal FullPath As String)
        ' Image nodes follow the same path-driven flow, because FamilyTable has an Images branch.
        ShowBYReport(FullPath)
    End Sub

    ''' <summary>All sources, or all of one type, in the order the node names.</summary>
    Public Sub ShowSourceByReport(ByVal FullPath As String)
        Dim dt As DataTable = SavedQueryTable("Sources", "qryReportSources")
        ' Location names must be filled here, before filtering. RowsEqual and RowsWithValue return
        ' clones that belong to no DataSet.
        FillDSWithLocationNames(dt.DataSet)
        Dim enmType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing
        ' Because the test is IndexOf > 0, each name must come after the start of the path, and
        ' the first name found wins. A path that names none leaves dtNothing, so every source type
        ' is kept.
        If FullPath.IndexOf("All Books") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesBook
        ElseIf FullPath.IndexOf("All Certificates") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesCertificate
        ElseIf FullPath.IndexOf("All Documents") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesDocument
        ElseIf FullPath.IndexOf("All Images") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesImage
        ElseIf FullPath.IndexOf("All Journals") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesJournal
        ElseIf FullPath.IndexOf("All Newspapers") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesNewspaper
        ElseIf FullPath.IndexOf("All Registers") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesRegister
        ElseIf FullPath.IndexOf("All Websites") > 0 Then
            enmType = CBLDoc.DocTypeEnum.dtSourcesWebsite
        End If
        If enmType <> CBLDoc.DocTypeEnum.dtNothing Then dt = RowsEqual(dt, "DocumentTypeID", CInt(enmType))
        ' Under "By Location", rows whose Location is empty or blank are dropped before the sort.
        If FullPath.EndsWith("By Location") Then dt = RowsWithValue(dt, "Location")
        AddTable(SortedRows(dt, FullPath))
        ShowTables("Sources Report", FullPath.Replace("\", " - "))
    End Sub

    ''' <summary>
    ''' The records of the node's branch that match the entries checked in frmReport, which
    ''' LoopIDRows and LoopStringRows put into tblReportID (ID or Name).
    ''' </summary>
    Public Sub ShowSelectedReport(ByVal FullPath As String, ByVal AltIDItem As Integer)
        ' The last segment names the kind of selection. For example, "Census
        ' Substitutes\Directories\Selected Counties" gives "Selected Counties".
        Dim strSelection As String = FullPath.Substring(FullPath.LastIndexOf("\") + 1)
        Dim hsSelected As HashSet(Of String) = SelectedValues()

        Dim dt As DataTable = FamilyTable(FullPath)
        Dim strColumn As String = ""
        Dim strKeySQL As String = ""
        ' SelectionFilter sets strColumn and, for selections that live in another table,
        ' strKeySQL. It throws for a selection it does not know, before anything is added.
        SelectionFilter(FullPath, strSelection, strColumn, strKeySQL)
        If strKeySQL <> "" Then
            ' the selection names a column of the documents or images: keep the rows of the records that match
            dt = RowsIn(dt, strColumn, KeySet(strKeySQL, hsSelected))
        Else
            dt = RowsIn(dt, strColumn, hsSelected)
        End If
        ' The alternate IDs are rewritten after the filter. A Selected Alt IDs filter therefore
        ' compares the values the query returned, not the sync IDs shown afterwards.
        If FullPath.StartsWith("People") Then ApplySyncIDs(dt, "PersonID", "AlternatePersonID", AltIDItem, cDB_Sync.eSyncRecType.Person)
        AddTable(SortedRows(dt, FullPath))
        ShowTables(ReportTitle(FullPath), FullPath.Replace("\", " - "))
    End Sub

#End Region

#Region "Report data"

    ''' <summary>
    ''' The people (or businesses) linked to one document: the document type's report query where
    ''' there is one, else the link query of its editor (CBLCensus.CensusLinkDataGet).
    ''' </summary>
    Private Function DocumentLinks(ByVal DocType As CBLDoc.DocTypeEnum, ByVal DocumentID As Integer, ByVal FullPath As String, ByVal Business As Boolean) As DataTable
        Dim strCaption As String = IIf(Business, "Businesses", "People")
        Dim strQuery As String = ""
        Dim intParams As Integer = 1     ' 0: none (rows are picked by DocumentID), 1: @DocumentID, 2: @DocumentTypeID and @DocumentID
        Dim strMode As String = ""      ' the editor's link query, when there is no report query
        Dim intType As Integer = CInt(DocType)

        ' The business Select compares the Integer intType, so each Case range covers the numeric
        ' values between its two enum members. The first Case that matches wins, so the two
        ' directory types named above a range are decided before that range is checked.
        If Business Then
            Select Case intType
                Case CBLDoc.DocTypeEnum.dtDirBusPopulation : strQuery = "qryReportSubstDirPopBusiness"
                Case CBLDoc.DocTypeEnum.dtDirBusFarm : strQuery = "qryReportSubstDirFarmBusiness"
                Case CBLDoc.DocTypeEnum.dtDirectory To CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious To CBLDoc.DocTypeEnum.dtDirFarm
                    strQuery = "qryReportSubstBus" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtGenericDocument : strQuery = "qryReportDocGenericBus" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtBirthRecord To CBLDoc.DocTypeEnum.dtSSDI : strQuery = "qryReportDocRestBus" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
                     CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus, _
                     CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                     CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1880AgCensus, _
                     CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, _
                     CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                    ' These types have no business report query. Their links come from the census
                    ' editor's link data in Business mode.
                    strMode = "Business"
                ' Returning Nothing makes ShowCensusReport leave out the business tab.
                Case Else : Return Nothing
            End Select
        Else
            Select Case DocType
                Case CBLDoc.DocTypeEnum.dtUK1841Census To CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                    ' The query name is built from the enum name. For example,
                    ' dtUK1851Census.ToString is "dtUK1851Census", and Substring(2, 6) of it is
                    ' "UK1851", giving "qryReportCensusUK1851". This only works for names of that
                    ' shape.
                    strQuery = "qryReportCensus" & DocType.ToString.Substring(2, 6)
                Case CBLDoc.DocTypeEnum.dtFR1831Census To CBLDoc.DocTypeEnum.dtFR1901Census
                    ' With intParams 2, one query serves every census in the range, taking the
                    ' type first and then the DocumentID.
                    strQuery = "qryReportCensusFR" : intParams = 2
                Case CBLDoc.DocTypeEnum.dtGR1819Census : strQuery = "qryReportCensusGER1819"
                Case CBLDoc.DocTypeEnum.dtIR1901Census : strQuery = "qryReportCensusIR1901"
                Case CBLDoc.DocTypeEnum.dtIR1911Census : strQuery = "qryReportCensusIR1911"
                Case CBLDoc.DocTypeEnum.dtNRW1801Census To CBLDoc.DocTypeEnum.dtNRW1900Census
                    strQuery = "qryReportCensusNRW" : intParams = 2
                Case CBLDoc.DocTypeEnum.dtCAN1851Census : strQuery = "qryReportCensusCAN1851"
                Case CBLDoc.DocTypeEnum.dtCAN1861Census : strQuery = "qryReportCensusCAN1861"
                Case CBLDoc.DocTypeEnum.dtCAN1871Census : strQuery = "qryReportCensusCAN1871"
                Case CBLDoc.DocTypeEnum.dtCAN1881Census : strQuery = "qryReportCensusCAN1881"
                Case CBLDoc.DocTypeEnum.dtCAN1891Census : strQuery = "qryReportCensusCAN1891"
                Case CBLDoc.DocTypeEnum.dtCAN1901Census : strQuery = "qryReportCensusCAN1901"
                Case CBLDoc.DocTypeEnum.dtCAN1906Census : strQuery = "qryReportCensusCAN1906"
                Case CBLDoc.DocTypeEnum.dtCAN1911Census : strQuery = "qryReportCensusCAN1911"
                Case CBLDoc.DocTypeEnum.dtCAN1916Census : strQuery = "qryReportCensusCAN1916"
                Case CBLDoc.DocTypeEnum.dtCAN1921Census : strQuery = "qryReportCensusCAN1921"
                Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL : strQuery = "qryReportCensusCAN1921NL"
                Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL : strQuery = "qryReportCensusCAN1935"
                Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL : strQuery = "qryReportCensusCAN1945"
                ' With intParams 0, the query takes no parameter. Its rows are narrowed to the
                ' DocumentID after it runs.
                Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus : strQuery = "qryReportCensusCAN1871MORT" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
                     CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                    strQuery = "qryReportCensusCANNonPop" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1850MortCensus : strQuery = "qryReportCensusUS1850Mort"
                Case CBLDoc.DocTypeEnum.dtUS1860MortCensus : strQuery = "qryReportCensusUS1860Mort"
                Case CBLDoc.DocTypeEnum.dtUS1870MortCensus : strQuery = "qryReportCensusUS1870Mort"
                Case CBLDoc.DocTypeEnum.dtUS1880MortCensus : strQuery = "qryReportCensusUS1880Mort"
                Case CBLDoc.DocTypeEnum.dtUS1885MortCensus : strQuery = "qryReportCensusUS1885Mort"
                Case CBLDoc.DocTypeEnum.dtUS1940Census : strQuery = "qryReportCensusUS1940"
                Case CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus
                    strQuery = "qryReportCensusUS1850AG" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                    strQuery = "qryReportCensusUS1880AG" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus
                    strQuery = "qryReportCensusUS1850Man" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus : strQuery = "qryReportCensusUS1880DDD" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                    strQuery = "qryReportCensusUS1880Man12" : intParams = 0
                Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                    ' Parts 3 and 4 of the schedule come from the second query of the same links.
                    strQuery = IIf(FullPath.EndsWith("Part3") Or FullPath.EndsWith("Part4"), "qryReportCensusUS1880ManRest", "qryReportCensusUS1880Man3456")
                    intParams = 0
                Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold : strQuery = "qryReportCensusGENHH"
                Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember : strQuery = "qryReportCensusGENEM"
                Case CBLDoc.DocTypeEnum.dtGenericDocument : strQuery = "qryReportDocGeneric"
                Case CBLDoc.DocTypeEnum.dtBirthRecord : strQuery = "qryReportDocBirth"
                Case CBLDoc.DocTypeEnum.dtDeathRecord : strQuery = "qryReportDocDeath"
                Case CBLDoc.DocTypeEnum.dtFuneralRecord : strQuery = "qryReportDocBurial"
                Case CBLDoc.DocTypeEnum.dtMarriageRecord : strQuery = "qryReportDocMarriage"
                Case CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtNaturalization, _
                     CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI
                    strQuery = "qryReportDocRest" : intParams = 2
                Case CBLDoc.DocTypeEnum.dtDirPopulation : strQuery = "qryReportSubstDirPopPeople"
                Case CBLDoc.DocTypeEnum.dtDirFarm : strQuery = "qryReportSubstDirFarmPeople"
                Case CBLDoc.DocTypeEnum.dtDirReligious : strQuery = "qryReportSubstDirRel"
                Case CBLDoc.DocTypeEnum.dtDirSchool : strQuery = "qryReportSubstDirSch"
                Case CBLDoc.DocTypeEnum.dtTaxRecord : strQuery = "qryReportSubstTax"
                Case CBLDoc.DocTypeEnum.dtIrishTithe : strQuery = "qryReportSubstTithe"
                Case CBLDoc.DocTypeEnum.dtIrishValuation : strQuery = "qryReportSubstVal"
                Case CBLDoc.DocTypeEnum.dtVotersList : strQuery = "qryReportSubstVoting"
                ' Any people type not listed above falls back to the editor's People link data.
                Case Else : strMode = "People"
            End Select
        End If

        Dim dt As DataTable
        If strMode <> "" Then
            Dim cCensus As New CBLCensus
            Dim ds As DataSet = cCensus.CensusLinkDataGet(DocType, CStr(DocumentID), strMode)
            ' If the editor gives no table, the side is left out in the same way as an unknown
            ' business type.
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            dt = ds.Tables(0)
        ElseIf intParams = 0 Then
            ' With intParams 0, the whole saved query is read and filtered in memory; with 1 it
            ' takes the DocumentID; with 2 it takes the type and then the DocumentID.
            dt = RowsEqual(SavedQueryTable(strCaption, strQuery), "DocumentID", DocumentID)
        ElseIf intParams = 1 Then
            dt = SavedQueryTable(strCaption, strQuery, DocumentID)
        Else
            dt = SavedQueryTable(strCaption, strQuery, intType, DocumentID)
        End If
        ' The caption replaces whatever name the query or the editor gave, so the tab reads People
        ' or Businesses.
        dt.TableName = strCaption
        FillEvents(dt)
        Return dt
    End Function

    ''' <summary>
    ''' All records of the node's branch: people, businesses, buildings, censuses, census
    ''' substitutes (directories or tax records alone under their nodes), documents, images or
    ''' research logs.
    ''' </summary>
    Private Function FamilyTable(ByVal FullPath As String) As DataTable
        Dim dt As DataTable
        ' The branch is chosen by the path's first segment. A path that matches none of the names
        ' raises ArgumentException at the end, before any table is added.
        If FullPath.StartsWith("People") Then
            dt = gclsDAClooz.SQLExecute("SELECT * FROM qryReportPeople").Tables(0)
            dt.TableName = "People"
        ElseIf FullPath.StartsWith("Businesses") Then
            dt = gclsDAClooz.SQLExecute("SELECT * FROM qryReportBusiness").Tables(0)
            dt.TableName = "Businesses"
        ElseIf FullPath.StartsWith("Buildings") Then
            dt = gclsDAClooz.SQLExecute(BUILDING_LIST_SQL).Tables(0)
            dt.TableName = "Buildings"
        ElseIf FullPath.StartsWith("Censuses") Then
            dt = gclsDAClooz.SQLExecute(CENSUS_LIST_SQL).Tables(0)
            dt.TableName = "Censuses"
        ElseIf FullPath.StartsWith("Census Substitutes") Then
            dt = gclsDAClooz.SQLExecute(SUBST_LIST_SQL).Tables(0)
            dt.TableName = "Census Substitutes"
            ' Because the test is IndexOf > 0, only a node below Directories or Tax Records
            ' narrows the list. Other Census Substitutes nodes keep every type.
            If FullPath.IndexOf("\Directories\") > 0 Then
                ' Keeps the rows whose DocumentTypeID, read as text, is one of these listed IDs.
                dt = RowsIn(dt, "DocumentTypeID", New HashSet(Of String)(New String() {"6", "120", "121", "122", "123", "124", "125"}))
                dt.TableName = "Directories"
            ElseIf FullPath.IndexOf("\Tax Records\") > 0 Then
                dt = RowsEqual(dt, "DocumentTypeID", CInt(CBLDoc.DocTypeEnum.dtTaxRecord))
                dt.TableName = "Tax Records"
            End If
        ElseIf FullPath.StartsWith("Documents") Then
            dt = gclsDAClooz.SQLExecute(DOCUMENT_LIST_SQL).Tables(0)
            dt.TableName = "Documents"
        ElseIf FullPath.StartsWith("Images") Then
            dt = SavedQueryTable("Images", "qryReportImageAll")
            ' The map and photo nodes keep the listed DocumentTypeIDs; any other Images node keeps
            ' every image.
            If FullPath.IndexOf("All Maps") > 0 Then
                dt = RowsIn(dt, "DocumentTypeID", New HashSet(Of String)(New String() {"129", "130"}))
            ElseIf FullPath.IndexOf("All Photos") > 0 Then
                dt = RowsIn(dt, "DocumentTypeID", New HashSet(Of String)(New String() {"127", "128"}))
                If FullPath.IndexOf("All Photos with People") > 0 Then
                    ' KeySet with Nothing returns every PhotoFileID that has a row in
                    ' tblPeoplePhotoLink. Only photos with at least one person link therefore
                    ' remain.
                    dt = RowsIn(dt, "PhotoFileID", KeySet("SELECT DISTINCT PhotoFileID FROM tblPeoplePhotoLink", Nothing))
                End If
            End If
            dt.TableName = "Images"
        ElseIf FullPath.StartsWith("Research Logs") Then
            ' Research Logs reuse the research list query with the research document type as its
            ' parameter. The table keeps the caption given here.
            dt = SavedQueryTable("Research Logs", "qryResearchGetAll", CInt(CBLDoc.DocTypeEnum.dtResearch))
        Else
            Throw New ArgumentException("No report is defined for " & FullPath)
        End If
        ' Fills the Event column for every branch, so that "By Event" and Selected Events have
        ' Event and EventID values to work on.
        FillEvents(dt)
        Return dt
    End Function

    ''' <summary>
    ''' What a "Selected ..." node matches: a column of the branch's rows (Column), or, when the
    ''' column belongs to the documents, images or links (KeySQL gives key and value), the rows whose
    ''' key (Column) has a matching value.
    ''' </summary>
    Private Sub SelectionFilter(ByVal FullPath As String, ByVal Selection As String, ByRef Column As String, ByRef KeySQL As String)
        ' Column and KeySQL are ByRef outputs. KeySQL is only set for selections stored outside
        ' the branch's rows, so the caller must start it empty.
        Dim blnImages As Boolean = FullPath.StartsWith("Images")
        Dim strDocColumn As String = ""
        Select Case Selection
            Case "Selected IDs"
                ' People rows carry PersonID and AlternatePersonID; other branches use ID and
                ' "Alternate ID".
                Column = IIf(FullPath.StartsWith("People"), "PersonID", "ID")
            Case "Selected Alt IDs"
                Column = IIf(FullPath.StartsWith("People"), "AlternatePersonID", "Alternate ID")
            Case "Selected Names"
                Column = "Business/Organization Name"
            Case "Selected Owner Names"
                Column = "Owner Name"
            Case "Selected Personal File #"
                Column = "PersonalFileID"
            Case "Selected Years"
                Column = "Year"
            Case "Selected Log IDs"
                Column = "SD"
            Case "Selected Image #"
                Column = "PhotoFile"
            Case "Selected Events"
                Column = "EventID"
            Case "Selected Surnames"
                ' For images and research logs, a surname is not a column of the rows. It is
                ' matched through the people link table, and the linked key is kept.
                If blnImages Then
                    Column = "PhotoFileID"
                    KeySQL = "SELECT tblPeoplePhotoLink.PhotoFileID AS [Key], tblPeople.Surname AS [Value] FROM tblPeoplePhotoLink INNER JOIN tblPeople ON tblPeoplePhotoLink.PersonID = tblPeople.PersonID"
                ElseIf FullPath.StartsWith("Research Logs") Then
                    Column = "DocumentID"
                    KeySQL = "SELECT tblPeopleFileLinkDocument.DocumentID AS [Key], tblPeople.Surname AS [Value] FROM tblPeopleFileLinkDocument INNER JOIN tblPeople ON tblPeopleFileLinkDocument.PersonID = tblPeople.PersonID"
                Else
                    Column = "Surname"
                End If
            ' Subjects are matched through tblPhotoFiles, keeping the PhotoFileIDs whose SubjectID
            ' was checked.
            Case "Selected Subjects"
                Column = "PhotoFileID"
                KeySQL = "SELECT PhotoFileID AS [Key], SubjectID AS [Value] FROM tblPhotoFiles"
            Case "Selected Countries" : strDocColumn = "CountryID"
            Case "Selected States/Provinces" : strDocColumn = "StateID"
            Case "Selected Counties" : strDocColumn = "CountyID"
            Case "Selected Townships" : strDocColumn = "TownshipID"
            Case "Selected Cities" : strDocColumn = "CityID"
            Case "Selected Parishes (UK; Norway)" : strDocColumn = "ParishID"
            Case "Selected Districts (France)" : strDocColumn = "DistrictID"
            ' An unknown selection raises here, and ShowSelectedReport shows nothing.
            Case Else
                Throw New ArgumentException("No report is defined for " & FullPath)
        End Select
        ' Every place selection works the same way. The checked IDs are looked up in one
        ' tblDocuments column, and the branch rows are kept by DocumentID.
        If strDocColumn <> "" Then
            Column = "DocumentID"
            KeySQL = "SELECT DocumentID AS [Key], " & strDocColumn & " AS [Value] FROM tblDocuments"
        End If
    End Sub

    ''' <summary>The entries checked in frmReport: the IDs and names of tblReportID, as text.</summary>
    Private Function SelectedValues() As HashSet(Of String)
        ' IDs and names go into one set, compared without regard to case and trimmed, so a checked
        ' value can match whichever column is filtered.
        Dim hs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each row As DataRow In gclsDAClooz.SQLExecute("SELECT ID, Name FROM tblReportID").Tables(0).Rows
            If Not IsDBNull(row("ID")) Then hs.Add(CStr(row("ID")).Trim)
            If Not IsDBNull(row("Name")) Then hs.Add(CStr(row("Name")).Trim)
        Next
        Return hs
    End Function

    ''' <summary>
    ''' The keys (column Key) of the rows of SQL whose Value is one of Values; all keys when Values
    ''' is Nothing.
    ''' </summary>
    Private Function KeySet(ByVal SQL As String, ByVal Values As HashSet(Of String)) As HashSet(Of String)
        ' Column 0 of SQL is the key and column 1 the value, by position. Both queries of
        ' SelectionFilter alias them Key and Value in that order.
        Dim hs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each row As DataRow In gclsDAClooz.SQLExecute(SQL).Tables(0).Rows
            ' Rows with a null key are skipped, so a null can never match a row.
            If IsDBNull(row(0)) Then Continue For
            ' Passing Nothing returns every non-null key. FamilyTable uses this to keep the photos
            ' that have any person link.
            If Values Is Nothing Then
                hs.Add(CStr(row(0)).Trim)
            ElseIf Not IsDBNull(row(1)) AndAlso Values.Contains(CStr(row(1)).Trim) Then
                hs.Add(CStr(row(0)).Trim)
            End If
        Next
        Return hs
    End Function

    ''' <summary>The rows of a table whose Column holds one of Values (compared as text).</summary>
    Private Shared Function RowsIn(ByVal Table As DataTable, ByVal Column As String, ByVal Values As HashSet(Of String)) As DataTable
        ' Clone copies the schema and TableName but no rows, and the result belongs to no DataSet.
        ' If Column is missing, the result is an empty table with the same columns, not the input
        ' table.
        Dim dt As DataTable = Table.Clone()
        If Table.Columns.Contains(Column) Then
            For Each row As DataRow In Table.Rows
                ' Cells are compared as trimmed text, and the comparer of Values decides case.
                ' Null cells never match.
                If Not IsDBNull(row(Column)) AndAlso Values.Contains(CStr(row(Column)).Trim) Then dt.ImportRow(row)
            Next
        End If
        Return dt
    End Function

    ''' <summary>
    ''' RowsEqual(dt, "DocumentID", 42) keeps the rows whose DocumentID, read as text, is "42".
    ''' </summary>
    Private Shared Function RowsEqual(ByVal Table As DataTable, ByVal Column As String, ByVal Value As Integer) As DataTable
        Return RowsIn(Table, Column, New HashSet(Of String)(New String() {CStr(Value)}))
    End Function

    ''' <summary>
    ''' Keeps the rows whose Column is neither null nor blank. A table without Column comes back
    ''' empty.
    ''' </summary>
    Private Shared Function RowsWithValue(ByVal Table As DataTable, ByVal Column As String) As DataTable
        Dim dt As DataTable = Table.Clone()
        If Table.Columns.Contains(Column) Then
            For Each row As DataRow In Table.Rows
                If Not IsDBNull(row(Column)) AndAlso CStr(row(Column)).Trim <> "" Then dt.ImportRow(row)
            Next
        End If
        Return dt
    End Function

    ''' <summary>The rows in the order the node's "By ..." names (as the grid of frmReport sorts them).</summary>
    Private Shared Function SortedRows(ByVal Table As DataTable, ByVal FullPath As String) As DataTable
        Dim astrColumns() As String
        ' Sort columns are kept only if the table has them. For example, a path ending in "By
        ' Address" on a table with Street, StreetNo and DocumentID sorts on "[Street], [StreetNo],
        ' [DocumentID]".
        If FullPath.EndsWith("By Building ID") Or FullPath.EndsWith("By Personal File #") Then
            astrColumns = New String() {"PersonalFileID"}
        ElseIf FullPath.EndsWith("By Address") Then
            astrColumns = New String() {"Street", "StreetNo"}
        ElseIf FullPath.EndsWith("By Event") Then
            astrColumns = New String() {"Event"}
        ElseIf FullPath.EndsWith("By Year") Then
            astrColumns = New String() {"Year"}
        ElseIf FullPath.EndsWith("By Surname") Or FullPath.EndsWith("Selected Surnames") Then
            astrColumns = New String() {"Surname", "Given"}
        ElseIf FullPath.EndsWith("By Country") Then
            astrColumns = New String() {"Country"}
        ElseIf FullPath.EndsWith("By State/Province") Then
            astrColumns = New String() {"State"}
        ElseIf FullPath.EndsWith("By County") Then
            astrColumns = New String() {"County"}
        ElseIf FullPath.EndsWith("By Township") Then
            astrColumns = New String() {"Township"}
        ElseIf FullPath.EndsWith("By City") Then
            astrColumns = New String() {"City"}
        ElseIf FullPath.EndsWith("By Subject") Then
            astrColumns = New String() {"Subject"}
        ElseIf FullPath.EndsWith("By Image #") Then
            astrColumns = New String() {"PhotoFile"}
        ElseIf FullPath.EndsWith("By Log ID") Then
            astrColumns = New String() {"SD"}
        ElseIf FullPath.EndsWith("By Title") Or FullPath.EndsWith("By Source Title") Then
            astrColumns = New String() {"SourceTitle"}
        ElseIf FullPath.EndsWith("By Author/Creator") Or FullPath.EndsWith("By Author") Or FullPath.EndsWith("By Creator") Then
            astrColumns = New String() {"Source Author"}
        ElseIf FullPath.EndsWith("By Article Title") Then
            astrColumns = New String() {"ArticleTitle"}
        ElseIf FullPath.EndsWith("By Person's Name") Then
            astrColumns = New String() {"PersonName"}
        ElseIf FullPath.EndsWith("By Source Type") Then
            astrColumns = New String() {"Document Type"}
        ElseIf FullPath.EndsWith("By Location") Then
            astrColumns = New String() {"Location"}
        Else
            astrColumns = New String() {}
        End If
        Dim lstSort As New List(Of String)
        For Each strColumn As String In astrColumns
            ' The brackets let names containing spaces or slashes, such as "Source Author", be
            ' used in DataView.Sort.
            If Table.Columns.Contains(strColumn) Then lstSort.Add("[" & strColumn & "]")
        Next
        ' Only the first key column found is added. It puts rows with equal sort values in a fixed
        ' order, and it is the whole sort when the path names no "By" column.
        For Each strColumn As String In New String() {"DocumentID", "PhotoFileID", "SourceID", "PersonID", "ID"}
            If Table.Columns.Contains(strColumn) Then
                lstSort.Add("[" & strColumn & "]")
                Exit For
            End If
        Next
        ' With nothing to sort on, the input table is returned unchanged.
        If lstSort.Count = 0 Then Return Table
        Dim dv As New DataView(Table)
        dv.Sort = String.Join(", ", lstSort.ToArray)
        Dim dt As DataTable = dv.ToTable()
        ' ToTable returns a new table, so the tab caption is set back from the input table.
        dt.TableName = Table.TableName
        Return dt
    End Function

    ''' <summary>
    ''' Shows the prime external file's ID (1: SyncID … 4: SyncID4) in place of the alternate ID
    ''' (0), as frmReport's lists do.
    ''' </summary>
    Private Sub ApplySyncIDs(ByVal Table As DataTable, ByVal IDColumn As String, ByVal AltColumn As String, ByVal AltIDItem As Integer, ByVal RecType As cDB_Sync.eSyncRecType)
        ' Any AltIDItem outside 1 to 4, or a negative gbPrimeSyncFileID, leaves the table
        ' unchanged.
        If AltIDItem < 1 Or AltIDItem > 4 Or gbPrimeSyncFileID < 0 Then Return
        If Not Table.Columns.Contains(IDColumn) Or Not Table.Columns.Contains(AltColumn) Then Return
        ' AltIDItem 1 reads SyncID; 2 to 4 read SyncID2 to SyncID4. For example, AltIDItem 3 reads
        ' SyncID3.
        Dim strSyncColumn As String = IIf(AltIDItem = 1, "SyncID", "SyncID" & AltIDItem)
        Dim dtSync As DataTable = QueryTable("Sync", "SELECT CloozID, " & strSyncColumn & " FROM tblSyncRecLink WHERE SyncFileID = ? AND CloozRecType = ?", gbPrimeSyncFileID, CInt(RecType))
        Dim dict As New Dictionary(Of String, Object)
        For Each row As DataRow In dtSync.Rows
            ' The map is keyed by CloozID as text, so it is matched against the ID column read as
            ' text. A later row with the same CloozID replaces an earlier one.
            If Not IsDBNull(row(0)) Then dict(CStr(row(0))) = row(1)
        Next
        ' The column is made writable first so the loop below can assign it, even if it came from
        ' the query marked read-only.
        Table.Columns(AltColumn).ReadOnly = False
        Dim ixAlt As Integer = Table.Columns(AltColumn).Ordinal
        For Each row As DataRow In Table.Rows
            Dim objSync As Object = DBNull.Value
            ' A record with no sync link gets DBNull rather than keeping the alternate ID it had,
            ' so every value shown in the column comes from the prime file.
            If Not IsDBNull(row(IDColumn)) AndAlso dict.TryGetValue(CStr(row(IDColumn)), objSync) Then
                row(ixAlt) = IIf(IsDBNull(objSync), DBNull.Value, CStr(objSync))
            Else
                row(ixAlt) = DBNull.Value
            End If
        Next
    End Sub

    ''' <summary>Fills the Event column from EventID (MCommon.FillwithEvents works on a DataSet).</summary>
    Private Shared Sub FillEvents(ByVal Table As DataTable)
        ' Tables made by Clone or ToTable belong to no DataSet, so one is made to hold the table
        ' before FillwithEvents is called with it. A table that already has a DataSet is passed on
        ' as it is.
        If Table.DataSet Is Nothing Then
            Dim ds As New DataSet
            ds.Tables.Add(Table)
        End If
        FillwithEvents(Table.DataSet)
    End Sub

    ''' <summary>Adds the document type's name after DocumentTypeID.</summary>
    Private Sub AddDocumentTypeNames(ByVal Table As DataTable)
        ' Returns when there is no DocumentTypeID to look up, or when a DocumentType column
        ' already exists and would be duplicated.
        If Not Table.Columns.Contains("DocumentTypeID") Or Table.Columns.Contains("DocumentType") Then Return
        Dim dict As New Dictionary(Of Integer, String)
        For Each row As DataRow In gclsDAClooz.SQLExecute("SELECT DocumentTypeID, DocumentType FROM tblDocumentType").Tables(0).Rows
            If Not IsDBNull(row(0)) Then dict(CInt(row(0))) = IIf(IsDBNull(row(1)), "", row(1))
        Next
        Dim col As DataColumn = Table.Columns.Add("DocumentType", GetType(String))
        ' Moves the new column next to DocumentTypeID, so it appears beside the ID in the grid and
        ' the printout.
        col.SetOrdinal(Table.Columns("DocumentTypeID").Ordinal + 1)
        For Each row As DataRow In Table.Rows
            Dim strName As String = ""
            ' Rows with a null or unknown type keep DBNull in DocumentType.
            If Not IsDBNull(row("DocumentTypeID")) AndAlso dict.TryGetValue(CInt(row("DocumentTypeID")), strName) Then row(col) = strName
        Next
    End Sub

    ''' <summary>Runs SQL with Values bound to its ? marks in order.</summary>
    Private Function QueryTable(ByVal Caption As String, ByVal SQL As String, ByVal ParamArray Values() As Object) As DataTable
        ' OleDb binds parameters by position, so the @p1, @p2 names are only labels. Values must
        ' follow the order of the ? marks; ApplySyncIDs, for example, passes the file ID and then
        ' the record type.
        Dim cmd As New OleDbCommand(SQL, gclsDAClooz.Connection)
        For i As Integer = 0 To Values.Length - 1
            cmd.Parameters.AddWithValue("@p" & (i + 1), Values(i))
        Next
        ' Each call gets its own DataSet, and the returned table belongs to it. ShowSourceReport
        ' relies on this when it passes dtSource.DataSet on.
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds)
        ds.Tables(0).TableName = Caption
        Return ds.Tables(0)
    End Function

    ''' <summary>Runs a saved query with Values as its parameters, in the order it declares them.</summary>
    Private Function SavedQueryTable(ByVal Caption As String, ByVal QueryName As String, ByVal ParamArray Values() As Object) As DataTable
        ' Parameters are built in order as @p1, @p2 and so on, matching the order in which the
        ' saved query declares them.
        Dim alParams As New ArrayList
        For i As Integer = 0 To Values.Length - 1
            alParams.Add(New OleDbParameter("@p" & (i + 1), Values(i)))
        Next
        ' the shared command keeps an earlier call's parameters unless they are cleared
        gclsDAClooz.mcomCommand.Parameters.Clear()
        Dim ds As DataSet = gclsDAClooz.SPExecute(QueryName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        ' Clearing again after the call leaves the shared command empty for whatever uses it next.
        gclsDAClooz.mcomCommand.Parameters.Clear()
        ds.Tables(0).TableName = Caption
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The title names the segment just before the last one. For example, "People\By Surname" gives
    ''' "People Report", and a path with no backslash gives the whole path plus " Report".
    ''' </summary>
    Private Shared Function ReportTitle(ByVal FullPath As String) As String
        Dim astrParts() As String = FullPath.Split("\"c)
        If astrParts.Length > 1 Then Return astrParts(astrParts.Length - 2) & " Report"
        Return FullPath & " Report"
    End Function

    ''' <summary>Two fields of a single-record table, for a caption.</summary>
    Private Shared Function RecordCaption(ByVal Table As DataTable, ByVal Column1 As String, ByVal Column2 As String) As String
        ' Only the first row is read. Blank or null fields, and columns the table lacks, are left
        ' out, and the rest are joined with ", ". Surname "Smith" with an empty Given gives
        ' "Smith".
        Dim lst As New List(Of String)
        If Table.Rows.Count > 0 Then
            For Each strColumn As String In New String() {Column1, Column2}
                If strColumn <> "" AndAlso Table.Columns.Contains(strColumn) AndAlso Not IsDBNull(Table.Rows(0)(strColumn)) Then
                    If CStr(Table.Rows(0)(strColumn)).Trim <> "" Then lst.Add(CStr(Table.Rows(0)(strColumn)).Trim)
                End If
            Next
        End If
        Return String.Join(", ", lst.ToArray)
    End Function

#End Region

#Region "Viewer"

    ''' <summary>Adds a single record as two columns, Field and Value, leaving out empty fields.</summary>
    Private Sub AddRecord(ByVal Table As DataTable)
        ' The new table keeps the source's name, so the tab still reads Person, Business and so
        ' on. A table with no row still adds an empty tab, showing (0).
        Dim dt As New DataTable(Table.TableName)
        dt.Columns.Add("Field", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        If Table.Rows.Count > 0 Then
            For Each col As DataColumn In Table.Columns
                Dim objValue As Object = Table.Rows(0)(col)
                ' Binary values such as images are skipped before CStr is reached, and so are
                ' nulls and blank text. A record of 30 columns with 8 filled gives 8 rows.
                If IsDBNull(objValue) OrElse TypeOf objValue Is Byte() Then Continue For
                If CStr(objValue).Trim = "" Then Continue For
                dt.Rows.Add(col.ColumnName, CStr(objValue))
            Next
        End If
        mdsReport.Tables.Add(dt)
    End Sub

    ''' <summary>Adds a list, leaving out binary columns and columns that are empty in every row.</summary>
    Private Sub AddTable(ByVal Table As DataTable)
        ' The copy is changed instead of the caller's table, and it is the copy that mdsReport
        ' ends up holding.
        Dim dt As DataTable = Table.Copy()
        ' Columns are walked from the end so that RemoveAt does not shift the ones not yet
        ' visited.
        For i As Integer = dt.Columns.Count - 1 To 0 Step -1
            Dim col As DataColumn = dt.Columns(i)
            Dim blnEmpty As Boolean = True
            If col.DataType IsNot GetType(Byte()) Then
                For Each row As DataRow In dt.Rows
                    If Not IsDBNull(row(col)) AndAlso CStr(row(col)).Trim <> "" Then
                        blnEmpty = False
                        Exit For
                    End If
                Next
            End If
            ' And binds tighter than Or, so a column is dropped when it is binary, or when it is
            ' empty in every row of a table that has rows. In a table with no rows every
            ' non-binary column is kept, so the tab still shows its headers.
            If blnEmpty And dt.Rows.Count > 0 Or col.DataType Is GetType(Byte()) Then dt.Columns.RemoveAt(i)
        Next
        Dim strName As String = dt.TableName
        Dim n As Integer = 2
        ' Repeated names are numbered from 2, so a second People table becomes "People 2" and a
        ' third "People 3".
        While mdsReport.Tables.Contains(dt.TableName)
            dt.TableName = strName & " " & n
            n += 1
        End While
        mdsReport.Tables.Add(dt)
    End Sub

    ''' <summary>Shows the tables gathered, one tab each, and waits until the viewer is closed.</summary>
    Private Sub ShowTables(ByVal Title As String, ByVal SubTitle As String)
        lblTitle.Text = Title
        lblSubTitle.Text = SubTitle
        Me.Text = Title
        ' Tabs are rebuilt from mdsReport in its order, one read-only grid for each table.
        tabReport.TabPages.Clear()
        For Each dt As DataTable In mdsReport.Tables
            ' The tab caption shows the row count, for example "People (12)".
            Dim page As New TabPage(String.Format("{0} ({1})", dt.TableName, dt.Rows.Count))
            Dim grid As New DataGridView
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.AllowUserToDeleteRows = False
            grid.RowHeadersVisible = False
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            grid.DataSource = dt
            page.Controls.Add(grid)
            tabReport.TabPages.Add(page)
        Next
        ' ShowDialog blocks, so the Show method that called ShowTables returns only after Close.
        Me.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The cursor is reset here as well as in BeginPrint; the handler that runs the print
            ' gives the real reset.
            mintPrintTable = 0
            mintPrintRow = 0
            mblnPrintTitle = True
            PrintDocument1.DocumentName = lblTitle.Text
            ' Landscape gives a wider MarginBounds, so more columns fit in each band in PrintPage.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' BeginPrint is raised each time the document is rendered, both for the preview and for
        ' printing from it. Resetting here makes each run start again at the title and the first
        ' table.
        mintPrintTable = 0
        mintPrintRow = 0
        mintPrintColumn = 0
        mblnPrintTitle = True
    End Sub

    ''' <summary>
    ''' Prints the title and every table: its name, its column names and its rows, the columns
    ''' sharing the page width (those that do not fit follow in further bands, the rows again).
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim rcPage As Rectangle = e.MarginBounds
        Dim y As Single = rcPage.Top
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold)
        Dim fntBold As New Font("Arial", 8, FontStyle.Bold)
        Dim fntText As New Font("Arial", 8)
        Dim sf As New StringFormat(StringFormatFlags.NoWrap)
        sf.Trimming = StringTrimming.EllipsisCharacter
        ' Every text line is the font height plus 2, and all vertical steps are counted in these
        ' units.
        Dim sngLine As Single = fntText.GetHeight(g) + 2

        ' The title and subtitle appear only on the first page. The flag is cleared as soon as
        ' they are drawn.
        If mblnPrintTitle Then
            g.DrawString(lblTitle.Text, fntTitle, Brushes.Black, rcPage.Left, y)
            y += fntTitle.GetHeight(g) + 2
            g.DrawString(lblSubTitle.Text, fntText, Brushes.Black, rcPage.Left, y)
            y += sngLine * 2
            mblnPrintTitle = False
        End If

        While mintPrintTable < mdsReport.Tables.Count
            Dim dt As DataTable = mdsReport.Tables(mintPrintTable)
            ' About 70 units are allowed per column. For example, a 900-wide margin area gives 12
            ' columns of 75. A table of 20 columns then prints columns 0 to 11 with all rows, and
            ' then columns 12 to 19 with all rows again.
            Dim intColumns As Integer = Math.Max(1, Math.Min(dt.Columns.Count, rcPage.Width \ 70))
            Dim sngWidth As Single = CSng(rcPage.Width / intColumns)
            ' A band starts only if its name, its header and one row fit. Otherwise the page ends
            ' here and the band starts on the next page.
            If y + sngLine * 3 > rcPage.Bottom Then
                e.HasMorePages = True
                Return
            End If
            ' A band that ran onto a new page draws its table name and column header again, then
            ' continues from mintPrintRow.
            g.DrawString(dt.TableName, fntBold, Brushes.Black, rcPage.Left, y)
            y += sngLine
            For c As Integer = mintPrintColumn To Math.Min(mintPrintColumn + intColumns, dt.Columns.Count) - 1
                g.DrawString(dt.Columns(c).ColumnName, fntBold, Brushes.Black, New RectangleF(rcPage.Left + (c - mintPrintColumn) * sngWidth, y, sngWidth - 4, sngLine), sf)
            Next
            y += sngLine
            While mintPrintRow < dt.Rows.Count
                ' When the next row will not fit, the cursor stays on that row and another page is
                ' requested.
                If y + sngLine > rcPage.Bottom Then
                    e.HasMorePages = True
                    Return
                End If
                For c As Integer = mintPrintColumn To Math.Min(mintPrintColumn + intColumns, dt.Columns.Count) - 1
                    Dim objValue As Object = dt.Rows(mintPrintRow)(c)
                    g.DrawString(If(IsDBNull(objValue), "", CStr(objValue)), fntText, Brushes.Black, New RectangleF(rcPage.Left + (c - mintPrintColumn) * sngWidth, y, sngWidth - 4, sngLine), sf)
                Next
                y += sngLine
                mintPrintRow += 1
            End While
            y += sngLine
            ' After a band, the rows start again at 0 for the next band of columns. The next table
            ' begins only when every column of this table has been printed.
            mintPrintRow = 0
            mintPrintColumn += intColumns
            If mintPrintColumn >= dt.Columns.Count Then
                mintPrintTable += 1
                mintPrintColumn = 0
            End If
        End While
        ' Reached only when every band of every table has been printed.
        e.HasMorePages = False
    End Sub

#End Region

End Class
