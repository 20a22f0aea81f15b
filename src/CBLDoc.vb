' Collects the string names of tables, columns and stored queries that the data layer uses for
' documents, sources, repositories and person-to-document detail records, and adds two lookups
' that turn a document ID or a document-type ID into its type. DocumentGetType passes a
' one-parameter key list to COLEDBDataAccess.SPExecute, runs the by-ID document query, and reads
' the type from the column these constants name. GetDocTypeName skips the stored queries and runs
' a SELECT directly on the same object's connection. Option Strict Off matters here: the IIf
' results are Object, and they are converted to Integer, String or the enum at run time rather
' than checked at compile time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CBLDoc
    ''' <summary>
    ''' The trailing period is part of the value, so any member name appended to it follows directly
    ''' with no extra separator.
    ''' </summary>
    Public Const MODULE_NAME As String = "CBLDoc."

#Region "Document"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Document constants
    '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Max value of DocumentID in tblDocuments
    Public Const DOCUMENT_MAX_ID As String = "qryDocumentsGetMaxID"
    ''' <summary>
    ''' The DOCUMENT_COL_ values must match the column names in tblDocuments exactly, because rows
    ''' are read by name, as in row(DOCUMENT_COL_DOC_TYPE_ID) below; renaming a column in the table
    ''' means changing the constant here too.
    ''' </summary>
    Public Const DOCUMENT_TABLE_NAME As String = "tblDocuments"
    ''' <summary>
    ''' DocumentGetType uses this name twice: once to build the query parameter name and once to
    ''' read the ID back from the result row.
    ''' </summary>
    Public Const DOCUMENT_COL_ID As String = "DocumentID"
    Public Const DOCUMENT_COL_PERSONAL_FILE_ID As String = "PersonalFileID"
    Public Const DOCUMENT_COL_TYPE_COUNTRY As String = "CountryType"
    ''' <summary>
    ''' Several of these names contain a #, a slash or spaces (Roll#, Call#, #OnFormB, Historic
    ''' Name, Other Buildings/Features), so any SQL text written by hand around them must bracket
    ''' the name.
    ''' </summary>
    Public Const DOCUMENT_COL_ROLL As String = "Roll#"
    Public Const DOCUMENT_COL_MPUB As String = "MPub"
    Public Const DOCUMENT_COL_YEAR As String = "Year"
    Public Const DOCUMENT_COL_MONTH As String = "Month"
    Public Const DOCUMENT_COL_DAY As String = "Day"
    Public Const DOCUMENT_COL_YEAR_PUB As String = "YearPub"
    'Replace with new ID of document
    'Main property to associate the right record in repository table line for the document
    Public Const DOCUMENT_COL_REPOS_ID As String = "RepositoryID"
    ''' <summary>
    ''' The place columns from street up to country hold ID values rather than text, so their
    ''' readable names live in other tables.
    ''' </summary>
    Public Const DOCUMENT_COL_STREET_ID As String = "StreetID"
    Public Const DOCUMENT_COL_CITY_ID As String = "CityID"
    Public Const DOCUMENT_COL_TOWNSHIP_ID As String = "TownshipID"
    Public Const DOCUMENT_COL_COUNTY_ID As String = "CountyID"
    Public Const DOCUMENT_COL_STATE_ID As String = "StateID"
    Public Const DOCUMENT_COL_COUNTRY_ID As String = "CountryID"
    Public Const DOCUMENT_COL_TYPE_ID As String = "TypeID"
    Public Const DOCUMENT_COL_TITLE_ID As String = "TitleID"
    Public Const DOCUMENT_COL_EVENT_ID As String = "EventID"
    ''' <summary>
    ''' DocumentGetType reads this column to get the value it returns; a null here becomes 0.
    ''' </summary>
    Public Const DOCUMENT_COL_DOC_TYPE_ID As String = "DocumentTypeID"
    Public Const DOCUMENT_COL_CALL_NO As String = "Call#"
    Public Const DOCUMENT_COL_ED As String = "ED"
    Public Const DOCUMENT_COL_SD As String = "SD"
    Public Const DOCUMENT_COL_OS As String = "OS"
    Public Const DOCUMENT_COL_ON_FORM_B As String = "#OnFormB"
    Public Const DOCUMENT_COL_HEAD As String = "Head"
    Public Const DOCUMENT_COL_ALL As String = "All"
    ''' <summary>
    ''' The five place IDs and the ten Extra columns are numbered series; code that loops over them
    ''' must keep the numbering from 1 to 5 and from 1 to 10 as written.
    ''' </summary>
    Public Const DOCUMENT_COL_PLACE_1 As String = "Place1ID"
    Public Const DOCUMENT_COL_PLACE_2 As String = "Place2ID"
    Public Const DOCUMENT_COL_PLACE_3 As String = "Place3ID"
    Public Const DOCUMENT_COL_PLACE_4 As String = "Place4ID"
    Public Const DOCUMENT_COL_PLACE_5 As String = "Place5ID"
    Public Const DOCUMENT_COL_EXTRA_1 As String = "Extra1"
    Public Const DOCUMENT_COL_EXTRA_2 As String = "Extra2"
    Public Const DOCUMENT_COL_EXTRA_3 As String = "Extra3"
    Public Const DOCUMENT_COL_EXTRA_4 As String = "Extra4"
    Public Const DOCUMENT_COL_EXTRA_5 As String = "Extra5"
    Public Const DOCUMENT_COL_EXTRA_6 As String = "Extra6"
    Public Const DOCUMENT_COL_EXTRA_7 As String = "Extra7"
    Public Const DOCUMENT_COL_EXTRA_8 As String = "Extra8"
    Public Const DOCUMENT_COL_EXTRA_9 As String = "Extra9"
    Public Const DOCUMENT_COL_EXTRA_10 As String = "Extra10"
    Public Const DOCUMENT_COL_FHL As String = "FHL"
    Public Const DOCUMENT_COL_ITEM As String = "Item"
    Public Const DOCUMENT_COL_DESC As String = "Description"
    Public Const DOCUMENT_COL_FILE As String = "File"
    Public Const DOCUMENT_COL_FILE_TYPE As String = "FileType"
    Public Const DOCUMENT_COL_HIST_NAME As String = "Historic Name"
    Public Const DOCUMENT_COL_OTHER_NAME As String = "Other Name"
    Public Const DOCUMENT_COL_HIST_FUNC As String = "Historic Function"
    Public Const DOCUMENT_COL_CURR_FUNC As String = "Current Function"
    Public Const DOCUMENT_COL_OWNERSHIP As String = "Ownership"
    Public Const DOCUMENT_COL_FOUNDATION As String = "Foundation"
    Public Const DOCUMENT_COL_WALLS As String = "Walls"
    Public Const DOCUMENT_COL_ROOF As String = "Roof"
    Public Const DOCUMENT_COL_OTHER As String = "Other"
    Public Const DOCUMENT_COL_OTHER_FEATURES As String = "Other Buildings/Features"
    Public Const DOCUMENT_COL_HISTORY As String = "History"
    Public Const DOCUMENT_COL_MAPS As String = "Maps"
    Public Const DOCUMENT_COL_TITLE_SEARCH As String = "Title Search"
    Public Const DOCUMENT_COL_ORIGINAL_OWNER As String = "Original Owner"
    Public Const DOCUMENT_COL_HIST_SIGN As String = "Historical Significance"
    Public Const DOCUMENT_COL_SIGN_STATEMENT As String = "Significance Statement"
    Public Const DOCUMENT_COL_SEARCH_OBJECTIVE As String = "Search Objective"
    Public Const DOCUMENT_COL_TIME_PERIOD As String = "Time period"
    Public Const DOCUMENT_COL_RESULTS As String = "Results"
    ''' <summary>
    ''' The same two audit column names appear again as SOURCE_COL_UPDATE_DATE, SOURCE_COL_UPDATEBY,
    ''' PFL_DOCUMENTS_COL_UPDATEDATE and PFL_DOCUMENTS_COL_UPDATEBY, so the three tables share these
    ''' names.
    ''' </summary>
    Public Const DOCUMENT_COL_UPDATE_DATE As String = "UpdateDate"
    Public Const DOCUMENT_COL_UPDATED_BY As String = "UpdatedBy"
    ' SP
    Public Const DOCUMENT_SP_INSERT As String = "qryDocumentsInsert"
    Public Const DOCUMENT_SP_UPDATE As String = "qryDocumentsUpdate"
    Public Const DOCUMENT_SP_DELETE As String = "qryDocumentsDeleteByID"
    Public Const DOCUMENT_SP_GET_ALL As String = "qryDocumentsGetByDocTypeID"
    ''' <summary>
    ''' The Range query is a second form of the GetByDocTypeID query, so both names must be kept in
    ''' step if either one is renamed.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_ALL_RANGE As String = "qryDocumentsGetByDocTypeIDRange"
    Public Const DOCUMENT_SP_GET_BY_ID As String = "qryDocumentsGetByID"
    ''' <summary>
    ''' Holds the same query name as DOCUMENT_MAX_ID above, so changing one without the other leaves
    ''' two constants that point at different queries.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_MAX_ID As String = "qryDocumentsGetMaxID"

    ''' <summary>
    ''' The DOCUMENT_DETAIL_ queries work on the person-to-document detail records rather than on
    ''' tblDocuments.
    ''' </summary>
    Public Const DOCUMENT_DETAIL_SP_GET_BY_ID As String = "qryPeopleFileLinkDocumentDetailGetByDocID"
    ''' <summary>
    ''' This insert name and the update on the next line have the same values as
    ''' PFL_DOCUMENTS_INSERT and PFL_DOCUMENTS_UPDATE further down. The delete does not: it names a
    ''' different query from PFL_DOCUMENTS_DELETE.
    ''' </summary>
    Public Const DOCUMENT_DETAIL_SP_INSERT As String = "qryPeopleFileLinkDocumentInsert"
    Public Const DOCUMENT_DETAIL_SP_UPDATE As String = "qryPeopleFileLinkDocumentUpdate"
    Public Const DOCUMENT_DETAIL_SP_DELETE As String = "qryPeopleFileLinkFORCensusDelete"

    ''' <summary>
    ''' Holds the stored query name for the census-substitute documents; it sits apart from the
    ''' per-country census lists that follow.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_ALL_CENSUS_SUBST As String = "qryDocumentsCensusSubstGetAll"

    ''' <summary>
    ''' There is one census list query for each code in the names (UK, FR, GR, IR, NRW, CAN, US,
    ''' GEN); a new code needs both a new query in the database and a constant here.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_UK_CENSUSES As String = "qryDocumentsGetUKCensuses"
    Public Const DOCUMENT_SP_GET_FR_CENSUSES As String = "qryDocumentsGetFRCensuses"
    Public Const DOCUMENT_SP_GET_GR_CENSUSES As String = "qryDocumentsGetGRCensuses"
    Public Const DOCUMENT_SP_GET_IR_CENSUSES As String = "qryDocumentsGetIRCensuses"
    Public Const DOCUMENT_SP_GET_NRW_CENSUSES As String = "qryDocumentsGetNRWCensuses"
    Public Const DOCUMENT_SP_GET_CAN_CENSUSES As String = "qryDocumentsGetCANCensuses"
    Public Const DOCUMENT_SP_GET_US_CENSUSES As String = "qryDocumentsGetUSCensuses"
    Public Const DOCUMENT_SP_GET_GEN_CENSUSES As String = "qryDocumentsGetGENCensuses"
    ''' <summary>
    ''' Holds the name of the query that returns image documents, which is not tied to any single
    ''' census code.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_ALL_IMAGES As String = "qryDocumentsGetImagesAll"
    ''' <summary>
    ''' Unlike the other names in this group, this query does not start with qryDocuments, so a
    ''' search by that prefix will not find it.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_ALL_CENSUSES As String = "qryAllCensusGet"
    ''' <summary>
    ''' Holds the name of the query that returns the documents list.
    ''' </summary>
    Public Const DOCUMENT_SP_GET_DOCUMENTS As String = "qryDocumentsDocumentsGetAll"
#End Region
#Region "Source"

#Region "Document source constant"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Document Source constants
    '
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Const SOURCE_TABLE_NAME As String = "tblSource"
    ''' <summary>
    ''' The SOURCE_COL_ values name columns of tblSource; they are read by name, so they must match
    ''' the table exactly.
    ''' </summary>
    Public Const SOURCE_COL_SOURCEID As String = "SourceID"
    ''' <summary>
    ''' LEGACY_COL_SOURCEID below holds the same text, LegacyID, so both constants point at one
    ''' column.
    ''' </summary>
    Public Const SOURCE_COL_LEGACYID As String = "LegacyID"
    ''' <summary>
    ''' CityID, StateID, CountryID and DocumentTypeID have the same spelling as the document column
    ''' constants, so the two tables share these column names.
    ''' </summary>
    Public Const SOURCE_COL_CITYID As String = "CityID"
    Public Const SOURCE_COL_STATEID As String = "StateID"
    Public Const SOURCE_COL_COUNTRYID As String = "CountryID"
    Public Const SOURCE_COL_DOCUMENT_TYPEID As String = "DocumentTypeID"
    Public Const SOURCE_COL_UPDATE_DATE As String = "UpdateDate"
    Public Const SOURCE_COL_UPDATEBY As String = "UpdatedBy"

    'user have only legacyID: Clooz 3.5.9
    Public Const LEGACY_COL_SOURCEID As String = "LegacyID"

#End Region

    ''' <summary>
    ''' The WithSync query is a second form of qrySourceGetAll; both names must stay in step with
    ''' the database.
    ''' </summary>
    Public Const CLOOZ_SOURCE_SP_GET_SOURCES As String = "qrySourceGetAll"
    Public Const CLOOZ_SOURCE_SP_GET_SOURCES_SYNC As String = "qrySourceGetAllwithSync"
    'fill combo source file filtered on document type
    Public Const CLOOZ_SOURCE_SP_GET_SOURCES_LABEL As String = "qrySourceGetAllOrderLabel"

    ''' <summary>
    ''' These source queries follow the same pattern as the document ones (Insert, Update,
    ''' DeleteByID, GetByDocTypeID, GetByID, GetMaxID), which lets calling code handle the two
    ''' entities the same way.
    ''' </summary>
    Public Const CLOOZ_SOURCE_SP_INSERT As String = "qrySourceInsert"
    Public Const CLOOZ_SOURCE_SP_UPDATE As String = "qrySourceUpdate"
    Public Const CLOOZ_SOURCE_SP_DELETE As String = "qrySourceDeleteByID"
    Public Const CLOOZ_SOURCE_SP_GET_ALL As String = "qrySourceGetByDocTypeID"
    Public Const CLOOZ_SOURCE_SP_GET_BY_ID As String = "qrySourceGetByID"
    ''' <summary>
    ''' Lets a source be found by its LegacyID rather than by SourceID.
    ''' </summary>
    Public Const CLOOZ_SOURCE_SP_GET_BY_LEGACYID As String = "qrySourceGetByLegacyID"
    ''' <summary>
    ''' The GetMaxID queries return the highest stored ID, which is the value available once a row
    ''' has been inserted.
    ''' </summary>
    Public Const CLOOZ_SOURCE_SP_GET_MAX_ID As String = "qrySourceGetMaxID"

    ''' <summary>
    ''' From here to DownloadDate the names cover the fields of different kinds of sources
    ''' (editions, volumes, CD publications, certificates, articles, files and collections) stored
    ''' in one table.
    ''' </summary>
    Public Const SOURCE_COL_YEAR As String = "Year"
    Public Const SOURCE_COL_EDITION_NUMBER As String = "EditionNumber"
    Public Const SOURCE_COL_VOLUME_NUMBER As String = "VolumeNumber"
    Public Const SOURCE_COL_NUMBER_OFVOLUMES As String = "NumberOfVolumes"
    Public Const SOURCE_COL_REPRINT_YEAR As String = "ReprintYear"
    Public Const SOURCE_COL_COST As String = "Cost"
    Public Const SOURCE_COL_DIGITAL_FILE As String = "DigitalFile"
    Public Const SOURCE_COL_SOURCE_LABEL As String = "SourceLabel"
    Public Const SOURCE_COL_SOURCE_LOCATION As String = "SourceLocation"

    ''' <summary>
    ''' The CD-prefixed columns keep their own publisher, call number, item number and year,
    ''' separate from Year and ItemNumber on the general source.
    ''' </summary>
    Public Const SOURCE_COL_CD_PUBLISHERID As String = "CDPublisherID"
    Public Const SOURCE_COL_CD_CALL_NUMBER As String = "CDCallNumber"
    Public Const SOURCE_COL_CD_ITEM_NUMBER As String = "CDItemNumber"
    Public Const SOURCE_COL_CD_PUBL_YEAR As String = "CDPublYear"
    Public Const SOURCE_COL_PERSON_NAME As String = "PersonName"
    Public Const SOURCE_COL_CERTIFICATE_NUMBER As String = "CertificateNumber"
    Public Const SOURCE_COL_LOCATION As String = "Location"

    Public Const SOURCE_COL_ARTICLE_TITLE As String = "ArticleTitle"
    ''' <summary>
    ''' Despite the ArticleTitle column next to it, this column holds an ID, ArticleAuthorID, not
    ''' the author's name.
    ''' </summary>
    Public Const SOURCE_COL_ARTICLE_AUTHOR As String = "ArticleAuthorID"
    Public Const SOURCE_COL_PUBL_MONTH As String = "PublMonth"
    Public Const SOURCE_COL_PUBL_DAY As String = "PublDay"
    Public Const SOURCE_COL_ITEM_NUMBER As String = "ItemNumber"

    ''' <summary>
    ''' FileNumber, CollectionNumber and FileOrCollectionName describe one file or collection
    ''' together, so they are usually read as a set.
    ''' </summary>
    Public Const SOURCE_COL_FILE_NUMBER As String = "FileNumber"
    Public Const SOURCE_COL_COLLECTION_NUMBER As String = "CollectionNumber"
    Public Const SOURCE_COL_FILE_OR_COLLECTION_NAME As String = "FileOrCollectionName"
    Public Const SOURCE_COL_DOWNLOAD_DATE As String = "DownloadDate"
    '------------------------------------------------------------------------------------
    'lien vers tblFileSrcRcrdLink

    Public Const SOURCE_COL_IDSR As String = "IDSR"
    ''' <summary>
    ''' The names from IDSR down to URL belong to the linked table named in the comment above, not
    ''' to tblSource.
    ''' </summary>
    Public Const SOURCE_COL_SRCNAME As String = "SrcName"

    Public Const SOURCE_COL_SRCTITLE As String = "SrcTitle"
    Public Const SOURCE_COL_SRCAUTHOR As String = "SrcAuthor"

    Public Const SOURCE_COL_SRCPUBL As String = "SrcPubl"
    Public Const SOURCE_COL_SRCTEXT As String = "SrcText"
    Public Const SOURCE_COL_SRCNOTE As String = "SrcNote"
    Public Const SOURCE_COL_SRCTAG As String = "SrcTag"
    Public Const SOURCE_COL_SRCMPUB As String = "SrcMPub"
    Public Const SOURCE_COL_SRCROLLNUM As String = "SrcRollNum"
    Public Const SOURCE_COL_SRCEXCLUDE As String = "SrcExclude"
    Public Const SOURCE_COL_IDST As String = "IDST"
    Public Const SOURCE_COL_USED As String = "Used"
    ''' <summary>
    ''' The three p, f and t variants of SrcNote and SrcText are separate columns, so each one must
    ''' be read and written on its own.
    ''' </summary>
    Public Const SOURCE_COL_PSRCNOTE As String = "pSrcNote"
    Public Const SOURCE_COL_FSRCNOTE As String = "fSrcNote"
    Public Const SOURCE_COL_TSRCNOTE As String = "tSrcNote"
    Public Const SOURCE_COL_PSRCTEXT As String = "pSrcText"
    Public Const SOURCE_COL_FSRCTEXT As String = "fSrcText"
    Public Const SOURCE_COL_TSRCTEXT As String = "tSrcText"
    ''' <summary>
    ''' REPOS_COL_IDAR in the Repository region holds the same text, IDAR, so the name appears in
    ''' both the source-link and repository column sets.
    ''' </summary>
    Public Const SOURCE_COL_IDAR As String = "IDAR"
    Public Const SOURCE_COL_ENTEREDSD As String = "EnteredSD"
    Public Const SOURCE_COL_ENTEREDD As String = "EnteredD"
    Public Const SOURCE_COL_FILINGREF As String = "FilingRef"
    Public Const SOURCE_COL_SRCCALLNUM As String = "SrcCallNum"
    Public Const SOURCE_COL_VERIFIED As String = "Verified"
    Public Const SOURCE_COL_PUBLISHED As String = "Published"
    Public Const SOURCE_COL_IDLR As String = "IDLR"
    ''' <summary>
    ''' BulkCapture, Verified, Published and SrcExclude are single flag columns kept next to the
    ''' descriptive text fields.
    ''' </summary>
    Public Const SOURCE_COL_BULKCAPTURE As String = "BulkCapture"
    Public Const SOURCE_COL_CREDITLINE As String = "CreditLine"
    Public Const SOURCE_COL_URL As String = "URL"


#End Region

#Region "Repository"
    ''' <summary>
    ''' The repository queries cover get-by-ID, insert, update and delete only; unlike documents and
    ''' sources, there is no get-all or max-ID query here.
    ''' </summary>
    Public Const CLOOZ_REPOS_SP_GET_BY_ID As String = "qryReposGetByID"
    Public Const CLOOZ_REPOS_SP_INSERT As String = "qryReposInsert"
    Public Const CLOOZ_REPOS_SP_UPDATE As String = "qryReposUpdate"
    Public Const CLOOZ_REPOS_SP_DELETE As String = "qryReposDeleteByID"

    ''' <summary>
    ''' The REPOS_ names are mixed-case after the prefix, unlike the upper-case names in the other
    ''' groups, but they are used the same way as column names.
    ''' </summary>
    Public Const REPOS_COL_IDAR As String = "IDAR"
    Public Const REPOS_COL_AddrName As String = "AddrName"
    Public Const REPOS_COL_Address1 As String = "Address1"
    Public Const REPOS_COL_Address2 As String = "Address2"
    Public Const REPOS_COL_City As String = "City"
    Public Const REPOS_COL_State As String = "State"
    Public Const REPOS_COL_ZipCode As String = "ZipCode"
    Public Const REPOS_COL_Country As String = "Country"
    Public Const REPOS_COL_Phone1 As String = "Phone1"
    Public Const REPOS_COL_Phone2 As String = "Phone2"
    Public Const REPOS_COL_Email As String = "Email"
    Public Const REPOS_COL_HomePage As String = "HomePage"
    Public Const REPOS_COL_AddrNotes As String = "AddrNotes"
#End Region
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' PeopleFileLinkDocument constants
    '
    ''' <summary>
    ''' These constants omit As String, but the type is taken from the string literal, so they are
    ''' Strings like the rest.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_PERSONID = "PersonID"
    Public Const PFL_DOCUMENTS_COL_DOCUMENTID = "DocumentID"
    Public Const PFL_DOCUMENTS_COL_DOCUMENTTYPEID = "DocumentTypeID"
    Public Const PFL_DOCUMENTS_COL_SPOUSEID = "SpouseID"
    Public Const PFL_DOCUMENTS_COL_PARENTS_MOTHERID = "Parents_MotherID"
    Public Const PFL_DOCUMENTS_COL_PARENTSID = "ParentsID"
    ''' <summary>
    ''' Each PFL_DOCUMENTS_COL_ value must match its column in tblPeopleFileLinkDocument exactly,
    ''' including the spelling and case of names such as Otherdate and TownShip_MatherID.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_OTHERDATE = "Otherdate"
    Public Const PFL_DOCUMENTS_COL_OCCUPATIONID = "OccupationID"
    Public Const PFL_DOCUMENTS_COL_PRIMARY = "Primary"
    Public Const PFL_DOCUMENTS_COL_STATEID = "StateID"
    Public Const PFL_DOCUMENTS_COL_CITYID = "CityID"
    Public Const PFL_DOCUMENTS_COL_COUNTYID = "CountyID"
    Public Const PFL_DOCUMENTS_COL_COUNTRYID = "CountryID"
    Public Const PFL_DOCUMENTS_COL_STREETNO = "StreetNo"
    Public Const PFL_DOCUMENTS_COL_STREETID = "StreetID"
    Public Const PFL_DOCUMENTS_COL_YEAR = "Year"
    Public Const PFL_DOCUMENTS_COL_DAY = "Day"
    Public Const PFL_DOCUMENTS_COL_AGE = "Age"
    Public Const PFL_DOCUMENTS_COL_SEX = "Sex"
    Public Const PFL_DOCUMENTS_COL_LEGITIMATE = "Legitimate"
    Public Const PFL_DOCUMENTS_COL_STILLBORN = "Stillborn"
    Public Const PFL_DOCUMENTS_COL_DEAD = "Dead"
    Public Const PFL_DOCUMENTS_COL_MINDUSTRY = "MIndustry"
    Public Const PFL_DOCUMENTS_COL_OCCUPATION_MOTHERID = "Occupation_MotherID"
    Public Const PFL_DOCUMENTS_COL_MAGE = "MAge"
    Public Const PFL_DOCUMENTS_COL_MCOLOR = "MColor"
    Public Const PFL_DOCUMENTS_COL_FCOLOR = "FColor"
    ''' <summary>
    ''' The _MatherID and _FatherID place columns form matching sets (state, parish, county,
    ''' township, city, country, street) for each parent, so a change to one set usually needs the
    ''' same change in the other.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_STATE_MATHERID = "State_MatherID"
    Public Const PFL_DOCUMENTS_COL_PARISH_MATHERID = "Parish_MatherID"
    Public Const PFL_DOCUMENTS_COL_COUNTY_MATHERID = "County_MatherID"
    Public Const PFL_DOCUMENTS_COL_TOWNSHIP_MATHERID = "TownShip_MatherID"
    Public Const PFL_DOCUMENTS_COL_CITY_MATHERID = "City_MatherID"
    Public Const PFL_DOCUMENTS_COL_COUNTRY_MATHERID = "Country_MatherID"
    Public Const PFL_DOCUMENTS_COL_MOTHERSTREETNO = "MotherStreetNo"
    Public Const PFL_DOCUMENTS_COL_STREET_MATHERID = "Street_MatherID"
    Public Const PFL_DOCUMENTS_COL_BIRTHORDER = "BirthOrder"
    Public Const PFL_DOCUMENTS_COL_NOBORN = "Noborn"
    Public Const PFL_DOCUMENTS_COL_TIME = "Time"
    Public Const PFL_DOCUMENTS_COL_PHYSADD = "Physadd"
    Public Const PFL_DOCUMENTS_COL_PHYSICIANID = "PhysicianID"
    Public Const PFL_DOCUMENTS_COL_INFORMANTADD = "Informantadd"
    Public Const PFL_DOCUMENTS_COL_INFORMANTID = "InformantID"
    Public Const PFL_DOCUMENTS_COL_MBIRTHPLACE = "MBirthPlace"
    Public Const PFL_DOCUMENTS_COL_FBIRTHPLACE = "FBirthPlace"
    Public Const PFL_DOCUMENTS_COL_LIVING = "Living"
    Public Const PFL_DOCUMENTS_COL_COLOR = "Color"
    Public Const PFL_DOCUMENTS_COL_OCCUPATION_FATHERID = "Occupation_FatherID"
    Public Const PFL_DOCUMENTS_COL_STATE_FATHERID = "State_FatherID"
    Public Const PFL_DOCUMENTS_COL_PARISH_FATHERID = "Parish_FatherID"
    Public Const PFL_DOCUMENTS_COL_CITY_FATHERID = "City_FatherID"
    Public Const PFL_DOCUMENTS_COL_TOWNSHIP_FATHERID = "TownShip_FatherID"
    Public Const PFL_DOCUMENTS_COL_COUNTY_FATHERID = "County_FatherID"
    Public Const PFL_DOCUMENTS_COL_COUNTRY_FATHERID = "Country_FatherID"
    Public Const PFL_DOCUMENTS_COL_STREET_FATHERID = "Street_FatherID"
    Public Const PFL_DOCUMENTS_COL_BURIALADDRESS = "BurialAddress"
    Public Const PFL_DOCUMENTS_COL_CREMATED = "Cremated"
    Public Const PFL_DOCUMENTS_COL_INJURY = "Injury"
    Public Const PFL_DOCUMENTS_COL_DURATION = "Duration"
    Public Const PFL_DOCUMENTS_COL_CONTRIBUTORY = "Contributory"
    Public Const PFL_DOCUMENTS_COL_SSN = "SSN"
    Public Const PFL_DOCUMENTS_COL_UADDRESS = "Uaddress"
    Public Const PFL_DOCUMENTS_COL_UNDERTAKERID = "UndertakerID"
    Public Const PFL_DOCUMENTS_COL_BURIALDATE = "BurialDate"
    Public Const PFL_DOCUMENTS_COL_BURIALID = "BurialID"
    Public Const PFL_DOCUMENTS_COL_CAUSE = "Cause"
    Public Const PFL_DOCUMENTS_COL_BIRTHPLACE = "BirthPlace"
    Public Const PFL_DOCUMENTS_COL_MARITAL = "Marital"
    Public Const PFL_DOCUMENTS_COL_BIRTHDATE = "Birthdate"
    Public Const PFL_DOCUMENTS_COL_DESCRIPTION = "Description"
    Public Const PFL_DOCUMENTS_COL_COST = "Cost"
    Public Const PFL_DOCUMENTS_COL_RESIDENCE = "Residence"
    Public Const PFL_DOCUMENTS_COL_KINID = "KinID"
    Public Const PFL_DOCUMENTS_COL_SHIPMENT = "Shipment"
    Public Const PFL_DOCUMENTS_COL_GRAVE = "Grave"
    Public Const PFL_DOCUMENTS_COL_FUNERAL = "Funeral"
    Public Const PFL_DOCUMENTS_COL_BILLADD = "Billadd"
    Public Const PFL_DOCUMENTS_COL_BILLPAYERID = "BillPayerID"
    Public Const PFL_DOCUMENTS_COL_DEATHPLACE = "DeathPlace"
    Public Const PFL_DOCUMENTS_COL_DEATHDATE = "Deathdate"
    Public Const PFL_DOCUMENTS_COL_RITE = "Rite"
    Public Const PFL_DOCUMENTS_COL_MARRIAGENO = "MarriageNo"
    Public Const PFL_DOCUMENTS_COL_PETITION = "Petition"
    Public Const PFL_DOCUMENTS_COL_CERTIFICATE = "Certificate"
    Public Const PFL_DOCUMENTS_COL_NATIONALITY = "NationalityID"
    Public Const PFL_DOCUMENTS_COL_WEIGHT = "Weight"
    Public Const PFL_DOCUMENTS_COL_HEIGHT = "Height"
    Public Const PFL_DOCUMENTS_COL_HAIR = "Hair"
    Public Const PFL_DOCUMENTS_COL_EYE = "Eye"
    Public Const PFL_DOCUMENTS_COL_COMPLEXION = "Complexion"
    Public Const PFL_DOCUMENTS_COL_MARKS = "Marks"
    Public Const PFL_DOCUMENTS_COL_COURTID = "CourtID"
    Public Const PFL_DOCUMENTS_COL_COUNTRY_2ID = "Country_2ID"
    ''' <summary>
    ''' Single-letter and short names such as M, FH and US are column names as they stand, not
    ''' abbreviations to be expanded in code.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_M = "M"
    Public Const PFL_DOCUMENTS_COL_BAGGAGE = "Baggage"
    Public Const PFL_DOCUMENTS_COL_DIED = "Died"
    Public Const PFL_DOCUMENTS_COL_LINE = "Line"
    Public Const PFL_DOCUMENTS_COL_CABIN = "Cabin"
    Public Const PFL_DOCUMENTS_COL_US = "US"
    Public Const PFL_DOCUMENTS_COL_CITY_3ID = "City_3ID"
    Public Const PFL_DOCUMENTS_COL_MARK = "Mark"
    Public Const PFL_DOCUMENTS_COL_INCH = "Inch"
    Public Const PFL_DOCUMENTS_COL_CRIPPLED = "Crippled"
    Public Const PFL_DOCUMENTS_COL_PREVIOUSLYDEPORTED = "PreviouslyDeported"
    Public Const PFL_DOCUMENTS_COL_OVERTHROW = "Overthrow"
    Public Const PFL_DOCUMENTS_COL_CITIZEN = "Citizen"
    Public Const PFL_DOCUMENTS_COL_ANARCHY = "Anarchy"
    Public Const PFL_DOCUMENTS_COL_POLY = "Poly"
    Public Const PFL_DOCUMENTS_COL_PRISON = "Prison"
    Public Const PFL_DOCUMENTS_COL_JOINING = "Joining"
    Public Const PFL_DOCUMENTS_COL_CITY_2ID = "City_2ID"
    Public Const PFL_DOCUMENTS_COL_LANGUAGE = "Language"
    Public Const PFL_DOCUMENTS_COL_COMPLEX = "Complex"
    Public Const PFL_DOCUMENTS_COL_FH = "FH"
    Public Const PFL_DOCUMENTS_COL_FEET = "Feet"
    Public Const PFL_DOCUMENTS_COL_PASSAGE = "Passage"
    Public Const PFL_DOCUMENTS_COL_WRITE = "Write"
    Public Const PFL_DOCUMENTS_COL_READ = "Read"
    Public Const PFL_DOCUMENTS_COL_TICKET = "Ticket"
    Public Const PFL_DOCUMENTS_COL_MONEY = "Money"
    Public Const PFL_DOCUMENTS_COL_TAX = "Tax"
    Public Const PFL_DOCUMENTS_COL_HOME = "Home"
    Public Const PFL_DOCUMENTS_COL_HEALTH = "Health"
    Public Const PFL_DOCUMENTS_COL_LEFT = "Left"
    Public Const PFL_DOCUMENTS_COL_DYEAR = "Dyear"
    Public Const PFL_DOCUMENTS_COL_MONTH_DIEDID = "Month_DiedID"
    Public Const PFL_DOCUMENTS_COL_DDAY = "Dday"
    Public Const PFL_DOCUMENTS_COL_ISSUED = "Issued"
    Public Const PFL_DOCUMENTS_COL_BENEFIT = "Benefit"
    Public Const PFL_DOCUMENTS_COL_UPDATEDATE = "UpdateDate"
    Public Const PFL_DOCUMENTS_COL_UPDATEBY = "UpdatedBy"


    ''' <summary>
    ''' Friend limits the table name and the queries below to this assembly, while the column names
    ''' above are Public.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_TABLE_NAME As String = "tblPeopleFileLinkDocument"
    'Useful key words for the tblPeopleFileLinkDocument data access 
    Friend Const PFL_DOCUMENTS_INSERT As String = "qryPeopleFileLinkDocumentInsert"
    ''' <summary>
    ''' This get-by-document query is a separate query from DOCUMENT_DETAIL_SP_GET_BY_ID, which
    ''' reads detail rows by document ID under another name.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_GET_BY_DOC_ID As String = "qryPeopleFileLinkDocumentGetByDocID"
    Friend Const PFL_DOCUMENTS_DELETE As String = "qryPeopleFileLinkDocumentDelete"
    Friend Const PFL_DOCUMENTS_UPDATE As String = "qryPeopleFileLinkDocumentUpdate"

    ''' <summary>
    ''' The two business link queries use the spelling Detal; the constants must keep that spelling
    ''' to match the stored query names.
    ''' </summary>
    Friend Const PFL_BUSINESS_UPDATE As String = "qryBusinessFileLinkDetalUpdate"
    Friend Const PFL_BUSINESS_GET_BY_ID As String = "qryBusinessFileLinkDetalGetByID"



#Region "Methods"

    ''' <summary>
    ''' Returns the type of the document whose ID is given, or dtNothing when no row has that ID. It
    ''' uses the COLEDBDataAccess object passed in, and it clears that object's shared command
    ''' parameters first.
    ''' </summary>
    Public Function DocumentGetType(ByVal DocumentID As Integer, ByVal daClooz As COLEDBDataAccess) As DocTypeEnum

#Const Extern_DB = True
        ' Inputs:      DocumentID - record ID of document
        ' Operations:  Retrieves the given type of a record
        ' Outputs:     DocTypeEnum - document type
        ' Errors:      Raises them to caller
        Dim alKeyList As ArrayList
        Dim param As OleDb.OleDbParameter
        Dim ds As System.Data.DataSet
        Dim result As Document
        Dim row As System.Data.DataRow

        Try
            alKeyList = New ArrayList()
            ' mcomCommand belongs to the data-access object and is reused between calls, so
            ' parameters left by an earlier query are cleared before this one runs.
            daClooz.mcomCommand.Parameters.Clear()
            ' The parameter name is made from the DocumentID column name, so renaming
            ' DOCUMENT_COL_ID also renames the parameter the query receives.
            param = New OleDb.OleDbParameter(MCommon.FieldNameToParamName(DOCUMENT_COL_ID), DocumentID)
            alKeyList.Add(param)
            ' The key list holds just this one parameter, and Tables(0) is then read without a
            ' count check, so SPExecute must return at least one table.
            ds = daClooz.SPExecute(DOCUMENT_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alKeyList)
            result = New Document()
            ' Only the first row is read; for example, if ID 42 is found with DocumentTypeID 3,
            ' the value 3 is returned as a DocTypeEnum, and any further rows are ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                row = ds.Tables(0).Rows(0)
                ' IIf evaluates both branches before it chooses one, which is harmless here
                ' because reading a null field does not throw. A null type becomes 0, converted to
                ' the property's type at run time.
                result.DocumentTypeID = IIf(IsDBNull(row(DOCUMENT_COL_DOC_TYPE_ID)), 0, row(DOCUMENT_COL_DOC_TYPE_ID))
                result.ID = IIf(IsDBNull(row(DOCUMENT_COL_ID)), 0, row(DOCUMENT_COL_ID))
            Else
                ' When no row matches, the method returns at once and skips the conversion of
                ' result below.
                DocumentGetType = DocTypeEnum.dtNothing
                Exit Function
            End If
            ' The integer type is converted to DocTypeEnum implicitly, so a number with no named
            ' member in the enum is still returned as it is.
            DocumentGetType = result.DocumentTypeID
        Catch exc As Exception
            ' Any failure, including a missing table in ds, reaches the caller as an exception, as
            ' the header says.
            Throw exc
        End Try
    End Function

    ''' <summary>
    ''' Returns the DocumentType text for a type ID by running a SELECT on daClooz.Connection, which
    ''' must already be open. Unlike DocumentGetType, it does not go through SPExecute or the shared
    ''' command parameters.
    ''' </summary>
    Public Function GetDocTypeName(ByVal DocumentTypeID As Integer, ByVal daClooz As COLEDBDataAccess) As String
        Dim cmd As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader
        Dim sql As String
        Dim result As String

        Try
            cmd = daClooz.Connection.CreateCommand()
            ' The ID is an Integer, so the formatted text is only digits and maybe a minus sign;
            ' for example, 5 gives WHERE DocumentTypeID = 5.
            sql = String.Format("SELECT DocumentType FROM tblDocumentType WHERE DocumentTypeID = {0}", DocumentTypeID)
            cmd.CommandText = sql
            reader = cmd.ExecuteReader()
            While reader.Read()
                ' Every matching row overwrites result, so with several matches the last row's
                ' name wins, and a null name becomes an empty string.
                result = IIf(IsDBNull(reader("DocumentType")), "", reader("DocumentType"))
            End While
            reader.Close()
            ' If no row matches, result was never assigned, so Nothing is returned rather than an
            ' empty string; callers should test for both.
            GetDocTypeName = result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
