' Updates and deletes genealogy document and census records through named queries run on the
' shared gclsDAClooz data-access object, picking the query and the parameter routine from the
' document type. CensusUpdate converts the untyped detail object to the detail structure for that
' type, clears the shared command's parameters, has the matching fill routine load them with the
' update action, runs the query, and then refreshes alternate surnames for the record's PersonID.
' CensusUnLink first runs a get-by-ID query to learn the PersonID, then runs the delete query and
' refreshes alternate surnames for that person. UKCensusGet hands a single-record read to an
' overload, passing the same shared data-access object. The type-to-query groupings in the update
' and delete methods are kept as separate Select blocks, so adding a document type means adding it
' to both.
Option Strict Off
Option Explicit On

Imports System.Collections
Imports System.Data.OleDb

Partial Public Class CBLCensus
#Region " Census Routines "
#Region " Documents Update "
    ''' <summary>
    ''' Saves edited details for one record and returns the value SPExecute gives for the non-query.
    ''' CensusDetail must hold the detail type that matches DocumentType's branch, because each
    ''' branch converts it to one specific structure. If no branch matches DocumentType, the update
    ''' query name stays Nothing and CensusID stays -1, so the alternate-surname refresh is skipped.
    ''' </summary>
    Public Function CensusUpdate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal CensusDetail As Object) As Integer
        Dim parArray As New ArrayList
        Dim CensusID As Integer
        Dim datParameter As New OleDbParameter
        ' The Long result is narrowed to Integer on return, which Option Strict Off allows without
        ' an explicit conversion.
        Dim lngResult As Long, strUpdateQuery As String
        Dim udtUKCensusDetails As UKCensusDetails
        Dim udtFRCensusDetails As FRCensusDetails
        Dim udtFORCensusDetails As FORCensusDetails
        Dim udtCANCensusDetails As CANCensusDetails
        Dim udtCANCensusDetails_A As CANCensusDetails_A
        Dim udtUSCensusDetails As USCensusDetails
        Dim udtUSCensusDetails_E As USCensusDetails_E
        Dim udtUSCensusDetails_F As USCensusDetails_F
        Dim udtCensusSubstDetails As CensusSubstDetails
        Dim udtDocumentsDetails As DocumentsDetails

        ' Clear the decks
        gclsDAClooz.mcomCommand.Parameters.Clear()
        ' Set the query name and populate the parameters

        CensusID = -1
        ' Each branch follows the same pattern: convert the detail object, clear the shared
        ' parameters, call the fill routine with atUpdate, choose the query name, and record
        ' PersonID. Several census groups share a detail structure but use different fill routines
        ' and queries, so the grouping decides which columns are written.
        Select Case DocumentType
            Case _
                CBLDoc.DocTypeEnum.dtGenericDocument, _
                CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeathRecord, _
                CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtMarriageRecord, _
                CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI
                ' Option Strict Off lets this implicit conversion from Object compile. A detail
                ' object of the wrong type fails here at run time, before any query is sent.
                udtDocumentsDetails = CensusDetail
                ' Clearing again just before the fill leaves only this branch's parameters on the
                ' shared command. The update call later passes Nothing as its parameter list.
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call DocumentsDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtDocumentsDetails)
                strUpdateQuery = PFL_DOCUMENTS_UPDATE
                ' The PersonID is read from the details being saved, not from the database, so it
                ' is the value the caller supplied.
                CensusID = udtDocumentsDetails.PersonID
            Case _
                CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                udtUKCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call UKCensusDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtUKCensusDetails)
                strUpdateQuery = PFL_UK_CENSUS_UPDATE
                CensusID = udtUKCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, _
                CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
                CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, _
                CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
                CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                udtFRCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call FRCensusDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtFRCensusDetails)
                strUpdateQuery = PFL_FR_CENSUS_UPDATE
                CensusID = udtFRCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtGR1819Census, CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census, _
                CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, _
                CBLDoc.DocTypeEnum.dtNRW1900Census
                udtFORCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call FORCensusDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtFORCensusDetails)
                strUpdateQuery = PFL_FOR_CENSUS_UPDATE
                CensusID = udtFORCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, _
                CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
                CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1911Census
                udtCANCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CANCensusDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtCANCensusDetails)
                ' The first Canadian group uses the _1 fill routine and query. The next two groups
                ' use the same CANCensusDetails structure with the _2 and _3 routines, so the
                ' structure alone does not pick the query.
                strUpdateQuery = PFL_CAN_CENSUS_UPDATE_1
                CensusID = udtCANCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
                CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
                CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1916Census
                udtCANCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CANCensusDetailParametersFill_2(frmMain.enmActionTypes.atUpdate, udtCANCensusDetails)
                strUpdateQuery = PFL_CAN_CENSUS_UPDATE_2
                CensusID = udtCANCensusDetails.PersonID

            ' Only the 1921 Canadian census uses the _3 routine, even though the 1921 NL census
            ' shares CANCensusDetails and goes through _2.
            Case CBLDoc.DocTypeEnum.dtCAN1921Census
                udtCANCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CANCensusDetailParametersFill_3(frmMain.enmActionTypes.atUpdate, udtCANCensusDetails)
                strUpdateQuery = PFL_CAN_CENSUS_UPDATE_3
                CensusID = udtCANCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
                CBLDoc.DocTypeEnum.dtCAN1861AgCensus
                ' Agricultural and industrial Canadian types use the separate CANCensusDetails_A
                ' structure. Their fill routine is A1, while the building and manufacturing types
                ' in the next branch use A2.
                udtCANCensusDetails_A = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CANCensusDetailParametersFill_A1(frmMain.enmActionTypes.atUpdate, udtCANCensusDetails_A)
                strUpdateQuery = PFL_CAN_CENSUS_UPDATE_A1
                CensusID = udtCANCensusDetails_A.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                udtCANCensusDetails_A = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CANCensusDetailParametersFill_A2(frmMain.enmActionTypes.atUpdate, udtCANCensusDetails_A)
                strUpdateQuery = PFL_CAN_CENSUS_UPDATE_A2
                CensusID = udtCANCensusDetails_A.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, _
                CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census, _
                CBLDoc.DocTypeEnum.dtUS1810Census
                udtUSCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails)
                strUpdateQuery = PFL_US_CENSUS_UPDATE
                CensusID = udtUSCensusDetails.PersonID

            ' The 1830 and 1840 US censuses have their own _A fill routine and query, apart from
            ' the other early US years in the branch above.
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census
                udtUSCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill_A(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails)
                strUpdateQuery = PFL_US_CENSUS_UPDATE_A
                CensusID = udtUSCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus

                ' The mid-century US population, agricultural, manufacturing and mortality
                ' schedules listed here all share the _B routine and query.
                udtUSCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill_B(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails)
                strUpdateQuery = PFL_US_CENSUS_UPDATE_B
                CensusID = udtUSCensusDetails.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, _
                CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1940Census

                ' The later US population censuses and the 1880/1885 mortality schedules share the
                ' _C routine and query.
                udtUSCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill_C(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails)
                strUpdateQuery = PFL_US_CENSUS_UPDATE_C
                CensusID = udtUSCensusDetails.PersonID

            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                udtUSCensusDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill_D(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails)
                strUpdateQuery = PFL_US_CENSUS_UPDATE_D
                CensusID = udtUSCensusDetails.PersonID

            ' The agricultural schedules use USCensusDetails_E with the E1 routine. The
            ' manufacturing schedules in the next branch use the same structure but are written in
            ' two steps.
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                udtUSCensusDetails_E = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call USCensusDetailParametersFill_E1(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails_E)
                strUpdateQuery = PFL_US_CENSUS_UPDATE_E1
                CensusID = udtUSCensusDetails_E.PersonID

            ' This branch writes to two tables. The census-table update runs here, and the
            ' manufacturing-table update is left for the common Try below.
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                udtUSCensusDetails_E = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()

                ' Update the census table first
                strUpdateQuery = PFL_US_CENSUS_UPDATE_E2
                ' The query name is set before the fill, but the fill only loads parameters.
                ' Execution happens on the next line.
                Call USCensusDetailParametersFill_E2(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails_E)
                ' This first execution is outside the Try below. An OleDbException from it reaches
                ' the caller untranslated, and the second update is never attempted.
                lngResult = gclsDAClooz.SPExecute(strUpdateQuery, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)

                ' Then update the manfacturing table
                gclsDAClooz.mcomCommand.Parameters.Clear()
                strUpdateQuery = PFL_US_CENSUS_UPDATE_E3
                Call USCensusDetailParametersFill_E3(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails_E)
                ' Its result overwrites lngResult, so the method returns the outcome of the
                ' second, manufacturing-table update only.
                CensusID = udtUSCensusDetails_E.PersonID

            ' Same two-step sequence as the ManCensus1 branch, using USCensusDetails_F with the F1
            ' routine for the census table and F2 for the manufacturing table.
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                udtUSCensusDetails_F = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()

                ' Update the census table first
                strUpdateQuery = PFL_US_CENSUS_UPDATE_F1
                Call USCensusDetailParametersFill_F1(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails_F)
                lngResult = gclsDAClooz.SPExecute(strUpdateQuery, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)

                ' Then update the manfacturing table
                gclsDAClooz.mcomCommand.Parameters.Clear()
                strUpdateQuery = PFL_US_CENSUS_UPDATE_F2
                Call USCensusDetailParametersFill_F2(frmMain.enmActionTypes.atUpdate, udtUSCensusDetails_F)
                CensusID = udtUSCensusDetails_F.PersonID

            Case _
                CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtTaxRecord, _
                CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious, _
                CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, _
                CBLDoc.DocTypeEnum.dtDirBusPopulation, CBLDoc.DocTypeEnum.dtDirBusFarm
                ' Directories, valuations, tax, tithe and voter lists go through one
                ' census-substitute structure, routine and query.
                udtCensusSubstDetails = CensusDetail
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Call CensusSubstDetailParametersFill(frmMain.enmActionTypes.atUpdate, udtCensusSubstDetails)
                strUpdateQuery = PFL_CENSUS_SUBST_UPDATE
                CensusID = udtCensusSubstDetails.PersonID

        End Select

        Try
            ' The update is executed against whatever parameters the selected fill routine left on
            ' the shared command.
            lngResult = gclsDAClooz.SPExecute(strUpdateQuery, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
            ' The surname refresh runs only after the query returns without an exception, and only
            ' when a PersonID other than -1 was captured.
            If CensusID <> -1 Then
                Call UpdateAltSurnames(CensusID)
            End If
        Catch excError As OleDbException
            ' Only this specific OleDb error code becomes the "Record already exists!" message
            ' with the provider text appended. The new exception does not carry the OleDbException
            ' as its inner exception.
            If excError.ErrorCode = -2147467259 Then
                Throw New Exception("Record already exists!" & vbNewLine & _
                                    "System: " & excError.Message)
            Else
                ' Every other OleDb error is rethrown with the same message and the original
                ' exception as inner. Exceptions that are not OleDbException pass through
                ' untouched.
                Throw New Exception(excError.Message, excError)
            End If
        End Try

        Return lngResult

    End Function

#End Region

#Region " Documents Delete "
    ''' <summary>
    ''' Deletes one record by its ID and returns the delete query's result narrowed to Integer. The
    ''' PersonID is fetched first so alternate surnames can be refreshed once the row is deleted.
    ''' Unlike CensusUpdate, no errors here are caught or translated.
    ''' </summary>
    Public Function CensusUnLink(ByVal DocumentType As CBLDoc.DocTypeEnum, _
        ByVal ID As Integer) As Integer

        ' This function deletes a single census record from the database

        Dim lngResult As Long = 0
        Dim parArray As New ArrayList
        Dim datParameter As New OleDbParameter
        Dim dstResults As DataSet
        Dim strDeleteQuery As String, strGetIDQuery As String

        ' Clear the decks
        gclsDAClooz.mcomCommand.Parameters.Clear()

        ' When the caller does not know the type (dtNothing), CBLDoc looks it up from the record
        ' ID using the shared data-access object.
        If DocumentType = CBLDoc.DocTypeEnum.dtNothing OrElse DocumentType = CBLDoc.DocTypeEnum.dtNothing Then
            Dim objDoc As New CBLDoc

            DocumentType = objDoc.DocumentGetType(ID, gclsDAClooz)
        End If

        'when the person id is retrieved in the select, this is the value by default
        Dim personID As Integer

        ' This value is kept when the get-by-ID query returns no rows, which turns off the surname
        ' refresh at the end.
        personID = -1

        ' The parameter name comes from FieldNameToParamName. The same ID parameter serves the
        ' lookup query and the delete.
        datParameter = New OleDbParameter(FieldNameToParamName("ID"), ID)
        parArray.Add(datParameter)

        ' Get the ID of the delete query
        Select Case DocumentType
            ' The two "all censuses" pseudo-types reuse the US _A and _C query pairs, the same
            ' pairs used by the 1830/1840 group and the 1880–1940 group.
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                strDeleteQuery = PFL_US_CENSUS_DELETE_A
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_A
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                strDeleteQuery = PFL_US_CENSUS_DELETE_C
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_C
            Case _
                CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, _
                CBLDoc.DocTypeEnum.dtDeathRecord, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, _
                CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, _
                CBLDoc.DocTypeEnum.dtResearch
                strDeleteQuery = PFL_DOCUMENTS_DELETE
                strGetIDQuery = PFL_DOCUMENTS_GET_BY_ID
            Case _
                CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                strDeleteQuery = PFL_UK_CENSUS_DELETE
                strGetIDQuery = PFL_UK_CENSUS_GET_BY_ID
            Case _
                CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, _
                CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
                CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, _
                CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
                CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                strDeleteQuery = PFL_FR_CENSUS_DELETE
                strGetIDQuery = PFL_FR_CENSUS_GET_BY_ID
            Case _
                CBLDoc.DocTypeEnum.dtGR1819Census, CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census, _
                CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, _
                CBLDoc.DocTypeEnum.dtNRW1900Census
                strDeleteQuery = PFL_FOR_CENSUS_DELETE
                strGetIDQuery = PFL_FOR_CENSUS_GET_BY_ID
            ' Deletion needs only the ID, so all Canadian population-style types share one query
            ' pair, although updates split them over three fill routines.
            Case _
                CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, _
                CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
                CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
                CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, _
                CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                strDeleteQuery = PFL_CAN_CENSUS_DELETE
                strGetIDQuery = PFL_CAN_CENSUS_GET_BY_ID
            ' The agricultural, building, industrial and manufacturing Canadian types, which use
            ' two update routines, share one delete pair here.
            Case _
                CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, _
                CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                strDeleteQuery = PFL_CAN_CENSUS_DELETE_A
                strGetIDQuery = PFL_CAN_CENSUS_GET_BY_ID_A
            Case _
                CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, _
                CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1810Census
                strDeleteQuery = PFL_US_CENSUS_DELETE
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census
                strDeleteQuery = PFL_US_CENSUS_DELETE_A
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_A
            Case _
                CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1860MortCensus
                strDeleteQuery = PFL_US_CENSUS_DELETE_B
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_B
            Case _
                CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, _
                CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1940Census
                strDeleteQuery = PFL_US_CENSUS_DELETE_C
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_C
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                strDeleteQuery = PFL_US_CENSUS_DELETE_D
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_D
            ' One delete pair covers both the agricultural types and the ManCensus1 types,
            ' although updates send them through E1 or the two-step E2/E3 path.
            Case _
                CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
                CBLDoc.DocTypeEnum.dtUS1885AgCensus
                strDeleteQuery = PFL_US_CENSUS_DELETE_E
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_E
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                strDeleteQuery = PFL_US_CENSUS_DELETE_F
                strGetIDQuery = PFL_US_CENSUS_GET_BY_ID_F
            Case _
                CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtTaxRecord, _
                CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious, _
                CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, _
                CBLDoc.DocTypeEnum.dtDirBusPopulation, CBLDoc.DocTypeEnum.dtDirBusFarm
                strDeleteQuery = PFL_CENSUS_SUBST_DELETE
                strGetIDQuery = PFL_CENSUS_SUBST_GET_BY_ID
        End Select

        ' Get the PersonID to update
        dstResults = CType(gclsDAClooz.SPExecute(strGetIDQuery, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, parArray), DataSet)
        ' Only the first row is read. If no row is found, personID stays -1 and the delete still
        ' runs. A DBNull PersonID would make CInt throw before the delete runs.
        If dstResults.Tables(0).Rows.Count > 0 Then
            personID = CInt(dstResults.Tables(0).Rows(0).Item("PersonID"))
        End If

        ' Clear the decks
        gclsDAClooz.mcomCommand.Parameters.Clear()

        ' parArray still holds the ID parameter added for the lookup, and this appends a second
        ' parameter with the same name before the delete call.
        datParameter = New OleDbParameter(FieldNameToParamName("ID"), ID)
        parArray.Add(datParameter)

        ' This call sits outside any Try, so database errors reach the caller as raw
        ' OleDbExceptions.
        lngResult = gclsDAClooz.SPExecute(strDeleteQuery, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, parArray)

        ' The refresh runs after the delete call returns, and only when the lookup supplied a
        ' PersonID of 0 or more.
        If personID > -1 Then
            Call UpdateAltSurnames(personID)
        End If
        ' CInt raises an OverflowException if the Long result falls outside the Integer range.
        Return CInt(lngResult)

    End Function

#End Region

#Region " Individual Census Retreivals "

    ' Function to retrieve a single census record
    Public Function UKCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As UKCensusDetails
        ' Delegates to the three-argument overload, passing the shared gclsDAClooz so the read
        ' uses the same connection object as the update and delete methods.
        Dim result As UKCensusDetails = UKCensusGet(CensusType, ID, gclsDAClooz)
        Return result
    End Function

#End Region

#End Region

End Class
