''' <summary>
''' Reports (jobs 39-40): the report viewer's Show* routines over a new database that holds a few
''' people, a business, censuses, census substitutes, documents, a building, images, a research log
''' and a source, all made through the program's own CBL* routines.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' IDs of the records the constructor creates. The tests pass them to the Show* routines, and
    ''' the source report and the source-count query compare against them.
    ''' </summary>
    Private mintUS, mintUK, mintBirth, mintGeneric, mintDirectory, mintBuilding, mintResearch, mintSource, mintPhoto As Integer

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test starts from the
    ''' database this constructor creates.
    ''' </summary>
    Public Sub New()
        ' The database must exist and be empty before any CBL routine writes to it, because the
        ' IDs below are taken as the current maximum plus one.
        TestEnv.NewDatabase()
        Dim dict As New CBLDictionary
        ' City 1 is the CityID that NewDocument gives every document.
        dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmCities, 1, "Springfield")
        Dim people As New CBLPeople
        ' Each entry is surname|given|alternate ID. The tests rely on John, Mary and Ann getting
        ' PersonIDs 1, 2 and 3, in this order.
        For Each strName As String In {"Smith|John|A1", "Smith|Mary|A2", "Brown|Ann|A3"}
            Dim astr() As String = strName.Split("|"c)
            Dim udtPerson As New CBLPeople.Person
            people.PersonClear(udtPerson)
            ' MaxIDGet is read after the previous PersonAdd, so each person takes the next ID.
            udtPerson.PersonID = CStr(people.MaxIDGet() + 1)
            udtPerson.Surname = astr(0) : udtPerson.Given = astr(1) : udtPerson.AlternatePersonID = astr(2)
            people.PersonAdd(udtPerson)
        Next
        Dim udtBusiness As New CBLBusiness.Business
        ' Business ID "1" is fixed here because the document links below name business "1"
        ' directly.
        udtBusiness.BusinessID = "1" : udtBusiness.BusinessName = "Acme Mill" : udtBusiness.OwnerName = "John Smith"
        Call New CBLBusiness().BusinessAdd(udtBusiness)

        Dim doc As New CBLDoc
        Dim udtSource As CBLDoc.Source
        doc.SourceClear(udtSource)
        ' The new source takes the next source ID; the same maximum-plus-one pattern is used for
        ' people, documents and images.
        udtSource.SourceID = doc.MaxSourceCloozeIDGet() + 1
        udtSource.SourceTitle = "Family Bible"
        udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesBook
        doc.SourceManage(frmMain.enmActionTypes.atAdd, udtSource)
        ' Only the US census cites this source, and the new-source test excludes it when counting
        ' sources.
        mintSource = udtSource.SourceID

        Dim census As New CBLCensus
        Dim link As New CBLLink
        ' The US census cites the Family Bible through TitleID and holds John (1) and Mary (2).
        mintUS = NewDocument(CBLDoc.DocTypeEnum.dtUS1880Census, "C-1880", mintSource)
        census.CensusLink(CBLDoc.DocTypeEnum.dtUS1880Census, CStr(mintUS), "1", "People")
        census.CensusLink(CBLDoc.DocTypeEnum.dtUS1880Census, CStr(mintUS), "2", "People")
        ' The UK census holds only Ann (3), so Ann's person report lists just C-1881.
        mintUK = NewDocument(CBLDoc.DocTypeEnum.dtUK1881Census, "C-1881")
        census.CensusLink(CBLDoc.DocTypeEnum.dtUK1881Census, CStr(mintUK), "3", "People")
        mintBirth = NewDocument(CBLDoc.DocTypeEnum.dtBirthRecord, "D-1")
        ' The birth record goes through CensusLink with "People" like the censuses, and it holds
        ' John.
        census.CensusLink(CBLDoc.DocTypeEnum.dtBirthRecord, CStr(mintBirth), "1", "People")
        mintGeneric = NewDocument(CBLDoc.DocTypeEnum.dtGenericDocument, "G-1")
        ' The generic document is tied to business 1 through the link table, so the business
        ' report lists G-1.
        link.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, CStr(mintGeneric), "1", CBLDoc.DocTypeEnum.dtGenericDocument)
        mintDirectory = NewDocument(CBLDoc.DocTypeEnum.dtDirPopulation, "DIR-1")
        census.CensusLink(CBLDoc.DocTypeEnum.dtDirPopulation, CStr(mintDirectory), "2", "People")
        mintBuilding = NewDocument(CBLDoc.DocTypeEnum.dtBuilding, "BLD-1")
        ' The building is linked to both John and business 1. This makes John's documents C-1880,
        ' D-1 and BLD-1, and the business's documents BLD-1 and G-1.
        link.Link(CBLLink.LinkTypeEnum.ltDocumentToPeople, CStr(mintBuilding), "1", -1)
        link.Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, CStr(mintBuilding), "1", -1)
        ' The research log is the only document given an SD value, "LOG-1", which the research log
        ' report shows.
        mintResearch = NewDocument(CBLDoc.DocTypeEnum.dtResearch, "R-1", 0, "LOG-1")
        ' Ann is linked to the research log. Her person report must still list only the UK census.
        census.CensusLink(CBLDoc.DocTypeEnum.dtResearch, CStr(mintResearch), "3", "People")

        Dim image As New CBLImage
        ' A photo and a map, both with event 2 and both linked to "2". The photo's People report
        ' shows Mary from this link.
        For Each intType As Integer In {CInt(CBLDoc.DocTypeEnum.dtPhoto), CInt(CBLDoc.DocTypeEnum.dtMap)}
            Dim udtImage As New CBLImage.ImageStruct
            ' The map is read after the photo is added, so it takes the next ID.
            udtImage.PhotoFileID = image.MaxDocIDGet() + 1
            udtImage.PhotoFile = IIf(intType = CBLDoc.DocTypeEnum.dtPhoto, "P-1", "M-1")
            udtImage.DocumentTypeID = intType
            ' The image-report test later nulls the map's EventID, leaving only the photo under
            ' event 2.
            udtImage.EventID = 2
            udtImage.Thumbnail = New Byte() {}
            image.ImageManage(frmMain.enmActionTypes.atAdd, udtImage)
            image.Link(CType(intType, CBLDoc.DocTypeEnum), CStr(udtImage.PhotoFileID), "2")
            ' Only the photo's ID is kept, for the single-image report.
            If intType = CBLDoc.DocTypeEnum.dtPhoto Then mintPhoto = udtImage.PhotoFileID
        Next
    End Sub

    ''' <summary>
    ''' Adds one document of the given type and returns its ID. Every document gets year 1880 and
    ''' city 1. TitleID defaults to 0; only the US census passes the source's ID.
    ''' </summary>
    Private Shared Function NewDocument(ByVal enmType As CBLDoc.DocTypeEnum, ByVal strFile As String, Optional ByVal intTitleID As Integer = 0, Optional ByVal strSD As String = Nothing) As Integer
        Dim doc As New CBLDoc
        Dim udtDocument As CBLDoc.Document
        doc.DocumentClear(udtDocument)
        ' The ID is set from the current maximum before the add and is returned as set.
        udtDocument.ID = doc.MaxDocIDGet() + 1
        udtDocument.DocumentTypeID = enmType
        udtDocument.PersonalFileID = strFile
        udtDocument.Year = "1880"
        udtDocument.CityID = 1
        udtDocument.TitleID = intTitleID
        udtDocument.SD = strSD
        doc.DocumentManage(frmMain.enmActionTypes.atAdd, udtDocument)
        Return udtDocument.ID
    End Function

    ''' <summary>
    ''' Runs an action that opens the report viewer and returns the tables of its tabs, as the
    ''' viewer shows them, keyed by tab caption without the row count; message boxes are closed and
    ''' their captions kept in Messages.
    ''' </summary>
    Private Function Viewer(ByVal action As Action, Optional ByVal Messages As List(Of String) = Nothing) As Dictionary(Of String, DataTable)
        ' Empty unless a report viewer opened during the action. The empty-selection test relies
        ' on this.
        Dim tables As New Dictionary(Of String, DataTable)
        ' Forms already open, such as a non-modal frmReport, are recorded first so that only forms
        ' the action opens are handled. Handled forms are added too, so each one is closed once.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        ' A Windows Forms timer ticks on the UI thread, and a modal dialog's message loop keeps it
        ' ticking. The handler therefore runs while the action is blocked inside ShowDialog or a
        ' message box.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' The open forms are copied with ToList because closing a form
                                 ' changes Application.OpenForms during the loop.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' Only new, visible, modal forms count, because those are
                                     ' what block the action.
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     Dim view As frmReportView = TryCast(frm, frmReportView)
                                     If view IsNot Nothing Then
                                         For Each page As TabPage In view.tabReport.TabPages
                                             ' A caption such as "People (2)" becomes "People".
                                             ' LastIndexOf keeps any earlier parentheses, and a
                                             ' caption without " (" would make Substring throw.
                                             ' Each page's first control must be a DataGridView
                                             ' bound to a DataTable.
                                             tables(page.Text.Substring(0, page.Text.LastIndexOf(" ("))) = CType(CType(page.Controls(0), DataGridView).DataSource, DataTable)
                                         Next
                                     ElseIf Messages IsNot Nothing Then
                                         ' Any other modal form is taken as a message box, and
                                         ' only its caption is kept.
                                         Messages.Add(frm.Text)
                                     End If
                                     ' Closing the modal form ends its message loop, so the action
                                     ' can return.
                                     frm.Close()
                                 Next
                             End Sub
        ' The timer is started before the action because the action only returns once its modal
        ' forms close.
        tmr.Start()
        Try
            action()
        Finally
            ' The timer is stopped in Finally so it cannot close forms for a later test, even when
            ' the action throws.
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return tables
    End Function

    ''' <summary>The values of a column (the Value column of a single record), as text.</summary>
    Private Shared Function Column(ByVal dt As DataTable, ByVal strColumn As String) As List(Of String)
        ' CStr throws on a DBNull cell, so a column with an empty cell fails the test here.
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(strColumn))).ToList()
    End Function

    ''' <summary>Opens frmReport as CCrystalReport.ShowReport makes it, selects a node and presses Run.</summary>
    Private Function RunNode(ByVal strPath As String, ByVal Messages As List(Of String), Optional ByVal check As Func(Of Janus.Windows.GridEX.GridEXRow, Boolean) = Nothing) As Dictionary(Of String, DataTable)
        ' Using disposes the report form when the run is over, including when an assert fails.
        Using frm As New frmReport
            frm.ReportCatalogName = "Reports"
            ' Show is non-modal, so Viewer's filter never closes this form itself.
            frm.Show()
            Dim nodes As TreeNodeCollection = frm.TreeView1.Nodes
            Dim node As TreeNode = Nothing
            ' The path is walked one level per backslash part. First throws when a part matches no
            ' child node, which fails the test on a wrong path.
            For Each strText As String In strPath.Split("\"c)
                node = nodes.Cast(Of TreeNode)().First(Function(n) n.Text = strText)
                nodes = node.Nodes
            Next
            ' Selecting the node runs under Viewer because selection may raise a message box. Its
            ' caption is kept in Messages too.
            Viewer(Sub() frm.TreeView1.SelectedNode = node, Messages)
            Assert.True(frm.btnRun.Enabled, strPath & ": Run is not enabled")
            ' Without a check function no grid row is changed, which the empty-selection cases
            ' depend on.
            If check IsNot Nothing Then
                For Each row As Janus.Windows.GridEX.GridEXRow In frm.grdMain.GetRows()
                    row.IsChecked = check(row)
                Next
            End If
            ' The Run click's viewer tables are the result. The dictionary is empty if Run only
            ' showed a message.
            Return Viewer(Sub() frm.btnRun.PerformClick(), Messages)
        End Using
    End Function

    <Fact>
    Public Sub PersonReportListsThePersonsCensusesAndDocuments()
        ' Person 1 is John.
        Dim tables = Viewer(Sub() Call New frmReportView().ShowPersonReport(1, False, 0))
        Assert.Contains("John", Column(tables("Person"), "Value"))
        ' Both sides are sorted, so the row order of the report does not matter.
        Assert.Equal({"C-1880", "D-1", "BLD-1"}.OrderBy(Function(s) s), Column(tables("Documents"), "PersonalFileID").OrderBy(Function(s) s))
        ' Ann is linked to the UK census and to the research log, but only the census appears
        ' among her documents.
        Assert.Equal({"C-1881"}, Column(Viewer(Sub() Call New frmReportView().ShowPersonReport(3, True, 0))("Documents"), "PersonalFileID"))
    End Sub

    <Fact>
    Public Sub BusinessReportListsTheBusinessDocuments()
        Dim tables = Viewer(Sub() Call New frmReportView().ShowBusinessReport(1))
        Assert.Contains("Acme Mill", Column(tables("Business"), "Value"))
        ' Only the sorted values are compared, so the report may list BLD-1 and G-1 in either
        ' order.
        Assert.Equal({"BLD-1", "G-1"}, Column(tables("Documents"), "PersonalFileID").OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub BuildingReportListsItsPeopleOrBusinesses()
        ' The last part of the path picks which of the building's links is shown: John through
        ' People, or Acme Mill through Business.
        Assert.Equal({"John"}, Column(Viewer(Sub() Call New frmReportView().ShowBuildingReport(mintBuilding, 1, "Buildings\Building\People"))("People"), "Given Name"))
        Assert.Equal({"Acme Mill"}, Column(Viewer(Sub() Call New frmReportView().ShowBuildingReport(mintBuilding, 1, "Buildings\Building\Business"))("Businesses"), "Business/Organization Name"))
    End Sub

    ''' <summary>Each census type's report query reads the link table its editor writes.</summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1880Census)>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1870MortCensus)>
    Public Sub CensusReportListsTheCensusPeople(ByVal enmType As CBLDoc.DocTypeEnum)
        ' Each run adds its own document of the census type, with John and Mary linked through
        ' CensusLink.
        Dim intID As Integer = NewDocument(enmType, "C-X")
        For Each strPerson As String In {"1", "2"}
            Call New CBLCensus().CensusLink(enmType, CStr(intID), strPerson, "People")
        Next
        ' An empty path string is passed, unlike the generic-document report.
        Dim tables = Viewer(Sub() Call New frmReportView().ShowCensusReport(intID, enmType, "", frmReportView.ReportTypeEnum.Person))
        Assert.Contains("C-X", Column(tables("Document"), "Value"))
        Assert.Equal({"John", "Mary"}, Column(tables("People"), "Given Name").OrderBy(Function(s) s))
    End Sub

    ''' <summary>The directory view filters on the DocumentTypeID its query names with AS, beside d.*.</summary>
    <Fact>
    Public Sub CensusSubstituteReportFromTheTreeListsItsPeople()
        Dim messages As New List(Of String)
        ' Only Mary is linked to the directory, so the People table has exactly her.
        Dim tables = RunNode("Census Substitutes\Directories\Population\People", messages)
        ' No message box means the directory query ran without an error being shown.
        Assert.Empty(messages)
        Assert.Contains("DIR-1", Column(tables("Document"), "Value"))
        Assert.Equal({"Mary"}, Column(tables("People"), "Given Name"))
    End Sub

    <Fact>
    Public Sub DocumentReportListsItsPeopleOrBusinesses()
        Assert.Equal({"1"}, Column(Viewer(Sub() Call New frmReportView().ShowCensusReport(mintBirth, CBLDoc.DocTypeEnum.dtBirthRecord, "", frmReportView.ReportTypeEnum.Person))("People"), "PersonID"))
        ' For the generic document, the "Business" ending of the path selects the business link.
        Assert.Equal({"Acme Mill"}, Column(Viewer(Sub() Call New frmReportView().ShowCensusReport(mintGeneric, CBLDoc.DocTypeEnum.dtGenericDocument, "Documents\Generic\Business", frmReportView.ReportTypeEnum.Person))("Businesses"), "Business/Organization Name"))
    End Sub

    ''' <summary>
    ''' The printed pages carry every column: blanking the person's Surname or Given Name (past the
    ''' columns that fit across a page; an empty cell is DBNull) changes what is drawn.
    ''' </summary>
    <Fact>
    Public Sub PrintedDocumentReportShowsThePersonsName()
        ' The same view is kept, so every print draws the table it showed.
        Using view As New frmReportView
            Dim people As DataTable = Viewer(Sub() view.ShowCensusReport(mintBirth, CBLDoc.DocTypeEnum.dtBirthRecord, "", frmReportView.ReportTypeEnum.Person))("People")
            ' Row 0 of the birth record's People is John Smith, the row whose cells are blanked
            ' below.
            Assert.Equal({"Smith", "John"}, {CStr(people.Rows(0)("Surname")), CStr(people.Rows(0)("Given Name"))})
            Dim printed = Function()
                              Dim pages As New List(Of String)
                              Dim e As Drawing.Printing.PrintPageEventArgs
                              ' Each print starts with the BeginPrint handler and then calls
                              ' PrintPage until HasMorePages is False, as a print job would.
                              DocDrive.HandlerWith(view, "PrintDocument1_BeginPrint", New Drawing.Printing.PrintEventArgs())
                              Do
                                  ' Each page is drawn onto an 1100x850 bitmap. Its PNG is stored
                                  ' as Base64, so the joined string compares every page's pixels.
                                  Using bmp As New Drawing.Bitmap(1100, 850), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp), ms As New MemoryStream
                                      ' The margin rectangle is 900x650 at (100, 100), inside the
                                      ' 1100x850 page.
                                      e = New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(100, 100, 900, 650), New Drawing.Rectangle(0, 0, 1100, 850), Nothing)
                                      DocDrive.HandlerWith(view, "PrintDocument1_PrintPage", e)
                                      bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
                                      pages.Add(Convert.ToBase64String(ms.ToArray()))
                                  End Using
                              Loop While e.HasMorePages
                              Return String.Join("|", pages)
                          End Function
            Dim strPages As String = printed()
            For Each strColumn As String In {"Surname", "Given Name"}
                ' Each value is restored after its check, so only one of the two columns is blank
                ' at a time.
                Dim objValue As Object = people.Rows(0)(strColumn)
                people.Rows(0)(strColumn) = DBNull.Value
                Assert.NotEqual(strPages, printed())
                people.Rows(0)(strColumn) = objValue
            Next
        End Using
    End Sub

    ''' <summary>An image without an event must not break the list of events to choose from.</summary>
    <Fact>
    Public Sub ImageReportsShowTheSelectedEventAndTheImagePeople()
        ' Only the map loses its event. The event list must still load with one image whose
        ' EventID is NULL.
        gclsDAClooz.SQLExecuteNoQuery("UPDATE tblPhotoFiles SET EventID = NULL WHERE PhotoFile = 'M-1'")
        Dim messages As New List(Of String)
        ' Only rows whose IDET cell reads "2" are checked before Run.
        Dim tables = RunNode("Images\All Images\Selected Events", messages, Function(row) CStr(row.Cells("IDET").Value) = "2")
        Assert.Empty(messages)
        ' The map no longer has event 2, so only the photo is listed.
        Assert.Equal({"P-1"}, Column(tables("Images"), "PhotoFile"))
        Assert.Equal({"Mary"}, Column(Viewer(Sub() Call New frmReportView().ShowSingleImageReport(mintPhoto, "Images\Photo\People"))("People"), "Given Name"))
    End Sub

    <Fact>
    Public Sub SourceReportListsTheDocumentsThatCiteIt()
        Dim tables = Viewer(Sub() Call New frmReportView().ShowSourceReport("Sources\Book", mintSource))
        Assert.Contains("Family Bible", Column(tables("Source"), "Value"))
        ' Only the US census has this source as its TitleID.
        Assert.Equal({"C-1880"}, Column(tables("Documents"), "PersonalFileID"))
    End Sub

    ''' <summary>Report in a new source's form saves it first and reports on the ID the save gave it.</summary>
    <Theory>
    <InlineData("frmSourceBook", CBLDoc.DocTypeEnum.dtSourcesBook)>
    <InlineData("frmSourceWeb", CBLDoc.DocTypeEnum.dtSourcesWebsite)>
    <InlineData("frmSourceRegister", CBLDoc.DocTypeEnum.dtSourcesRegister)>
    Public Sub ReportOfANewSourceShowsTheSourceTyped(ByVal formName As String, ByVal docType As CBLDoc.DocTypeEnum)
        Dim shown As String = Nothing
        Dim drive As New DocDrive
        ' The first step drives the source form: it types a title, presses Report and then Cancel.
        ' The second step gets the report viewer that Report opened.
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtSourceTitle", "Parish Register")
                       DocDrive.Click(f, "btnReport")
                       DocDrive.Click(f, "btnCancel")
                   End Sub) _
             .Then(Sub(f)
                       ' The viewer's subtitle must carry the title typed into the unsaved form.
                       shown = CType(f, frmReportView).lblSubTitle.Text
                       f.Close()
                   End Sub)
        ' The form type is found by name in the assembly holding CBLDoc. frm is Object, so
        ' ShowModal is bound late and is called with whatever arguments each form takes.
        Dim frm As Object = Activator.CreateInstance(GetType(CBLDoc).Assembly.GetType("Clooz." & formName))
        drive.RunAll(Sub() frm.ShowModal(frmMain.enmActionTypes.atAdd, docType))
        Assert.Equal("Parish Register", shown)
    End Sub

    ''' <summary>Once its Report has saved a new source, the form's OK saves that source again, adding none.</summary>
    <Theory>
    <InlineData("frmSourceBook", CBLDoc.DocTypeEnum.dtSourcesBook)>
    <InlineData("frmSourceWeb", CBLDoc.DocTypeEnum.dtSourcesWebsite)>
    <InlineData("frmSourceRegister", CBLDoc.DocTypeEnum.dtSourcesRegister)>
    <InlineData("frmSourceJournal", CBLDoc.DocTypeEnum.dtSourcesJournal)>
    <InlineData("frmSourceNewspaper", CBLDoc.DocTypeEnum.dtSourcesNewspaper)>
    <InlineData("frmSourceCertificate", CBLDoc.DocTypeEnum.dtSourcesCertificate)>
    Public Sub NewSourceReportedThenSavedIsOneSource(ByVal formName As String, ByVal docType As CBLDoc.DocTypeEnum)
        ' VB copies a ByRef argument back even on a late-bound call. The assert expects intID to
        ' end as the ID of the source the form saved.
        Dim intID As Integer = -1
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtSourceTitle", "History of Kerry")
                       DocDrive.Click(f, "btnReport")
                       ' The title is changed after Report has saved. If Exit then updates the
                       ' same row, the table holds one source with the second title.
                       DocDrive.SetText(f, "txtSourceTitle", "History of Kerry, 2nd ed.")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f) f.Close())
        Dim frm As Object = Activator.CreateInstance(GetType(CBLDoc).Assembly.GetType("Clooz." & formName))
        drive.RunAll(Sub() frm.ShowModal(frmMain.enmActionTypes.atAdd, docType, "", intID))
        ' The setup's source is excluded, so exactly one row, the new source with its final title,
        ' may remain.
        Dim dt As DataTable = TestEnv.Query("SELECT SourceID, SourceTitle FROM tblSource WHERE SourceID <> " & mintSource)
        Assert.Equal({intID & " History of Kerry, 2nd ed."}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & CStr(r(1))))
    End Sub

    ''' <summary>Once its Report has saved a new record, the form's Cancel keeps that record.</summary>
    <Theory>
    <InlineData("frmBuildings", CBLDoc.DocTypeEnum.dtBuilding)>
    <InlineData("frmDocument", CBLDoc.DocTypeEnum.dtGenericDocument)>
    Public Sub NewRecordReportedThenCancelledIsKept(ByVal formName As String, ByVal docType As CBLDoc.DocTypeEnum)
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       ' The form's file ID is the only value typed. The count below finds the
                       ' record by it.
                       DocDrive.SetText(f, "txtPersonalFileID", "NEW-1")
                       DocDrive.Click(f, "btnReport")
                       DocDrive.Click(f, "btnCancel")
                   End Sub) _
             .Then(Sub(f) f.Close())
        Dim frm As Object = Activator.CreateInstance(GetType(CBLDoc).Assembly.GetType("Clooz." & formName))
        ' frmDocument's ShowModal takes the document type first, while frmBuildings takes the
        ' action first.
        If formName = "frmDocument" Then
            drive.RunAll(Sub() frm.ShowModal(docType, frmMain.enmActionTypes.atAdd))
        Else
            drive.RunAll(Sub() frm.ShowModal(frmMain.enmActionTypes.atAdd, docType))
        End If
        ' Exactly one row means Report saved the record once and Cancel did not remove it.
        Assert.Equal(1, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblDocuments WHERE PersonalFileID = 'NEW-1'").Rows(0)(0)))
    End Sub

    ''' <summary>The research view reads qryResearchGetAll as a table, without a parameter.</summary>
    <Fact>
    Public Sub ResearchLogReportFromTheTreeListsItsPeople()
        Dim messages As New List(Of String)
        ' Ann, PersonID 3, is the only person linked to the research log.
        Dim tables = RunNode("Research Logs\Research Log\People", messages)
        Assert.Empty(messages)
        Assert.Contains("LOG-1", Column(tables("Research Log"), "Value"))
        Assert.Equal({"3"}, Column(tables("People"), "PersonID"))
    End Sub

    ''' <summary>
    ''' No record to report on: where btnRun_Click checks the grid it names what to select and opens
    ''' no viewer; a "Selected ..." report with nothing checked shows no rows.
    ''' </summary>
    <Theory>
    <InlineData("Buildings\Building\No Business or People", "Select Building")>
    <InlineData("People\All People\Selected Surnames", "")>
    <InlineData("Sources\Certificate", "Select Source")>
    <InlineData("Images\Map\Business", "Select Image")>
    Public Sub EmptySelectionIsAnsweredAsTheCodeChecks(ByVal strPath As String, ByVal strCaption As String)
        Dim messages As New List(Of String)
        ' No row is checked, so each node runs with an empty selection.
        Dim tables = RunNode(strPath, messages)
        If strCaption <> "" Then
            ' Where the code checks the grid, the only modal form is one message box with the
            ' expected caption, and no viewer opens.
            Assert.Equal({strCaption}, messages)
            Assert.Empty(tables)
        Else
            Assert.Empty(messages)
            ' Here a viewer must have opened; tables("People") throws if no viewer opened.
            Assert.Equal(0, tables("People").Rows.Count)
        End If
    End Sub

    ''' <summary>The people view has one alignment a column: the names left, the dates centred.</summary>
    <Fact>
    Public Sub PeopleViewAlignsNamesLeftAndDatesCentred()
        Using frm As New frmReport
            frm.ReportCatalogName = "Reports"
            frm.Show()
            ' This is the first child under People; its "By Surname" node is selected under Viewer
            ' in case selection raises a message box.
            Dim node As TreeNode = frm.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "People").Nodes(0)
            Viewer(Sub() frm.TreeView1.SelectedNode = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "By Surname"))
            Dim cols = frm.grdMain.RootTable.Columns
            Assert.Equal({Janus.Windows.GridEX.TextAlignment.Near, Janus.Windows.GridEX.TextAlignment.Center},
                         {cols("Surname").TextAlignment, cols("SortBirth").TextAlignment})
        End Using
    End Sub

    ''' <summary>The media tool relinking a found file to a file that exists leaves the missing count as it was.</summary>
    <Fact>
    Public Sub MediaToolRelinkOfAFoundFileKeepsTheMissingCount()
        ' A one-byte file in the temp folder gives the photo a file that exists.
        Dim strFile As String = Path.Combine(TestEnv.TempFolder(), "p1.txt")
        File.WriteAllBytes(strFile, New Byte() {0})
        ' The path is written into the SQL text between single quotes.
        gclsDAClooz.SQLExecuteNoQuery("UPDATE tblPhotoFiles SET [File] = '" & strFile & "' WHERE PhotoFile = 'P-1'")
        Dim strMissing As String = Nothing
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       Dim vt = CType(DocDrive.Ctl(f, "vtMedia"), Infralution.Controls.VirtualTree.VirtualTree)
                       ' The row for p1.txt is found by walking the media tree, then selected
                       ' before Find.
                       vt.SelectedRow = FileRow(vt.RootRow, "p1.txt")
                       DocDrive.Handler(f, "btnFind_Click")
                       ' The missing count is read after Find returns, and the assert requires it
                       ' to stay "1".
                       strMissing = DocDrive.GetText(f, "labelNotFoundTotal")
                       DocDrive.Click(f, "btnClose")
                   End Sub) _
             .Then(Sub(f) DocDrive.ChooseFile(f, strFile))
        drive.RunAll(Sub() Call New frmMediaFixer().ShowModal())
        Assert.Equal("1", strMissing)
    End Sub

    ''' <summary>
    ''' Depth-first search by file name. Each row is expanded before its children are read, and the
    ''' result is Nothing when no row matches. The CType throws if a row's Item is not a
    ''' cMediaTreeRecord.
    ''' </summary>
    Private Shared Function FileRow(ByVal row As Infralution.Controls.VirtualTree.Row, ByVal strName As String) As Infralution.Controls.VirtualTree.Row
        If CType(row.Item, cMediaTreeRecord).FName = strName Then Return row
        row.Expand()
        For i As Integer = 0 To row.NumChildren - 1
            Dim found = FileRow(row.ChildRowByIndex(i), strName)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Class
