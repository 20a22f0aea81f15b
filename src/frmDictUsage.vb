' Finds every database record that refers to one entry of a lookup list and shows those records in
' a modal grid. ShowModal first calls CheckDictRecords. That method picks, by list kind, the
' table/column pairs that hold a key into the list. It runs one query per pair on the shared OleDb
' connection and turns each returned row into an ItemUse appended to mDictItems. ShowModal then
' either reports the entry as unused, or builds the caption with GetListName, binds the grid to
' mDictItems and opens the dialog. The order matters because both the empty test and the grid read
' mDictItems after CheckDictRecords has filled it.
Option Explicit On

Public Class frmDictUsage
    Const MODULE_NAME As String = "frmDictUseage"

    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Rows found by CheckDictRecords and bound to the grid. The collection is created once per
    ''' form instance and is only ever appended to, so a second ShowModal call on the same instance
    ''' adds to the rows of the first.
    ''' </summary>
    Private mDictItems As New ItemUseageCollection

    ''' <summary>
    ''' sItem is only the text shown to the user, while sItemID is the key that is searched for.
    ''' Example: ("Smith", 42, dmSurname) queries 18 table/column pairs for SurnameID = 42. If three
    ''' rows match, the label reads "Usage of 'Smith' (from List: Surnames): 3 occurrences" and the
    ''' dialog opens.
    ''' </summary>
    Public Sub ShowModal(ByVal sItem As String, ByVal sItemID As Integer, ByVal DictType As CBLDictionary.DictionaryModesEnum)
        ' check for a record
        CheckDictRecords(DictType, sItemID)

        ' Zero hits end here with a message box, and the form is never shown. This includes list
        ' kinds that have no tables configured, such as dmName or any mode not handled in
        ' CheckDictRecords.
        If mDictItems.Count = 0 Then
            MessageBox.Show(String.Format("'{0}' is not used.", sItem), "List item usage", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The count is the number of table/column hits, not of distinct records. A single row that
        ' refers to the entry through two columns is counted twice.
        labelUseage.Text = String.Format("Usage of '{0}' (from List: {1}): {2} occurrences", sItem, GetListName(DictType), mDictItems.Count)

        ' An empty data member binds the grid straight to the collection's items, so each ItemUse
        ' becomes one grid row.
        GridEX1.SetDataBinding(mDictItems, "")

        ' ShowDialog blocks until the form is closed, for example by btnExit, so ShowModal returns
        ' only after the user dismisses the list.
        Me.ShowDialog()

    End Sub
    ''' <summary>
    ''' Maps each list kind to the plural label used in the usage caption. Any kind without a case
    ''' yields "N/A". The label is for display only and plays no part in choosing which tables are
    ''' searched.
    ''' </summary>
    Public Function GetListName(ByVal DictRecordType As CBLDictionary.DictionaryModesEnum) As String
        Select Case DictRecordType
            Case CBLDictionary.DictionaryModesEnum.dmCities
                Return "Cities"
            Case CBLDictionary.DictionaryModesEnum.dmCountry
                Return "Countries"
            Case CBLDictionary.DictionaryModesEnum.dmCounty
                Return "Counties"
            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                Return "Districts"
            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                Return "Establishments"
            Case CBLDictionary.DictionaryModesEnum.dmFarm
                Return "Farms"
            Case CBLDictionary.DictionaryModesEnum.dmGiven
                Return "Given names"
            Case CBLDictionary.DictionaryModesEnum.dmName
                Return "Names"
            Case CBLDictionary.DictionaryModesEnum.dmNationality
                Return "Nationalities"
            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                Return "Occupations"
            Case CBLDictionary.DictionaryModesEnum.dmParish
                Return "Parishes"
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                Return "Places"
            Case CBLDictionary.DictionaryModesEnum.dmReligion
                Return "Religions"
            Case CBLDictionary.DictionaryModesEnum.dmRole
                Return "Roles"
            Case CBLDictionary.DictionaryModesEnum.dmState
                Return "States"
            Case CBLDictionary.DictionaryModesEnum.dmStreet
                Return "Streets"
            Case CBLDictionary.DictionaryModesEnum.dmSubject
                Return "Subjects"
            Case CBLDictionary.DictionaryModesEnum.dmSurname
                Return "Surnames"
            Case CBLDictionary.DictionaryModesEnum.dmTownship
                Return "Townships"
            Case CBLDictionary.DictionaryModesEnum.dmType
                Return "Building types"
            Case CBLDictionary.DictionaryModesEnum.dmVillage
                Return "Villages"
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                Return "Locations"
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                Return "Repositories"
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                Return "Events"
            Case CBLDictionary.DictionaryModesEnum.dmItemType
                Return "ItemTypes"
            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                Return "Media Types"
            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                Return "Relationships"
            Case Else
                Return "N/A"
        End Select
    End Function

    ''' <summary>
    ''' Works in two stages. First, the Select Case fills the parallel arrays sTables and sFields,
    ''' where index i names a table and the column in that table that stores the list key. Second,
    ''' each pair is queried in index order, and every returned row is mapped into an ItemUse and
    ''' added to mDictItems. Kinds without a case leave both arrays as Nothing, and then nothing is
    ''' queried.
    ''' </summary>
    Public Sub CheckDictRecords(ByVal DictRecordType As CBLDictionary.DictionaryModesEnum, ByVal DictRecordID As Integer)
        Dim sTables() As String, sFields() As String
        Dim iTable As Integer, dbcmd As OleDb.OleDbCommand
        Dim sTable As String, sField As String
        Dim drFiles As OleDb.OleDbDataReader, clsDoc As CBLDoc
        Dim Count As Integer

        ' get tables and fields to be checked for the List
        ' List is identified by DictMode enumeration 
        ' the field we'll be check is the field with the key to the List

        Select Case DictRecordType

            ' ** tblC

            Case CBLDictionary.DictionaryModesEnum.dmCities
                ' ReDim with an upper bound of 21 gives 22 slots, indices 0 through 21. The loop
                ' below runs to UBound(sTables) and reads sFields at the same index, so when a
                ' pair is added, both ReDim bounds must grow together and every slot must be
                ' filled.
                ReDim sTables(21) : ReDim sFields(21)

                sTables(0) = "tblDocuments" : sFields(0) = "CityID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "CityID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "CityID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "CityID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "CityID"
                sTables(5) = "tblPeopleFileLinkAllCensus" : sFields(5) = "CityID"
                sTables(6) = "tblPeopleFileLinkCensusSubst" : sFields(6) = "CityID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "CityID"
                ' A table can appear several times with different columns, and each pair becomes
                ' its own query. A tblPeopleFileLinkDocument row whose CityID and City_FatherID
                ' both equal the key therefore yields two grid rows.
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "City_MatherID"
                sTables(9) = "tblPeopleFileLinkDocument" : sFields(9) = "City_FatherID"
                sTables(10) = "tblPeopleFileLinkDocument" : sFields(10) = "City_3ID"
                sTables(11) = "tblPeopleFileLinkDocument" : sFields(11) = "City_2ID"
                sTables(12) = "tblPeopleFileLinkFORCensus" : sFields(12) = "CityID"
                sTables(13) = "tblPeopleFileLinkFRCensus" : sFields(13) = "CityID"
                sTables(14) = "tblPeopleFileLinkUSCensus" : sFields(14) = "CityID"
                sTables(15) = "tblPeopleFileLinkUSCensus_A" : sFields(15) = "CityID"
                sTables(16) = "tblPeopleFileLinkUSCensus_B" : sFields(16) = "CityID"
                sTables(17) = "tblPeopleFileLinkUSCensus_C" : sFields(17) = "CityID"
                sTables(18) = "tblPeopleFileLinkUSCensus_C" : sFields(18) = "Town1ID"
                sTables(19) = "tblPeopleFileLinkUSCensus_C" : sFields(19) = "Town2ID"
                sTables(20) = "tblPeopleFileLinkUSCensus_D" : sFields(20) = "CityID"
                sTables(21) = "tblSource" : sFields(21) = "CityID"

                ' ** tblCrountry

            Case CBLDictionary.DictionaryModesEnum.dmCountry
                ReDim sTables(10) : ReDim sFields(10)

                sTables(0) = "tblDocuments" : sFields(0) = "CountryID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "CountryID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "CountryID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "CountryID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "CountryID"
                sTables(5) = "tblPeopleFileLinkCensusSubst" : sFields(5) = "CountryID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "CountryID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "Country_MatherID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "Country_FatherID"
                sTables(9) = "tblPeopleFileLinkDocument" : sFields(9) = "Country_2ID"
                sTables(10) = "tblSource" : sFields(10) = "CountryID"
                ' ** tblcounty

            Case CBLDictionary.DictionaryModesEnum.dmCounty
                ReDim sTables(10) : ReDim sFields(10)

                sTables(0) = "tblDocuments" : sFields(0) = "CountyID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "CountyID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "CountyID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "CountyID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "CountyID"
                sTables(5) = "tblPeopleFileLinkCensusSubst" : sFields(5) = "CountyID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "CountyID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "County_MatherID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "County_FatherID"
                sTables(9) = "tblPeopleFileLinkUSCensus_C" : sFields(9) = "County1ID"
                sTables(10) = "tblPeopleFileLinkUSCensus_C" : sFields(10) = "County2ID"
                ' ** tblDistrict

            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                ReDim sTables(5) : ReDim sFields(5)

                sTables(0) = "tblDocuments" : sFields(0) = "DistrictID"
                ' For districts, five of the six pairs are different columns of tblDocuments, so a
                ' single document can match up to five times.
                sTables(1) = "tblDocuments" : sFields(1) = "RegDID"
                sTables(2) = "tblDocuments" : sFields(2) = "SubRDID"
                sTables(3) = "tblDocuments" : sFields(3) = "Place1ID"
                sTables(4) = "tblDocuments" : sFields(4) = "Place2ID"
                sTables(5) = "tblPeopleFileLinkCensusSubst" : sFields(5) = "DistrictID"

                ' ** tblEstablishment

            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                ReDim sTables(2) : ReDim sFields(2)

                ' These three tables get their own query and row mapping below. That mapping reads
                ' PersonID, DocumentID and Company rather than surname and given name.
                sTables(0) = "tblPeopleFileLinkCANCensus_A" : sFields(0) = "KindEstab"
                sTables(1) = "tblPeopleFileLinkUSCensus_B" : sFields(1) = "EstablishmentID"
                sTables(2) = "tblPeopleFileLinkUSCensus_E" : sFields(2) = "BusinessID"

                ' ** tblFarm

            Case CBLDictionary.DictionaryModesEnum.dmFarm
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblDocuments" : sFields(0) = "FarmID"

                ' ** the four name Lists:

            Case CBLDictionary.DictionaryModesEnum.dmGiven
                ' There are 19 pairs here. tblPeopleFileLinkFORCensus appears twice, once for
                ' GivenID and once for MaidenNameID, so a given name stored as a maiden name is
                ' found as well.
                ReDim sTables(18) : ReDim sFields(18)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "GivenID"
                sTables(1) = "tblBusinessPhotoLink" : sFields(1) = "GivenID"
                sTables(2) = "tblPeoplePhotoLink" : sFields(2) = "GivenID"
                sTables(3) = "tblPeopleFileLink" : sFields(3) = "GivenID"
                sTables(4) = "tblPeopleFileLinkAllCensus" : sFields(4) = "GivenID"
                sTables(5) = "tblPeopleFileLinkCANCensus" : sFields(5) = "GivenID"
                sTables(6) = "tblPeopleFileLinkCANCensus_A" : sFields(6) = "GivenID"
                sTables(7) = "tblPeopleFileLinkCensusSubst" : sFields(7) = "GivenID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "GivenID"
                sTables(9) = "tblPeopleFileLinkFORCensus" : sFields(9) = "GivenID"
                sTables(10) = "tblPeopleFileLinkFRCensus" : sFields(10) = "GivenID"
                sTables(11) = "tblPeopleFileLinkUKCensus" : sFields(11) = "GivenID"
                sTables(12) = "tblPeopleFileLinkUSCensus" : sFields(12) = "GivenID"
                sTables(13) = "tblPeopleFileLinkUSCensus_A" : sFields(13) = "GivenID"
                sTables(14) = "tblPeopleFileLinkUSCensus_B" : sFields(14) = "GivenID"
                sTables(15) = "tblPeopleFileLinkUSCensus_C" : sFields(15) = "GivenID"
                sTables(16) = "tblPeopleFileLinkUSCensus_D" : sFields(16) = "GivenID"
                sTables(17) = "tblPeopleFileLinkUSCensus_E" : sFields(17) = "GivenID"
                sTables(18) = "tblPeopleFileLinkFORCensus" : sFields(18) = "MaidenNameID"

            ' No arrays are set for this kind, so sTables stays Nothing, no query runs and
            ' ShowModal reports the item as unused.
            Case CBLDictionary.DictionaryModesEnum.dmName

            Case CBLDictionary.DictionaryModesEnum.dmNationality
                ReDim sTables(3) : ReDim sFields(3)

                sTables(0) = "tblPeopleFileLinkCANCensus" : sFields(0) = "NationalityID"
                sTables(1) = "tblPeopleFileLinkDocument" : sFields(1) = "NationalityID"
                sTables(2) = "tblPeopleFileLinkFORCensus" : sFields(2) = "NationalityID"
                sTables(3) = "tblPeopleFileLinkFRCensus" : sFields(3) = "Nationality"

            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                ReDim sTables(16) : ReDim sFields(16)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "OccupationID"
                sTables(1) = "tblPeopleFileLinkAllCensus" : sFields(1) = "OccupationID"
                sTables(2) = "tblPeopleFileLinkCANCensus" : sFields(2) = "OccupationID"
                sTables(3) = "tblPeopleFileLinkCANCensus" : sFields(3) = "Occupation1935ID"
                sTables(4) = "tblPeopleFileLinkCensusSubst" : sFields(4) = "OccupationID"
                sTables(5) = "tblPeopleFileLinkDocument" : sFields(5) = "OccupationID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "Occupation_MotherID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "Occupation_FatherID"
                sTables(8) = "tblPeopleFileLinkFORCensus" : sFields(8) = "OccupationID"
                sTables(9) = "tblPeopleFileLinkFRCensus" : sFields(9) = "OccupationID"
                sTables(10) = "tblPeopleFileLinkUKCensus" : sFields(10) = "OccupationID"
                sTables(11) = "tblPeopleFileLinkUSCensus" : sFields(11) = "OccupationID"
                sTables(12) = "tblPeopleFileLinkUSCensus_A" : sFields(12) = "OccupationID"
                sTables(13) = "tblPeopleFileLinkUSCensus_B" : sFields(13) = "OccupationID"
                sTables(14) = "tblPeopleFileLinkUSCensus_C" : sFields(14) = "OccupationID"
                sTables(15) = "tblPeopleFileLinkUSCensus_C" : sFields(15) = "UsualOccID"
                sTables(16) = "tblPeopleFileLinkUSCensus_D" : sFields(16) = "OccupationID"

            Case CBLDictionary.DictionaryModesEnum.dmParish
                ReDim sTables(9) : ReDim sFields(9)

                sTables(0) = "tblDocuments" : sFields(0) = "ParishID"
                sTables(1) = "tblDocuments" : sFields(1) = "ParishSubID"
                sTables(2) = "tblBusinessFileLink" : sFields(2) = "ParishID"
                sTables(3) = "tblBusinessPhotoLink" : sFields(3) = "ParishID"
                sTables(4) = "tblPeoplePhotoLink" : sFields(4) = "ParishID"
                sTables(5) = "tblPeopleFileLinkCensusSubst" : sFields(5) = "ParishID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "ParishID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "Parish_MatherID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "Parish_FatherID"
                sTables(9) = "tblPeopleFileLinkFORCensus" : sFields(9) = "ParishID"

            Case CBLDictionary.DictionaryModesEnum.dmPlace
                ReDim sTables(8) : ReDim sFields(8)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "PlaceID"
                sTables(1) = "tblBusinessPhotoLink" : sFields(1) = "PlaceID"
                sTables(2) = "tblPeoplePhotoLink" : sFields(2) = "PlaceID"
                sTables(3) = "tblPeopleFileLinkDocument" : sFields(3) = "PlaceID"
                sTables(4) = "tblPeopleFileLinkDocument" : sFields(4) = "BurialID"
                sTables(5) = "tblPeopleFileLinkDocument" : sFields(5) = "CourtID"
                sTables(6) = "tblPeopleFileLinkUSCensus_C" : sFields(6) = "PlaceID"
                sTables(7) = "tblPeopleFileLinkCensusSubst" : sFields(7) = "PlaceNameID"
                sTables(8) = "tblPeopleFileLinkUKCensus" : sFields(8) = "LocationID"

            Case CBLDictionary.DictionaryModesEnum.dmReligion
                ReDim sTables(11) : ReDim sFields(11)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "ReligionID"
                sTables(1) = "tblPeopleFileLinkAllCensus" : sFields(1) = "ReligionID"
                sTables(2) = "tblPeopleFileLinkCANCensus" : sFields(2) = "ReligionID"
                sTables(3) = "tblPeopleFileLinkCANCensus_A" : sFields(3) = "ChurchReligionID"
                sTables(4) = "tblPeopleFileLinkCANCensus_A" : sFields(4) = "SunSchoolReligionID"
                sTables(5) = "tblPeopleFileLinkFORCensus" : sFields(5) = "ReligionID"
                sTables(6) = "tblPeopleFileLinkFRCensus" : sFields(6) = "ReligionID"
                sTables(7) = "tblPeopleFileLinkUSCensus" : sFields(7) = "ReligionID"
                sTables(8) = "tblPeopleFileLinkUSCensus_A" : sFields(8) = "ReligionID"
                sTables(9) = "tblPeopleFileLinkUSCensus_B" : sFields(9) = "ReligionID"
                sTables(10) = "tblPeopleFileLinkUSCensus_C" : sFields(10) = "ReligionID"
                sTables(11) = "tblPeopleFileLinkUSCensus_D" : sFields(11) = "ReligionID"

            Case CBLDictionary.DictionaryModesEnum.dmRole
                ReDim sTables(4) : ReDim sFields(4)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "RoleID"
                sTables(1) = "tblBusinessPhotoLink" : sFields(1) = "RoleID"
                sTables(2) = "tblPeoplePhotoLink" : sFields(2) = "RoleID"
                sTables(3) = "tblPeopleFileLinkCensusSubst" : sFields(3) = "RoleID"
                sTables(4) = "tblPeopleFileLinkDocument" : sFields(4) = "RoleID"

            Case CBLDictionary.DictionaryModesEnum.dmState
                ReDim sTables(11) : ReDim sFields(11)

                sTables(0) = "tblDocuments" : sFields(0) = "StateID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "StateID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "StateID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "StateID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "StateID"
                sTables(5) = "tblPeopleFileLinkCensusSubst" : sFields(5) = "StateID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "StateID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "State_MatherID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "State_FatherID"
                sTables(9) = "tblPeopleFileLinkUSCensus_C" : sFields(9) = "State1ID"
                sTables(10) = "tblPeopleFileLinkUSCensus_C" : sFields(10) = "State2ID"
                sTables(11) = "tblSource" : sFields(11) = "StateID"

            Case CBLDictionary.DictionaryModesEnum.dmStreet
                ReDim sTables(17) : ReDim sFields(17)

                sTables(0) = "tblDocuments" : sFields(0) = "StreetID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "StreetID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "StreetID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "StreetID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "StreetID"
                sTables(5) = "tblPeopleFileLinkAllCensus" : sFields(5) = "StreetID"
                sTables(6) = "tblPeopleFileLinkCANCensus" : sFields(6) = "StreetID"
                sTables(7) = "tblPeopleFileLinkCensusSubst" : sFields(7) = "StreetID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "StreetID"
                sTables(9) = "tblPeopleFileLinkFORCensus" : sFields(9) = "StreetID"
                sTables(10) = "tblPeopleFileLinkFRCensus" : sFields(10) = "StreetID"
                sTables(11) = "tblPeopleFileLinkUSCensus" : sFields(11) = "StreetID"
                sTables(12) = "tblPeopleFileLinkUSCensus_A" : sFields(12) = "StreetID"
                sTables(13) = "tblPeopleFileLinkUSCensus_B" : sFields(13) = "StreetID"
                sTables(14) = "tblPeopleFileLinkUSCensus_C" : sFields(14) = "StreetID"
                sTables(15) = "tblPeopleFileLinkUSCensus_D" : sFields(15) = "StreetID"
                sTables(16) = "tblPeopleFileLinkDocument" : sFields(16) = "Street_MatherID"
                sTables(17) = "tblPeopleFileLinkDocument" : sFields(17) = "Street_FatherID"

            Case CBLDictionary.DictionaryModesEnum.dmSubject
                ReDim sTables(0) : ReDim sFields(0)

                ' Subjects are looked up only in tblPhotoFiles, so every hit for this list is
                ' mapped as an "Image" row.
                sTables(0) = "tblPhotoFiles" : sFields(0) = "SubjectID"

            Case CBLDictionary.DictionaryModesEnum.dmSurname
                ReDim sTables(17) : ReDim sFields(17)

                sTables(0) = "tblBusinessFileLink" : sFields(0) = "SurnameID"
                sTables(1) = "tblBusinessPhotoLink" : sFields(1) = "SurnameID"
                sTables(2) = "tblPeoplePhotoLink" : sFields(2) = "SurnameID"
                sTables(3) = "tblPeopleFileLink" : sFields(3) = "SurnameID"
                sTables(4) = "tblPeopleFileLinkAllCensus" : sFields(4) = "SurnameID"
                sTables(5) = "tblPeopleFileLinkCANCensus" : sFields(5) = "SurnameID"
                sTables(6) = "tblPeopleFileLinkCANCensus_A" : sFields(6) = "SurnameID"
                sTables(7) = "tblPeopleFileLinkCensusSubst" : sFields(7) = "SurnameID"
                sTables(8) = "tblPeopleFileLinkDocument" : sFields(8) = "SurnameID"
                sTables(9) = "tblPeopleFileLinkFORCensus" : sFields(9) = "SurnameID"
                sTables(10) = "tblPeopleFileLinkFRCensus" : sFields(10) = "SurnameID"
                sTables(11) = "tblPeopleFileLinkUKCensus" : sFields(11) = "SurnameID"
                sTables(12) = "tblPeopleFileLinkUSCensus" : sFields(12) = "SurnameID"
                sTables(13) = "tblPeopleFileLinkUSCensus_A" : sFields(13) = "SurnameID"
                sTables(14) = "tblPeopleFileLinkUSCensus_B" : sFields(14) = "SurnameID"
                sTables(15) = "tblPeopleFileLinkUSCensus_C" : sFields(15) = "SurnameID"
                sTables(16) = "tblPeopleFileLinkUSCensus_D" : sFields(16) = "SurnameID"
                sTables(17) = "tblPeopleFileLinkUSCensus_E" : sFields(17) = "SurnameID"

                ' ** tblTownship

            Case CBLDictionary.DictionaryModesEnum.dmTownship
                ReDim sTables(8) : ReDim sFields(8)

                sTables(0) = "tblDocuments" : sFields(0) = "TownshipID"
                sTables(1) = "tblBusinessFileLink" : sFields(1) = "TownshipID"
                sTables(2) = "tblBusinessPhotoLink" : sFields(2) = "TownshipID"
                sTables(3) = "tblPeoplePhotoLink" : sFields(3) = "TownshipID"
                sTables(4) = "tblPeopleFileLink" : sFields(4) = "TownshipID"
                sTables(5) = "tblPeopleFileLinkDocument" : sFields(5) = "TownShipID"
                sTables(6) = "tblPeopleFileLinkDocument" : sFields(6) = "TownShip_MatherID"
                sTables(7) = "tblPeopleFileLinkDocument" : sFields(7) = "TownShip_FatherID"
                sTables(8) = "tblPeopleFileLinkCensusSubst" : sFields(8) = "TownlandID"

            Case CBLDictionary.DictionaryModesEnum.dmType
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblDocuments" : sFields(0) = "TypeID"

            Case CBLDictionary.DictionaryModesEnum.dmVillage
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblDocuments" : sFields(0) = "VillageID"

            Case CBLDictionary.DictionaryModesEnum.dmLocation
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblSource" : sFields(0) = "IDLR"

                ' for tblD and tblP the RecordID to the List is IDAR
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                ReDim sTables(2) : ReDim sFields(2)

                ' tblSource holds the repository key in IDAR, while the other two tables use
                ' RepositoryID. For tblDocuments, the query below compares RepositoryID against a
                ' quoted value rather than a bare number.
                sTables(0) = "tblSource" : sFields(0) = "IDAR"
                sTables(1) = "tblPhotoFiles" : sFields(1) = "RepositoryID"
                sTables(2) = "tblDocuments" : sFields(2) = "RepositoryID"

                ' ** the four code Lists:

            Case CBLDictionary.DictionaryModesEnum.dmEvent
                ReDim sTables(1) : ReDim sFields(1)

                sTables(0) = "tblDocuments" : sFields(0) = "EventID"
                sTables(1) = "tblPhotoFiles" : sFields(1) = "EventID"

            Case CBLDictionary.DictionaryModesEnum.dmItemType
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblSource" : sFields(0) = "ItemTypeID"

            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                ReDim sTables(0) : ReDim sFields(0)

                sTables(0) = "tblSource" : sFields(0) = "MediaTypeID"

            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                ReDim sTables(5) : ReDim sFields(5)

                sTables(0) = "tblPeopleFileLinkUSCensus_C" : sFields(0) = "RelationID"
                sTables(1) = "tblPeopleFileLinkUSCensus_D" : sFields(1) = "RelationID"
                sTables(2) = "tblPeopleFileLinkUKCensus" : sFields(2) = "RelationID"
                sTables(3) = "tblPeopleFileLinkFRCensus" : sFields(3) = "RelationID"
                sTables(4) = "tblPeopleFileLinkFORCensus" : sFields(4) = "RelationID"
                sTables(5) = "tblPeopleFileLinkCANCensus" : sFields(5) = "RelationID"

            ' Leaving both arrays unassigned here is what the Nothing check after the Select
            ' relies on to skip all querying.
            Case Else
                ' can't use List
                ' nop
        End Select

        ' sTables is non-Nothing only when one of the cases above ran ReDim, so this test is the
        ' only guard between an unknown list kind and the query loop.
        If Not sTables Is Nothing Then
            dbcmd = New OleDb.OleDbCommand
            ' Every query reuses this one command on the connection held by gclsDAClooz, and only
            ' CommandText changes per pair. The code never opens the connection, so it must
            ' already be open when ExecuteReader runs.
            dbcmd.Connection = gclsDAClooz.Connection
            ' One CBLDoc instance serves the per-row document-type lookups in the business and
            ' census branches of the mapping below.
            clsDoc = New CBLDoc
            ' There is no Catch. A failing query or a missing column name propagates to the caller
            ' once the Finally block has closed the reader, and any rows added before the failure
            ' stay in mDictItems.
            Try

            For iTable = 0 To UBound(sTables)
                sField = sFields(iTable)
                sTable = sTables(iTable)

                ' The query shape depends on the table. Each branch selects the table's own
                ' columns plus the joined columns that the matching mapping branch further down
                ' reads by name, so a branch here and its counterpart there must be changed
                ' together.
                Select Case sTable
                    Case "tblPhotoFiles"
                        ' No join is needed, because the photo name, file type, year and
                        ' description that the mapping reads come from tblPhotoFiles itself.
                        dbcmd.CommandText = String.Format("SELECT * FROM {0} WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case "tblPeoplePhotoLink"
                        ' Left joins keep a link row even when its document type, surname, given
                        ' name or photo is missing. Those joined columns come back as DBNull and
                        ' become empty strings through ToString in the mapping.
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblPhotoFiles.PhotoFile, tblDocumentType.DocumentType, tblSurname.Surname, tblGiven.AlternateGiven FROM ((({0} LEFT JOIN tblDocumentType ON {0}.DocumentTypeID=tblDocumentType.DocumentTypeID) LEFT JOIN tblSurname ON {0}.SurnameID=tblSurname.SurnameID) LEFT JOIN tblGiven ON {0}.GivenID=tblGiven.GivenID) LEFT JOIN tblPhotoFiles ON {0}.PhotoFileID=tblPhotoFiles.PhotoFileID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case "tblSource"
                        ' Names are bracketed and the key is inserted as a bare number. With
                        ' DictRecordID = 7 and field IDAR, the filter reads [tblSource].[IDAR] =
                        ' 7.
                        dbcmd.CommandText = String.Format("SELECT [{0}].*, tblDocumentType.DocumentType FROM {0} LEFT JOIN tblDocumentType ON [{0}].[DocumentTypeID]=[tblDocumentType].[DocumentTypeID] WHERE [{0}].[{1}] = {2} ORDER BY [{0}].[{1}]", sTable, sField, DictRecordID)
                    Case "tblDocuments"
                        ' RepositoryID is the only tblDocuments column compared against a quoted
                        ' value. With key 7 the filter reads [tblDocuments].[RepositoryID] = "7",
                        ' while every other column gets the bare number.
                        If sField = "RepositoryID" Then
                            dbcmd.CommandText = String.Format("SELECT [{0}].*, tblDocumentType.DocumentType, tblET.EventType FROM ({0} LEFT JOIN tblDocumentType ON [{0}].[DocumentTypeID]=[tblDocumentType].[DocumentTypeID]) LEFT JOIN tblET ON [{0}].[EventID]=[tblET].[IDET] WHERE [{0}].[{1}] = ""{2}"" ORDER BY [{0}].[{1}]", sTable, sField, DictRecordID)
                        Else
                            ' The join to tblET on EventID = IDET supplies EventType, which the
                            ' document mapping puts in front of the description.
                            dbcmd.CommandText = String.Format("SELECT [{0}].*, tblDocumentType.DocumentType, tblET.EventType FROM ({0} LEFT JOIN tblDocumentType ON [{0}].[DocumentTypeID]=[tblDocumentType].[DocumentTypeID]) LEFT JOIN tblET ON [{0}].[EventID]=[tblET].[IDET] WHERE [{0}].[{1}] = {2} ORDER BY [{0}].[{1}]", sTable, sField, DictRecordID)
                        End If
                    Case "tblBusinessPhotoLink"
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblPhotoFiles.PhotoFile FROM {0} LEFT JOIN tblPhotoFiles ON {0}.PhotoFileID=tblPhotoFiles.PhotoFileID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case "tblBusinessFileLink"
                        ' The join to tblDocuments through DocumentID supplies PersonalFileID,
                        ' which is shown as the PFN of a business detail row.
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblDocuments.PersonalFileID FROM {0} LEFT JOIN tblDocuments ON {0}.DocumentID=tblDocuments.DocumentID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_E"
                        ' These tables join only tblDocuments. Their document type is looked up
                        ' per row through clsDoc in the mapping instead of through a join.
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblDocuments.PersonalFileID  FROM {0} LEFT JOIN tblDocuments ON {0}.DocumentID=tblDocuments.DocumentID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case "tblPeopleFileLinkUKCensus"
                        ' Same joins as the default query below, with tblDocuments.Year added to
                        ' the selected columns.
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblDocuments.PersonalFileID, tblDocuments.Year, tblDocumentType.DocumentType, tblSurname.Surname, tblGiven.AlternateGiven FROM ((({0} LEFT JOIN tblDocumentType ON {0}.DocumentTypeID=tblDocumentType.DocumentTypeID) LEFT JOIN tblSurname ON {0}.SurnameID=tblSurname.SurnameID) LEFT JOIN tblGiven ON {0}.GivenID=tblGiven.GivenID) LEFT JOIN tblDocuments ON {0}.DocumentID=tblDocuments.DocumentID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                    Case Else
                        ' The default covers the remaining people link tables. It joins document
                        ' type, surname, given name and the owning document's PersonalFileID,
                        ' which the generic FileLink mapping reads.
                        dbcmd.CommandText = String.Format("SELECT {0}.*, tblDocuments.PersonalFileID, tblDocumentType.DocumentType, tblSurname.Surname, tblGiven.AlternateGiven FROM ((({0} LEFT JOIN tblDocumentType ON {0}.DocumentTypeID=tblDocumentType.DocumentTypeID) LEFT JOIN tblSurname ON {0}.SurnameID=tblSurname.SurnameID) LEFT JOIN tblGiven ON {0}.GivenID=tblGiven.GivenID) LEFT JOIN tblDocuments ON {0}.DocumentID=tblDocuments.DocumentID WHERE {0}.{1} = {2} ORDER BY {0}.{1}", sTable, sField, DictRecordID)
                End Select

                ' An OleDb connection can have only one open data reader at a time, so any reader
                ' left open from the previous pair is closed before the next ExecuteReader.
                If Not drFiles Is Nothing AndAlso Not drFiles.IsClosed() Then drFiles.Close()
                drFiles = dbcmd.ExecuteReader

                ' Tables with no matching rows skip the mapping entirely.
                If drFiles.HasRows Then
                    Count += drFiles.RecordsAffected
                    While drFiles.Read
                        ' Declared inside the loop, so each pass creates a new ItemUse and every
                        ' Add receives a distinct object.
                        Dim dictUsed As New ItemUse

                        ' Each branch sets the six values an item carries: ID, PFN, DocType, Year,
                        ' TableType and Description, taken from columns that the query for the
                        ' same table selected.
                        Select Case sTable
                            Case "tblPhotoFiles"
                                With dictUsed
                                    .ID = drFiles.Item("PhotoFileID").ToString
                                    .PFN = drFiles.Item("PhotoFile").ToString
                                    .DocType = drFiles.Item("FileType").ToString
                                    .Year = drFiles.Item("Year").ToString
                                    .TableType = "Image"
                                    .Description = drFiles.Item("Description").ToString
                                End With
                            Case "tblSource"
                                With dictUsed
                                    .ID = drFiles.Item("SourceID").ToString
                                    .PFN = ""
                                    .DocType = drFiles.Item("DocumentType").ToString
                                    .Year = drFiles.Item("Year").ToString
                                    .TableType = "Source"
                                    .Description = drFiles.Item("SourceTitle").ToString
                                End With
                            Case "tblDocuments"
                                With dictUsed
                                    .ID = drFiles.Item("DocumentID").ToString
                                    .PFN = drFiles.Item("PersonalFileID").ToString
                                    .DocType = drFiles.Item("DocumentType").ToString
                                    .Year = drFiles.Item("Year").ToString
                                    .TableType = "Document"
                                    ' Event type and description are joined with "; ". Example:
                                    ' "Marriage; Parish register". A document without an event
                                    ' gives "; Parish register", because the DBNull event type
                                    ' becomes an empty string.
                                    .Description = drFiles.Item("EventType").ToString & "; " & drFiles.Item("Description").ToString
                                End With
                            Case "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_E"
                                With dictUsed
                                    Dim iPersonID As Integer, iDocID As Integer
                                    ' A null PersonID becomes 0, which the test below then treats
                                    ' as a person detail.
                                    iPersonID = IIf(IsDBNull(drFiles.Item("PersonID")), 0, drFiles.Item("PersonID"))
                                    .ID = drFiles.Item("ID").ToString
                                    .PFN = drFiles.Item("PersonalFileID").ToString
                                    iDocID = IIf(IsDBNull(drFiles.Item("DocumentID")), 0, drFiles.Item("DocumentID"))
                                    ' The document type is not joined here. DocumentID, or 0 when
                                    ' null, is passed to DocumentGetType, and that result goes to
                                    ' GetDocTypeName. Both calls use gclsDAClooz and are made once
                                    ' per row.
                                    .DocType = clsDoc.GetDocTypeName(clsDoc.DocumentGetType(iDocID, gclsDAClooz), gclsDAClooz)
                                    .Year = drFiles.Item("Year").ToString
                                    ' A PersonID of 0 or more, including a null turned into 0,
                                    ' marks a person detail, while a negative one such as -1 marks
                                    ' a business detail. Both kinds take Company as the
                                    ' description and differ only in TableType.
                                    If iPersonID > -1 Then
                                        ' it's a Detail
                                        .TableType = "Detail"
                                        .Description = drFiles.Item("Company").ToString
                                    Else
                                        ' it's a business detail
                                        .TableType = "Bus. Detail"
                                        .Description = drFiles.Item("Company").ToString
                                    End If
                                End With
                            Case "tblBusinessFileLink"
                                With dictUsed
                                    Dim iDocID As Integer
                                    .ID = drFiles.Item("ID").ToString
                                    .PFN = drFiles.Item("PersonalFileID").ToString
                                    ' Same null-to-0 handling and CBLDoc type lookup as the census
                                    ' branch above, with AKA used as the description.
                                    iDocID = IIf(IsDBNull(drFiles.Item("DocumentID")), 0, drFiles.Item("DocumentID"))
                                    .DocType = clsDoc.GetDocTypeName(clsDoc.DocumentGetType(iDocID, gclsDAClooz), gclsDAClooz)
                                    .Year = drFiles.Item("Year").ToString
                                    .TableType = "Detail"
                                    .Description = drFiles.Item("AKA").ToString
                                End With
                            Case "tblBusinessPhotoLink"
                                With dictUsed
                                    Dim iPhotoID As Integer
                                    .ID = drFiles.Item("ID").ToString
                                    ' PFN here holds the joined photo file name rather than a
                                    ' personal file id.
                                    .PFN = drFiles.Item("PhotoFile").ToString
                                    iPhotoID = IIf(IsDBNull(drFiles.Item("PhotoFileID")), 0, drFiles.Item("PhotoFileID"))
                                    .DocType = "Image"
                                    .Year = ""
                                    .TableType = "Bus. Image Link"
                                    .Description = drFiles.Item("Name").ToString
                                End With
                            Case "tblPeoplePhotoLink"
                                With dictUsed
                                    Dim iPhotoID As Integer
                                    .ID = drFiles.Item("ID").ToString
                                    .PFN = drFiles.Item("PhotoFile").ToString
                                    iPhotoID = IIf(IsDBNull(drFiles.Item("PhotoFileID")), 0, drFiles.Item("PhotoFileID"))
                                    .DocType = "Image"
                                    .Year = ""
                                    .TableType = "Image Link"
                                    .Description = drFiles.Item("Name").ToString
                                End With
                            Case "tblPeopleFileLinkUKCensus"
                                With dictUsed
                                    .ID = drFiles.Item("ID").ToString
                                    .PFN = drFiles.Item("PersonalFileID").ToString
                                    .DocType = drFiles.Item("DocumentType").ToString
                                    .Year = drFiles.Item("Year").ToString
                                    .TableType = "Detail"
                                    ' Description reads "Surname, Given", for example "Smith,
                                    ' John". If both joins found nothing, it is just ", ".
                                    .Description = drFiles.Item("Surname").ToString & ", " & drFiles.Item("AlternateGiven").ToString
                                End With
                            Case Else
                                ' most
                                If sTable.Contains("FileLink") Then
                                    With dictUsed
                                        .ID = drFiles.Item("ID").ToString
                                        .PFN = drFiles.Item("PersonalFileID").ToString
                                        .DocType = drFiles.Item("DocumentType").ToString
                                        .Year = drFiles.Item("Year").ToString
                                        .TableType = "Detail"
                                        .Description = drFiles.Item("Surname").ToString & ", " & drFiles.Item("AlternateGiven").ToString
                                    End With
                                End If
                        End Select
                        ' The item is added whichever mapping branch ran, so the grid shows one
                        ' row per matching row per table/column pair.
                        mDictItems.Add(dictUsed)
                    End While
                End If
                ' Closing after each table lets the next pass execute a new reader on the same
                ' connection.
                If Not drFiles Is Nothing AndAlso Not drFiles.IsClosed() Then drFiles.Close()
            Next
            Finally
            ' If an exception leaves the reader open, it is closed here before the error leaves
            ' the method.
            If Not drFiles Is Nothing AndAlso Not drFiles.IsClosed() Then drFiles.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Closing the form ends the ShowDialog call in ShowModal. A form shown with ShowDialog is
    ''' hidden rather than disposed on Close, so the instance and its mDictItems rows remain.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
