''' <summary>
''' Holds the program's shared constants: captions and messages for delete confirmations and
''' row-count reports, integer length limits, and, for each lookup table, its table name plus
''' column, parameter and query names where defined. Because the module is Friend, its Public
''' members are visible only inside this assembly. Parameter names are built from the column
''' constants, so renaming a column constant renames its parameter too. The other code reads these
''' values by name instead of repeating the literals.
''' </summary>
Friend Module MConst

    ''Warning message constants
    Public Const WARN_CAPTION_DELETE_RECORD As String = "Delete Record"
    Public Const WARN_CAPTION_INFORMATION As String = "Information"

    ''' <summary>
    ''' The statement and the closing "Continue?" question are joined with vbNewLine, so the
    ''' question shows on its own line in the message text.
    ''' </summary>
    Public Const WARN_PERSON_DELETE As String = _
               "If you delete this person, you will delete " & _
               "all associated information in both Clooz and Legacy." & vbNewLine & _
               "Continue?"

    Public Const WARN_BUSINESS_DELETE As String = _
               "If you delete this business, you will delete " & _
               "all associated information in both Clooz and Legacy." & vbNewLine & _
               "Continue?"


    ''' <summary>
    ''' Each of these prefixes ends in a colon and a space so a count can be appended directly, for
    ''' example "Rows affected by Delete operation: 3".
    ''' </summary>
    Public Const WARN_DELETE_AFFECTED As String = "Rows affected by Delete operation: "
    Public Const WARN_ADD_AFFECTED As String = "Rows affected by Add operation: "
    Public Const WARN_UPDATE_AFFECTED As String = "Rows affected by Update operation: "


    ''' <summary>
    ''' Each value equals the number in its name, so changing a value means renaming the constant as
    ''' well, or its name will no longer match its value.
    ''' </summary>
    Public Const COL_MAX_LENGTH_1 As Int32 = 1
    Public Const COL_MAX_LENGTH_2 As Int32 = 2
    Public Const COL_MAX_LENGTH_4 As Int32 = 4
    Public Const COL_MAX_LENGTH_5 As Int32 = 5
    Public Const COL_MAX_LENGTH_10 As Int32 = 10
    Public Const COL_MAX_LENGTH_20 As Int32 = 20
    Public Const COL_MAX_LENGTH_25 As Int32 = 25
    Public Const COL_MAX_LENGTH_30 As Int32 = 30
    Public Const COL_MAX_LENGTH_50 As Int32 = 50
    Public Const COL_MAX_LENGTH_75 As Int32 = 75
    Public Const COL_MAX_LENGTH_100 As Int32 = 100
    Public Const COL_MAX_LENGTH_200 As Int32 = 200
    Public Const COL_MAX_LENGTH_255 As Int32 = 255
    Public Const COL_MAX_LENGTH_2000 As Int32 = 2000
    Public Const COL_MAX_LENGTH_32767 As Int32 = 32767
    Public Const COL_MAX_LENGTH_65535 As Int32 = 65535

#Region " MAddress Constants "
    'Cities table constants
    Public Const CITIES_TABLE_NAME As String = "tblCities"
    Public Const CITIES_COL_CITYID As String = "CityID"
    Public Const CITIES_COL_CITY As String = "City"
    Public Const CITIES_PARAM_CITYID As String = "@" & CITIES_COL_CITYID
    Public Const CITIES_PARAM_CITY As String = "@" & CITIES_COL_CITY
    ''' <summary>
    ''' The query names follow one pattern per table: qry plus the table word plus GetAll, Insert or
    ''' DeleteByID.
    ''' </summary>
    Public Const CITIES_SP_GET_ALL As String = "qryCitiesGetAll"
    Public Const CITIES_SP_INSERT As String = "qryCitiesInsert"
    Public Const CITIES_SP_DELETE As String = "qryCitiesDeleteByID"

    'Country table constants
    Public Const COUNTRY_TABLE_NAME As String = "tblCountry"
    ''' <summary>
    ''' Country uses the same layout as Cities: table name, two columns, two "@" parameters and
    ''' three query names.
    ''' </summary>
    Public Const COUNTRY_COL_COUNTRYID As String = "CountryID"
    Public Const COUNTRY_COL_COUNTRY As String = "Country"
    Public Const COUNTRY_PARAM_COUNTRYID As String = "@" & COUNTRY_COL_COUNTRYID
    Public Const COUNTRY_PARAM_COUNTRY As String = "@" & COUNTRY_COL_COUNTRY
    Public Const COUNTRY_SP_GET_ALL As String = "qryCountryGetAll"
    Public Const COUNTRY_SP_INSERT As String = "qryCountryInsert"
    Public Const COUNTRY_SP_DELETE As String = "qryCountryDeleteByID"

    'County table constants
    Public Const COUNTY_TABLE_NAME As String = "tblCounty"
    Public Const COUNTY_COL_COUNTYID As String = "CountyID"
    Public Const COUNTY_COL_COUNTY As String = "County"
    Public Const COUNTY_PARAM_COUNTYID As String = "@" & COUNTY_COL_COUNTYID
    Public Const COUNTY_PARAM_COUNTY As String = "@" & COUNTY_COL_COUNTY
    Public Const COUNTY_SP_GET_ALL As String = "qryCountyGetAll"
    Public Const COUNTY_SP_INSERT As String = "qryCountyInsert"
    Public Const COUNTY_SP_DELETE As String = "qryCountyDeleteByID"

    'Given table constants
    Public Const GIVEN_TABLE_NAME As String = "tblGiven"
    ''' <summary>
    ''' From here to the end of the region, each table defines only its table name and a GetAll
    ''' query name, with no column, parameter, insert or delete constants.
    ''' </summary>
    Public Const GIVEN_SP_GET_ALL As String = "qryGivenGetAll"

    'Occupation table constants
    Public Const OCCUPATION_TABLE_NAME As String = "tblOccupation"
    Public Const OCCUPATION_SP_GET_ALL As String = "qryOccupationGetAll"

    'Religion table constants
    Public Const RELIGION_TABLE_NAME As String = "tblReligion"
    Public Const RELIGION_SP_GET_ALL As String = "qryReligionGetAll"

    'State table constants
    Public Const STATE_TABLE_NAME As String = "tblState"
    Public Const STATE_SP_GET_ALL As String = "qryStateGetAll"

    'Street table constants
    Public Const STREET_TABLE_NAME As String = "tblStreet"
    Public Const STREET_SP_GET_ALL As String = "qryStreetGetAll"

    'Township table constants
    Public Const TOWNSHIP_TABLE_NAME As String = "tblTownship"
    Public Const TOWNSHIP_SP_GET_ALL As String = "qryTownshipGetAll"

    'Type table constants
    Public Const TYPE_TABLE_NAME As String = "tblType"
    Public Const TYPE_SP_GET_ALL As String = "qryTypeGetAll"
#End Region

End Module
