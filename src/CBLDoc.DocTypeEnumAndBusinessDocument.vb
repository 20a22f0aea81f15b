' Declares the column names, the business-detail record and the document-type codes that the rest
' of the class uses to save business documents and to check personal file numbers.
' DocumentBusinessUpdate takes a business detail record and, for deed, tax-record and
' business-directory types, clears the shared command's parameters. It then has
' DocumentsBusinessDetailParametersFill load one parameter per field, in a fixed order, and runs
' the update statement. The GetPFNCount overloads count rows in tblDocuments that share a personal
' file number, and can leave out the record being edited so that a duplicate check does not match
' the record itself.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class CBLDoc

    ' BUSINESS DEEDS explicit table columns
    Public Const PFL_DOCUMENTS_COL_ID As String = "ID"
    ''' <summary>
    ''' These strings are only used after passing through FieldNameToParamName, so each one names
    ''' both a table column and the parameter built from it.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_ROLEID As String = "RoleID"
    Public Const PFL_DOCUMENTS_COL_PLACEID As String = "PlaceID"
    Public Const PFL_DOCUMENTS_COL_PARISHID As String = "ParishID"
    Public Const PFL_DOCUMENTS_COL_TWSPID As String = "TwspID"
    Public Const PFL_DOCUMENTS_COL_STREETNO2 As String = "Street#"
    Public Const PFL_DOCUMENTS_COL_MONTHID As String = "MonthID"
    Public Const PFL_DOCUMENTS_COL_GIVENID As String = "GivenID"
    Public Const PFL_DOCUMENTS_COL_SURNAMEID As String = "SurnameID"
    Public Const PFL_DOCUMENTS_COL_PAGE As String = "Page"
    Public Const PFL_DOCUMENTS_COL_INDUSTRY As String = "Industry"
    Public Const PFL_DOCUMENTS_COL_RANGE As String = "Range"
    Public Const PFL_DOCUMENTS_COL_SECTION As String = "Section"
    Public Const PFL_DOCUMENTS_COL_TOWNSHIPNO As String = "TownshipNo"
    Public Const PFL_DOCUMENTS_COL_SIZE As String = "Size"
    Public Const PFL_DOCUMENTS_COL_AKA As String = "AKA"
    Public Const PFL_DOCUMENTS_COL_LOTNO As String = "LotNo"

    ''' <summary>
    ''' Fields of this record feed DocumentsBusinessDetailParametersFill. An unset String field is
    ''' Nothing, which VB treats as equal to "", and an unset Integer is 0; both are sent to the
    ''' database as DBNull. ID is a String here but is passed unchanged as the key of an update.
    ''' </summary>
    Public Structure BusinessDocumentDetail
        Public ID As String
        Public AKA As String
        Public CityID, TwspID, CountyID, CountryID, StreetID, StateID As Integer
        Public Industry, Range, Section, TownshipNo, Size As String
        Public RoleID, PlaceID, ParishID As Integer
        Public Street, Year As String
        Public MonthID As Integer
        Public Day, Cost, Remarks, Page, Description As String
        Public UpdateDate As Date
        Public UpdatedBy As String
        Public SurnameID As Integer
        Public GivenID As Integer
        Public LineNo As String
        Public LotNo As String
        Public BlockNo, LotSize, RangeNo As String
        Public SectionNo As String
        Public PropRealCash, PropPersCash, PropReal As String
        Public PropPers, TaxGen, TaxHigh, TaxElec As String
        Public TaxOther1, TaxOther2, TaxOther3, TaxTotal As String
        Public AptSuite, O_R, DatePurchased, PurchasedInstr, PurchasePrice As String
        Public PurchasedFrom, DateSold, SalePrice, SoldTo As String
        Public Improvments As String
    End Structure

    ''' <summary>
    ''' The stored value of a document type is the Integer behind each member, so members must keep
    ''' their numbers. The numbers are not in declaration order and not contiguous: dtUK1911Census
    ''' is 139 while the members around it are 28 and 29. A zero value, which is the default of an
    ''' unset field, reads as dtNothing.
    ''' </summary>
    Public Enum DocTypeEnum As Integer
        dtNothing = 0
        dtBuilding = 1
        dtDocument = 2
        dtDirectory = 6
        dtIrishValuation = 7
        dtTaxRecord = 8
        dtIrishTithe = 9
        dtVotersList = 10
        dtGenericDocument = 11
        dtBirthRecord = 12
        dtCorrespondence = 13
        dtDeathRecord = 14
        dtDeed = 15
        dtFuneralRecord = 16
        dtMarriageRecord = 17
        dtNaturalization = 18
        dtPassengerListEarly = 19
        dtPassengerListLater = 20
        dtSSDI = 21
        dtUK1841Census = 22
        dtUK1851Census = 23
        dtUK1861Census = 24
        dtUK1871Census = 25
        dtUK1881Census = 26
        dtUK1891Census = 27
        dtUK1901Census = 28
        dtUK1911Census = 139
        dtFR1831Census = 29
        dtFR1836Census = 30
        dtFR1841Census = 31
        dtFR1846Census = 32
        dtFR1851Census = 33
        dtFR1856Census = 34
        dtFR1861Census = 35
        dtFR1866Census = 36
        dtFR1872Census = 37
        dtFR1876Census = 38
        dtFR1881Census = 39
        dtFR1886Census = 40
        dtFR1891Census = 41
        dtFR1896Census = 42
        dtFR1901Census = 43
        dtGR1819Census = 44
        dtIR1901Census = 45
        dtIR1911Census = 46
        dtNRW1801Census = 47
        dtNRW1865Census = 48
        dtNRW1875Census = 49
        dtNRW1900Census = 50
        dtCAN1836Census = 51
        dtCAN1851Census = 52
        dtCAN1861Census = 53
        dtCAN1871Census = 54
        dtCAN1881Census = 55
        dtCAN1891Census = 56
        dtCAN1901Census = 57
        dtCAN1906Census = 68
        dtCAN1911Census = 126
        dtCAN1916Census = 138
        dtCAN1921CensusNL = 58
        dtCAN1921Census = 141
        dtCAN1935CensusNL = 59
        dtCAN1945CensusNL = 60
        dtCAN1861AgCensus = 66
        dtCAN1871AgCensus = 61
        dtCAN1871BldgCensus = 62
        dtCAN1871MortCensus = 65
        dtCAN1871ManCensus = 67
        dtCAN1871IndustrialCensus = 64
        dtCAN1901BldgCensus = 63
        dtUS1790Census = 69
        dtUS1800Census = 70
        dtUS1810Census = 105
        dtUS1820Census = 71
        dtUS1830Census = 72
        dtUS1840Census = 73
        dtUS1850Census = 74
        dtUS1850AgCensus = 93
        dtUS1850ManCensus = 75
        dtUS1850MortCensus = 76
        dtUS1860AgCensus = 77
        dtUS1860Census = 78
        dtUS1860ManCensus = 106
        dtUS1860MortCensus = 107
        dtUS1870AgCensus = 79
        dtUS1870Census = 80
        dtUS1870ManCensus = 81
        dtUS1870MortCensus = 82
        dtUS1880AgCensus = 83
        dtUS1880DDDCensus = 84
        dtUS1880Census = 85
        dtUS1880ManCensus1 = 86
        dtUS1880ManCensus2 = 112
        dtUS1880MortCensus = 87
        dtUS1885Census = 108
        dtUS1885ManCensus1 = 109
        dtUS1885ManCensus2 = 113
        dtUS1885MortCensus = 110
        dtUS1885AgCensus = 111
        dtUS1890Census = 88
        dtUS1900Census = 89
        dtUS1910Census = 90
        dtUS1920Census = 91
        dtUS1930Census = 92
        dtUS1940Census = 140
        dtAllCensuses = 3
        dtAllCensusesHeadOfHousehold = 103
        dtAllCensusesEveryMember = 104
        dtSourcesBook = 95
        dtSourcesCertificate = 96
        dtSourcesDocument = 97
        dtSourcesImage = 98
        dtSourcesJournal = 99
        dtSourcesNewspaper = 100
        dtSourcesRegister = 101
        dtSourcesWebsite = 102
        dtDirReligious = 120
        dtDirSchool = 121
        dtDirPopulation = 122
        dtDirFarm = 123
        dtDirBusPopulation = 124
        dtDirBusFarm = 125
        dtPhoto = 127
        dtPhotoBus = 128
        dtMap = 129
        dtMapBus = 130
        dtBuildingPeople = 131
        dtBuildingBusiness = 132
        dtResearch = 135
        dtResearchPeople = 136
        dtResearchBusiness = 137
    End Enum

    ''' <summary>
    ''' A general document row with integer keys for places, repository, title and event, plus
    ''' free-text fields. DocumentTypeID holds the type as DocTypeEnum, so an unset record has type
    ''' dtNothing.
    ''' </summary>
    Public Structure Document
        Public ID As Integer
        Public PersonalFileID As String
        Public Roll As String
        Public MPub As String
        Public Year As String
        Public Month As Integer
        Public Day As String
        Public YearPub As String
        Public RepositoryID As Integer
        Public StreetID As Integer
        Public CityID As Integer
        Public TownshipID As Integer
        Public CountyID As Integer
        Public StateID As Integer
        Public CountryID As Integer
        Public TypeID As Integer
        Public TitleID As Integer
        Public EventID As Integer
        Public DocumentTypeID As DocTypeEnum
        Public CallNo As String
        Public ED As String
        Public SD As String
        Public OS As String
        Public OnFormB As String
        Public Head As Boolean
        Public All As Boolean
        Public Place1ID As Integer
        Public Place2ID As Integer
        Public Place3ID As Integer
        Public Place4ID As Integer
        Public Place5ID As Integer
        Public Extra1 As String
        Public Extra2 As String
        Public Extra3 As String
        Public Extra4 As String
        Public Extra5 As String
        Public Extra6 As String
        Public Extra7 As String
        Public Extra8 As String
        Public Extra9 As String
        Public Extra10 As String
        Public FHL As String
        Public Item As String
        Public Description As String
        Public File As String
        Public FileType As String
        Public HistoricName As String
        Public OtherName As String
        Public HistoricFunction As String
        Public CurrentFunction As String
        Public Ownership As String
        Public Foundation As String
        Public Walls As String
        Public Roof As String
        Public Other As String
        Public OtherBuildingsFeatures As String
        Public History As String
        Public Maps As String
        Public TitleSearch As String
        Public OriginalOwner As String
        Public HistoricalSignificance As String
        Public SignificanceStatement As String
        Public SearchObjective As String
        Public TimePeriod As String
        Public Results As String
        Public ParishID As Integer
        Public ParishSubID As Integer
        Public FarmID As Integer
        Public DistrictID As Integer
        Public VillageID As Integer
        Public Thumbnail As Byte()
        Public ShipName As String
        Public DepPort As String
        Public ArPort As String
        Public UpdateDate As Date
        Public UpdatedBy As String
        Public RegDID As Integer
        Public RegDNo As String
        Public SubRDID As Integer
        Public SubRDNo As String
        Public ED2 As String
    End Structure

    ''' <summary>
    ''' Appends parameters to the shared command gclsDAClooz.mcomCommand rather than to a command of
    ''' its own. The caller must clear that collection first, as DocumentBusinessUpdate does, or
    ''' these parameters pile up after old ones. OleDb binds parameters by position, so the order of
    ''' the Add calls must match the order of placeholders in the statement that is run. iActiontype
    ''' only decides whether the key is appended at the end.
    ''' </summary>
    Public Sub DocumentsBusinessDetailParametersFill(ByVal iActiontype As frmMain.enmActionTypes, ByVal PFLDoc As  _
                                                     BusinessDocumentDetail)
        ' Each text field that is empty and each Integer key that is 0 becomes DBNull, so the
        ' column is cleared rather than given a blank or a zero key. For example, AKA "" gives
        ' DBNull, and RoleID 7 gives 7 while RoleID 0 gives DBNull. IIf evaluates both branches
        ' and returns Object, which is harmless here because the branches are plain values.
        With gclsDAClooz.mcomCommand.Parameters
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_AKA), IIf(PFLDoc.AKA = "", DBNull.Value, PFLDoc.AKA))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INDUSTRY),
                 IIf(PFLDoc.Industry = "", DBNull.Value, PFLDoc.Industry))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_RANGE), IIf(PFLDoc.Range = "", DBNull.Value, PFLDoc.Range))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SECTION),
                 IIf(PFLDoc.Section = "", DBNull.Value, PFLDoc.Section))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TOWNSHIPNO),
                 IIf(PFLDoc.TownshipNo = "", DBNull.Value, PFLDoc.TownshipNo))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SIZE), IIf(PFLDoc.Size = "", DBNull.Value, PFLDoc.Size))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ROLEID), IIf(PFLDoc.RoleID = 0, DBNull.Value, PFLDoc.RoleID))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PLACEID),
                 IIf(PFLDoc.PlaceID = 0, DBNull.Value, PFLDoc.PlaceID))
            .Add(FieldNameToParamName("StateID"), IIf(PFLDoc.StateID = 0, DBNull.Value, PFLDoc.StateID))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARISHID),
                 IIf(PFLDoc.ParishID = 0, DBNull.Value, PFLDoc.ParishID))
            .Add(FieldNameToParamName("CityID"), IIf(PFLDoc.CityID = 0, DBNull.Value, PFLDoc.CityID))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TWSPID), IIf(PFLDoc.TwspID = 0, DBNull.Value, PFLDoc.TwspID))
            .Add(FieldNameToParamName("CountyID"), IIf(PFLDoc.CountyID = 0, DBNull.Value, PFLDoc.CountyID))
            .Add(FieldNameToParamName("CountryID"), IIf(PFLDoc.CountryID = 0, DBNull.Value, PFLDoc.CountryID))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STREETNO2), IIf(PFLDoc.Street = "", DBNull.Value, PFLDoc.Street))
            .Add(FieldNameToParamName("StreetID"), IIf(PFLDoc.StreetID = 0, DBNull.Value, PFLDoc.StreetID))
            .Add(FieldNameToParamName("Year"), IIf(PFLDoc.Year = "", DBNull.Value, PFLDoc.Year))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MONTHID), IIf(PFLDoc.MonthID = 0, DBNull.Value, PFLDoc.MonthID))
            .Add(FieldNameToParamName("Day"), IIf(PFLDoc.Day = "", DBNull.Value, PFLDoc.Day))
            .Add(FieldNameToParamName("Cost"), IIf(PFLDoc.Cost = "", DBNull.Value, PFLDoc.Cost))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_REMARKS), IIf(PFLDoc.Remarks = "", DBNull.Value, PFLDoc.Remarks))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PAGE), IIf(PFLDoc.Page = "", DBNull.Value, PFLDoc.Page))
            .Add(FieldNameToParamName("Description"),
                 IIf(PFLDoc.Description = "", DBNull.Value, PFLDoc.Description))
            ' UpdateDate and UpdatedBy are passed as they are, without the empty-to-DBNull rule,
            ' so the caller must set both before saving. An unset Date would otherwise go out as
            ' the Date type's minimum value.
            .Add(FieldNameToParamName("UpdateDate"), PFLDoc.UpdateDate)
            .Add(FieldNameToParamName("UpdatedBy"), PFLDoc.UpdatedBy)
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LOTNO), IIf(PFLDoc.LotNo = "", DBNull.Value, PFLDoc.LotNo))
            .Add(FieldNameToParamName("BlockNo"), IIf(PFLDoc.BlockNo = "", DBNull.Value, PFLDoc.BlockNo))
            .Add(FieldNameToParamName("LotSize"), IIf(PFLDoc.LotSize = "", DBNull.Value, PFLDoc.LotSize))
            .Add(FieldNameToParamName("RangeNo"), IIf(PFLDoc.RangeNo = "", DBNull.Value, PFLDoc.RangeNo))
            .Add(FieldNameToParamName("SectionNo"), IIf(PFLDoc.SectionNo = "", DBNull.Value, PFLDoc.SectionNo))
            .Add(FieldNameToParamName("PropRealCash"),
                 IIf(PFLDoc.PropRealCash = "", DBNull.Value, PFLDoc.PropRealCash))
            .Add(FieldNameToParamName("PropPersCash"),
                 IIf(PFLDoc.PropPersCash = "", DBNull.Value, PFLDoc.PropPersCash))
            .Add(FieldNameToParamName("PropReal"), IIf(PFLDoc.PropReal = "", DBNull.Value, PFLDoc.PropReal))
            .Add(FieldNameToParamName("PropPers"), IIf(PFLDoc.PropPers = "", DBNull.Value, PFLDoc.PropPers))
            .Add(FieldNameToParamName("TaxGen"), IIf(PFLDoc.TaxGen = "", DBNull.Value, PFLDoc.TaxGen))
            .Add(FieldNameToParamName("TaxHigh"), IIf(PFLDoc.TaxHigh = "", DBNull.Value, PFLDoc.TaxHigh))
            .Add(FieldNameToParamName("TaxElec"), IIf(PFLDoc.TaxElec = "", DBNull.Value, PFLDoc.TaxElec))
            .Add(FieldNameToParamName("TaxOther1"), IIf(PFLDoc.TaxOther1 = "", DBNull.Value, PFLDoc.TaxOther1))
            .Add(FieldNameToParamName("TaxOther2"), IIf(PFLDoc.TaxOther2 = "", DBNull.Value, PFLDoc.TaxOther2))
            .Add(FieldNameToParamName("TaxOther3"), IIf(PFLDoc.TaxOther3 = "", DBNull.Value, PFLDoc.TaxOther3))
            .Add(FieldNameToParamName("TaxTotal"), IIf(PFLDoc.TaxTotal = "", DBNull.Value, PFLDoc.TaxTotal))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SURNAMEID), IIf(PFLDoc.SurnameID = 0, DBNull.Value, PFLDoc.SurnameID))
            .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_GIVENID), IIf(PFLDoc.GivenID = 0, DBNull.Value, PFLDoc.GivenID))
            .Add(FieldNameToParamName("LineNo"), IIf(PFLDoc.LineNo = "", DBNull.Value, PFLDoc.LineNo))

            ' The key goes last and only for an update, so the update statement must have its ID
            ' placeholder after all the field placeholders. Any other action type yields one
            ' parameter fewer.
            If iActiontype = frmMain.enmActionTypes.atUpdate Then
                .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ID), PFLDoc.ID)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns the number of rows the statement affected. A type not listed in the Select Case runs
    ''' nothing and returns 0. iBusinessDocumentDetail is declared Object, so the caller must pass a
    ''' BusinessDocumentDetail for the listed types.
    ''' </summary>
    Public Function DocumentBusinessUpdate(ByVal iDocumentType As DocTypeEnum, ByRef iBusinessDocumentDetail As Object) As Integer
        Dim liRecsAffected As Int64
        Dim lsSQL As String
        Dim lcolDBParams As New ArrayList
        Dim lparmDBParameter As OleDbParameter
        lparmDBParameter = New OleDbParameter

        Try

            ' Both Case groups do the same steps with the same statement. A type added to either
            ' group gets the same business-detail update.
            Select Case iDocumentType

                Case DocTypeEnum.dtDeed, DocTypeEnum.dtTaxRecord
                    Dim lclsBusinessFileDetail As BusinessDocumentDetail
                    Dim lclsPFLA As CBLDoc

                    ' With Option Strict Off the Object is converted to the structure at run time.
                    ' Any other type raises InvalidCastException, which the Catch below does not
                    ' handle. The structure is a copy, so nothing here flows back through the
                    ' ByRef argument.
                    lclsBusinessFileDetail = iBusinessDocumentDetail
                    lclsPFLA = New CBLDoc

                    ' The parameters are cleared before filling because the command object is
                    ' shared. Leftover parameters from an earlier call would shift every
                    ' positional binding.
                    lsSQL = PFL_BUSINESS_UPDATE
                    gclsDAClooz.mcomCommand.Parameters.Clear()
                    ' A new CBLDoc is created only to call the fill. The fill writes into the
                    ' shared command, not into that instance, so the new object holds no state the
                    ' update needs.
                    lclsPFLA.DocumentsBusinessDetailParametersFill(frmMain.enmActionTypes.atUpdate, lclsBusinessFileDetail)
                    liRecsAffected =
                        gclsDAClooz.SPExecute(lsSQL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)

                ' Business directory population and farm records go through the same update as
                ' deeds and tax records.
                Case DocTypeEnum.dtDirBusPopulation, DocTypeEnum.dtDirBusFarm
                    Dim lclsBusinessFileDetail As BusinessDocumentDetail
                    Dim lclsPFLA As CBLDoc
                    lclsBusinessFileDetail = iBusinessDocumentDetail
                    lclsPFLA = New CBLDoc
                    lsSQL = PFL_BUSINESS_UPDATE
                    gclsDAClooz.mcomCommand.Parameters.Clear()
                    lclsPFLA.DocumentsBusinessDetailParametersFill(frmMain.enmActionTypes.atUpdate, lclsBusinessFileDetail)
                    liRecsAffected = gclsDAClooz.SPExecute(lsSQL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery,
                                                           Nothing)

            End Select
        Catch ex As OleDbException
            ' Only the message is kept. Callers see a plain Exception without the OleDb error
            ' collection, while exceptions of other types pass through unchanged.
            Throw New Exception(ex.Message)
        End Try
        ' Stays 0 when no Case matched, so callers cannot tell an unhandled type from an update
        ' that changed no rows.
        Return (liRecsAffected)

    End Function

    ''' <summary>
    ''' Counts tblDocuments rows whose PersonalFileID equals pfn. A null or empty pfn returns 0
    ''' without querying, and the Using block still disposes the command on that early return.
    ''' </summary>
    Friend Function GetPFNCount(ByVal pfn As String) As Int32
        Using cmd = gclsDAClooz.Connection.CreateCommand
            If String.IsNullOrEmpty(pfn) Then Return 0
            ' OleDb ignores parameter names and binds by position, so the single ? takes the one
            ' value added below whatever name it is given.
            cmd.CommandText = "SELECT COUNT(*) FROM tblDocuments WHERE PersonalFileID = ?"
            cmd.Parameters.AddWithValue("@PersonalFileID", pfn)
            ' COUNT(*) always yields one row, so ExecuteScalar returns the count even when no
            ' document matches.
            Dim r As Integer = cmd.ExecuteScalar
            If IsDBNull(r) Then r = 0
            Return r
        End Using
    End Function
    ''' <summary>
    ''' Counts other documents that use pfn, for duplicate checks while editing a record whose file
    ''' number was OrigPfn. The record's own row is left out when the number is unchanged.
    ''' </summary>
    Friend Function GetPFNCount(ByVal pfn As String, ByVal OrigPfn As String) As Int32
        ' The count is taken first, so an empty pfn already gives 0 here before the later checks.
        Dim r = GetPFNCount(pfn)
        ' With no original number (a new record) the full count is returned. For example, 1 means
        ' one existing document already uses pfn.
        If Not String.IsNullOrEmpty(OrigPfn) Then
            If String.IsNullOrEmpty(pfn) Then Return 0
            ' The comparison ignores case, because both sides are lowered. For example, pfn "AB12"
            ' with OrigPfn "ab12" and 2 matching rows gives 1: one document besides the record
            ' being edited. With OrigPfn "AB13" the same rows give 2, since the edited record is
            ' assumed not to hold "AB12" yet.
            If OrigPfn.ToLower = pfn.ToLower Then
                r = r - 1
            End If
        End If
        Return r
    End Function
End Class
