Imports Janus.Windows.EditControls
Imports System.Data.OleDb
''' <summary>
''' Maps each DictionaryModesEnum value to a lookup table and its saved queries or inline SQL, then
''' reads, adds, changes and removes rows through the shared gclsDAClooz object. The methods share
''' that object's single mcomCommand, so each one clears its Parameters collection before building a
''' new parameter list. DictionaryDataGet feeds ComboFill, which loads a UIComboBox. GetDictString
''' turns a stored ID back into its display text.
''' </summary>
Public Class CBLDictionary

    Public Const MODULE_NAME As String = "CBLDictionary."

    ''' <summary>
    ''' Values are numbered by position from 0, so dmCities is 0 and dmRelationship is 39. Inserting
    ''' or reordering members renumbers every later member, which changes any value that has been
    ''' stored or compared as an integer. Not every member has a case in each method below. A mode
    ''' without a case does nothing in add, update and delete, and returns an empty DataSet from
    ''' DictionaryDataGet.
    ''' </summary>
    Public Enum DictionaryModesEnum As Integer
        dmCities
        dmCountry
        dmCounty
        dmEstablishment
        dmFarm
        dmGiven
        dmName
        dmNationality
        dmOccupation
        dmParish
        dmPlace
        dmRole
        dmReligion
        dmState
        dmStreet
        dmSurname
        dmSurnamePeople
        dmTownship
        dmType
        dmStreetName
        dmSource
        dmEvent
        dmLocation
        dmRepository
        dmSrcAuthor
        dmBusiness
        dmSubject
        dmVillage
        dmDistrict
        dmTemplate
        dmLegacySourceType
        dmPersonalFileNumber
        dmYears
        dmPhotoFile
        dmLogID
        dmID
        dmAltID
        dmItemType
        dmMediaType
        dmRelationship
    End Enum

    ''' <summary>
    ''' Each dictionary group has the same shape: a table name, an ID column, a text column, and
    ''' GetAll, Insert, Update and DeleteByID saved-query names. DictionaryDataAdd passes the column
    ''' names through FieldNameToParamName to name its parameters. DictionaryDataDelete uses the
    ''' bare ID column name as the parameter name.
    ''' </summary>
    Public Const CITIES_TABLE_NAME As String = "tblCities"
    Public Const CITIES_COL_CITYID As String = "CityID"
    Public Const CITIES_COL_CITY As String = "City"
    Public Const CITIES_SP_GET_ALL As String = "qryCitiesGetAll"
    Public Const CITIES_SP_INSERT As String = "qryCitiesInsert"
    Public Const CITIES_SP_UPDATE As String = "qryCitiesUpdate"
    Public Const CITIES_SP_DELETE As String = "qryCitiesDeleteByID"

    Public Const COUNTRY_TABLE_NAME As String = "tblCountry"
    Public Const COUNTRY_COL_COUNTRYID As String = "CountryID"
    Public Const COUNTRY_COL_COUNTRY As String = "Country"
    Public Const COUNTRY_SP_GET_ALL As String = "qryCountryGetAll"
    Public Const COUNTRY_SP_INSERT As String = "qryCountryInsert"
    Public Const COUNTRY_SP_UPDATE As String = "qryCountryUpdate"
    Public Const COUNTRY_SP_DELETE As String = "qryCountryDeleteByID"

    Public Const COUNTY_TABLE_NAME As String = "tblCounty"
    Public Const COUNTY_COL_COUNTYID As String = "CountyID"
    Public Const COUNTY_COL_COUNTY As String = "County"
    Public Const COUNTY_SP_GET_ALL As String = "qryCountyGetAll"
    Public Const COUNTY_SP_INSERT As String = "qryCountyInsert"
    Public Const COUNTY_SP_UPDATE As String = "qryCountyUpdate"
    Public Const COUNTY_SP_DELETE As String = "qryCountyDeleteByID"

    Public Const GIVEN_TABLE_NAME As String = "tblGiven"
    Public Const GIVEN_COL_GIVENID As String = "GivenID"
    ''' <summary>
    ''' The text column of tblGiven is AlternateGiven, not Given, and GetDictString selects
    ''' AlternateGiven for dmGiven to match.
    ''' </summary>
    Public Const GIVEN_COL_GIVEN As String = "AlternateGiven"
    Public Const GIVEN_SP_GET_ALL As String = "qryGivenGetAll"
    Public Const GIVEN_SP_UPDATE As String = "qryGivenUpdate"
    Public Const GIVEN_SP_DELETE As String = "qryGivenDeleteByID"
    Public Const GIVEN_SP_INSERT As String = "qryGivenInsert"

    Public Const SUBJECT_TABLE_NAME As String = "tblSubject"
    Public Const SUBJECT_COL_SUBJECTID As String = "SubjectID"
    Public Const SUBJECT_COL_SUBJECT As String = "Subject"
    Public Const SUBJECT_SP_GET_ALL As String = "qrySubjectGetAll"
    Public Const SUBJECT_SP_UPDATE As String = "qrySubjectUpdate"
    Public Const SUBJECT_SP_DELETE As String = "qrySubjectDeleteByID"
    Public Const SUBJECT_SP_INSERT As String = "qrySubjectInsert"

    Public Const VILLAGE_TABLE_NAME As String = "tblVillage"
    Public Const VILLAGE_COL_VILLAGEID As String = "VillageID"
    Public Const VILLAGE_COL_VILLAGE As String = "Village"
    Public Const VILLAGE_SP_GET_ALL As String = "qryVillageGetAll"
    Public Const VILLAGE_SP_UPDATE As String = "qryVillageUpdate"
    Public Const VILLAGE_SP_DELETE As String = "qryVillageDeleteByID"
    Public Const VILLAGE_SP_INSERT As String = "qryVillageInsert"

    Public Const DISTRICT_TABLE_NAME As String = "tblDistrict"
    Public Const DISTRICT_COL_DISTRICTID As String = "DistrictID"
    Public Const DISTRICT_COL_DISTRICT As String = "District"
    Public Const DISTRICT_SP_GET_ALL As String = "qryDistrictGetAll"
    Public Const DISTRICT_SP_UPDATE As String = "qryDistrictUpdate"
    Public Const DISTRICT_SP_DELETE As String = "qryDistrictDeleteByID"
    Public Const DISTRICT_SP_INSERT As String = "qryDistrictInsert"

    Public Const SURNAME_TABLE_NAME As String = "tblSurname"
    Public Const SURNAME_COL_SURNAMEID As String = "SurnameID"
    Public Const SURNAME_COL_SURNAME As String = "Surname"
    Public Const SURNAME_SP_GET_ALL As String = "qrySurnameGetAll"
    Public Const SURNAME_SP_UPDATE As String = "qrySurnameUpdate"
    Public Const SURNAME_SP_DELETE As String = "qrySurnameDeleteByID"
    Public Const SURNAME_SP_INSERT As String = "qrySurnameInsert"

    Public Const OCCUPATION_TABLE_NAME As String = "tblOccupation"
    Public Const OCCUPATION_COL_OCCUPATIONID As String = "OccupationID"
    Public Const OCCUPATION_COL_OCCUPATION As String = "Occupation"
    Public Const OCCUPATION_SP_GET_ALL As String = "qryOccupationGetAll"
    Public Const OCCUPATION_SP_UPDATE As String = "qryOccupationUpdate"
    Public Const OCCUPATION_SP_DELETE As String = "qryOccupationDeleteByID"
    Public Const OCCUPATION_SP_INSERT As String = "qryOccupationInsert"

    Public Const RELIGION_TABLE_NAME As String = "tblReligion"
    Public Const RELIGION_COL_RELIGIONID As String = "ReligionID"
    Public Const RELIGION_COL_RELIGION As String = "Religion"
    Public Const RELIGION_SP_GET_ALL As String = "qryReligionGetAll"
    Public Const RELIGION_SP_UPDATE As String = "qryReligionUpdate"
    Public Const RELIGION_SP_DELETE As String = "qryReligionDeleteByID"
    Public Const RELIGION_SP_INSERT As String = "qryReligionInsert"

    Public Const STATE_TABLE_NAME As String = "tblState"
    ''' <summary>
    ''' The state constants use STATE_COL_STATE_ID with an underscore before ID, unlike the CityID
    ''' and CountryID constants above. Search for this exact name when tracing state lookups.
    ''' </summary>
    Public Const STATE_COL_STATE_ID As String = "StateID"
    Public Const STATE_COL_STATE As String = "State"
    Public Const STATE_SP_GET_ALL As String = "qryStateGetAll"
    Public Const STATE_SP_INSERT As String = "qryStateInsert"
    Public Const STATE_SP_UPDATE As String = "qryStateUpdate"
    Public Const STATE_SP_DELETE As String = "qryStateDeleteByID"

    ''' <summary>
    ''' Street rows carry four columns. DictionaryDataAdd sends ID, StreetNo, Street and
    ''' FormerStreetName in that order. DictionaryDataUpdate sends the three text columns first and
    ''' the ID last, so each list must follow its own saved query's parameter order.
    ''' </summary>
    Public Const STREET_TABLE_NAME As String = "tblStreet"
    Public Const STREET_COL_STREET_ID As String = "StreetID"
    Public Const STREET_COL_STREET_NO As String = "StreetNo"
    Public Const STREET_COL_STREET As String = "Street"
    Public Const STREET_COL_FORMER_STREET As String = "FormerStreetName"
    Public Const STREET_SP_GET_ALL As String = "qryStreetGetAll"
    Public Const STREET_SP_INSERT As String = "qryStreetInsert"
    Public Const STREET_SP_UPDATE As String = "qryStreetUpdate"
    Public Const STREET_SP_DELETE As String = "qryStreetDeleteByID"

    ''' <summary>
    ''' The street-name queries have no table or column constants of their own. DictionaryDataAdd
    ''' reuses STREET_COL_STREET_ID and STREET_COL_STREET to name their parameters.
    ''' </summary>
    Public Const STREET_NAME_SP_GET_ALL As String = "qryStreetNameGetAll"
    Public Const STREET_NAME_SP_INSERT As String = "qryStreetNameInsert"
    Public Const STREET_NAME_SP_UPDATE As String = "qryStreetNameUpdate"
    Public Const STREET_NAME_SP_DELETE As String = "qryStreetNameDeleteByID"

    Public Const TOWNSHIP_TABLE_NAME As String = "tblTownship"
    Public Const TOWNSHIP_COL_TOWNSHIP As String = "Township"
    Public Const TOWNSHIP_COL_TOWNSHIP_ID As String = "TownshipID"
    Public Const TOWNSHIP_SP_GET_ALL As String = "qryTownshipGetAll"
    Public Const TOWNSHIP_SP_INSERT As String = "qryTownshipInsert"
    Public Const TOWNSHIP_SP_UPDATE As String = "qryTownshipUpdate"
    Public Const TOWNSHIP_SP_DELETE As String = "qryTownshipDeleteByID"

    Public Const TYPE_TABLE_NAME As String = "tblType"
    Public Const TYPE_COL_TYPE As String = "Type"
    Public Const TYPE_COL_TYPE_ID As String = "TypeID"
    Public Const TYPE_SP_GET_ALL As String = "qryTypeGetAll"
    Public Const TYPE_SP_INSERT As String = "qryTypeInsert"
    Public Const TYPE_SP_UPDATE As String = "qryTypeUpdate"
    Public Const TYPE_SP_DELETE As String = "qryTypeDeleteByID"

    Public Const BUSINESS_TABLE_NAME As String = "tblBusiness"
    ''' <summary>
    ''' This column name contains a slash and spaces. Inline SQL must therefore wrap it in square
    ''' brackets, as GetDictString does for dmBusiness.
    ''' </summary>
    Public Const BUSINESS_COL_BUSINESS_NAME As String = "Business/Organization Name"
    ''' <summary>
    ''' This ID constant is prefixed BUSINESS_ID_COL rather than BUSINESS_COL, so it does not follow
    ''' the naming pattern of the other groups.
    ''' </summary>
    Public Const BUSINESS_ID_COL_BUSINESS_ID As String = "BusinessID"
    Public Const BUSINESS_SP_GET_ALL As String = "qryBusinessNameGetAll"
    Public Const BUSINESS_SP_INSERT As String = "qryBusinessNameInsert"
    Public Const BUSINESS_SP_UPDATE As String = "qryBusinessNameUpdate"
    Public Const BUSINESS_SP_DELETE As String = "qryBusinessDeleteByID"

    ' tblEstablishment
    Public Const ESTABLISHMENT_TABLE_NAME As String = "tblEstablishment"
    Public Const ESTABLISHMENT_COL_ESTABLISHMENT_NAME As String = "Establishment"
    Public Const ESTABLISHMENT_COL_ID_ESTABLISHMENT_ID As String = "EstablishmentID"
    Public Const ESTABLISHMENT_SP_GET_ALL As String = "qryEstablishmentGetAll"
    Public Const ESTABLISHMENT_SP_INSERT As String = "qryEstablishmentInsert"
    Public Const ESTABLISHMENT_SP_UPDATE As String = "qryEstablishmentUpdate"
    Public Const ESTABLISHMENT_SP_DELETE As String = "qryEstablishmentDeleteByID"

    'tblNationality
    Public Const NATIONALITY_TABLE_NAME As String = "tblNationality"
    Public Const NATIONALITY_COL_NATIONALITY_NAME As String = "Nationality"
    Public Const NATIONALITY_COL_ID_NATIONALITY_ID As String = "NationalityID"
    Public Const NATIONALITY_SP_GET_ALL As String = "qryNationalityGetAll"
    Public Const NATIONALITY_SP_INSERT As String = "qryNationalityInsert"
    Public Const NATIONALITY_SP_UPDATE As String = "qryNationalityUpdate"
    Public Const NATIONALITY_SP_DELETE As String = "qryNationalityDeleteByID"

    ' tblParish
    Public Const PARISH_TABLE_NAME As String = "tblParish"
    Public Const PARISH_COL_PARISH_NAME As String = "Parish"
    Public Const PARISH_COL_ID_PARISH_ID As String = "ParishID"
    Public Const PARISH_SP_GET_ALL As String = "qryParishGetAll"
    Public Const PARISH_SP_INSERT As String = "qryParishInsert"
    Public Const PARISH_SP_UPDATE As String = "qryParishUpdate"
    Public Const PARISH_SP_DELETE As String = "qryParishDeleteByID"

    ' tblFarm
    Public Const FARM_TABLE_NAME As String = "tblFarm"
    Public Const FARM_COL_FARM_NAME As String = "Farm"
    Public Const FARM_COL_ID_FARM_ID As String = "FarmID"
    Public Const FARM_SP_GET_ALL As String = "qryFarmGetAll"
    Public Const FARM_SP_INSERT As String = "qryFarmInsert"
    Public Const FARM_SP_UPDATE As String = "qryFarmUpdate"
    Public Const FARM_SP_DELETE As String = "qryFarmDeleteByID"


    ' tblName
    Public Const NAME_TABLE_NAME As String = "tblName"
    Public Const NAME_COL_NAME As String = "Name"
    Public Const NAME_COL_NAME_ID As String = "NameID"
    Public Const NAME_SP_GET_ALL As String = "qryNameGetAll"
    Public Const NAME_SP_INSERT As String = "qryNameInsert"
    Public Const NAME_SP_UPDATE As String = "qryNameUpdate"
    Public Const NAME_SP_DELETE As String = "qryNameDeleteByID"

    ''' <summary>
    ''' Event types live in tblET with IDET as the key. The add and get methods use inline SQL
    ''' against tblET, while delete uses the EVENT_SP_DELETE saved query.
    ''' </summary>
    Public Const EVENT_TABLE_NAME As String = "tblET"
    Public Const EVENT_COL_EVENT As String = "EventType"
    Public Const EVENT_COL_EVENT_ID As String = "IDET"
    Public Const EVENT_SP_GET_ALL As String = "qryEventGetAll"
    Public Const EVENT_SP_INSERT As String = "qryEventInsert"
    Public Const EVENT_SP_UPDATE As String = "qryEventUpdate"
    Public Const EVENT_SP_DELETE As String = "qryEventDeleteByID"

    ''' <summary>
    ''' This is a Shared, writable field, unlike the constant SOURCE_COL_SRC below it.
    ''' DictionaryDataGet overwrites it with the column it actually read for dmSource, either
    ''' SourceTitle or SourceLabel. It therefore holds the last choice made by any instance, not a
    ''' fixed name.
    ''' </summary>
    Public Shared SOURCE_COL_SOURCE As String = "SourceTitle"
    Public Const SOURCE_TABLE_NAME As String = "tblSource"
    ''' <summary>
    ''' This is the default text column for source lists. DictionaryDataGet switches to SourceLabel
    ''' when the "Source List Content" setting is "Label".
    ''' </summary>
    Public Const SOURCE_COL_SRC As String = "SourceTitle"
    Public Const SOURCE_COL_SOURCE_ID As String = "SourceID"
    Public Const SOURCE_SP_GET_ALL As String = "qrySourceGetAll"
    Public Const SOURCE_SP_INSERT As String = "qrySourceInsert"
    Public Const SOURCE_SP_UPDATE As String = "qrySourceUpdate"
    Public Const SOURCE_SP_DELETE As String = "qrySourceDeleteByID"

    ''' <summary>
    ''' Locations are stored in tblLR keyed by IDLR, although the constants are named _SOURCE and
    ''' _SOURCE_ID. DictionaryDataDelete uses LOCATION_COL_SOURCE_ID as the parameter name, and
    ''' GetDictString uses it as the WHERE column.
    ''' </summary>
    Public Const LOCATION_TABLE_NAME As String = "tblLR"
    Public Const LOCATION_COL_SOURCE As String = "Location"
    Public Const LOCATION_COL_SOURCE_ID As String = "IDLR"
    Public Const LOCATION_SP_GET_ALL As String = "qryLRGetAll"
    Public Const LOCATION_SP_INSERT As String = "qryLRInsert"
    Public Const LOCATION_SP_UPDATE As String = "qryLRUpdate"
    Public Const LOCATION_SP_DELETE As String = "qryLRDeleteByID"

    ''' <summary>
    ''' tblAR has no Repository column. DictionaryDataGet builds that name as a column alias from
    ''' the address, city, state and country fields, and REPOSITORY_COL_SOURCE names that alias.
    ''' </summary>
    Public Const REPOSITORY_TABLE_NAME As String = "tblAR"
    Public Const REPOSITORY_COL_SOURCE As String = "Repository"
    Public Const REPOSITORY_COL_SOURCE_ID As String = "IDAR"
    Public Const REPOSITORY_SP_GET_ALL As String = "qryARGetAll"
    Public Const REPOSITORY_SP_INSERT As String = "qryARInsert"
    Public Const REPOSITORY_SP_UPDATE As String = "qryARUpdate"
    Public Const REPOSITORY_SP_DELETE As String = "qryARDeleteByID"

    ' tblRole
    Public Const ROLE_TABLE_NAME As String = "tblRole"
    Public Const ROLE_COL_ROLE As String = "Role"
    Public Const ROLE_COL_ROLE_ID As String = "RoleID"
    Public Const ROLE_SP_GET_ALL As String = "qryRoleGetAll"
    Public Const ROLE_SP_INSERT As String = "qryRoleInsert"
    Public Const ROLE_SP_UPDATE As String = "qryRoleUpdate"
    Public Const ROLE_SP_DELETE As String = "qryRoleDeleteByID"

    'tblRelation
    Public Const RELATION_TABLE_NAME As String = "tblRelation"
    ''' <summary>
    ''' The relation insert in DictionaryDataAdd sends only the Relation text and no RelationID. The
    ''' update and delete paths key on RelationID.
    ''' </summary>
    Public Const RELATION_COL_RELATION As String = "Relation"
    Public Const RELATION_COL_RELATION_ID As String = "RelationID"
    Public Const RELATION_SP_GET_ALL As String = "qryRelationGetAll"
    Public Const RELATION_SP_INSERT As String = "qryRelationInsert"
    Public Const RELATION_SP_UPDATE As String = "qryRelationUpdate"
    Public Const RELATION_SP_DELETE As String = "qryRelationDeleteByID"

    ' tblPlace
    Public Const PLACE_TABLE_NAME As String = "tblPlace"
    Public Const PLACE_COL_Place As String = "Place"
    Public Const PLACE_COL_PLACE_ID As String = "PlaceID"
    Public Const PLACE_SP_GET_ALL As String = "qryPlaceGetAll"
    Public Const PLACE_SP_INSERT As String = "qryPlaceInsert"
    Public Const PLACE_SP_UPDATE As String = "qryPlaceUpdate"
    Public Const PLACE_SP_DELETE As String = "qryPlaceDeleteByID"

    ' tblPhysician
    Public Const PHYSICIAN_TABLE_NAME As String = "tblPhysician"
    Public Const PHYSICIAN_COL_PHYSICIAN As String = "Physician"
    Public Const PHYSICIAN_COL_PHYSICIAN_ID As String = "PhysicianID"
    Public Const PHYSICIAN_SP_GET_ALL As String = "qryPhysicianGetAll"
    Public Const PHYSICIAN_SP_INSERT As String = "qryPhysicianInsert"
    Public Const PHYSICIAN_SP_UPDATE As String = "qryPhysicianUpdate"
    Public Const PHYSICIAN_SP_DELETE As String = "qryPhysicianDeleteByID"

    ' tblInformant
    Public Const INFORMANT_TABLE_NAME As String = "tblInformant"
    Public Const INFORMANT_COL_INFORMANT As String = "Informant"
    Public Const INFORMANT_COL_INFORMANT_ID As String = "InformantID"
    Public Const INFORMANT_SP_GET_ALL As String = "qryInformantGetAll"
    Public Const INFORMANT_SP_INSERT As String = "qryInformantInsert"
    Public Const INFORMANT_SP_UPDATE As String = "qryInformantUpdate"
    Public Const INFORMANT_SP_DELETE As String = "qryInformantDeleteByID"

    'tblTemplate
    Public Const TEMPLATE_TABLE_NAME As String = "tblTemplate"
    ''' <summary>
    ''' Templates have only a get-all query here. DictionaryDataGet can list them, but the add,
    ''' update and delete methods have no dmTemplate case.
    ''' </summary>
    Public Const TEMPLATE_COL_TEMPLATE As String = "Template"
    Public Const TEMPLATE_COL_TEMPLATE_ID As String = "TemplateID"
    Public Const TEMPLATE_SP_GET_ALL As String = "qryTemplateGetAll"

    'tblItemType
    Public Const ITEMTYPE_TABLE_NAME As String = "tblItemType"
    Public Const ITEMTYPE_COL_ITEMTYPE As String = "ItemType"
    ''' <summary>
    ''' The item-type key column is plainly named ID. The media-type group uses the same name, so
    ''' DictionaryDataDelete passes the literal "ID" for both, and GetDictString writes "Where ID ="
    ''' directly.
    ''' </summary>
    Public Const ITEMTYPE_COL_ITEMTYPE_ID As String = "ID"
    Public Const ITEMTYPE_SP_GET_ALL As String = "qryItemTypeGetAll"
    Public Const ITEMTYPE_SP_INSERT As String = "qryItemTypeInsert"
    Public Const ITEMTYPE_SP_UPDATE As String = "qryItemTypeUpdate"
    Public Const ITEMTYPE_SP_DELETE As String = "qryItemTypeDeleteByID"

    'tblMediaType
    Public Const MEDIATYPE_TABLE_NAME As String = "tblMediaType"
    Public Const MEDIATYPE_COL_MEDIATYPE As String = "MediaType"
    Public Const MEDIATYPE_COL_MEDIATYPE_ID As String = "ID"
    Public Const MEDIATYPE_SP_GET_ALL As String = "qryMediaTypeGetAll"
    Public Const MEDIATYPE_SP_INSERT As String = "qryMediaTypeInsert"
    Public Const MEDIATYPE_SP_UPDATE As String = "qryMediaTypeUpdate"
    Public Const MEDIATYPE_SP_DELETE As String = "qryMediaTypeDeleteByID"

    ''' <summary>
    ''' Adds one dictionary entry for the given mode and returns a count. For saved-query modes the
    ''' count is whatever SPExecute returns; for inline-SQL modes it is the fixed value 1.
    ''' NewValue(0) is the entry text, and dmStreet also reads NewValue(1) and NewValue(2). Calling
    ''' with no values makes NewValue(0) throw inside the Try, and the exception is rethrown. When
    ''' the connection is not open, a message box is shown and 0 is returned.
    ''' </summary>
    Public Function DictionaryDataAdd(ByVal DictionaryMode As DictionaryModesEnum, ByVal ID As Integer, ByVal ParamArray NewValue() As String) As Integer
        Dim arlParameters As New ArrayList
        Dim oleDBParameter As OleDbParameter
        Dim iResult As Integer
        Dim sApos As String = """"""

        ' The command object is shared with every other data call, so parameters left over from an
        ' earlier call must be removed before SPExecute adds this call's list.
        gclsDAClooz.mcomCommand.Parameters.Clear()

        ' The connection state is checked once before any work. The inline-SQL and saved-query
        ' branches both assume an open connection.
        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try
                ' The quoted literal is built from the trimmed text with each double quote
                ' doubled, for the inline-SQL modes. For example, the input ` say "hi" ` becomes
                ' `"say ""hi"""`. This runs before the copy below and does not depend on it,
                ' because it trims its own value.
                Dim sLiteral As String = """" & NewValue(0).Trim.Replace("""", """""") & """"
                ' With a ParamArray, a caller that passes an existing array shares it with this
                ' method. Cloning first means the trim on the next line changes only this method's
                ' copy, never the caller's array.
                NewValue = CType(NewValue.Clone(), String())
                ' Only the first value is trimmed. For dmStreet, NewValue(1) and NewValue(2) go to
                ' the database exactly as passed.
                NewValue(0) = NewValue(0).Trim

                Select Case DictionaryMode
                ' Locations, events, legacy source types, item types and media types are inserted
                ' with inline SQL. The result is set to 1 after SQLExecute returns, whatever the
                ' row count was.
                Case DictionaryModesEnum.dmLocation
                    gclsDAClooz.SQLExecute("Insert into tblLR(Location) Values(" & sLiteral & ")")
                    iResult = 1

                Case DictionaryModesEnum.dmEvent
                    gclsDAClooz.SQLExecute("Insert into tblET(EventType) Values(" & sLiteral & ")")
                    iResult = 1

                Case DictionaryModesEnum.dmLegacySourceType
                    ' Besides SrcType, a new tblST row sets Used, Tag1 and qsTag to 0 explicitly.
                    gclsDAClooz.SQLExecute("INSERT INTO tblST(SrcType,Used,Tag1,qsTag) Values(" & sLiteral & ",0,0,0)")
                    iResult = 1

                ' Each saved-query branch adds the ID parameter first and the text second. That
                ' list order is the order in which SPExecute receives them, so it must match the
                ' insert query's parameter order.
                Case DictionaryModesEnum.dmCities
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(CITIES_COL_CITYID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(CITIES_COL_CITY), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(CITIES_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmCountry
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(COUNTRY_COL_COUNTRYID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(COUNTRY_COL_COUNTRY), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(COUNTRY_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmCounty
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(COUNTY_COL_COUNTYID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(COUNTY_COL_COUNTY), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(COUNTY_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmEstablishment
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(ESTABLISHMENT_COL_ID_ESTABLISHMENT_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(ESTABLISHMENT_COL_ESTABLISHMENT_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(ESTABLISHMENT_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmFarm
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(FARM_COL_ID_FARM_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(FARM_COL_FARM_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(FARM_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmGiven
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(GIVEN_COL_GIVENID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(GIVEN_COL_GIVEN), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(GIVEN_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmName
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(NAME_COL_NAME_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(NAME_COL_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(NAME_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmNationality
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(NATIONALITY_COL_ID_NATIONALITY_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(NATIONALITY_COL_NATIONALITY_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(NATIONALITY_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmOccupation
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(OCCUPATION_COL_OCCUPATIONID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(OCCUPATION_COL_OCCUPATION), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(OCCUPATION_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmParish
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(PARISH_COL_ID_PARISH_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(PARISH_COL_PARISH_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(PARISH_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmRole
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(ROLE_COL_ROLE_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(ROLE_COL_ROLE), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(ROLE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmRelationship
                    ' Relationship is the only saved-query insert that sends no ID, just the
                    ' trimmed text.
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(RELATION_COL_RELATION), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(RELATION_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmPlace
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(PLACE_COL_PLACE_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(PLACE_COL_Place), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(PLACE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmReligion
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(RELIGION_COL_RELIGIONID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(RELIGION_COL_RELIGION), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(RELIGION_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmState
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STATE_COL_STATE_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STATE_COL_STATE), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STATE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmSubject
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(SUBJECT_COL_SUBJECTID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(SUBJECT_COL_SUBJECT), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(SUBJECT_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmVillage
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(VILLAGE_COL_VILLAGEID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(VILLAGE_COL_VILLAGE), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(VILLAGE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmDistrict
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(DISTRICT_COL_DISTRICTID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(DISTRICT_COL_DISTRICT), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(DISTRICT_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmSurname
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(SURNAME_COL_SURNAMEID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(SURNAME_COL_SURNAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(SURNAME_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmTownship
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(TOWNSHIP_COL_TOWNSHIP_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(TOWNSHIP_COL_TOWNSHIP), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(TOWNSHIP_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmType
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(TYPE_COL_TYPE_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(TYPE_COL_TYPE), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(TYPE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmBusiness
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(BUSINESS_ID_COL_BUSINESS_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(BUSINESS_COL_BUSINESS_NAME), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(BUSINESS_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                ' A street name goes through the street-name insert query but borrows the street
                ' ID and street column names for its two parameters.
                Case DictionaryModesEnum.dmStreetName
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STREET_NAME_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmStreet
                    ' Street inserts send four parameters, in this order: ID, street number from
                    ' NewValue(0), street from NewValue(1), and former street name from
                    ' NewValue(2). A NewValue array shorter than three throws here.
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET_NO), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET), NewValue(1))
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_FORMER_STREET), NewValue(2))
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STREET_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmItemType
                    gclsDAClooz.SQLExecute("Insert into tblItemType(ItemType) Values(" & sLiteral & ")")
                    iResult = 1

                Case DictionaryModesEnum.dmMediaType
                    gclsDAClooz.SQLExecute("Insert into tblMediaType(MediaType) Values(" & sLiteral & ")")
                    iResult = 1

                End Select

            Catch ex As Exception
                Throw ex
            End Try

        Else
            ' Nothing runs in this branch, so iResult keeps its default and the method returns 0.
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
        End If

        ' iResult is still 0 when the mode matches no case.
        Return iResult

    End Function

    ''' <summary>
    ''' Changes an existing entry, but only dmStreet is handled. Any other mode builds no
    ''' parameters, runs no command and returns 0. Unlike DictionaryDataAdd, NewValue is not trimmed
    ''' or copied, and the caller must supply at least three values.
    ''' </summary>
    Public Function DictionaryDataUpdate(ByVal DictionaryMode As DictionaryModesEnum, ByVal ID As Integer, ByVal NewValue() As String) As Integer
        Dim arlParameters As New ArrayList
        Dim oleDBParameter As OleDbParameter
        Dim iResult As Integer

        ' This clears parameters from earlier calls that share the same command object, as in
        ' DictionaryDataAdd.
        gclsDAClooz.mcomCommand.Parameters.Clear()

        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try
                Select Case DictionaryMode
                Case DictionaryModesEnum.dmStreet
                    ' For the update, the three text values come first and the street ID comes
                    ' last. That order is the reverse of the insert, where the ID comes first.
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET_NO), NewValue(0))
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET), NewValue(1))
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_FORMER_STREET), NewValue(2))
                    arlParameters.Add(oleDBParameter)
                    oleDBParameter = New OleDbParameter(FieldNameToParamName(STREET_COL_STREET_ID), ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STREET_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)
                End Select

            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' A closed connection shows this message and returns 0, the same as in add and delete.
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
        End If

        Return iResult

    End Function

    ''' <summary>
    ''' Removes one entry by key through each dictionary's DeleteByID saved query. ID is a String
    ''' here, unlike the Integer ID in the add and update methods, and is passed to the parameter
    ''' unconverted. The parameter names are the raw column names, without FieldNameToParamName.
    ''' Modes with no case leave the result at 0.
    ''' </summary>
    Public Function DictionaryDataDelete(ByVal DictionaryMode As DictionaryModesEnum, ByVal ID As String) As Integer
        Dim arlParameters As New ArrayList
        Dim oleDBParameter As OleDbParameter
        Dim iResult As Integer
        gclsDAClooz.mcomCommand.Parameters.Clear()

        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try

                Select Case DictionaryMode
                Case DictionaryModesEnum.dmLocation
                    ' Location, event and relationship deletes go through saved queries here, even
                    ' where the add path uses inline SQL.
                    oleDBParameter = New OleDbParameter(LOCATION_COL_SOURCE_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(LOCATION_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmEvent
                    oleDBParameter = New OleDbParameter(EVENT_COL_EVENT_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(EVENT_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmCities
                    oleDBParameter = New OleDbParameter(CITIES_COL_CITYID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(CITIES_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmCountry
                    oleDBParameter = New OleDbParameter(COUNTRY_COL_COUNTRYID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(COUNTRY_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmCounty
                    oleDBParameter = New OleDbParameter(COUNTY_COL_COUNTYID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(COUNTY_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmEstablishment
                    oleDBParameter = New OleDbParameter(ESTABLISHMENT_COL_ID_ESTABLISHMENT_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(ESTABLISHMENT_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmFarm
                    oleDBParameter = New OleDbParameter(FARM_COL_ID_FARM_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(FARM_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmGiven
                    oleDBParameter = New OleDbParameter(GIVEN_COL_GIVENID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(GIVEN_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmName
                    oleDBParameter = New OleDbParameter(NAME_COL_NAME_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(NAME_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmNationality
                    oleDBParameter = New OleDbParameter(NATIONALITY_COL_ID_NATIONALITY_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(NATIONALITY_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmOccupation
                    oleDBParameter = New OleDbParameter(OCCUPATION_COL_OCCUPATIONID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(OCCUPATION_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmParish
                    oleDBParameter = New OleDbParameter(PARISH_COL_ID_PARISH_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(PARISH_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmRole
                    oleDBParameter = New OleDbParameter(ROLE_COL_ROLE_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(ROLE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmRelationship
                    oleDBParameter = New OleDbParameter(RELATION_COL_RELATION_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(RELATION_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmPlace
                    oleDBParameter = New OleDbParameter(PLACE_COL_PLACE_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(PLACE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmReligion
                    oleDBParameter = New OleDbParameter(RELIGION_COL_RELIGIONID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(RELIGION_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmState
                    oleDBParameter = New OleDbParameter(STATE_COL_STATE_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STATE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmSubject
                    oleDBParameter = New OleDbParameter(SUBJECT_COL_SUBJECTID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(SUBJECT_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmVillage
                    oleDBParameter = New OleDbParameter(VILLAGE_COL_VILLAGEID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(VILLAGE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmDistrict
                    oleDBParameter = New OleDbParameter(DISTRICT_COL_DISTRICTID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(DISTRICT_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmSurname
                    oleDBParameter = New OleDbParameter(SURNAME_COL_SURNAMEID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(SURNAME_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmTownship
                    oleDBParameter = New OleDbParameter(TOWNSHIP_COL_TOWNSHIP_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(TOWNSHIP_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmType
                    oleDBParameter = New OleDbParameter(TYPE_COL_TYPE_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(TYPE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmBusiness
                    oleDBParameter = New OleDbParameter(BUSINESS_ID_COL_BUSINESS_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(BUSINESS_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmStreet
                    oleDBParameter = New OleDbParameter(STREET_COL_STREET_ID, ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(STREET_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmItemType
                    ' Item types and media types both key on a column named ID. The literal name
                    ' is used here instead of ITEMTYPE_COL_ITEMTYPE_ID.
                    oleDBParameter = New OleDbParameter("ID", ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(ITEMTYPE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                Case DictionaryModesEnum.dmMediaType
                    oleDBParameter = New OleDbParameter("ID", ID)
                    arlParameters.Add(oleDBParameter)
                    iResult = gclsDAClooz.SPExecute(MEDIATYPE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, arlParameters)

                End Select

            Catch ex As Exception
                Throw ex
            End Try

        Else
            ' Without an open connection no delete runs, and 0 is returned.
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
        End If

        Return iResult

    End Function

    ''' <summary>
    ''' Returns a DataSet of rows for one dictionary. Inline-SQL modes return the ID or value in
    ''' column 0 and the display text in column 1. Saved-query modes return whatever shape the query
    ''' produces. Unlike the add, update and delete methods, this method does not check the
    ''' connection state. A mode with no case returns the new, empty DataSet, which has no tables.
    ''' </summary>
    Public Function DictionaryDataGet(ByVal DictionaryMode As DictionaryModesEnum) As DataSet
        Dim ds As New DataSet
        Dim sSQL As String

        Try
            ' This clears leftover parameters on the shared command before the saved-query calls
            ' below, which pass Nothing as their parameter list.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            Select Case DictionaryMode
            Case DictionaryModesEnum.dmSource
                Dim sCol As String = SOURCE_COL_SRC
                ' When the "Source List Content" setting equals "Label", the list reads
                ' SourceLabel instead of SourceTitle.
                If ghtSettings("Source List Content") = "Label" Then sCol = "SourceLabel"
                ' Publishes the chosen column through the shared field, so other code can read the
                ' same column name that this query used.
                SOURCE_COL_SOURCE = sCol
                ' The column is trimmed and aliased back to its own name. With sCol =
                ' "SourceLabel", the query reads `Select SourceID, TRIM(SourceLabel) AS
                ' SourceLabel From tblSource Order by TRIM([SourceLabel])`, so the sort matches
                ' the trimmed text that is displayed.
                sSQL = String.Format("Select SourceID, TRIM({0}) AS {0} From tblSource Order by TRIM([{0}])", sCol)
                ds = gclsDAClooz.SQLExecute(sSQL)
                ' Inline-SQL results get a known table name here. The saved-query branches below
                ' keep whatever table name SPExecute assigns.
                ds.Tables(0).TableName = SOURCE_TABLE_NAME

            Case DictionaryModesEnum.dmEvent
                sSQL = "Select IDET, EventType From tblET Order by EventType"
                ds = gclsDAClooz.SQLExecute(sSQL)
                ds.Tables(0).TableName = EVENT_TABLE_NAME

            Case DictionaryModesEnum.dmLocation
                sSQL = "SELECT tblLR.IDLR, tblLR.Location FROM(tblLR) ORDER BY tblLR.Location;"
                ds = gclsDAClooz.SQLExecute(sSQL)
                ds.Tables(0).TableName = LOCATION_TABLE_NAME

            Case DictionaryModesEnum.dmRepository
                ' Builds the display text by joining four fields with two spaces between each
                ' pair, then trims only the ends. For example, AddrName "Archive", empty City and
                ' State, and Country "Norway" give "Archive" followed by six spaces and then
                ' "Norway", because the inner gaps remain.
                sSQL = "SELECT tblAR.IDAR, TRIM([AddrName] & SPACE(2) & [City] & SPACE(2) & [State] & SPACE(2) & [Country]) AS Repository FROM(tblAR) ORDER BY TRIM([AddrName] & SPACE(2) & [City] & SPACE(2) & [State] & SPACE(2) & [Country]);"
                ds = gclsDAClooz.SQLExecute(sSQL)
                ds.Tables(0).TableName = REPOSITORY_TABLE_NAME

            Case DictionaryModesEnum.dmLegacySourceType
                ' The legacy source types are read from tblST, the table that DictionaryDataAdd
                ' inserts into for dmLegacySourceType. The result table is renamed to "tblST" by
                ' literal, since no constant names it.
                sSQL = "SELECT IDST, SrcType FROM(tblST) ORDER BY SrcType"
                ds = gclsDAClooz.SQLExecute(sSQL)
                ds.Tables(0).TableName = "tblST"

            Case DictionaryModesEnum.dmCities
                ' These modes read through their GetAll saved queries with no parameters. The
                ' column order depends on each query, not on this class.
                ds = gclsDAClooz.SPExecute(CITIES_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmCountry
                ds = gclsDAClooz.SPExecute(COUNTRY_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmCounty
                ds = gclsDAClooz.SPExecute(COUNTY_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmGiven
                ds = gclsDAClooz.SPExecute(GIVEN_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmSurname
                ds = gclsDAClooz.SPExecute(SURNAME_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmSurnamePeople
                ' Selecting the same column twice puts the surname in both column 0 and column 1,
                ' so ComboFill uses it as both the stored value and the shown text.
                ds = gclsDAClooz.SQLExecute("SELECT DISTINCT Surname,Surname FROM tblPeople ORDER BY Surname")
            Case DictionaryModesEnum.dmSubject
                ds = gclsDAClooz.SPExecute(SUBJECT_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmVillage
                ds = gclsDAClooz.SPExecute(VILLAGE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmDistrict
                ds = gclsDAClooz.SPExecute(DISTRICT_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmOccupation
                ds = gclsDAClooz.SPExecute(OCCUPATION_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmReligion
                ds = gclsDAClooz.SPExecute(RELIGION_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmState
                ds = gclsDAClooz.SPExecute(STATE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmName
                ds = gclsDAClooz.SPExecute(NAME_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmStreet
                ds = gclsDAClooz.SPExecute(STREET_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmTownship
                ds = gclsDAClooz.SPExecute(TOWNSHIP_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmBusiness
                ds = gclsDAClooz.SPExecute(BUSINESS_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmStreetName
                ds = gclsDAClooz.SPExecute(STREET_NAME_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmEstablishment
                ds = gclsDAClooz.SPExecute(ESTABLISHMENT_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmNationality
                ds = gclsDAClooz.SPExecute(NATIONALITY_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmParish
                ds = gclsDAClooz.SPExecute(PARISH_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmFarm
                ds = gclsDAClooz.SPExecute(FARM_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmType
                ds = gclsDAClooz.SPExecute(TYPE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmPlace
                ds = gclsDAClooz.SPExecute(PLACE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmRole
                ds = gclsDAClooz.SPExecute(ROLE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmRelationship
                ds = gclsDAClooz.SPExecute(RELATION_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmTemplate
                ds = gclsDAClooz.SPExecute(TEMPLATE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmPersonalFileNumber
                ' The same doubled-column pattern gives each distinct personal file ID as both
                ' value and text.
                ds = gclsDAClooz.SQLExecute("Select DISTINCT PersonalFileID, PersonalFileID from tblDocuments order by PersonalFileID")
            Case DictionaryModesEnum.dmYears
                ' Rows are excluded when Year is Null or equal to the empty string, written as ""
                ' in the SQL text, so no blank year appears in the list.
                ds = gclsDAClooz.SQLExecute("Select DISTINCT Year, Year from tblDocuments WHERE Year IS NOT NULL AND Year<>"""" order by Year")
            Case DictionaryModesEnum.dmPhotoFile
                ds = gclsDAClooz.SQLExecute("Select DISTINCT PhotoFile, PhotoFile from tblPhotoFiles order by PhotoFile")
            Case DictionaryModesEnum.dmLogID
                ' Only distinct, non-blank SD values from documents whose DocumentTypeID is 135,
                ' 136 or 137 are listed, each as both value and text.
                ds = gclsDAClooz.SQLExecute("Select DISTINCT [SD],[SD]  from tblDocuments WHERE [SD] IS NOT NULL AND [SD]<>"""" AND DocumentTypeID IN (135,136,137) order by [SD]")
            Case DictionaryModesEnum.dmItemType
                ds = gclsDAClooz.SPExecute(ITEMTYPE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            Case DictionaryModesEnum.dmMediaType
                ds = gclsDAClooz.SPExecute(MEDIATYPE_SP_GET_ALL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Nothing)
            End Select

            ' Errors from any branch go to the Catch below and are rethrown to the caller.
            Return ds

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Appends one combo item per row of the first table from DictionaryDataGet, with column 1 as
    ''' the text and column 0 as the value. Existing items are not cleared, so filling the same
    ''' combo twice lists every entry twice. A mode that DictionaryDataGet does not handle returns
    ''' no tables, and Tables(0) then throws.
    ''' </summary>
    Public Sub ComboFill(ByVal Combo As UIComboBox, ByVal DictionaryMode As DictionaryModesEnum)
        If Combo Is Nothing Then
            ' A missing combo is reported with a fixed project and module text and an empty
            ' description.
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: CBLDictionary." & vbCrLf & "Description: ")
        End If

        Dim dr As DataRow
        Dim dset As New DataSet

        dset = DictionaryDataGet(DictionaryMode)

        For Each dr In dset.Tables(0).Rows()
            ' CStr converts column 1 to the shown text. A DBNull in that column makes CStr throw,
            ' while column 0 is stored as the item value as it is.
            Combo.Items.Add(CStr(dr.Item(1)), dr.Item(0))
        Next dr


    End Sub
    ''' <summary>
    ''' Looks up the display text for one stored ID by building a single-column SELECT for the mode
    ''' and reading the scalar result. A mode with no case leaves sSQL as Nothing when it reaches
    ''' SQLExecuteScalar. A missing row or a Null value both come back as an empty string.
    ''' </summary>
    Public Function GetDictString(ByVal id As Integer, ByVal DictionaryMode As DictionaryModesEnum) As String
        Dim sSQL As String = Nothing
        Dim o As Object
        ' Zero and negative IDs return an empty string without querying, so an unset key of 0
        ' displays as blank.
        If id <= 0 Then Return ""

        Select Case DictionaryMode
        Case DictionaryModesEnum.dmEvent
            ' The ID is formatted straight into the SQL text. For example, id 12 with dmEvent
            ' gives "Select EventType From tblET Where IDET = 12".
            sSQL = String.Format("Select EventType From tblET Where {0} = {1}", EVENT_COL_EVENT_ID, id.ToString)
        Case DictionaryModesEnum.dmLocation
            sSQL = String.Format("Select Location From tblLR Where {0} = {1}", LOCATION_COL_SOURCE_ID, id.ToString)
        Case DictionaryModesEnum.dmCities
            sSQL = String.Format("Select City From tblCities Where {0} = {1}", CITIES_COL_CITYID, id.ToString)
        Case DictionaryModesEnum.dmCountry
            sSQL = String.Format("Select Country From tblCountry Where {0} = {1}", COUNTRY_COL_COUNTRYID, id.ToString)
        Case DictionaryModesEnum.dmCounty
            sSQL = String.Format("Select County From tblCounty Where {0} = {1}", COUNTY_COL_COUNTYID, id.ToString)
        Case DictionaryModesEnum.dmGiven
            sSQL = String.Format("Select AlternateGiven From tblGiven Where {0} = {1}", GIVEN_COL_GIVENID, id.ToString)
        Case DictionaryModesEnum.dmSurname
            sSQL = String.Format("Select Surname From tblSurname Where {0} = {1}", SURNAME_COL_SURNAMEID, id.ToString)
        Case DictionaryModesEnum.dmSubject
            sSQL = String.Format("Select Subject From tblSubject Where {0} = {1}", SUBJECT_COL_SUBJECTID, id.ToString)
        Case DictionaryModesEnum.dmVillage
            sSQL = String.Format("Select Village From tblVillage Where {0} = {1}", VILLAGE_COL_VILLAGEID, id.ToString)
        Case DictionaryModesEnum.dmDistrict
            sSQL = String.Format("Select District From tblDistrict Where {0} = {1}", DISTRICT_COL_DISTRICTID, id.ToString)
        Case DictionaryModesEnum.dmOccupation
            sSQL = String.Format("Select Occupation From tblOccupation Where {0} = {1}", OCCUPATION_COL_OCCUPATIONID, id.ToString)
        Case DictionaryModesEnum.dmReligion
            sSQL = String.Format("Select Religion From tblReligion Where {0} = {1}", RELIGION_COL_RELIGIONID, id.ToString)
        Case DictionaryModesEnum.dmState
            sSQL = String.Format("Select State From tblState Where {0} = {1}", STATE_COL_STATE_ID, id.ToString)
        Case DictionaryModesEnum.dmName
            sSQL = String.Format("Select Name From tblName Where {0} = {1}", NAME_COL_NAME_ID, id.ToString)
        Case DictionaryModesEnum.dmStreet
            sSQL = String.Format("Select Street From tblStreet Where {0} = {1}", STREET_COL_STREET_ID, id.ToString)
        Case DictionaryModesEnum.dmTownship
            sSQL = String.Format("Select Township From tblTownship Where {0} = {1}", TOWNSHIP_COL_TOWNSHIP_ID, id.ToString)
        Case DictionaryModesEnum.dmBusiness
            ' The bracketed column name is needed because it contains a slash and spaces. The text
            ' column constant is not used here.
            sSQL = String.Format("Select [Business/Organization Name] From tblBusiness Where {0} = {1}", BUSINESS_ID_COL_BUSINESS_ID, id.ToString)
        Case DictionaryModesEnum.dmEstablishment
            sSQL = String.Format("Select Establishment From tblEstablishment Where {0} = {1}", ESTABLISHMENT_COL_ID_ESTABLISHMENT_ID, id.ToString)
        Case DictionaryModesEnum.dmNationality
            sSQL = String.Format("Select Nationality From tblNationality Where {0} = {1}", NATIONALITY_COL_ID_NATIONALITY_ID, id.ToString)
        Case DictionaryModesEnum.dmParish
            sSQL = String.Format("Select Parish From tblParish Where {0} = {1}", PARISH_COL_ID_PARISH_ID, id.ToString)
        Case DictionaryModesEnum.dmFarm
            sSQL = String.Format("Select Farm From tblFarm Where {0} = {1}", FARM_COL_ID_FARM_ID, id.ToString)
        Case DictionaryModesEnum.dmType
            sSQL = String.Format("Select Type From tblType Where {0} = {1}", TYPE_COL_TYPE_ID, id.ToString)
        Case DictionaryModesEnum.dmPlace
            sSQL = String.Format("Select Place From tblPlace Where {0} = {1}", PLACE_COL_PLACE_ID, id.ToString)
        Case DictionaryModesEnum.dmRole
            sSQL = String.Format("Select Role From tblRole Where {0} = {1}", ROLE_COL_ROLE_ID, id.ToString)
        Case DictionaryModesEnum.dmRelationship
            sSQL = String.Format("Select Relation From tblRelation Where {0} = {1}", RELATION_COL_RELATION_ID, id.ToString)
        Case DictionaryModesEnum.dmItemType
            ' Item types and media types have the literal ID column written into the SQL instead
            ' of taking it from a constant.
            sSQL = String.Format("Select ItemType From tblItemType Where ID = {0}", id.ToString)
        Case DictionaryModesEnum.dmMediaType
            sSQL = String.Format("Select MediaType From tblMediaType Where ID = {0}", id.ToString)
        End Select

        ' SQLExecuteScalar returns the first column of the first row, or Nothing or DBNull when
        ' there is no text to show.
        o = gclsDAClooz.SQLExecuteScalar(sSQL)
        ' Both the Nothing and DBNull cases are tested. IsDBNull returns False for Nothing, so the
        ' Or lets either case reach the empty-string return.
        If IsDBNull(o) Or o Is Nothing Then
            Return ""
        Else
            ' CStr converts a non-text column value, such as a number, to its string form.
            Return CStr(o)
        End If
    End Function

End Class
