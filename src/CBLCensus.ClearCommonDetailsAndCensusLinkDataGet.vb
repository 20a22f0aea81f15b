' Resets two census detail structures to blank values and fetches the records linked to a
' document. CensusLinkDataGet starts by resolving the document type. When the caller passes
' dtNothing, it looks the type up from the numeric document ID through CBLDoc. It then maps each
' family of document types to one stored procedure name and an OleDb parameter list. The query
' runs through the shared gclsDAClooz object, and the resulting DataSet is returned. The two Clear
' routines take their structure ByRef, so the caller's own variable is reset in place before it is
' filled again.
Option Explicit On 

Imports System.Data.OleDb

Partial Public Class CBLCensus

    ''Stored Procedures


#Region " Clear Structure Details "
    ''' <summary>
    ''' Initialize a CCommonCensusDetails structure
    ''' </summary>
    ''' <param name="details">Common census details structure.</param>
    Sub ClearCommonCensusDetails(ByRef details As CommonCensusDetails)
        ' Each field gets the blank value for its kind. Fields assigned Nothing take the default
        ' of their declared type. String fields get "" rather than Nothing, so code that reads
        ' them afterwards finds an empty string and not a null reference.
        With details
            .ID = Nothing
            .PersonID = Nothing
            .DocumentID = Nothing
            .DocumentTypeID = Nothing
            .Page = ""
            .Line = ""
            .Day = ""
            .Month = Nothing
            .Year = ""
            .StreetID = Nothing
            .DwellingNo = ""
            .FamilyNo = ""
            .SurnameID = Nothing
            .GivenID = Nothing
            .Surname = ""
            .GivenName = ""
            .ActualSurname = ""
            .ActualGiven = ""
            .Age = ""
            .Sex = ""
            .MaritalStatus = ""
            .OccupationID = Nothing
            .CityID = Nothing
            .Remarks = ""
            .NationalityID = Nothing
            .ReligionID = Nothing
            .Disability = ""
            .BirthPlace = ""
            .Relationship = ""
            .RelationID = Nothing
            .SourceDetail = ""
            .Role = ""
            .RoleIsRelation = Nothing
            .FatherBirthPlace = ""
            .MotherBirthPlace = ""
            .AgeAtDeath = ""
            .CauseOfDeath = ""
            .DeathMonth = Nothing
            ' The four location lists get new ArrayList objects instead of being emptied. Any
            ' other reference to the old lists keeps its contents, and the structure no longer
            ' shares a list with anything else.
            .DeathLocList = New ArrayList
            .DeathLocTypes = New ArrayList
            .BirthMonth = Nothing
            .ResidenceDate = Nothing
            .ResidenceLocList = New ArrayList
            .ResidenceLocTypes = New ArrayList
            .ResidenceStreet = ""
            .ImmigrationYear = ""
            .Naturalization = ""
            .BirthYear = ""
            .BirthDay = ""
        End With
    End Sub
    ''' <summary>
    ''' Resets the smaller substitute-record structure. It covers only the fields that structure
    ''' carries, including Description and YearInSchool. Numeric fields are set to an explicit 0 and
    ''' the flag to False rather than Nothing; ResidenceDate alone is left to Nothing.
    ''' </summary>
    Sub ClearCommonSubstDetails(ByRef details As CommonSubstDetails)
        With details
            .ID = 0
            .PersonID = 0
            .DocumentID = 0
            .DocumentTypeID = 0
            .Page = ""
            .Day = ""
            .Month = 0
            .Year = ""
            .StreetID = 0
            .DwellingNo = ""
            .SurnameID = 0
            .GivenID = 0
            .ActualSurname = ""
            .ActualGiven = ""
            .Age = ""
            .Sex = ""
            .OccupationID = 0
            .CityID = 0
            .Remarks = ""
            .SourceDetail = ""
            .Role = ""
            .RoleIsRelation = False
            .ResidenceDate = Nothing
            ' New lists are created here as well, so a reused structure starts with empty
            ' residence locations and types.
            .ResidenceLocList = New ArrayList
            .ResidenceLocTypes = New ArrayList
            .ResidenceStreet = ""
            .BirthYear = ""
            .Description = ""
            .YearInSchool = ""
        End With
    End Sub
#End Region
#Region " Get Census Link Data "
    ''' <summary>
    ''' Returns the DataSet produced by the stored procedure chosen for DocumentType, filtered by
    ''' LinkFromID. Mode is read only for the agricultural, manufacturing and building style census
    ''' groups, where "People" and "Business" pick different procedures. The function returns
    ''' Nothing when the type must be looked up and LinkFromID is not an integer.
    ''' </summary>
    Function CensusLinkDataGet(ByVal DocumentType As CBLDoc.DocTypeEnum, _
                                             ByVal LinkFromID As String, Optional ByVal Mode As String = "People") As DataSet


        Dim CommandName As String
        Dim prmFilter As OleDb.OleDbParameter
        Dim alParams As New ArrayList

        Dim dsLinkDetail As New DataSet

        ' Empties the parameter collection left on the shared command object by earlier calls
        ' before this call builds its own list.
        gclsDAClooz.mcomCommand.Parameters.Clear()
        'If we're passed a doc type by the calling class (such as GetDocumentData to show links to table
        'this works so we ignore what the gui passes. But if we open a new window,
        'the common data control passes DocTypeEnum.dtNothing, so we search for the docid in the database
        'to get that type

        If DocumentType = CBLDoc.DocTypeEnum.dtNothing Or DocumentType = CBLDoc.DocTypeEnum.dtNothing Then

            Dim intWork As Integer
            Dim cDoc As New CBLDoc
            ' LinkFromID must parse as an integer to be used as a document key. "123" leads to a
            ' database lookup of that document's type, while "abc" makes the function return
            ' Nothing without running any query.
            If Integer.TryParse(LinkFromID, intWork) Then
                DocumentType = cDoc.DocumentGetType(intWork, gclsDAClooz)
            Else
                Return Nothing
            End If
        End If

        ' The two aggregate census types are replaced by one concrete census year before the
        ' procedure is chosen. Every-member requests become the 1900 US census, which later
        ' selects PFL_US_CENSUS_GET_BY_DOC_ID_C. Head-of-household requests become the 1840 US
        ' census, which selects PFL_US_CENSUS_GET_BY_DOC_ID_A.
        Select Case DocumentType
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                DocumentType = CBLDoc.DocTypeEnum.dtUS1900Census
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold

                DocumentType = CBLDoc.DocTypeEnum.dtUS1840Census
        End Select
        Select Case DocumentType
            ' Because of the remapping above, only dtAllCensuses can actually arrive at this
            ' branch, even though three types are listed.
            Case CBLDoc.DocTypeEnum.dtAllCensuses, _
            CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                ' OleDb binds parameters by position, so these three must be added in the order
                ' the all-census procedure declares them. DocumentID comes first, then FileID and
                ' CloozRecType, both fixed at 0.
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("FileID"), 0)
                alParams.Add(prmFilter)
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), 0)

                alParams.Add(prmFilter)
                CommandName = PFL_ALL_CENSUS_GET_BY_DOC_ID


            ' Non-census documents such as vital records, passenger lists, deeds and research
            ' share one lookup keyed only on the document ID.
            Case CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtDeathRecord, _
                 CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtGenericDocument, _
                 CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, _
                 CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, _
                CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeed, _
                CBLDoc.DocTypeEnum.dtResearch
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_DOCUMENTS_GET_BY_DOC_ID

            ' Every UK census year from 1841 to 1911 uses the same UK procedure with just the
            ' document ID.
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                 CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, _
                 CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, _
                 CBLDoc.DocTypeEnum.dtUK1911Census

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_UK_CENSUS_GET_BY_DOC_ID

            ' The French census years share one procedure, with no year-specific parameter.
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, _
                CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, _
                CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, _
                CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, _
                CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, _
                CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_FR_CENSUS_GET_BY_DOC_ID

            ' The foreign-census procedure is shared by several countries and tells them apart by
            ' a start/end document-type range. Here both ends are dtGR1819Census, so the range
            ' covers that single type.
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDStart"), CBLDoc.DocTypeEnum.dtGR1819Census)
                alParams.Add(prmFilter)

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDEnd"), CBLDoc.DocTypeEnum.dtGR1819Census)
                alParams.Add(prmFilter)

                CommandName = PFL_FOR_CENSUS_GET_BY_DOC_ID

            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                ' The Irish range runs from the 1901 type to the 1911 type, covering both Irish
                ' census years.
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDStart"), CBLDoc.DocTypeEnum.dtIR1901Census)
                alParams.Add(prmFilter)

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDEnd"), CBLDoc.DocTypeEnum.dtIR1911Census)
                alParams.Add(prmFilter)

                CommandName = PFL_FOR_CENSUS_GET_BY_DOC_ID

            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, _
            CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                ' The range bounds for this group are passed as the literal values 47 and 50
                ' rather than enum members. They must stay in step with the numbering of the four
                ' NRW types listed above.
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDStart"), 47)
                alParams.Add(prmFilter)

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("@DocTypeIDEnd"), 50)
                alParams.Add(prmFilter)

                CommandName = PFL_FOR_CENSUS_GET_BY_DOC_ID

            ' The listed Canadian population and mortality censuses all use the plain Canadian
            ' procedure.
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, _
            CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, _
            CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
            CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
            CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, _
            CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_CAN_CENSUS_GET_BY_DOC_ID

            ' Canadian agricultural, building, industrial and manufacturing schedules can list
            ' people or businesses, so Mode chooses between the _A and _A_BUS procedures.
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
             CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
             CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                If Mode = "People" Then
                    CommandName = PFL_CAN_CENSUS_GET_BY_DOC_ID_A
                ElseIf Mode = "Business" Then
                    CommandName = PFL_CAN_CENSUS_GET_BY_DOC_ID_A_BUS
                End If


            ' These US census years share the basic US procedure.
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, _
                CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census, _
                 CBLDoc.DocTypeEnum.dtUS1810Census

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_US_CENSUS_GET_BY_DOC_ID

            ' The 1830 and 1840 US censuses use the _A variant. The head-of-household aggregate
            ' also ends up here after the remapping above.
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_A

            ' The 1850–1870 special schedules, together with the 1870 population census, use the
            ' _B variant. For these, Mode picks either the people procedure or the business
            ' procedure.
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
                 CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                 CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                 CBLDoc.DocTypeEnum.dtUS1860MortCensus

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                If Mode = "People" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_B
                ElseIf Mode = "Business" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_B_BUS
                End If

            ' The 1880–1940 US population censuses and their mortality schedules use the _C
            ' variant. The every-member aggregate also ends up here after the remapping.
            Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, _
                 CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                 CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1940Census

                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_C

            ' The 1880 DDD schedule has its own _D procedure.
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_D

            ' For the 1880 and 1885 agricultural schedules and the first manufacturing schedules,
            ' Mode chooses between _E and _E_BUS.
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                If Mode = "People" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_E
                ElseIf Mode = "Business" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_E_BUS
                End If

            ' The second manufacturing schedules for 1880 and 1885 choose between _F and _F_BUS by
            ' Mode.
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                If Mode = "People" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_F
                ElseIf Mode = "Business" Then
                    CommandName = PFL_US_CENSUS_GET_BY_DOC_ID_F_BUS
                End If

            ' Directories, valuations, tax, tithe and voter lists are census substitutes read
            ' through the substitute procedure.
            Case CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, _
             CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtIrishTithe, _
             CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious, _
             CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, _
             CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, _
             CBLDoc.DocTypeEnum.dtDirBusFarm
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_CENSUS_SUBST_GET_BY_DOC_ID
            ' Photos and maps go through the same substitute procedure, with only the document ID
            ' as the filter.
            Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
                prmFilter = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                alParams.Add(prmFilter)
                CommandName = PFL_CENSUS_SUBST_GET_BY_DOC_ID
        End Select

        ' Runs the chosen procedure as a query through the shared data access object. The DataSet
        ' it returns replaces the empty one created at the top of the function.
        dsLinkDetail = gclsDAClooz.SPExecute(CommandName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
         alParams)

        Return dsLinkDetail

    End Function
#End Region

End Class
