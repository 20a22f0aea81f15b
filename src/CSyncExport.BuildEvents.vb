' Turns the current document's records into events and people ready for export. BuildEvents uses
' _document.DocumentTypeID to pick a nested CBLCensus details type and a source label, then passes
' them to ProcessDocuments, ProcessCensus or ProcessCensusSubst, which fill the shared _events and
' _people lists. It then converts event dates and each person's birth and death dates through
' _externalDB.GetStoredDate. It also drops vital dates that a matching event already carries, and
' sets the citation and media flags. LoadSortedView gives the row order for each document type,
' and the other helpers look up dictionary names and match people to event participants by
' PersonID.
Option Explicit On
Partial Public Class CSyncExport

    ''' <summary>
    ''' Builds a view over the first table of linkds, sorted by columns that depend on the document
    ''' type. The sort is keyed on _document.DocumentTypeID, and linkds is only read, never
    ''' reassigned. Column names differ between layouts (Line, LineNo or Order), so the table must
    ''' actually have the columns named for its type, or DataView will not accept the sort.
    ''' </summary>
    Private Function LoadSortedView(ByRef linkds As DataSet, ByVal DocType As CBLDoc.DocTypeEnum) As DataView
        'this loads a dataview prepared using the specifications of a document type.
        Dim sort As String = ""
        Dim dv As DataView

        ' Passenger lists are grouped here with the page-and-line layouts, while BuildEvents
        ' processes them with the generic documents; the two Select blocks are independent and
        ' must be kept in step by hand.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtGenericDocument, _
            CBLDoc.DocTypeEnum.dtBirthRecord, _
            CBLDoc.DocTypeEnum.dtCorrespondence, _
            CBLDoc.DocTypeEnum.dtDeathRecord, _
            CBLDoc.DocTypeEnum.dtDeed, _
            CBLDoc.DocTypeEnum.dtFuneralRecord, _
            CBLDoc.DocTypeEnum.dtMarriageRecord, _
            CBLDoc.DocTypeEnum.dtNaturalization, _
            CBLDoc.DocTypeEnum.dtSSDI

                ' Single-record documents have no page or line, so people are ordered only by
                ' name.
                sort = "Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtPassengerListLater, _
            CBLDoc.DocTypeEnum.dtPassengerListEarly
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtIR1911Census, _
            CBLDoc.DocTypeEnum.dtIR1901Census

                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUK1841Census, _
            CBLDoc.DocTypeEnum.dtUK1851Census, _
            CBLDoc.DocTypeEnum.dtUK1861Census, _
            CBLDoc.DocTypeEnum.dtUK1871Census, _
            CBLDoc.DocTypeEnum.dtUK1881Census, _
            CBLDoc.DocTypeEnum.dtUK1891Census, _
            CBLDoc.DocTypeEnum.dtUK1901Census, _
            CBLDoc.DocTypeEnum.dtUK1911Census

                ' UK layouts use an Order column in place of a line number for the position on the
                ' page.
                sort = "Page,Order,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtFR1831Census, _
            CBLDoc.DocTypeEnum.dtFR1836Census, _
            CBLDoc.DocTypeEnum.dtFR1841Census, _
            CBLDoc.DocTypeEnum.dtFR1846Census, _
            CBLDoc.DocTypeEnum.dtFR1851Census, _
            CBLDoc.DocTypeEnum.dtFR1856Census, _
            CBLDoc.DocTypeEnum.dtFR1861Census, _
            CBLDoc.DocTypeEnum.dtFR1866Census, _
            CBLDoc.DocTypeEnum.dtFR1872Census, _
            CBLDoc.DocTypeEnum.dtFR1876Census, _
            CBLDoc.DocTypeEnum.dtFR1881Census, _
            CBLDoc.DocTypeEnum.dtFR1886Census, _
            CBLDoc.DocTypeEnum.dtFR1891Census, _
            CBLDoc.DocTypeEnum.dtFR1896Census, _
            CBLDoc.DocTypeEnum.dtFR1901Census

                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtNRW1801Census, _
            CBLDoc.DocTypeEnum.dtNRW1865Census, _
            CBLDoc.DocTypeEnum.dtNRW1875Census, _
            CBLDoc.DocTypeEnum.dtNRW1900Census
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtGR1819Census
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtCAN1836Census
                ' Canadian layouts, including the mortality schedule, name their line column
                ' LineNo rather than Line.
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1851Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1861Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1871Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1881Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1891Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1901Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1906Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1911Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1916Census
                sort = "Page,LineNo,Surname,Given Name"
            Case CBLDoc.DocTypeEnum.dtCAN1921Census
                sort = "Page,LineNo,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
                CBLDoc.DocTypeEnum.dtCAN1861AgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                sort = "Page,LineNo,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1790Census, _
            CBLDoc.DocTypeEnum.dtUS1800Census, _
            CBLDoc.DocTypeEnum.dtUS1820Census, _
            CBLDoc.DocTypeEnum.dtUS1850Census, _
            CBLDoc.DocTypeEnum.dtUS1860Census, _
            CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, _
            CBLDoc.DocTypeEnum.dtUS1810Census
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1830Census, _
                CBLDoc.DocTypeEnum.dtUS1840Census
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1850MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870Census, _
                CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1870MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1850AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1860MortCensus
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1880Census, _
                CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1890Census, _
                CBLDoc.DocTypeEnum.dtUS1900Census, _
                CBLDoc.DocTypeEnum.dtUS1910Census, _
                CBLDoc.DocTypeEnum.dtUS1920Census, _
                CBLDoc.DocTypeEnum.dtUS1930Census, _
                CBLDoc.DocTypeEnum.dtAllCensusesEveryMember, _
                CBLDoc.DocTypeEnum.dtUS1885Census, _
                CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1940Census
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                sort = "Page,Line,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
                CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
                CBLDoc.DocTypeEnum.dtUS1885AgCensus
                ' These US agricultural and first manufacturing schedules share the LineNo column
                ' with the Canadian layouts, unlike the other US schedules, which use Line.
                sort = "Page,LineNo,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, _
                CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                ' The second manufacturing schedules carry no page and line ordering here, so they
                ' sort by name alone.
                sort = "Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtDirectory, _
                CBLDoc.DocTypeEnum.dtDirReligious, _
                CBLDoc.DocTypeEnum.dtDirSchool, _
                CBLDoc.DocTypeEnum.dtDirPopulation, _
                CBLDoc.DocTypeEnum.dtDirFarm, _
                CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                CBLDoc.DocTypeEnum.dtDirBusFarm
                ' Directories are ordered by page and then name, with no line column.
                sort = "Page,Surname,Given Name"

            Case CBLDoc.DocTypeEnum.dtIrishValuation, _
                CBLDoc.DocTypeEnum.dtTaxRecord, _
                CBLDoc.DocTypeEnum.dtIrishTithe, _
                CBLDoc.DocTypeEnum.dtVotersList

                ' Valuation, tax, tithe and voter lists sort by page and surname only, so people
                ' with the same surname on a page keep their table order.
                sort = "Page,Surname"
        End Select

        ' An empty row filter keeps every row, and CurrentRows leaves out deleted rows while
        ' showing the current values of modified ones.
        dv = New DataView(linkds.Tables(0), "", sort, DataViewRowState.CurrentRows)
        Return dv


    End Function


    ''' <summary>
    ''' Image export is handled entirely by ProcessImage; this wrapper just returns its result.
    ''' </summary>
    Private Function BuildImage() As Boolean

        Return ProcessImage()

    End Function
    ''' <summary>
    ''' Fills _events and _people for the current document, then converts their dates to the
    ''' external database's stored form and sets the citation flags for each person. It returns the
    ''' result of the chosen Process call, or True when the document type matches no case. The date
    ''' and citation passes run even in that case, over whatever _events and _people already hold.
    ''' </summary>
    Private Function BuildEvents() As Boolean

        ' The details type is found by name at run time; the '+' in each name marks a type nested
        ' inside CBLCensus. Type.GetType returns Nothing instead of throwing when the name cannot
        ' be resolved.
        Dim t As Type = Nothing
        Dim documentSource As String = ""
        Dim bRval As Boolean = True 'return value

        ' Each case sets a details type and, for censuses, a source label. Several layouts are
        ' shared across countries, such as the FORCensusDetails used by Norway,
        ' Mecklenburg-Schwerin and Ireland.
        Select Case _document.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtGenericDocument, _
            CBLDoc.DocTypeEnum.dtBirthRecord, _
            CBLDoc.DocTypeEnum.dtCorrespondence, _
            CBLDoc.DocTypeEnum.dtDeathRecord, _
            CBLDoc.DocTypeEnum.dtDeed, _
            CBLDoc.DocTypeEnum.dtFuneralRecord, _
            CBLDoc.DocTypeEnum.dtMarriageRecord, _
            CBLDoc.DocTypeEnum.dtNaturalization, _
            CBLDoc.DocTypeEnum.dtPassengerListEarly, _
            CBLDoc.DocTypeEnum.dtPassengerListLater, _
            CBLDoc.DocTypeEnum.dtSSDI

                ' Generic documents and passenger lists go through ProcessDocuments, which takes
                ' no source label.
                t = Type.GetType("Clooz.CBLCensus+DocumentDetails")
                bRval = ProcessDocuments(t)

            Case CBLDoc.DocTypeEnum.dtUK1841Census, _
            CBLDoc.DocTypeEnum.dtUK1851Census, _
            CBLDoc.DocTypeEnum.dtUK1861Census, _
            CBLDoc.DocTypeEnum.dtUK1871Census, _
            CBLDoc.DocTypeEnum.dtUK1881Census, _
            CBLDoc.DocTypeEnum.dtUK1891Census, _
            CBLDoc.DocTypeEnum.dtUK1901Census, _
            CBLDoc.DocTypeEnum.dtUK1911Census
                ' The UK label is the only one built from data: the country name is read from the
                ' dictionary by _document.CountryID and trimmed, giving a label like "census of"
                ' followed by that name.
                documentSource = String.Format("census of {0}", _cDict.GetDictString(_document.CountryID, CBLDictionary.DictionaryModesEnum.dmCountry).Trim)
                t = Type.GetType("Clooz.CBLCensus+UKCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtFR1831Census, _
            CBLDoc.DocTypeEnum.dtFR1836Census, _
            CBLDoc.DocTypeEnum.dtFR1841Census, _
            CBLDoc.DocTypeEnum.dtFR1846Census, _
            CBLDoc.DocTypeEnum.dtFR1851Census, _
            CBLDoc.DocTypeEnum.dtFR1856Census, _
            CBLDoc.DocTypeEnum.dtFR1861Census, _
            CBLDoc.DocTypeEnum.dtFR1866Census, _
            CBLDoc.DocTypeEnum.dtFR1872Census, _
            CBLDoc.DocTypeEnum.dtFR1876Census, _
            CBLDoc.DocTypeEnum.dtFR1881Census, _
            CBLDoc.DocTypeEnum.dtFR1886Census, _
            CBLDoc.DocTypeEnum.dtFR1891Census, _
            CBLDoc.DocTypeEnum.dtFR1896Census, _
            CBLDoc.DocTypeEnum.dtFR1901Census
                documentSource = "census of France"
                t = Type.GetType("Clooz.CBLCensus+FRCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtNRW1801Census, _
            CBLDoc.DocTypeEnum.dtNRW1865Census, _
            CBLDoc.DocTypeEnum.dtNRW1875Census, _
            CBLDoc.DocTypeEnum.dtNRW1900Census
                documentSource = "census of Norway"
                ' Norway, the German 1819 census and Ireland share one foreign-census details
                ' layout and differ only in the label passed to ProcessCensus.
                t = Type.GetType("Clooz.CBLCensus+FORCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtGR1819Census
                documentSource = "census of Mecklenburg-Schwerin, Germany"
                t = Type.GetType("Clooz.CBLCensus+FORCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtIR1901Census, _
                CBLDoc.DocTypeEnum.dtIR1911Census
                documentSource = "census of Ireland"
                t = Type.GetType("Clooz.CBLCensus+FORCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1836Census, _
                CBLDoc.DocTypeEnum.dtCAN1851Census, _
                CBLDoc.DocTypeEnum.dtCAN1861Census, _
                CBLDoc.DocTypeEnum.dtCAN1871Census, _
                CBLDoc.DocTypeEnum.dtCAN1881Census, _
                CBLDoc.DocTypeEnum.dtCAN1891Census, _
                CBLDoc.DocTypeEnum.dtCAN1901Census, _
                CBLDoc.DocTypeEnum.dtCAN1921CensusNL, _
                CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
                CBLDoc.DocTypeEnum.dtCAN1945CensusNL, _
                CBLDoc.DocTypeEnum.dtCAN1906Census, _
                CBLDoc.DocTypeEnum.dtCAN1911Census, _
                CBLDoc.DocTypeEnum.dtCAN1916Census, _
                CBLDoc.DocTypeEnum.dtCAN1921Census
                documentSource = "census of Canada"
                ' The Canadian population and mortality schedules use CANCensusDetails, while the
                ' agricultural, building, manufacturing and industrial schedules below use
                ' CANCensusDetails_A.
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                documentSource = "census of Canada, mortality schedule,"
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                documentSource = "census of Canada, agricultural schedule,"
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails_A")
                bRval = bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                documentSource = "census of Canada, public institutions and buildings schedules,"
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails_A")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                documentSource = "census of Canada, manufacturing schedule,"
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails_A")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                documentSource = "census of Canada, industrial schedule,"
                t = Type.GetType("Clooz.CBLCensus+CANCensusDetails_A")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                documentSource = "a census"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1790Census, _
            CBLDoc.DocTypeEnum.dtUS1800Census, _
            CBLDoc.DocTypeEnum.dtUS1820Census, _
            CBLDoc.DocTypeEnum.dtUS1850Census, _
            CBLDoc.DocTypeEnum.dtUS1860Census, _
            CBLDoc.DocTypeEnum.dtUS1810Census
                documentSource = "U.S. census, population schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1830Census, _
            CBLDoc.DocTypeEnum.dtUS1840Census
                documentSource = "U.S. census, population schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1850AgCensus
                documentSource = "U.S. census, agricultural schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1860ManCensus
                documentSource = "U.S. census, manufacturing schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1850MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1870MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1860MortCensus
                documentSource = "U.S. census, mortality schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1870Census ' 1870 is different, as all schedules share a common sheet
                documentSource = "U.S. census, population schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880Census, _
            CBLDoc.DocTypeEnum.dtUS1890Census, _
            CBLDoc.DocTypeEnum.dtUS1900Census, _
            CBLDoc.DocTypeEnum.dtUS1910Census, _
            CBLDoc.DocTypeEnum.dtUS1920Census, _
            CBLDoc.DocTypeEnum.dtUS1930Census, _
            CBLDoc.DocTypeEnum.dtUS1885Census, _
            CBLDoc.DocTypeEnum.dtUS1940Census
                documentSource = "U.S. census, population schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                documentSource = "a census"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1885MortCensus
                documentSource = "U.S. census, mortality schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                documentSource = "U.S. census, DDD schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1885AgCensus
                documentSource = "U.S. census, agricultural schedule,"
                ' The 1880 and 1885 agricultural and first manufacturing schedules use the _E
                ' layout. The second manufacturing schedules use _F, and every other US census
                ' uses USCensusDetails.
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails_E")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1, _
                CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                documentSource = "U.S. census, manufacturing schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails_E")
                bRval = ProcessCensus(t, documentSource)

            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, _
                CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                documentSource = "U.S. census, manufacturing schedule,"
                t = Type.GetType("Clooz.CBLCensus+USCensusDetails_F")
                bRval = ProcessCensus(t, documentSource)

            ' Directories and census substitutes, including business directories, share one
            ' layout.
            Case CBLDoc.DocTypeEnum.dtDirectory, _
                CBLDoc.DocTypeEnum.dtIrishValuation, _
                CBLDoc.DocTypeEnum.dtTaxRecord, _
                CBLDoc.DocTypeEnum.dtIrishTithe, _
                CBLDoc.DocTypeEnum.dtVotersList, _
                CBLDoc.DocTypeEnum.dtDirReligious, _
                CBLDoc.DocTypeEnum.dtDirSchool, _
                CBLDoc.DocTypeEnum.dtDirPopulation, _
                CBLDoc.DocTypeEnum.dtDirFarm, _
                CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                CBLDoc.DocTypeEnum.dtDirBusFarm

                ' Directories and census substitutes go through ProcessCensusSubst, which, like
                ' ProcessDocuments, takes no source label.
                t = Type.GetType("Clooz.CBLCensus+CensusSubstDetails")
                bRval = ProcessCensusSubst(t)

        End Select

        'dates need to be trimmed to length of externalDB before updating in main DB
        'if failure is encountered, then error text goes in to show that date needs fixing
        Dim sAnswer As String = ""
        Dim iLength As Integer
        Dim iIDX As Integer
        Dim sDate As String
        Dim Evnt As DocumentEvent

        ' This event pass must run before the people pass below, because HasVitalDateAsEvent
        ' compares the converted person dates with these already converted event dates.
        For iIDX = 0 To _events.Count - 1
            Evnt = _events(iIDX)
            sDate = Evnt.EventDate
            ' GetStoredDate reports through its arguments: iLength comes back as -1 when the date
            ' cannot be stored, and otherwise sAnswer holds the stored form.
            sDate = _externalDB.GetStoredDate(sDate, iLength, sAnswer, False)
            ' On failure the event keeps its original date text, and the error text is attached so
            ' the date can be corrected later.
            If iLength = -1 Then
                Evnt.ErrorString = _DateErrorText
            Else
                Evnt.EventDate = sAnswer
            End If
            ' Writing the local back into the list covers the case where DocumentEvent is a value
            ' type, in which case the changes above would otherwise touch only a copy.
            _events(iIDX) = Evnt
        Next
        'dates in people table need similar treatment
        Dim bChg As Boolean
        Dim indClass As CBLPeople.Person

        ' In vital-only mode the people list is left as it is: no date conversion, no vital
        ' suppression and no citation flags.
        If Not _bVitalOnlyMode Then
            bChg = False
            For iIDX = 0 To _people.Count - 1
                indClass = _people(iIDX)

                ' A birth date that cannot be stored keeps its original text, and the duplicate
                ' check then compares that text with the event dates.
                If _people(iIDX).IncBirth Then
                    sDate = indClass.BirthYear
                    sDate = _externalDB.GetStoredDate(sDate, iLength, sAnswer, False)
                    ' For example, if the converted birth year and a primary Birth event for the
                    ' same person both read 1850, HasVitalDateAsEvent returns True and IncBirth is
                    ' cleared, so the date is not exported twice.
                    If iLength > -1 Then indClass.BirthYear = sAnswer
                    'test whether the events already hold a birth with the same date.
                    'vital dates are supposed to be eliminated in AddEvent if same date is already
                    'entered in event.
                    If HasVitalDateAsEvent(indClass.BirthYear, indClass.PersonID, MCommon.CloozEventType.Birth) Then
                        indClass.IncBirth = False
                        bChg = True
                    End If
                End If
                ' Death dates get the same conversion and duplicate check as birth dates, matched
                ' against Death events.
                If indClass.IncDeath Then
                    sDate = indClass.DeathYear
                    sDate = _externalDB.GetStoredDate(sDate, iLength, sAnswer, False)
                    If iLength > -1 Then indClass.DeathYear = sAnswer
                    ' Clearing IncDeath only affects the export flag; the stored DeathYear is left
                    ' as it is.
                    If HasVitalDateAsEvent(indClass.DeathYear, indClass.PersonID, MCommon.CloozEventType.Death) Then
                        indClass.IncDeath = False
                        bChg = True
                    End If
                End If

                ' bMedia is reset for each person, so media is added only for people who gained a
                ' name or unspecified citation in this pass.
                Dim bMedia As Boolean = False
                ' Citation flags are set only when a source record exists, that is, when SourceID
                ' is above zero.
                If _source.SourceID > 0 Then
                    ' With the setting on, every person gets a name citation. With it off, only
                    ' people whose actual name equals their common name in some event get one.
                    If CBool(MSettings.ghtSettings("Cite source for names")) Then
                        indClass.IncCiteName = True
                        bChg = True
                        bMedia = True 'since we are including cite name, we should include media
                    Else
                        ' The name match is looked up over all events by PersonID, so any single
                        ' matching event is enough.
                        If ActualNameMatchesCommon(indClass.PersonID) Then
                            indClass.IncCiteName = True
                            'Media should also be cited here
                            bChg = True
                            bMedia = True
                        End If
                    End If
                    ' When the document produced no events at all, each person is cited for an
                    ' unspecified fact instead, and the document description is attached when it
                    ' is not empty.
                    If _events.Count = 0 Then
                        indClass.IncCiteUnspecified = True
                        If Not String.IsNullOrEmpty(_document.Description) Then
                            indClass.citeunspecifiedcomment = _document.Description
                        End If
                        bMedia = True
                        bChg = True
                    End If
                End If
                ' AddMedia runs once for each person that set bMedia, so _citeMedia receives the
                ' document files again for each such person, with empty name and caption texts.
                If bMedia And Not _docfilesDS Is Nothing Then
                    'add media to batch in this procedure
                    'NOTE PUTTING MEDIA IN AGAIN, DOES NOT INCLUDE DESCRIPTION
                    AddMedia(_citeMedia, _docfilesDS, "", "", "") 'name and caption
                End If

                ' The person is stored back only when a flag changed, and bChg is cleared again so
                ' the next person starts unchanged.
                If bChg Then
                    _people(iIDX) = indClass
                    bChg = False
                End If
            Next
        End If

        ' The result reflects only the chosen Process call; date failures in the passes above are
        ' reported through each event's ErrorString, not through this value.
        Return bRval
    End Function

    ''' <summary>
    ''' Returns True when any event has a participant with this PersonID whose prefix, given name,
    ''' surname and suffix each equal the matching actual parts. The scan direction only decides
    ''' which match is found first; the result is the same either way.
    ''' </summary>
    Private Function ActualNameMatchesCommon(ByVal personID As Integer) As Boolean
        'check through events for when actual name matches common name.
        Dim Evnt As DocumentEvent
        Dim iIDX As Integer
        For iIDX = _events.Count - 1 To 0 Step -1 'goes backward to show later persons first
            Evnt = _events(iIDX)
            For Each EP As EventPerson In Evnt.EventPersons
                If EP.CloozPersonID = personID Then
                    ' VB string equality treats Nothing and an empty string as equal, so a missing
                    ' part on one side and an empty part on the other still count as a match.
                    If EP.Prefix = EP.ActualPrefix And EP.Given = EP.ActualGiven And EP.Surname = EP.ActualSurname And EP.Suffix = EP.ActualSuffix Then
                        Return True
                    End If
                End If
            Next
        Next

        ' This is also the result when _events is empty or the person appears in no event.
        Return False 'if didn't find matching name
    End Function

    ''' <summary>
    ''' The event must be of the given vital type, must list this person as a primary participant,
    ''' and must have a date string exactly equal to sdate. No date parsing is done, so "1850" and
    ''' "abt 1850" do not match.
    ''' </summary>
    Private Function HasVitalDateAsEvent(ByVal sdate As String, ByVal personID As Integer, ByVal vitalType As MCommon.CloozEventType) As Boolean
        'tests to see if there is a vital event for this person that matches the vital date

        If String.IsNullOrEmpty(sdate) Then
            ' A person with no vital date is never treated as duplicated, so an empty date never
            ' suppresses anything.
            Return False
        End If
        Dim indEvent As DocumentEvent
        For Each indEvent In _events
            If indEvent.CloozEventType = vitalType Then
                For Each EP As EventPerson In indEvent.EventPersons
                    ' Secondary participants, such as witnesses at a birth, are ignored, so only
                    ' the person's own vital event counts.
                    If EP.CloozPersonID = personID And EP.Primary Then
                        If indEvent.EventDate = sdate Then Return True
                    End If
                Next
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Looks up both name parts in the dictionary, returns them to the caller through surname and
    ''' given, and returns a display name. For example, given "John" and surname "Smith" give "John
    ''' Smith"; an empty given name gives "Smith", and two empty parts give an empty string.
    ''' </summary>
    Private Function GetNames(ByVal gnID As Integer, ByVal snID As Integer, ByRef surname As String, ByRef given As String) As String
        Dim sn As Integer = snID
        Dim gn As Integer = gnID
        surname = _cDict.GetDictString(sn, CBLDictionary.DictionaryModesEnum.dmSurname)
        given = _cDict.GetDictString(gn, CBLDictionary.DictionaryModesEnum.dmGiven)
        Dim sbName As New System.Text.StringBuilder
        ' The space is added only when both parts are present, so the result never has a leading
        ' or trailing space.
        If Not String.IsNullOrEmpty(given) Then
            sbName.Append(given)
            If Not String.IsNullOrEmpty(surname) Then
                sbName.Append(" ")
                sbName.Append(surname)
            End If
        Else
            If Not String.IsNullOrEmpty(surname) Then sbName.Append(surname)
        End If
        Return sbName.ToString
    End Function
    ''' <summary>
    ''' Linear search of _people by PersonID that returns the first matching position.
    ''' </summary>
    Private Function GetPeopleIndex(ByVal personID As Integer) As Integer
        For x As Integer = 0 To _people.Count - 1
            If _people.Item(x).PersonID = personID Then Return x
        Next
        ' Callers get -1 when the ID is not in _people, and that value is also rejected by
        ' GetEventPersonByIdx.
        Return -1 'if can't find it, return -1
    End Function

    ''' <summary>
    ''' Takes a position in _people rather than a PersonID. It returns that person's EventPerson
    ''' entry from the last event in Events that lists them, or Nothing when the position is out of
    ''' range or the person is in no event.
    ''' </summary>
    Friend Function GetEventPersonByIdx(ByVal personIDX As Integer) As EventPerson
        If personIDX < 0 Then Return Nothing
        If personIDX > _people.Count - 1 Then Return Nothing
        Dim indEvent As DocumentEvent
        Dim indEventPerson As EventPerson
        ' Scanning from the end means the latest event in the list wins when a person appears in
        ' several events; within one event, the first matching entry is returned.
        For x As Integer = Events.Count - 1 To 0 Step -1
            indEvent = Events.Item(x)
            For y As Integer = 0 To indEvent.EventPersons.Count - 1
                indEventPerson = indEvent.EventPersons.Item(y)
                If indEventPerson.CloozPersonID = _people(personIDX).PersonID Then
                    Return indEventPerson
                End If
            Next
        Next
        ' Reached when the person has an index in _people but is not a participant in any event.
        Return Nothing
    End Function

End Class
