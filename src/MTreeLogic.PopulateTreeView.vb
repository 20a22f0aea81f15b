' Turns document-type codes and data-row fields into the display strings used when filling a tree
' view: a short category label per type, a comma-joined location from address columns, a node name
' built from year, event and type name, and a child count for a node. GetDocumentTypeName depends
' on LookupDocTypeName, which runs one query against tblDocumentType per call through the shared
' gclsDAClooz.Connection, so that connection must be usable before node names are built. Rows
' arrive as DataRowViews whose tables may lack the optional columns, so most reads are guarded by
' Columns.Contains; DocumentTypeID, and StreetNo once Street is present, are read without that
' guard and must exist. GetChildCount relies on the table having a primary key so that Rows.Find
' works.
Imports System.Text

Partial Module MTreeLogic
#Region "Populate TreeView"

    ' ReNamed from sbDocOrSourceName to DocNameStr
    Public Function DocNameStr(ByVal dt As CBLDoc.DocTypeEnum)
        ' The function declares no return type, so callers receive an Object holding the string.
        ' The builder gets at most one Append, so the result is simply the label of the matched
        ' case, or an empty string when the type matches no case (for example dtDirectory,
        ' dtUS1880ManCensus2, any dtSources type or dtResearchPeople).
        Dim sbDocName As New StringBuilder
        ' The label never carries a year or schedule detail; every year of a country's population
        ' census collapses to one label, so dtUK1841Census and dtUK1911Census both give "UK
        ' Census".
        Select Case dt
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, _
                 CBLDoc.DocTypeEnum.dtAllCensusesEveryMember ' "CE", "CG" = "Census[Generic]"
                ' Head-of-household and every-member generic censuses are not told apart here;
                ' GetDocumentTypeName is where that distinction is shown.
                sbDocName.Append("Census [Generic]")
                ' UK Censuses ------------------------------------------------
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, _
                 CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, _
                 CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                 CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                sbDocName.Append("UK Census")
                ' Canadian Censuses ------------------------------------------
                ' ACCESS CAccess = Canada censuses, all digitized are: 1836, 1851-1916
                ' Also, 1921-1945 (Newfoundland)
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, _
                 CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, _
                 CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
                 CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1906Census, _
                 CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, _
                 CBLDoc.DocTypeEnum.dtCAN1921Census
                ' dtCAN1921Census is grouped with the general Canadian censuses, while the three
                ' Newfoundland types in the next case get their own label.
                sbDocName.Append("Canadian Census")
            ' Newfoundland types, including the 1921 one, are kept apart from the general Canadian
            ' label above.
            Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
                 CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                sbDocName.Append("Canadian (NewFoundland) Census")
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus ' CAccess = "CA"
                sbDocName.Append("Canadian Census (Agricultural)")
            Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus ' CAccess = "CB"
                ' The label keeps its trailing space, so any exact comparison against this text
                ' must include it; the Mortality label below ends the same way.
                sbDocName.Append("Canadian Census (Buildings) ")
            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                sbDocName.Append("Canadian Census (Business/Industry)")
            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus   '     "CM"
                sbDocName.Append("Canadian Census (Manufacturing)")
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus    ' "CD"
                sbDocName.Append("Canadian Census (Mortality) ")
                ' French Censuses
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, _
                 CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, _
                 CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
                 CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, _
                 CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, _
                 CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
                 CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, _
                 CBLDoc.DocTypeEnum.dtFR1901Census
                sbDocName.Append("French Census")
                ' German
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                sbDocName.Append("Mecklenburg Census")
            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                sbDocName.Append("Irish Census")
            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, _
                 CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                sbDocName.Append("Norwegian Census")
                ' U.S. Censuses
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, _
                 CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1830Census, _
                 CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtUS1850Census, _
                 CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870Census, _
                 CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1900Census, _
                 CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                 CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1810Census, _
                 CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1940Census
                sbDocName.Append("US Census")
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                 CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                 CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                sbDocName.Append("US Census (Manufacturers)")
            Case CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
                 CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, _
                 CBLDoc.DocTypeEnum.dtUS1885AgCensus   ' Special Schedule = "UA"
                sbDocName.Append("US Census (Agriculatural)")
            Case CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1885MortCensus
                sbDocName.Append("US Census (Mortality)")
            Case CBLDoc.DocTypeEnum.dtUS1890Census
                ' dtUS1890Census takes the Veterans label and is not counted among the general US
                ' population censuses above.
                sbDocName.Append("US Census (Veterans)")
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                sbDocName.Append("US Census (DDD)")
            Case CBLDoc.DocTypeEnum.dtBirthRecord
                sbDocName.Append("Birth Record")
            Case CBLDoc.DocTypeEnum.dtCorrespondence
                sbDocName.Append("Correspondence")
            Case CBLDoc.DocTypeEnum.dtDeathRecord
                sbDocName.Append("Death Record")
            Case CBLDoc.DocTypeEnum.dtDeed
                sbDocName.Append("Deed")
            ' Business and non-business directory variants share one label; the farm directory,
            ' map and photo pairs below are merged the same way.
            Case CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirBusPopulation
                sbDocName.Append("Directory (Population)")
            Case CBLDoc.DocTypeEnum.dtDirReligious
                sbDocName.Append("Directory (Religious)")
            Case CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusFarm
                sbDocName.Append("Directory (Farm)")
            Case CBLDoc.DocTypeEnum.dtDirSchool
                sbDocName.Append("Directory (School)")
            Case CBLDoc.DocTypeEnum.dtFuneralRecord
                sbDocName.Append("Funeral Record")
            Case CBLDoc.DocTypeEnum.dtGenericDocument
                sbDocName.Append("Document (Generic)")
            Case CBLDoc.DocTypeEnum.dtIrishTithe
                sbDocName.Append("Irish Tithe")
            Case CBLDoc.DocTypeEnum.dtIrishValuation
                sbDocName.Append("Irish Valuation")
            Case CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtMapBus
                sbDocName.Append("Map")
            Case CBLDoc.DocTypeEnum.dtMarriageRecord
                sbDocName.Append("Marriage Record")
            Case CBLDoc.DocTypeEnum.dtNaturalization
                sbDocName.Append("Naturalization")
            Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                sbDocName.Append("Passenger List (Early)")
            Case CBLDoc.DocTypeEnum.dtPassengerListLater
                sbDocName.Append("Passenger List (Later)")
            Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtPhotoBus
                sbDocName.Append("Photograph")
            Case CBLDoc.DocTypeEnum.dtSSDI
                sbDocName.Append("SSDI")
            Case CBLDoc.DocTypeEnum.dtTaxRecord
                sbDocName.Append("Tax Record")
            Case CBLDoc.DocTypeEnum.dtVotersList
                sbDocName.Append("Voter's List")

                ' NOTE: These Research- items exit ONLY to support initial population of the
                ' DocType field in tblResearchLog. After initial upgrade, ResearchLog inherites
                ' the health of DocTypeID - like all other document Types.

            Case CBLDoc.DocTypeEnum.dtResearch
                ' dtResearch receives a label like any other type, so research-log rows show
                ' "Research Log" rather than an empty string.
                sbDocName.Append("Research Log")

        End Select
        ' An unmatched type leaves the builder untouched, so the caller gets "" and must cope with
        ' an empty label.
        Return sbDocName.ToString
    End Function

    ''' <summary>
    ''' Builds a location string from up to seven optional columns in a fixed order (street,
    ''' township, parish, city, county, state/province, country). Columns that are absent, null or
    ''' empty are skipped, and bLocSet puts ", " only between parts that were actually written. For
    ''' example Street "Main St", StreetNo "12", City "Dover" and Country "UK" give "12 Main St,
    ''' Dover, UK"; a row with none of these gives "".
    ''' </summary>
    Private Function GetStdLocation(ByVal dvrow As DataRowView) As String
        Dim sbStdLocation As New System.Text.StringBuilder
        Dim sLoc As String = ""
        Dim bLocSet As Boolean = False
        If dvrow.Row.Table.Columns.Contains("Street") Then
            ' Null becomes "", which the emptiness test below treats the same as a missing column.
            ' IIf evaluates both branches, but both are plain reads, so that does no harm here.
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("Street")), "", dvrow.Item("Street")))
            If Not String.IsNullOrEmpty(sLoc) Then
                ' StreetNo is read only when Street has text, and it is read without a Contains
                ' check, so any table with a Street column must also have a StreetNo column.
                Dim sTemp As String = IIf(IsDBNull(dvrow.Item("StreetNo")), "", dvrow.Item("StreetNo"))
                ' Comparing strings with > "" is true for any non-empty string, so any street
                ' number, even one of only spaces, is trimmed and prefixed with one space before
                ' the street.
                If sTemp > "" Then
                    sLoc = sTemp.Trim & " " & sLoc
                End If
                sbStdLocation.Append(sLoc)
                ' Street is always the first part written, so it needs no leading separator; every
                ' later part checks bLocSet first.
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("Township") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("Township")), "", dvrow.Item("Township")))
            If sLoc.Length > 0 Then
                ' The separator goes in only after an earlier part was written, so the result
                ' never starts with ", " even when leading columns are empty.
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("Parish") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("Parish")), "", dvrow.Item("Parish")))
            If sLoc.Length > 0 Then
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("City") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("City")), "", dvrow.Item("City")))
            If sLoc.Length > 0 Then
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("County") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("County")), "", dvrow.Item("County")))
            If sLoc.Length > 0 Then
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("State/Province") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("State/Province")), "", dvrow.Item("State/Province")))
            If sLoc.Length > 0 Then
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        If dvrow.Row.Table.Columns.Contains("Country") Then
            sLoc = CStr(IIf(IsDBNull(dvrow.Item("Country")), "", dvrow.Item("Country")))
            If sLoc.Length > 0 Then
                If bLocSet Then
                    sbStdLocation.Append(", ")
                End If
                sbStdLocation.Append(sLoc)
                bLocSet = True
            End If
        End If
        ' The parts are joined as they stand; apart from StreetNo, nothing is trimmed.
        Return sbStdLocation.ToString
        ' yes, the above functions could be shortened but introduction of mylnks()
        ' muddles early logic flow tests until bugs can be worked out. Later.
    End Function


    ' This function is a workaround until doc-node-add-import (import of .zip archive)
    ' and Seek() verification are convinced that a documment node name, such as 1841 UK Census
    ' can be derived from field values of the reader of a recordset. When its validated,
    ' replace the internal call to this function from sbTVNodeSelect function
    ' ALSO, this is old. We now try and construct the doc node name from ana readers output, and we've
    ' improved mechanismn externally
    Private Function GetDocumentTypeName(ByVal dvrow As DataRowView) As String
        ' input param could be the DocTypeID - but would require a database call (inefficiency)
        ' Returns only the Document Type eg "1841 UK Census" - no detailing the schedules

        Dim iType As CBLDoc.DocTypeEnum = CInt(IIf(IsDBNull(dvrow.Item("DocumentTypeID")), 0, dvrow.Item("DocumentTypeID")))
        ' DT re-reads DocumentTypeID below; a null ID becomes 0 and selects whatever case, if any,
        ' matches that enum value.
        Dim DT As CBLDoc.DocTypeEnum
        Dim Name As String, Event_ As String
        Dim DocName As String = ""
        Dim EventYr As String = ""
        ' The column set comes from the view's table, so Year and Event are optional and simply
        ' stay "" when missing.
        Dim cols As DataColumnCollection = dvrow.DataView.Table.Columns
        '============= collect both year and event strings for the dvrow
        If cols.Contains("Year") Then EventYr = CStr(IIf(IsDBNull(dvrow.Item("Year")), "", dvrow.Item("Year")))
        ' Event_ starts empty so the checks below treat a missing Event column like a null one.
        Event_ = ""
        If cols.Contains("Event") Then
            Event_ = CStr(IIf(IsDBNull(dvrow.Item("Event")), "", dvrow.Item("Event")))
        End If
        ' YrEvent gathers whichever of year and event are present; only the generic and
        ' directory-style cases use it, and the fixed census cases ignore it.
        DocName = ""
        Dim YrEvent As String = ""
        Dim TypeName As String = ""
        '=============================================================
        ' YrEvent is the portion of the document node name that has the
        ' document year and the document-type's (document) event.
        If String.IsNullOrEmpty(Event_) Or String.IsNullOrEmpty(EventYr) Then
            ' Only one of the two entries (Year, Event) is present ?   or None at all ?
            If String.IsNullOrEmpty(Event_) Then
                ' this document type has no intrinsic event, no external event either
                YrEvent = EventYr
            ElseIf String.IsNullOrEmpty(EventYr) Then
                ' Only the event is present. When both are empty, the first branch runs and
                ' YrEvent becomes the empty year.
                YrEvent = Event_
            End If
        Else    'both event and year are there.
            ' Both present: Year "1851" and Event "Marriage" give "1851, Marriage " with a
            ' trailing space, which is followed by the three spaces of the later format, so the
            ' name reads "1851, Marriage    [TypeName]".
            YrEvent = String.Format("{0}, {1} ", EventYr, Event_)
        End If
        ' DocumentTypeID is read without a Contains check, so every row passed in must come from a
        ' table with that column.
        DT = CType(IIf(IsDBNull(dvrow.Item("DocumentTypeID")), 0, dvrow.Item("DocumentTypeID")), CBLDoc.DocTypeEnum)
        ' Each call costs one database query. A failed query gives "Invalid Document Type" and a
        ' missing row gives "", and the Substring calls below then work on that text.
        TypeName = LookupDocTypeName(DT)
        Select Case DT
            ' Generic census names take their year from the Year column, not from TypeName,
            ' because these types cover any census year; "1881" with every-member gives "1881
            ' Census [Generic:Every Member]".
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                Dim fh As String = "Head of Household"
                If DT = CBLDoc.DocTypeEnum.dtAllCensusesEveryMember Then fh = "Every Member"
                ' EventYr is the Year (obtained from Extended Attributes) 
                DocName = String.Format("{0} Census [Generic:{1}]", EventYr, fh)
            ' These types show the year/event text followed by the stored type name in brackets;
            ' with no year or event the name starts with three spaces before the bracket.
            Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, _
             CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeathRecord, CBLDoc.DocTypeEnum.dtDeed, _
             CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtMarriageRecord, _
             CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, _
             CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, CBLDoc.DocTypeEnum.dtResearch
                ' Change to here - to simplify view to the "Document (Generic)" none of the others
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, _
             CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, _
             CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
             CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census ' UK
                ' The year comes only from characters at index 2 to 5 of the stored type name, so
                ' that name must be at least six characters long; shorter text, including "",
                ' makes Substring throw ArgumentOutOfRangeException.
                DocName = String.Format("{0} UK Census", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, _
             CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, _
             CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
             CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, _
             CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, _
             CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
             CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, _
             CBLDoc.DocTypeEnum.dtFR1901Census ' France
                DocName = String.Format("{0} French Census", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                DocName = String.Format("{0} German Census", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                DocName = String.Format("{0} Irish Census", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, _
             CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                ' Norwegian and Canadian type names are read from index 3 rather than 2, so their
                ' stored names must carry the four-character year one position later than the UK,
                ' French, German, Irish and US names.
                DocName = String.Format("{0} Norwegian Census", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, _
             CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, _
             CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
             CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, _
             CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, _
             CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, _
             CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                ' The Newfoundland types are grouped with the general Canadian censuses here,
                ' although DocNameStr gives them a separate label.
                DocName = String.Format("{0} Canadian Census", TypeName.Substring(3, 4))
            ' Both agricultural years share one format; the year shown still comes from TypeName,
            ' so the two types differ only through their stored names.
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                ' Alot of the 247 records have event year correct, but Document Type of
                ' ... but DocAsgn somehow got a "TC" instead of a "CA". Around 2/3 are correct
                ' We'd NEVER get a "TC" if there werent a prob. with BuildSchedule()
                DocName = String.Format("{0} Canadian Census (Agricultural)", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus
                DocName = String.Format("{0} Canadian Census (Mortality)", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                DocName = String.Format("{0} Canadian Census (Manufacturing)", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                ' The node text here ("Buildings...") differs from DocNameStr's label for the same
                ' types, so the two strings cannot be compared.
                DocName = String.Format("{0} Canadian Census (Buildings...)", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                DocName = String.Format("{0} Canadian Census (Bus./Industry)", TypeName.Substring(3, 4))
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, _
             CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1830Census, _
             CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtUS1850Census, _
             CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870Census, _
             CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1900Census, _
             CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
             CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1810Census, _
             CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1940Census
                ' US Population Schedule
                DocName = String.Format("{0} US Census [Population Sched.]", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtUS1890Census
                ' US Veterans Schedule
                DocName = String.Format("{0} US Census [Veterans]", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
             CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, _
             CBLDoc.DocTypeEnum.dtUS1885AgCensus
                ' US Agricultural Schedule
                DocName = String.Format("{0} US Census [Agr. Sched.]", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, _
             CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, _
             CBLDoc.DocTypeEnum.dtUS1885MortCensus
                ' US Mortality Schedule
                DocName = String.Format("{0} US Census [Mortality Sched.]", TypeName.Substring(2, 4))
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                ' US DDDSchedule. The MINT is for the AS (Address-Surname) Schedule
                DocName = String.Format("{0} US Census [DDD Sched.]", TypeName.Substring(2, 4))
            ' This case also covers dtUS1880ManCensus2 and dtUS1885ManCensus2, which DocNameStr
            ' does not map and which therefore get "" there.
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
             CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
             CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, _
             CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                ' US Manufacturing Schedule
                DocName = String.Format("{0} US Census [Manuf. Sched.]", TypeName.Substring(2, 4))
            ' Directory, valuation, tithe, tax and voter types use the same year/event plus
            ' bracketed type-name form as the generic documents.
            Case CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, _
             CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, _
             CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, _
             CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, CBLDoc.DocTypeEnum.dtDirBusFarm
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtPhotoBus
                ' Photos, maps, sources, research and building types below all produce the same
                ' form; they sit in separate cases but share one format.
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtMapBus
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtSourcesBook, CBLDoc.DocTypeEnum.dtSourcesCertificate, _
             CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtSourcesImage, _
             CBLDoc.DocTypeEnum.dtSourcesJournal, CBLDoc.DocTypeEnum.dtSourcesNewspaper, _
             CBLDoc.DocTypeEnum.dtSourcesRegister, CBLDoc.DocTypeEnum.dtSourcesWebsite
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtResearchPeople, CBLDoc.DocTypeEnum.dtResearchBusiness
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
            Case CBLDoc.DocTypeEnum.dtBuildingPeople, CBLDoc.DocTypeEnum.dtBuildingBusiness
                DocName = String.Format("{0}   [{1}]", YrEvent, TypeName)
        End Select
        '--------------------------------
        Name = DocName ' Fix to string ReadOnly issue.
        ' A type matched by no case leaves DocName as "", so the caller gets an empty node name.
        Return Name

    End Function

    ' Returns the document type name.
    Private Function LookupDocTypeName(ByVal DocTypeID As Integer) As String
        ' This version is used twice in this module
        Dim sName As String = ""
        ' Every failure (closed connection, bad table, or a read error) is caught and returns
        ' "Invalid Document Type", so callers never see an exception from this lookup.
        Try
            ' The command uses the shared connection, which must already be open for ExecuteReader
            ' to succeed.
            Dim cmd As OleDb.OleDbCommand = gclsDAClooz.Connection.CreateCommand
            Dim rdr As OleDb.OleDbDataReader
            ' The ID is an Integer, so the formatted SQL can only contain a number in the WHERE
            ' clause.
            Dim strQuery As String = _
                String.Format("SELECT DocumentType FROM tblDocumentType WHERE DocumentTypeID = {0}", DocTypeID)
            cmd.CommandText = strQuery
            rdr = cmd.ExecuteReader
            ' If several rows match, the last one read wins; if none match, sName stays "".
            While rdr.Read
                ' A null DocumentType becomes "", which the callers' Substring calls cannot
                ' handle.
                sName = CStr(IIf(IsDBNull(rdr.Item("DocumentType")), "", rdr.Item("DocumentType")))
            End While
            rdr.Close()
        Catch ex As Exception
            sName = "Invalid Document Type"
        End Try
        Return sName
    End Function

    ' Gets the ChildCount value from the current treeview node which has a valid ID.
    ' Calling routines have previously tested for a long enough ID
    Private Function GetChildCount(ByRef aTable As DataTable, ByVal ID As Integer, ByVal Lvl As Integer) As Integer
        ' IDs below 1 return 0 without searching the table, so placeholder nodes with no real row
        ' count as having no children.
        If ID < 1 Then Return 0
        Dim drow As DataRow
        Try
            ' Rows.Find needs a primary key on aTable; without one it throws, and the exception is
            ' passed on to the caller instead of being turned into 0.
            drow = aTable.Rows.Find(ID)
        Catch ex As Exception
            Throw ex
        End Try
        ' Nodes at level 4 or deeper always report 0 children, whatever the row says; for example
        ' a row with ChildCount 5 gives 5 at level 3 and 0 at level 4. And evaluates both sides,
        ' but comparing Lvl does no harm when drow is Nothing.
        If drow IsNot Nothing And Lvl < 4 Then
            ' CInt expects a numeric, non-null ChildCount; a DBNull there would make the
            ' conversion throw.
            Return CInt(drow("ChildCount"))
        Else
            Return 0
        End If
    End Function
#End Region

End Module 'mTreeLogic
