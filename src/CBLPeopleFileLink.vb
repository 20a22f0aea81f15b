' Loads one people-to-file link record by its ID through a stored query and copies the returned
' columns into a flat value structure. The query name and every column name are kept as Friend
' string constants. The retrieval method builds a single OLE DB parameter from the ID and runs the
' query through the shared data-access object. It then reads the first row of the first table and
' converts each column with CInt, CStr, CBool or CDate into the matching field of PeopleFileLink.
' The filled structure comes back boxed as Object. Any failure along the way, from the query down
' to a single conversion, leaves by an exception, so no partly filled record is returned.
Imports DataObjects_Namespace
Imports Clooz.CBLLookup
''' <summary>
''' The class holds no instance state of its own; it is made up of the constants, the mode
''' enumeration, the retrieval function and the nested structure. The function depends only on its
''' arguments and the shared data-access object, and callers need an instance only because the
''' function is not Shared.
''' </summary>
Public Class CBLPeopleFileLink
    Inherits Object
#Region "Constants"
    ''' <summary>
    ''' Table name kept with the column names; being Friend, it is visible to other code in the same
    ''' assembly but not outside it.
    ''' </summary>
    Friend Const PEOPLEFILELINK_TABLE_NAME As String = "tblPeopleFileLink"
    ''' <summary>
    ''' Stored query passed to SPExecute by name. It must accept the ID parameter and return a first
    ''' table carrying every column named below, or the row reads in PeoplePhotoFileGet fail.
    ''' </summary>
    Friend Const PEOPLEFILELINK_SP_GET_BY_ID As String = "qryPeopleFileLinkGetByID"

    ''' <summary>
    ''' Each column constant is used as a DataRow key in PeoplePhotoFileGet. A DataRow lookup by
    ''' name falls back to a case-insensitive match, so "id" would still find this column, but any
    ''' other spelling difference throws ArgumentException when the row is read. Renaming a column
    ''' in the query means changing its constant here; the structure field it feeds keeps its own
    ''' name independently.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ID As String = "ID"
    ''' <summary>
    ''' PersonID and DocumentID are read with CInt into Integer fields, so a NULL in either column
    ''' makes the whole retrieval throw rather than yield zero.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_PERSON_ID As String = "PersonID"
    Friend Const PEOPLEFILELINK_COL_DOCUMENT_ID As String = "DocumentID"
    ''' <summary>
    ''' SurnameID and GivenID are also converted with CInt, under the same no-NULL requirement as
    ''' the other ID columns.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_SURNAME_ID As String = "SurnameID"
    Friend Const PEOPLEFILELINK_COL_GIVEN_ID As String = "GivenID"
    ''' <summary>
    ''' Page, Day, Month and Year are read with CStr, so a numeric value arrives as its text form,
    ''' for example 7 becomes "7". Comparing two of these fields compares text, which puts "10"
    ''' before "9".
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_PAGE As String = "Page"
    Friend Const PEOPLEFILELINK_COL_DAY As String = "Day"
    Friend Const PEOPLEFILELINK_COL_MONTH As String = "Month"
    Friend Const PEOPLEFILELINK_COL_YEAR As String = "Year"
    ''' <summary>
    ''' The place ID columns from CityID through StateID are all read as Integer and, like the other
    ''' ID columns, must not be NULL.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_CITY_ID As String = "CityID"
    Friend Const PEOPLEFILELINK_COL_TOWNSHIP_ID As String = "TownshipID"
    Friend Const PEOPLEFILELINK_COL_COUNTY_ID As String = "CountyID"
    Friend Const PEOPLEFILELINK_COL_COUNTRY_ID As String = "CountryID"
    ''' <summary>
    ''' Feeds the Integer field StreetID. It is distinct from PEOPLEFILELINK_COL_STREET below, which
    ''' holds "Street#" and feeds the String field Street.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_STEREET_ID As String = "StreetID"
    Friend Const PEOPLEFILELINK_COL_STATE_ID As String = "StateID"
    ''' <summary>
    ''' Ward#, Dwelling#, Family# and Street# carry the # sign as part of the column name, and the
    ''' key must include it exactly. Of these four, only Family# is read as Integer; the other three
    ''' are read as String.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_WARD As String = "Ward#"
    Friend Const PEOPLEFILELINK_COL_DWELLING As String = "Dwelling#"
    Friend Const PEOPLEFILELINK_COL_FAMILY As String = "Family#"
    Friend Const PEOPLEFILELINK_COL_STREET As String = "Street#"
    Friend Const PEOPLEFILELINK_COL_RELATIONSHIP As String = "Relationship"
    ''' <summary>
    ''' Names containing a slash, such as "O/R", "M/F" and "F/H", are plain text keys here. O/R
    ''' fills the field OslashR, and the other two fill MF and FH.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_OR As String = "O/R"
    Friend Const PEOPLEFILELINK_COL_MF As String = "M/F"
    Friend Const PEOPLEFILELINK_COL_FH As String = "F/H"
    Friend Const PEOPLEFILELINK_COL_BOARDS As String = "Boards"
    ''' <summary>
    ''' Boards, Color, Farm, Sex and Age are all read with CStr, so Age is text even when the column
    ''' holds a number.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_COLOR As String = "Color"
    Friend Const PEOPLEFILELINK_COL_FARM As String = "Farm"
    Friend Const PEOPLEFILELINK_COL_SEX As String = "Sex"
    Friend Const PEOPLEFILELINK_COL_AGE As String = "Age"
    ''' <summary>
    ''' BMonth, MMonth, BYear and MYear are read as String, like Day, Month and Year above.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_BMONTH As String = "BMonth"
    Friend Const PEOPLEFILELINK_COL_MMONTH As String = "MMonth"
    Friend Const PEOPLEFILELINK_COL_BYEAR As String = "BYear"
    Friend Const PEOPLEFILELINK_COL_MYEAR As String = "MYear"
    ''' <summary>
    ''' "M/S/Wd" fills the String field MSWd; the slashes are dropped in the field name because they
    ''' cannot appear in a VB identifier.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_MSWD As String = "M/S/Wd"
    Friend Const PEOPLEFILELINK_COL_BIRTH_PLACE As String = "BirthPlace"
    ''' <summary>
    ''' BirthPlace, Father, Mother and the three Tongue columns are read with CStr.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_FATHER As String = "Father"
    Friend Const PEOPLEFILELINK_COL_MOTHER As String = "Mother"
    Friend Const PEOPLEFILELINK_COL_TONGUE As String = "Tongue"
    Friend Const PEOPLEFILELINK_COL_FTONGUE As String = "FTongue"
    Friend Const PEOPLEFILELINK_COL_MTONGUE As String = "MTongue"
    ''' <summary>
    ''' The trailing question mark in "English?" and "School?" is part of the column name. Both are
    ''' read with CBool, so a numeric column gives True for any nonzero value, such as 1 or -1, and
    ''' False for 0.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ENGLISH As String = "English?"
    Friend Const PEOPLEFILELINK_COL_SCHOOL As String = "School?"
    ''' <summary>
    ''' SchoolNo is read as Integer, unlike its Boolean neighbours School, Read and Write.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_SCHOOLNO As String = "SchoolNo"
    Friend Const PEOPLEFILELINK_COL_READ As String = "Read"
    Friend Const PEOPLEFILELINK_COL_WRITE As String = "Write"
    ''' <summary>
    ''' "E/S/W/OA" fills the String field ESWOA.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ESWOA As String = "E/S/W/OA"
    ''' <summary>
    ''' Outofwork is read with CBool and Weeks with CInt, so the two are stored independently and
    ''' the code does not check them against each other.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_OUTOFWORK As String = "Outofwork"
    Friend Const PEOPLEFILELINK_COL_WEEKS As String = "Weeks"
    Friend Const PEOPLEFILELINK_COL_SURVIVOR As String = "Survivor"
    ''' <summary>
    ''' Blind, Deaf, Idiotic, Insane and Disabled are all read with CBool into Boolean fields.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_BLIND As String = "Blind"
    Friend Const PEOPLEFILELINK_COL_DEAF As String = "Deaf"
    Friend Const PEOPLEFILELINK_COL_IDIOTIC As String = "Idiotic"
    Friend Const PEOPLEFILELINK_COL_INSANE As String = "Insane"
    Friend Const PEOPLEFILELINK_COL_DISABLED As String = "Disabled"
    ''' <summary>
    ''' "#B" and "#L" begin with the # sign and fill the Integer fields B and L.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_B As String = "#B"
    Friend Const PEOPLEFILELINK_COL_L As String = "#L"
    ''' <summary>
    ''' YrImm, NYear and InUS are read as Integer, while Nat between them is read as String.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_YRIMM As String = "YrImm"
    Friend Const PEOPLEFILELINK_COL_NAT As String = "Nat"
    Friend Const PEOPLEFILELINK_COL_NYEAR As String = "NYear"
    Friend Const PEOPLEFILELINK_COL_INUS As String = "InUS"
    Friend Const PEOPLEFILELINK_COL_REMARKS As String = "Remarks"
    Friend Const PEOPLEFILELINK_COL_HEALTH As String = "Health"
    ''' <summary>
    ''' Real and Pers are read as Integer; PensionerName is read as String.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_REAL As String = "Real"
    Friend Const PEOPLEFILELINK_COL_PERS As String = "Pers"
    Friend Const PEOPLEFILELINK_COL_PENSIONER_NAME As String = "PensionerName"
    ''' <summary>
    ''' The apostrophe in this name is just a character inside a VB string literal. The field it
    ''' feeds is named VeteransWidow, without the apostrophe.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_VETERANS_WIDOW As String = "Veteran'sWidow"
    Friend Const PEOPLEFILELINK_COL_DISABILITY As String = "Disability"
    Friend Const PEOPLEFILELINK_COL_TRADE As String = "Trade"
    ''' <summary>
    ''' Feeds the Integer field OccupationID; Trade and Industry around it are read as String.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_OCCUATION_ID As String = "OccupationID"
    Friend Const PEOPLEFILELINK_COL_INDUSTRY As String = "Industry"
    ''' <summary>
    ''' Mining through Learned are read with CBool into Boolean fields.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_MINING As String = "Mining"
    Friend Const PEOPLEFILELINK_COL_AGRICULTURE As String = "Agriculture"
    Friend Const PEOPLEFILELINK_COL_COMMERCE As String = "Commerce"
    Friend Const PEOPLEFILELINK_COL_MANTRADE As String = "ManTrade"
    Friend Const PEOPLEFILELINK_COL_NAVIGATION As String = "Navigation"
    Friend Const PEOPLEFILELINK_COL_CANALS As String = "Canals"
    Friend Const PEOPLEFILELINK_COL_LEARNED As String = "Learned"
    ''' <summary>
    ''' Rank, Company and "Reg/Vess" are read as String; "Reg/Vess" fills RegVess.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_RANK As String = "Rank"
    Friend Const PEOPLEFILELINK_COL_COMPANY As String = "Company"
    Friend Const PEOPLEFILELINK_COL_REG_VESS As String = "Reg/Vess"
    ''' <summary>
    ''' DateEnlist and DateDischarge are read with CStr rather than CDate, so they hold whatever
    ''' text the column yields. Only UpdateDate is converted to a Date. The constant
    ''' PEOPLEFILELINK_COL_DATA_DISCHARGE holds "DateDischarge".
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_DATE_ENLIST As String = "DateEnlist"
    Friend Const PEOPLEFILELINK_COL_DATA_DISCHARGE As String = "DateDischarge"
    ''' <summary>
    ''' Length is read as String even though the columns after it are read as numbers.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_LENGTH As String = "Length"
    ''' <summary>
    ''' From here down to "FCFemales45+", the columns are read with CInt into Integer fields. CInt
    ''' rounds a fractional value to the nearest integer, with ties going to even: 2.5 becomes 2 and
    ''' 3.5 becomes 4. A value beyond the Integer range throws OverflowException.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_MALES_16 As String = "Males16"
    Friend Const PEOPLEFILELINK_COL_UNDER_16 As String = "Under16"
    Friend Const PEOPLEFILELINK_COL_FEMALS As String = "Females"
    Friend Const PEOPLEFILELINK_COL_ALL_OTHERS As String = "AllOthers"
    Friend Const PEOPLEFILELINK_COL_SLAVES As String = "Slaves"
    ''' <summary>
    ''' A leading minus in a column name, as in "Males-10", becomes an underscore in the field name
    ''' (Males_10), because a minus sign cannot appear in a VB identifier. A trailing "+" is simply
    ''' dropped, as in Males45.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_MALES_10 As String = "Males-10"
    Friend Const PEOPLEFILELINK_COL_MALES_10_16 As String = "Males10-16"
    Friend Const PEOPLEFILELINK_COL_MALES_16_18 As String = "Males16-18"
    Friend Const PEOPLEFILELINK_COL_MALES_16_26 As String = "Males16-26"
    Friend Const PEOPLEFILELINK_COL_MALES_26_45 As String = "Males26-45"
    Friend Const PEOPLEFILELINK_COL_MALES_45 As String = "Males45+"
    Friend Const PEOPLEFILELINK_COL_FEMALES_10 As String = "Females-10"
    Friend Const PEOPLEFILELINK_COL_FEMALES_10_16 As String = "Females10-16"
    Friend Const PEOPLEFILELINK_COL_FEMALES_16_26 As String = "Females16-26"
    Friend Const PEOPLEFILELINK_COL_FEMALES_26_45 As String = "Females26-45"
    Friend Const PEOPLEFILELINK_COL_FEMALES_45 As String = "Females45+"
    Friend Const PEOPLEFILELINK_COL_UNDER_5 As String = "Under5"
    ''' <summary>
    ''' Column names that start with a digit, such as "5-10", feed fields prefixed with an
    ''' underscore (_5_10), because a VB identifier cannot begin with a digit.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_5_10 As String = "5-10"
    Friend Const PEOPLEFILELINK_COL_10_15 As String = "10-15"
    Friend Const PEOPLEFILELINK_COL_15_20 As String = "15-20"
    Friend Const PEOPLEFILELINK_COL_20_30 As String = "20-30"
    ''' <summary>
    ''' "21NoVote" sits among the Integer range columns but is read with CBool into a Boolean field,
    ''' so a count stored there would collapse to True or False.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_21_NO_VOTE As String = "21NoVote"
    Friend Const PEOPLEFILELINK_COL_30_40 As String = "30-40"
    Friend Const PEOPLEFILELINK_COL_40_50 As String = "40-50"
    Friend Const PEOPLEFILELINK_COL_50_60 As String = "50-60"
    Friend Const PEOPLEFILELINK_COL_60_70 As String = "60-70"
    Friend Const PEOPLEFILELINK_COL_70_80 As String = "70-80"
    Friend Const PEOPLEFILELINK_COL_80_90 As String = "80-90"
    Friend Const PEOPLEFILELINK_COL_90_100 As String = "90-100"
    Friend Const PEOPLEFILELINK_COL_100 As String = "100+"
    ''' <summary>
    ''' The F-prefixed ranges get their own fields, F5_10 and so on. Their names need no underscore
    ''' prefix because they begin with a letter.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_FUNDER5 As String = "FUnder5"
    Friend Const PEOPLEFILELINK_COL_F5_10 As String = "F5-10"
    Friend Const PEOPLEFILELINK_COL_F10_15 As String = "F10-15"
    Friend Const PEOPLEFILELINK_COL_F15_20 As String = "F15-20"
    Friend Const PEOPLEFILELINK_COL_F20_30 As String = "F20-30"
    Friend Const PEOPLEFILELINK_COL_F30_40 As String = "F30-40"
    Friend Const PEOPLEFILELINK_COL_F40_50 As String = "F40-50"
    Friend Const PEOPLEFILELINK_COL_F50_60 As String = "F50-60"
    Friend Const PEOPLEFILELINK_COL_F60_70 As String = "F60-70"
    Friend Const PEOPLEFILELINK_COL_F70_80 As String = "F70-80"
    Friend Const PEOPLEFILELINK_COL_F80_90 As String = "F80-90"
    Friend Const PEOPLEFILELINK_COL_F90_100 As String = "F90-100"
    Friend Const PEOPLEFILELINK_COL_F100 As String = "F100+"
    ''' <summary>
    ''' "Slaves-10" fills Slaves_10, and "S100+" fills S100. The digit-led ranges between them again
    ''' take an underscore prefix.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_SLAVES_10 As String = "Slaves-10"
    Friend Const PEOPLEFILELINK_COL_10_24 As String = "10-24"
    Friend Const PEOPLEFILELINK_COL_24_36 As String = "24-36"
    Friend Const PEOPLEFILELINK_COL_36_55 As String = "36-55"
    Friend Const PEOPLEFILELINK_COL_55_100 As String = "55-100"
    Friend Const PEOPLEFILELINK_COL_S100 As String = "S100+"
    Friend Const PEOPLEFILELINK_COL_F10 As String = "F-10"
    Friend Const PEOPLEFILELINK_COL_F10_24 As String = "F10-24"
    Friend Const PEOPLEFILELINK_COL_F24_36 As String = "F24-36"
    Friend Const PEOPLEFILELINK_COL_F36_55 As String = "F36-55"
    Friend Const PEOPLEFILELINK_COL_F55_100 As String = "F55-100"
    Friend Const PEOPLEFILELINK_COL_FS100 As String = "FS100+"
    ''' <summary>
    ''' Total and Aliens are read as Integer directly from their columns; nothing in this class
    ''' derives Total from the range columns.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_TOTAL As String = "Total"
    Friend Const PEOPLEFILELINK_COL_ALIENS As String = "Aliens"
    ''' <summary>
    ''' The MSlaves, FSlaves, FCMales and FCFemales sets follow the same renaming: "-14" becomes
    ''' "_14", the dash between two numbers becomes an underscore, and "+" is dropped.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_MSLAVES_14 As String = "MSlaves-14"
    Friend Const PEOPLEFILELINK_COL_MSLAVES_14_26 As String = "MSlaves14-26"
    Friend Const PEOPLEFILELINK_COL_MSLAVES_26_45 As String = "MSlaves26-45"
    Friend Const PEOPLEFILELINK_COL_MSLAVES_45 As String = "MSlaves45+"
    Friend Const PEOPLEFILELINK_COL_FSLAVES_14 As String = "FSlaves-14"
    Friend Const PEOPLEFILELINK_COL_FSLAVES_14_26 As String = "FSlaves14-26"
    Friend Const PEOPLEFILELINK_COL_FSLAVES_26_45 As String = "FSlaves26-45"
    Friend Const PEOPLEFILELINK_COL_FSLAVES_45 As String = "FSlaves45+"
    Friend Const PEOPLEFILELINK_COL_FCMALES_14 As String = "FCMales-14"
    Friend Const PEOPLEFILELINK_COL_FCMALES_14_26 As String = "FCMales14-26"
    Friend Const PEOPLEFILELINK_COL_FCMALES_26_45 As String = "FCMales26-45"
    Friend Const PEOPLEFILELINK_COL_FCMALES_45 As String = "FCMales45+"
    Friend Const PEOPLEFILELINK_COL_FCFEMALES_14 As String = "FCFemales-14"
    Friend Const PEOPLEFILELINK_COL_FCFEMALES_14_26 As String = "FCFemales14-26"
    Friend Const PEOPLEFILELINK_COL_FCFEMALES_26_45 As String = "FCFemales26-45"
    Friend Const PEOPLEFILELINK_COL_FCFEMALES_45 As String = "FCFemales45+"
    ''' <summary>
    ''' Reference and Description are read as String.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_REFERENCE As String = "Reference"
    Friend Const PEOPLEFILELINK_COL_DESCRIPTION As String = "Description"
    ''' <summary>
    ''' Acres, Rods and Poles, plus the p/s/d triplets for Land, Building, Railway and Total, are
    ''' all read with CInt into Integer fields.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ACRES As String = "Acres"
    Friend Const PEOPLEFILELINK_COL_RODS As String = "Rods"
    Friend Const PEOPLEFILELINK_COL_POLES As String = "Poles"
    Friend Const PEOPLEFILELINK_COL_LAND_P As String = "Landp"
    Friend Const PEOPLEFILELINK_COL_LAND_S As String = "Lands"
    Friend Const PEOPLEFILELINK_COL_LAND_D As String = "Landd"
    Friend Const PEOPLEFILELINK_COL_BUILDING_P As String = "Buildingp"
    Friend Const PEOPLEFILELINK_COL_BUILDING_S As String = "Buildings"
    Friend Const PEOPLEFILELINK_COL_BUILDING_D As String = "Buildingd"
    Friend Const PEOPLEFILELINK_COL_RAILWAY_P As String = "Railwayp"
    Friend Const PEOPLEFILELINK_COL_RAILWAY_S As String = "Railways"
    Friend Const PEOPLEFILELINK_COL_RAILWAY_D As String = "Railwayd"
    Friend Const PEOPLEFILELINK_COL_TOTAL_P As String = "Totalp"
    Friend Const PEOPLEFILELINK_COL_TOTAL_S As String = "Totals"
    Friend Const PEOPLEFILELINK_COL_TOTAL_D As String = "Totald"
    ''' <summary>
    ''' Observations is read as String, and ReligionID as Integer.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ODBSERVATIONS As String = "Observations"
    Friend Const PEOPLEFILELINK_COL_RELIGION_ID As String = "ReligionID"
    ''' <summary>
    ''' "Line#" fills the Integer field Line; the # sign is dropped in the field name.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_LINE As String = "Line#"
    ''' <summary>
    ''' Place1ID through Place5ID and LocationID are read as Integer.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_PLACE1_ID As String = "Place1ID"
    Friend Const PEOPLEFILELINK_COL_PLACE2_ID As String = "Place2ID"
    Friend Const PEOPLEFILELINK_COL_PLACE3_ID As String = "Place3ID"
    Friend Const PEOPLEFILELINK_COL_PLACE4_ID As String = "Place4ID"
    Friend Const PEOPLEFILELINK_COL_PLACE5_ID As String = "Place5ID"
    Friend Const PEOPLEFILELINK_COL_LOCATION_ID As String = "LocationID"
    ''' <summary>
    ''' Extra11 through Extra20 are read with CStr into String fields.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_EXTRA_11 As String = "Extra11"
    Friend Const PEOPLEFILELINK_COL_EXTRA_12 As String = "Extra12"
    Friend Const PEOPLEFILELINK_COL_EXTRA_13 As String = "Extra13"
    Friend Const PEOPLEFILELINK_COL_EXTRA_14 As String = "Extra14"
    Friend Const PEOPLEFILELINK_COL_EXTRA_15 As String = "Extra15"
    Friend Const PEOPLEFILELINK_COL_EXTRA_16 As String = "Extra16"
    Friend Const PEOPLEFILELINK_COL_EXTRA_17 As String = "Extra17"
    Friend Const PEOPLEFILELINK_COL_EXTRA_18 As String = "Extra18"
    Friend Const PEOPLEFILELINK_COL_EXTRA_19 As String = "Extra19"
    Friend Const PEOPLEFILELINK_COL_EXTRA_20 As String = "Extra20"
    ''' <summary>
    ''' Entered is read with CBool, UpdateDate with CDate and UpdatedBy with CStr.
    ''' </summary>
    Friend Const PEOPLEFILELINK_COL_ENTERED As String = "Entered"
    Friend Const PEOPLEFILELINK_COL_UPDATE_DATE As String = "UpdateDate"
    Friend Const PEOPLEFILELINK_COL_UPDATED_BY As String = "UpdatedBy"
#End Region

    ''' <summary>
    ''' The only member starts at 1, so the default value 0 of an unassigned variable of this type
    ''' matches no named member.
    ''' </summary>
    Public Enum PeopleFileLinkModeEnum
        pflmFirst = 1
    End Enum
    ''' <summary>
    ''' Returns the PeopleFileLink for the given ID, typed as Object. The caller must cast it back
    ''' with CType or DirectCast. Because the structure is a value type, the unboxed variable is a
    ''' copy, and changing its fields affects nothing stored elsewhere. The method requires that the
    ''' query return at least one table with at least one row, and that no column read below be
    ''' NULL.
    ''' </summary>
    Public Function PeoplePhotoFileGet(ByVal PeopleFileLinkMode As PeopleFileLinkModeEnum, ByVal PeopleFileLinkID As Integer) As Object
        'Retreive the photo file properties
        Try
            ' Untyped ArrayList that carries the OleDbParameter objects to SPExecute.
            Dim params As New ArrayList
            Dim param As OleDb.OleDbParameter
            Dim ds As DataSet
            ' A Structure declared without New starts with zeroed fields: Integers are 0, Booleans
            ' False, Strings Nothing and UpdateDate the minimum Date. The assignments below
            ' overwrite them.
            Dim fileLink As PeopleFileLink

            ' Clears the parameters left on the command object reached through
            ' mcommon.gclsDAClooz, so values from an earlier call on that shared command do not
            ' stay attached to it. The new parameter travels separately in params.
            mcommon.gclsDAClooz.mcomCommand.Parameters.Clear()

            'Set the paramater
            param = New OleDb.OleDbParameter(FieldNameToParamName(PEOPLEFILELINK_COL_ID), PeopleFileLinkID)
            ' The OLE DB provider binds parameters by position rather than by name. With a single
            ' parameter the order cannot go wrong, but any parameter added later must follow the
            ' order the stored query declares.
            params.Add(param)

            ds = New DataSet()

            'Get the people file link
            ds = CType(gclsDAClooz.SPExecute(PEOPLEFILELINK_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, params), DataSet)

            ' Only the first row of the first table is used, and any extra rows are ignored. An
            ' empty result makes Rows(0) throw IndexOutOfRangeException, and a result with no
            ' table fails at Tables(0) first; both leave through the Catch below. The same row
            ' expression is evaluated again for every field.
            fileLink.ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ID))
            fileLink.PersonID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PERSON_ID))
            fileLink.DocumentID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DOCUMENT_ID))
            fileLink.SurnameID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SURNAME_ID))
            fileLink.GivenID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_GIVEN_ID))
            ' CStr turns a number or date into text using the current culture settings, so the
            ' same stored value can read differently on machines with different regional settings.
            fileLink.Page = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PAGE))
            fileLink.Day = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DAY))
            fileLink.Month = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MONTH))
            fileLink.Year = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_YEAR))
            ' A NULL in any of these ID columns makes CInt throw InvalidCastException, which
            ' aborts the whole record, not just this field.
            fileLink.CityID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_CITY_ID))
            fileLink.TownshipID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TOWNSHIP_ID))
            fileLink.CountyID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_COUNTY_ID))
            fileLink.CountryID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_COUNTRY_ID))
            fileLink.StreetID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_STEREET_ID))
            fileLink.StateID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_STATE_ID))
            fileLink.Ward = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_WARD))
            fileLink.Dwelling = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DWELLING))
            ' If the column holds text, CInt parses it: "12" gives 12, but "12a" throws
            ' InvalidCastException.
            fileLink.Family = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FAMILY))
            fileLink.Street = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_STREET))
            fileLink.Relationship = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RELATIONSHIP))
            ' The "O/R" column lands in OslashR.
            fileLink.OslashR = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_OR))
            fileLink.MF = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MF))
            fileLink.FH = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FH))
            fileLink.Boards = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BOARDS))
            fileLink.Color = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_COLOR))
            fileLink.Farm = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FARM))
            fileLink.Sex = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SEX))
            fileLink.Age = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_AGE))
            fileLink.BMonth = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BMONTH))
            fileLink.MMonth = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MMONTH))
            fileLink.BYear = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BYEAR))
            fileLink.MYear = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MYEAR))
            fileLink.MSWd = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MSWD))
            fileLink.BirthPlace = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BIRTH_PLACE))
            fileLink.Father = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FATHER))
            fileLink.Mother = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MOTHER))
            fileLink.Tongue = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TONGUE))
            fileLink.FTongue = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FTONGUE))
            fileLink.MTongue = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MTONGUE))
            ' CBool on a text column accepts "True" and "False" or numeric text. Other words, such
            ' as "Yes", throw InvalidCastException.
            fileLink.English = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ENGLISH))
            fileLink.School = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SCHOOL))
            fileLink.SchoolNo = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SCHOOLNO))
            fileLink.Read = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_READ))
            fileLink.Write = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_WRITE))
            fileLink.ESWOA = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ESWOA))
            fileLink.Outofwork = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_OUTOFWORK))
            fileLink.Weeks = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_WEEKS))
            fileLink.Survivor = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SURVIVOR))
            fileLink.Blind = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BLIND))
            fileLink.Deaf = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DEAF))
            fileLink.Idiotic = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_IDIOTIC))
            fileLink.Insane = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_INSANE))
            fileLink.Disabled = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DISABLED))
            ' B and L receive the "#B" and "#L" columns as Integer.
            fileLink.B = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_B))
            fileLink.L = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_L))
            fileLink.YrImm = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_YRIMM))
            fileLink.Nat = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_NAT))
            fileLink.NYear = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_NYEAR))
            fileLink.InUS = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_INUS))
            fileLink.Remarks = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_REMARKS))
            fileLink.Health = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_HEALTH))
            fileLink.Real = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_REAL))
            fileLink.Pers = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PERS))
            fileLink.PensionerName = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PENSIONER_NAME))
            fileLink.VeteransWidow = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_VETERANS_WIDOW))
            fileLink.Disability = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DISABILITY))
            fileLink.Trade = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TRADE))
            fileLink.OccupationID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_OCCUATION_ID))
            fileLink.Industry = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_INDUSTRY))
            fileLink.Mining = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MINING))
            fileLink.Agriculture = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_AGRICULTURE))
            fileLink.Commerce = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_COMMERCE))
            fileLink.ManTrade = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MANTRADE))
            fileLink.Navigation = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_NAVIGATION))
            fileLink.Canals = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_CANALS))
            fileLink.Learned = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LEARNED))
            fileLink.Rank = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RANK))
            fileLink.Company = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_COMPANY))
            fileLink.RegVess = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_REG_VESS))
            fileLink.DateEnlist = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DATE_ENLIST))
            fileLink.DateDischarge = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DATA_DISCHARGE))
            fileLink.Length = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LENGTH))
            ' The range fields from here on take CInt values, rounded with ties to even when the
            ' column holds fractions.
            fileLink.Males16 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_16))
            fileLink.Under16 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_UNDER_16))
            fileLink.Females = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALS))
            fileLink.AllOthers = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ALL_OTHERS))
            fileLink.Slaves = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SLAVES))
            fileLink.Males_10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_10))
            fileLink.Males10_16 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_10_16))
            fileLink.Males16_18 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_16_18))
            fileLink.Males16_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_16_26))
            fileLink.Males26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_26_45))
            fileLink.Males45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MALES_45))
            fileLink.Females_10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALES_10))
            fileLink.Females10_16 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALES_10_16))
            fileLink.Females16_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALES_16_26))
            fileLink.Females26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALES_26_45))
            fileLink.Females45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FEMALES_45))
            fileLink.Under5 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_UNDER_5))
            ' The underscore-prefixed fields receive the digit-led range columns, for example
            ' "5-10" into _5_10.
            fileLink._5_10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_5_10))
            fileLink._10_15 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_10_15))
            fileLink._15_20 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_15_20))
            fileLink._20_30 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_20_30))
            ' This is the one Boolean among the Integer range fields; a nonzero value gives True.
            fileLink._21NoVote = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_21_NO_VOTE))
            fileLink._30_40 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_30_40))
            fileLink._40_50 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_40_50))
            fileLink._50_60 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_50_60))
            fileLink._60_70 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_60_70))
            fileLink._70_80 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_70_80))
            fileLink._80_90 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_80_90))
            fileLink._90_100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_90_100))
            fileLink._100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_100))
            fileLink.FUnder5 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FUNDER5))
            fileLink.F5_10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F5_10))
            fileLink.F10_15 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F10_15))
            fileLink.F15_20 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F15_20))
            fileLink.F20_30 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F20_30))
            fileLink.F30_40 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F30_40))
            fileLink.F40_50 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F40_50))
            fileLink.F50_60 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F50_60))
            fileLink.F60_70 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F60_70))
            fileLink.F70_80 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F70_80))
            fileLink.F80_90 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F80_90))
            fileLink.F90_100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F90_100))
            fileLink.F100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F100))
            fileLink.Slaves_10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_SLAVES_10))
            fileLink._10_24 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_10_24))
            fileLink._24_36 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_24_36))
            fileLink._36_55 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_36_55))
            fileLink._55_100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_55_100))
            fileLink.S100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_S100))
            fileLink.F10 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F10))
            fileLink.F10_24 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F10_24))
            fileLink.F24_36 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F24_36))
            fileLink.F36_55 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F36_55))
            fileLink.F55_100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_F55_100))
            fileLink.FS100 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FS100))
            ' Total is copied as stored, not summed from the range fields above, so it can differ
            ' from their sum.
            fileLink.Total = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TOTAL))
            fileLink.Aliens = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ALIENS))
            fileLink.MSlaves_14 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MSLAVES_14))
            fileLink.MSlaves14_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MSLAVES_14_26))
            fileLink.MSlaves26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MSLAVES_26_45))
            fileLink.MSlaves45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_MSLAVES_45))
            fileLink.FSlaves_14 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FSLAVES_14))
            fileLink.FSlaves14_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FSLAVES_14_26))
            fileLink.FSlaves26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FSLAVES_26_45))
            fileLink.FSlaves45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FSLAVES_45))
            fileLink.FCMales_14 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCMALES_14))
            fileLink.FCMales14_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCMALES_14_26))
            fileLink.FCMales26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCMALES_26_45))
            fileLink.FCMales45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCMALES_45))
            fileLink.FCFemales_14 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCFEMALES_14))
            fileLink.FCFemales14_26 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCFEMALES_14_26))
            fileLink.FCFemales26_45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCFEMALES_26_45))
            fileLink.FCFemales45 = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_FCFEMALES_45))
            fileLink.Reference = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_REFERENCE))
            fileLink.Description = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_DESCRIPTION))
            ' The p/s/d triplets are read in the same Land, Building, Railway, Total order as
            ' their constants.
            fileLink.Acres = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ACRES))
            fileLink.Rods = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RODS))
            fileLink.Poles = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_POLES))
            fileLink.Landp = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LAND_P))
            fileLink.Lands = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LAND_S))
            fileLink.Landd = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LAND_D))
            fileLink.Buildingp = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BUILDING_P))
            fileLink.Buildings = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BUILDING_S))
            fileLink.Buildingd = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_BUILDING_D))
            fileLink.Railwayp = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RAILWAY_P))
            fileLink.Railways = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RAILWAY_S))
            fileLink.Railwayd = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RAILWAY_D))
            fileLink.Totalp = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TOTAL_P))
            fileLink.Totals = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TOTAL_S))
            fileLink.Totald = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_TOTAL_D))
            fileLink.Observations = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ODBSERVATIONS))
            fileLink.ReligionID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_RELIGION_ID))
            ' "Line#" fills Line; a non-numeric value there throws just as it would in any other
            ' CInt field.
            fileLink.Line = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LINE))
            fileLink.Place1ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PLACE1_ID))
            fileLink.Place2ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PLACE2_ID))
            fileLink.Place3ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PLACE3_ID))
            fileLink.Place4ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PLACE4_ID))
            fileLink.Place5ID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_PLACE5_ID))
            fileLink.LocationID = CInt(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_LOCATION_ID))
            ' The Extra columns go through CStr, so a numeric Extra value arrives as text.
            fileLink.Extra11 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_11))
            fileLink.Extra12 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_12))
            fileLink.Extra13 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_13))
            fileLink.Extra14 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_14))
            fileLink.Extra15 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_15))
            fileLink.Extra16 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_16))
            fileLink.Extra17 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_17))
            fileLink.Extra18 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_18))
            fileLink.Extra19 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_19))
            fileLink.Extra20 = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_EXTRA_20))
            ' Entered follows the same CBool rules as the other flag fields.
            fileLink.Entered = CBool(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_ENTERED))
            ' A Date column passes through unchanged. A text column is parsed with the current
            ' culture, so the same text can give different dates on differently configured
            ' machines, or fail with InvalidCastException.
            fileLink.UpdateDate = CDate(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_UPDATE_DATE))
            fileLink.UpdatedBy = CStr(ds.Tables(0).Rows(0)(PEOPLEFILELINK_COL_UPDATED_BY))

            ' Returning the Structure as Object boxes it, so the caller receives a snapshot of the
            ' fields as filled here.
            Return fileLink

        Catch ex As System.Exception
            ' Passes the exception from the query, the row lookup or any conversion on to the
            ' caller. Nothing is logged or cleaned up here, and no partly filled structure
            ' escapes.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' A value type with public fields, declared inside CBLPeopleFileLink, so outside code refers
    ''' to it as CBLPeopleFileLink.PeopleFileLink. Assigning or passing it by value copies every
    ''' field, which matters given how many fields it has.
    ''' </summary>
    Public Structure PeopleFileLink
        ''' <summary>
        ''' ID holds the same value that was passed to PeoplePhotoFileGet, as read back from the
        ''' row.
        ''' </summary>
        Public ID As Integer
        Public PersonID As Integer
        Public DocumentID As Integer
        Public SurnameID As Integer
        Public GivenID As Integer
        ''' <summary>
        ''' Page through Year are String fields even when they hold numbers, so code that does
        ''' arithmetic on them must parse them first.
        ''' </summary>
        Public Page As String
        Public Day As String
        Public Month As String
        Public Year As String
        Public CityID As Integer
        Public TownshipID As Integer
        Public CountyID As Integer
        Public CountryID As Integer
        Public StreetID As Integer
        Public StateID As Integer
        Public Ward As String
        Public Dwelling As String
        Public Family As Integer
        Public Street As String
        Public Relationship As String
        ''' <summary>
        ''' OslashR holds the "O/R" column.
        ''' </summary>
        Public OslashR As String
        Public MF As String
        Public FH As String
        Public Boards As String
        Public Color As String
        Public Farm As String
        Public Sex As String
        Public Age As String
        Public BMonth As String
        Public MMonth As String
        Public BYear As String
        Public MYear As String
        Public MSWd As String
        Public BirthPlace As String
        Public Father As String
        Public Mother As String
        Public Tongue As String
        Public FTongue As String
        Public MTongue As String
        ''' <summary>
        ''' The Boolean fields default to False when a structure is created without being filled by
        ''' PeoplePhotoFileGet.
        ''' </summary>
        Public English As Boolean
        Public School As Boolean
        Public SchoolNo As Integer
        Public Read As Boolean
        Public Write As Boolean
        Public ESWOA As String
        Public Outofwork As Boolean
        Public Weeks As Integer
        Public Survivor As String
        Public Blind As Boolean
        Public Deaf As Boolean
        Public Idiotic As Boolean
        Public Insane As Boolean
        Public Disabled As Boolean
        ''' <summary>
        ''' B and L hold the "#B" and "#L" columns.
        ''' </summary>
        Public B As Integer
        Public L As Integer
        Public YrImm As Integer
        Public Nat As String
        Public NYear As Integer
        Public InUS As Integer
        Public Remarks As String
        Public Health As String
        Public Real As Integer
        Public Pers As Integer
        Public PensionerName As String
        Public VeteransWidow As String
        Public Disability As String
        Public Trade As String
        Public OccupationID As Integer
        Public Industry As String
        Public Mining As Boolean
        Public Agriculture As Boolean
        Public Commerce As Boolean
        Public ManTrade As Boolean
        Public Navigation As Boolean
        Public Canals As Boolean
        Public Learned As Boolean
        Public Rank As String
        Public Company As String
        Public RegVess As String
        Public DateEnlist As String
        Public DateDischarge As String
        Public Length As String
        Public Males16 As Integer
        Public Under16 As Integer
        Public Females As Integer
        Public AllOthers As Integer
        Public Slaves As Integer
        Public Males_10 As Integer
        Public Males10_16 As Integer
        Public Males16_18 As Integer
        Public Males16_26 As Integer
        Public Males26_45 As Integer
        Public Males45 As Integer
        Public Females_10 As Integer
        Public Females10_16 As Integer
        Public Females16_26 As Integer
        Public Females26_45 As Integer
        Public Females45 As Integer
        Public Under5 As Integer
        ''' <summary>
        ''' The underscore-prefixed range fields mirror column names that begin with a digit.
        ''' </summary>
        Public _5_10 As Integer
        Public _10_15 As Integer
        Public _15_20 As Integer
        Public _20_30 As Integer
        ''' <summary>
        ''' _21NoVote is a Boolean even though the fields around it are Integer.
        ''' </summary>
        Public _21NoVote As Boolean
        Public _30_40 As Integer
        Public _40_50 As Integer
        Public _50_60 As Integer
        Public _60_70 As Integer
        Public _70_80 As Integer
        Public _80_90 As Integer
        Public _90_100 As Integer
        Public _100 As Integer
        Public FUnder5 As Integer
        Public F5_10 As Integer
        Public F10_15 As Integer
        Public F15_20 As Integer
        Public F20_30 As Integer
        Public F30_40 As Integer
        Public F40_50 As Integer
        Public F50_60 As Integer
        Public F60_70 As Integer
        Public F70_80 As Integer
        Public F80_90 As Integer
        Public F90_100 As Integer
        Public F100 As Integer
        Public Slaves_10 As Integer
        Public _10_24 As Integer
        Public _24_36 As Integer
        Public _36_55 As Integer
        Public _55_100 As Integer
        Public S100 As Integer
        Public F10 As Integer
        Public F10_24 As Integer
        Public F24_36 As Integer
        Public F36_55 As Integer
        Public F55_100 As Integer
        Public FS100 As Integer
        ''' <summary>
        ''' Total is stored independently of the range fields and is never checked against them.
        ''' </summary>
        Public Total As Integer
        Public Aliens As Integer
        Public MSlaves_14 As Integer
        Public MSlaves14_26 As Integer
        Public MSlaves26_45 As Integer
        Public MSlaves45 As Integer
        Public FSlaves_14 As Integer
        Public FSlaves14_26 As Integer
        Public FSlaves26_45 As Integer
        Public FSlaves45 As Integer
        Public FCMales_14 As Integer
        Public FCMales14_26 As Integer
        Public FCMales26_45 As Integer
        Public FCMales45 As Integer
        Public FCFemales_14 As Integer
        Public FCFemales14_26 As Integer
        Public FCFemales26_45 As Integer
        Public FCFemales45 As Integer
        Public Reference As String
        Public Description As String
        Public Acres As Integer
        Public Rods As Integer
        Public Poles As Integer
        Public Landp As Integer
        Public Lands As Integer
        Public Landd As Integer
        Public Buildingp As Integer
        Public Buildings As Integer
        Public Buildingd As Integer
        Public Railwayp As Integer
        Public Railways As Integer
        Public Railwayd As Integer
        Public Totalp As Integer
        Public Totals As Integer
        Public Totald As Integer
        Public Observations As String
        Public ReligionID As Integer
        ''' <summary>
        ''' Line holds the "Line#" column.
        ''' </summary>
        Public Line As Integer
        Public Place1ID As Integer
        Public Place2ID As Integer
        Public Place3ID As Integer
        Public Place4ID As Integer
        Public Place5ID As Integer
        Public LocationID As Integer
        ''' <summary>
        ''' Extra11 through Extra20 are free text fields; in a structure not filled by
        ''' PeoplePhotoFileGet they are Nothing, not an empty string.
        ''' </summary>
        Public Extra11 As String
        Public Extra12 As String
        Public Extra13 As String
        Public Extra14 As String
        Public Extra15 As String
        Public Extra16 As String
        Public Extra17 As String
        Public Extra18 As String
        Public Extra19 As String
        Public Extra20 As String
        Public Entered As Boolean
        ''' <summary>
        ''' UpdateDate keeps the minimum Date value unless it is filled from the row; UpdatedBy is
        ''' read as text.
        ''' </summary>
        Public UpdateDate As Date
        Public UpdatedBy As String
    End Structure

End Class
