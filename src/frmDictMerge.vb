''' <summary>
''' Merges several dictionary entries of one kind into a single new entry and moves every stored
''' reference over to it. ShowModal receives the caller's items to merge, the dictionary kind and
''' the list's table, then fills the combo with the items' descriptions and shows the form modally.
''' When btnExit is clicked, the form picks a new ID from the list table's highest ID, or from the
''' database identity for some kinds. It then adds an entry with the combo's text, runs
''' UpdateDictRecords for each old ID to rewrite the referencing columns, and deletes the old
''' entries. On closing, the first item of the caller's collection carries back the new ID or "-1".
''' </summary>
Public Class frmDictMerge
    Private Const MODULE_NAME As String = "frmDictMerge"

#Region " Class level variables "
    ''' <summary>
    ''' Dictionary access object that inserts the merged entry and deletes the old entries in
    ''' btnExit_Click.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary kind set in ShowModal. It chooses both the ID strategy in btnExit_Click and the
    ''' table and column list used by UpdateDictRecords.
    ''' </summary>
    Private menmDictType As CBLDictionary.DictionaryModesEnum
    ''' <summary>
    ''' The caller's collection, held as the same object the caller passed in. Its items are the
    ''' entries being merged, and item 0 doubles as the return slot that FormClosing and
    ''' btnCancel_Click write to.
    ''' </summary>
    Private mItemCollection As ItemUseageCollection
    ''' <summary>
    ''' ID of the merged entry. It is computed in btnExit_Click and copied into item 0 when the form
    ''' closes with DialogResult OK.
    ''' </summary>
    Private mNewId As Integer
    ''' <summary>
    ''' Running total of the values returned by DictionaryDataDelete during a merge, reset to 0 at
    ''' the start of each merge.
    ''' </summary>
    Private mModifiedCount As Integer = 0
    ''' <summary>
    ''' Table holding the current dictionary list. GetMaxID_List scans its first column to pick the
    ''' next ID. When it is Nothing, GetMaxID_List yields -1.
    ''' </summary>
    Private mListTable As DataTable
#End Region

#Region " Procedures to show the dialog "
    ''' <summary>
    ''' Supplies all the state btnExit_Click and FormClosing rely on, so it must be the way the form
    ''' is opened. The collection needs at least one item, because setting SelectedIndex to 0 on an
    ''' empty combo throws and FormClosing writes to item 0. Descriptions are added in collection
    ''' order, so combo index 0 is the first item's description.
    ''' </summary>
    Public Sub ShowModal(ByRef iCollection As ItemUseageCollection, ByVal DictType As CBLDictionary.DictionaryModesEnum, ByVal listTable As DataTable)
        Dim iItem As ItemUse
        mItemCollection = iCollection
        For Each iItem In iCollection
            MergeCombo.Items.Add(iItem.Description)
        Next
        ' Preselecting the first item makes MergeCombo.Text default to its description, which
        ' becomes the merged entry's text unless the user picks another.
        MergeCombo.SelectedIndex = 0
        mListTable = listTable
        menmDictType = DictType
        ' ShowDialog blocks until the form closes, so when ShowModal returns, item 0's ID already
        ' holds either the new ID or "-1".
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Maps a dictionary kind to the plural label of its list. Any kind without a Case here, such
    ''' as the author or template kinds, returns "N/A".
    ''' </summary>
    Public Function GetListName(ByVal DictRecordType As CBLDictionary.DictionaryModesEnum) As String
        Select Case DictRecordType
            Case CBLDictionary.DictionaryModesEnum.dmCities
                GetListName = "Cities"
            Case CBLDictionary.DictionaryModesEnum.dmCountry
                GetListName = "Countries"
            Case CBLDictionary.DictionaryModesEnum.dmCounty
                GetListName = "Counties"
            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                GetListName = "Districts"
            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                GetListName = "Establishments"
            Case CBLDictionary.DictionaryModesEnum.dmFarm
                GetListName = "Farms"
            Case CBLDictionary.DictionaryModesEnum.dmGiven
                GetListName = "Given names"
            Case CBLDictionary.DictionaryModesEnum.dmName
                GetListName = "Names"
            Case CBLDictionary.DictionaryModesEnum.dmNationality
                GetListName = "Nationalities"
            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                GetListName = "Occuptations"
            Case CBLDictionary.DictionaryModesEnum.dmParish
                GetListName = "Parishes"
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                GetListName = "Places"
            Case CBLDictionary.DictionaryModesEnum.dmReligion
                GetListName = "Religions"
            Case CBLDictionary.DictionaryModesEnum.dmRole
                GetListName = "Roles"
            Case CBLDictionary.DictionaryModesEnum.dmState
                GetListName = "States"
            Case CBLDictionary.DictionaryModesEnum.dmStreet
                GetListName = "Streets"
            Case CBLDictionary.DictionaryModesEnum.dmSubject
                GetListName = "Subjects"
            Case CBLDictionary.DictionaryModesEnum.dmSurname
                GetListName = "Surnames"
            Case CBLDictionary.DictionaryModesEnum.dmTownship
                GetListName = "Townships"
            Case CBLDictionary.DictionaryModesEnum.dmType
                GetListName = "Building types"
            Case CBLDictionary.DictionaryModesEnum.dmVillage
                GetListName = "Villages"
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                GetListName = "Locations"
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                GetListName = "Repositories"
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                GetListName = "Events"
            Case CBLDictionary.DictionaryModesEnum.dmItemType
                GetListName = "ItemTypes"
            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                GetListName = "Media Types"
            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                GetListName = "Relationships"
            Case Else
                GetListName = "N/A"
        End Select
    End Function
    ''' <summary>
    ''' Rewrites every stored reference to one dictionary entry from its old ID to NewID. tblUsed
    ''' and TblIDKey are parallel arrays: position i pairs a table with the column in it that holds
    ''' this kind's ID, so one table can appear several times with different columns. In each Case
    ''' both arrays must get the same ReDim bound, since the loop runs over tblUsed's bounds and
    ''' reads TblIDKey at the same index. DictRecordID and NewID go into the SQL text exactly as
    ''' passed.
    ''' </summary>
    Public Sub UpdateDictRecords(ByVal DictRecordType As CBLDictionary.DictionaryModesEnum, ByVal DictRecordID As String, ByVal NewID As String)
        Dim tblUsed() As String
        Dim TblIDKey() As String
        ' Each Case lists the table and column pairs where an ID of this kind is stored. A ReDim
        ' bound is the last index, not the count, so ReDim tblUsed(21) makes 22 slots numbered 0
        ' to 21.
        Select Case DictRecordType
            Case CBLDictionary.DictionaryModesEnum.dmCities
                ReDim tblUsed(21)
                ReDim TblIDKey(21)
                TblIDKey(0) = "CityID"
                TblIDKey(1) = "CityID"
                TblIDKey(2) = "CityID"
                TblIDKey(3) = "CityID"
                TblIDKey(4) = "CityID"
                TblIDKey(5) = "CityID"
                TblIDKey(6) = "CityID"
                TblIDKey(7) = "CityID"
                ' tblPeopleFileLinkDocument appears at positions 7 to 11, each time paired with a
                ' different city column. This way each column gets its own UPDATE statement.
                TblIDKey(8) = "City_MatherID"
                TblIDKey(9) = "City_FatherID"
                TblIDKey(10) = "City_3ID"
                TblIDKey(11) = "City_2ID"
                TblIDKey(12) = "CityID"
                TblIDKey(13) = "CityID"
                TblIDKey(14) = "CityID"
                TblIDKey(15) = "CityID"
                TblIDKey(16) = "CityID"
                TblIDKey(17) = "CityID"
                ' tblPeopleFileLinkUSCensus_C is listed three times, at positions 17 to 19, once
                ' each for CityID, Town1ID and Town2ID.
                TblIDKey(18) = "Town1ID"
                TblIDKey(19) = "Town2ID"
                TblIDKey(20) = "CityID"
                TblIDKey(21) = "CityID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkAllCensus"
                tblUsed(6) = "tblPeopleFileLinkCensusSubst"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkDocument"
                tblUsed(10) = "tblPeopleFileLinkDocument"
                tblUsed(11) = "tblPeopleFileLinkDocument"
                tblUsed(12) = "tblPeopleFileLinkFORCensus"
                tblUsed(13) = "tblPeopleFileLinkFRCensus"
                tblUsed(14) = "tblPeopleFileLinkUSCensus"
                tblUsed(15) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(16) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(17) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(18) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(19) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(20) = "tblPeopleFileLinkUSCensus_D"
                tblUsed(21) = "tblSource"
            Case CBLDictionary.DictionaryModesEnum.dmCountry
                ReDim tblUsed(10)
                ReDim TblIDKey(10)
                TblIDKey(0) = "CountryID"
                TblIDKey(1) = "CountryID"
                TblIDKey(2) = "CountryID"
                TblIDKey(3) = "CountryID"
                TblIDKey(4) = "CountryID"
                TblIDKey(5) = "CountryID"
                TblIDKey(6) = "CountryID"
                TblIDKey(7) = "Country_MatherID"
                TblIDKey(8) = "Country_FatherID"
                TblIDKey(9) = "Country_2ID"
                TblIDKey(10) = "CountryID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkCensusSubst"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkDocument"
                tblUsed(10) = "tblSource"
            Case CBLDictionary.DictionaryModesEnum.dmCounty
                ReDim tblUsed(10)
                ReDim TblIDKey(10)
                TblIDKey(0) = "CountyID"
                TblIDKey(1) = "CountyID"
                TblIDKey(2) = "CountyID"
                TblIDKey(3) = "CountyID"
                TblIDKey(4) = "CountyID"
                TblIDKey(5) = "CountyID"
                TblIDKey(6) = "CountyID"
                TblIDKey(7) = "County_MatherID"
                TblIDKey(8) = "County_FatherID"
                TblIDKey(9) = "County1ID"
                TblIDKey(10) = "County2ID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkCensusSubst"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(10) = "tblPeopleFileLinkUSCensus_C"
            ' District IDs are held in five different columns of tblDocuments, so that table is
            ' listed five times before the census substitute table.
            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                ReDim tblUsed(5)
                ReDim TblIDKey(5)
                TblIDKey(0) = "DistrictID"
                TblIDKey(1) = "RegDID"
                TblIDKey(2) = "SubRDID"
                TblIDKey(3) = "Place1ID"
                TblIDKey(4) = "Place2ID"
                TblIDKey(5) = "DistrictID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblDocuments"
                tblUsed(2) = "tblDocuments"
                tblUsed(3) = "tblDocuments"
                tblUsed(4) = "tblDocuments"
                tblUsed(5) = "tblPeopleFileLinkCensusSubst"
            ' Establishment IDs sit in differently named columns in the three census tables, one
            ' column per table.
            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                ReDim tblUsed(2)
                ReDim TblIDKey(2)
                TblIDKey(0) = "KindEstab"
                TblIDKey(1) = "EstablishmentID"
                TblIDKey(2) = "BusinessID"
                tblUsed(0) = "tblPeopleFileLinkCANCensus_A"
                tblUsed(1) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(2) = "tblPeopleFileLinkUSCensus_E"
            Case CBLDictionary.DictionaryModesEnum.dmFarm
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "FarmID"
                tblUsed(0) = "tblDocuments"
            Case CBLDictionary.DictionaryModesEnum.dmGiven
                ReDim tblUsed(18)
                ReDim TblIDKey(18)
                TblIDKey(0) = "GivenID"
                TblIDKey(1) = "GivenID"
                TblIDKey(2) = "GivenID"
                TblIDKey(3) = "GivenID"
                TblIDKey(4) = "GivenID"
                TblIDKey(5) = "GivenID"
                TblIDKey(6) = "GivenID"
                TblIDKey(7) = "GivenID"
                TblIDKey(8) = "GivenID"
                TblIDKey(9) = "GivenID"
                TblIDKey(10) = "GivenID"
                TblIDKey(11) = "GivenID"
                TblIDKey(12) = "GivenID"
                TblIDKey(13) = "GivenID"
                TblIDKey(14) = "GivenID"
                TblIDKey(15) = "GivenID"
                TblIDKey(16) = "GivenID"
                TblIDKey(17) = "GivenID"
                ' The last pair reuses tblPeopleFileLinkFORCensus, already listed at position 9,
                ' but rewrites its MaidenNameID column instead of GivenID.
                TblIDKey(18) = "MaidenNameID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblBusinessPhotoLink"
                tblUsed(2) = "tblPeoplePhotoLink"
                tblUsed(3) = "tblPeopleFileLink"
                tblUsed(4) = "tblPeopleFileLinkAllCensus"
                tblUsed(5) = "tblPeopleFileLinkCANCensus"
                tblUsed(6) = "tblPeopleFileLinkCANCensus_A"
                tblUsed(7) = "tblPeopleFileLinkCensusSubst"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkFORCensus"
                tblUsed(10) = "tblPeopleFileLinkFRCensus"
                tblUsed(11) = "tblPeopleFileLinkUKCensus"
                tblUsed(12) = "tblPeopleFileLinkUSCensus"
                tblUsed(13) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(14) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(15) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(16) = "tblPeopleFileLinkUSCensus_D"
                tblUsed(17) = "tblPeopleFileLinkUSCensus_E"
                tblUsed(18) = "tblPeopleFileLinkFORCensus"
            ' dmName has no statements, so both arrays stay Nothing and the method returns before
            ' any SQL runs. The same happens for every kind that has no Case here.
            Case CBLDictionary.DictionaryModesEnum.dmName
            Case CBLDictionary.DictionaryModesEnum.dmNationality
                ReDim tblUsed(3)
                ReDim TblIDKey(3)
                TblIDKey(0) = "NationalityID"
                TblIDKey(1) = "NationalityID"
                TblIDKey(2) = "NationalityID"
                TblIDKey(3) = "Nationality"
                tblUsed(0) = "tblPeopleFileLinkCANCensus"
                tblUsed(1) = "tblPeopleFileLinkDocument"
                tblUsed(2) = "tblPeopleFileLinkFORCensus"
                tblUsed(3) = "tblPeopleFileLinkFRCensus"
            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                ReDim tblUsed(16)
                ReDim TblIDKey(16)
                TblIDKey(0) = "OccupationID"
                TblIDKey(1) = "OccupationID"
                TblIDKey(2) = "OccupationID"
                TblIDKey(3) = "Occupation1935ID"
                TblIDKey(4) = "OccupationID"
                TblIDKey(5) = "OccupationID"
                TblIDKey(6) = "Occupation_MotherID"
                TblIDKey(7) = "Occupation_FatherID"
                TblIDKey(8) = "OccupationID"
                TblIDKey(9) = "OccupationID"
                TblIDKey(10) = "OccupationID"
                TblIDKey(11) = "OccupationID"
                TblIDKey(12) = "OccupationID"
                TblIDKey(13) = "OccupationID"
                TblIDKey(14) = "OccupationID"
                TblIDKey(15) = "UsualOccID"
                TblIDKey(16) = "OccupationID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblPeopleFileLinkAllCensus"
                tblUsed(2) = "tblPeopleFileLinkCANCensus"
                tblUsed(3) = "tblPeopleFileLinkCANCensus"
                tblUsed(4) = "tblPeopleFileLinkCensusSubst"
                tblUsed(5) = "tblPeopleFileLinkDocument"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkFORCensus"
                tblUsed(9) = "tblPeopleFileLinkFRCensus"
                tblUsed(10) = "tblPeopleFileLinkUKCensus"
                tblUsed(11) = "tblPeopleFileLinkUSCensus"
                tblUsed(12) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(13) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(14) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(15) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(16) = "tblPeopleFileLinkUSCensus_D"
            Case CBLDictionary.DictionaryModesEnum.dmParish
                ReDim tblUsed(9)
                ReDim TblIDKey(9)
                TblIDKey(0) = "ParishID"
                TblIDKey(1) = "ParishSubID"
                TblIDKey(2) = "ParishID"
                TblIDKey(3) = "ParishID"
                TblIDKey(4) = "ParishID"
                TblIDKey(5) = "ParishID"
                TblIDKey(6) = "ParishID"
                TblIDKey(7) = "Parish_MatherID"
                TblIDKey(8) = "Parish_FatherID"
                TblIDKey(9) = "ParishID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblDocuments"
                tblUsed(2) = "tblBusinessFileLink"
                tblUsed(3) = "tblBusinessPhotoLink"
                tblUsed(4) = "tblPeoplePhotoLink"
                tblUsed(5) = "tblPeopleFileLinkCensusSubst"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkFORCensus"
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                ReDim tblUsed(8)
                ReDim TblIDKey(8)
                TblIDKey(0) = "PlaceID"
                TblIDKey(1) = "PlaceID"
                TblIDKey(2) = "PlaceID"
                TblIDKey(3) = "PlaceID"
                TblIDKey(4) = "BurialID"
                TblIDKey(5) = "CourtID"
                TblIDKey(6) = "PlaceID"
                TblIDKey(7) = "PlaceNameID"
                TblIDKey(8) = "LocationID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblBusinessPhotoLink"
                tblUsed(2) = "tblPeoplePhotoLink"
                tblUsed(3) = "tblPeopleFileLinkDocument"
                tblUsed(4) = "tblPeopleFileLinkDocument"
                tblUsed(5) = "tblPeopleFileLinkDocument"
                tblUsed(6) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(7) = "tblPeopleFileLinkCensusSubst"
                tblUsed(8) = "tblPeopleFileLinkUKCensus"
            Case CBLDictionary.DictionaryModesEnum.dmReligion
                ReDim tblUsed(11)
                ReDim TblIDKey(11)
                TblIDKey(0) = "ReligionID"
                TblIDKey(1) = "ReligionID"
                TblIDKey(2) = "ReligionID"
                TblIDKey(3) = "ChurchReligionID"
                TblIDKey(4) = "SunSchoolReligionID"
                TblIDKey(5) = "ReligionID"
                TblIDKey(6) = "ReligionID"
                TblIDKey(7) = "ReligionID"
                TblIDKey(8) = "ReligionID"
                TblIDKey(9) = "ReligionID"
                TblIDKey(10) = "ReligionID"
                TblIDKey(11) = "ReligionID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblPeopleFileLinkAllCensus"
                tblUsed(2) = "tblPeopleFileLinkCANCensus"
                tblUsed(3) = "tblPeopleFileLinkCANCensus_A"
                tblUsed(4) = "tblPeopleFileLinkCANCensus_A"
                tblUsed(5) = "tblPeopleFileLinkFORCensus"
                tblUsed(6) = "tblPeopleFileLinkFRCensus"
                tblUsed(7) = "tblPeopleFileLinkUSCensus"
                tblUsed(8) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(9) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(10) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(11) = "tblPeopleFileLinkUSCensus_D"
            Case CBLDictionary.DictionaryModesEnum.dmRole
                ReDim tblUsed(4)
                ReDim TblIDKey(4)
                TblIDKey(0) = "RoleID"
                TblIDKey(1) = "RoleID"
                TblIDKey(2) = "RoleID"
                TblIDKey(3) = "RoleID"
                TblIDKey(4) = "RoleID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblBusinessPhotoLink"
                tblUsed(2) = "tblPeoplePhotoLink"
                tblUsed(3) = "tblPeopleFileLinkCensusSubst"
                tblUsed(4) = "tblPeopleFileLinkDocument"
            Case CBLDictionary.DictionaryModesEnum.dmState
                ReDim tblUsed(11)
                ReDim TblIDKey(11)
                TblIDKey(0) = "StateID"
                TblIDKey(1) = "StateID"
                TblIDKey(2) = "StateID"
                TblIDKey(3) = "StateID"
                TblIDKey(4) = "StateID"
                TblIDKey(5) = "StateID"
                TblIDKey(6) = "StateID"
                TblIDKey(7) = "State_MatherID"
                TblIDKey(8) = "State_FatherID"
                TblIDKey(9) = "State1ID"
                TblIDKey(10) = "State2ID"
                TblIDKey(11) = "StateID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkCensusSubst"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(10) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(11) = "tblSource"
            Case CBLDictionary.DictionaryModesEnum.dmStreet
                ReDim tblUsed(17)
                ReDim TblIDKey(17)
                TblIDKey(0) = "StreetID"
                TblIDKey(1) = "StreetID"
                TblIDKey(2) = "StreetID"
                TblIDKey(3) = "StreetID"
                TblIDKey(4) = "StreetID"
                TblIDKey(5) = "StreetID"
                TblIDKey(6) = "StreetID"
                TblIDKey(7) = "StreetID"
                TblIDKey(8) = "StreetID"
                TblIDKey(9) = "StreetID"
                TblIDKey(10) = "StreetID"
                TblIDKey(11) = "StreetID"
                TblIDKey(12) = "StreetID"
                TblIDKey(13) = "StreetID"
                TblIDKey(14) = "StreetID"
                TblIDKey(15) = "StreetID"
                TblIDKey(16) = "Street_MatherID"
                TblIDKey(17) = "Street_FatherID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkAllCensus"
                tblUsed(6) = "tblPeopleFileLinkCANCensus"
                tblUsed(7) = "tblPeopleFileLinkCensusSubst"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkFORCensus"
                tblUsed(10) = "tblPeopleFileLinkFRCensus"
                tblUsed(11) = "tblPeopleFileLinkUSCensus"
                tblUsed(12) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(13) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(14) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(15) = "tblPeopleFileLinkUSCensus_D"
                tblUsed(16) = "tblPeopleFileLinkDocument"
                tblUsed(17) = "tblPeopleFileLinkDocument"
            ' Subject IDs are stored only in tblPhotoFiles, so a subject merge issues a single
            ' UPDATE.
            Case CBLDictionary.DictionaryModesEnum.dmSubject
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "SubjectID"
                tblUsed(0) = "tblPhotoFiles"
            Case CBLDictionary.DictionaryModesEnum.dmSurname
                ReDim tblUsed(17)
                ReDim TblIDKey(17)
                TblIDKey(0) = "SurnameID"
                TblIDKey(1) = "SurnameID"
                TblIDKey(2) = "SurnameID"
                TblIDKey(3) = "SurnameID"
                TblIDKey(4) = "SurnameID"
                TblIDKey(5) = "SurnameID"
                TblIDKey(6) = "SurnameID"
                TblIDKey(7) = "SurnameID"
                TblIDKey(8) = "SurnameID"
                TblIDKey(9) = "SurnameID"
                TblIDKey(10) = "SurnameID"
                TblIDKey(11) = "SurnameID"
                TblIDKey(12) = "SurnameID"
                TblIDKey(13) = "SurnameID"
                TblIDKey(14) = "SurnameID"
                TblIDKey(15) = "SurnameID"
                TblIDKey(16) = "SurnameID"
                TblIDKey(17) = "SurnameID"
                tblUsed(0) = "tblBusinessFileLink"
                tblUsed(1) = "tblBusinessPhotoLink"
                tblUsed(2) = "tblPeoplePhotoLink"
                tblUsed(3) = "tblPeopleFileLink"
                tblUsed(4) = "tblPeopleFileLinkAllCensus"
                tblUsed(5) = "tblPeopleFileLinkCANCensus"
                tblUsed(6) = "tblPeopleFileLinkCANCensus_A"
                tblUsed(7) = "tblPeopleFileLinkCensusSubst"
                tblUsed(8) = "tblPeopleFileLinkDocument"
                tblUsed(9) = "tblPeopleFileLinkFORCensus"
                tblUsed(10) = "tblPeopleFileLinkFRCensus"
                tblUsed(11) = "tblPeopleFileLinkUKCensus"
                tblUsed(12) = "tblPeopleFileLinkUSCensus"
                tblUsed(13) = "tblPeopleFileLinkUSCensus_A"
                tblUsed(14) = "tblPeopleFileLinkUSCensus_B"
                tblUsed(15) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(16) = "tblPeopleFileLinkUSCensus_D"
                tblUsed(17) = "tblPeopleFileLinkUSCensus_E"
            Case CBLDictionary.DictionaryModesEnum.dmTownship
                ReDim tblUsed(8)
                ReDim TblIDKey(8)
                TblIDKey(0) = "TownshipID"
                TblIDKey(1) = "TownshipID"
                TblIDKey(2) = "TownshipID"
                TblIDKey(3) = "TownshipID"
                TblIDKey(4) = "TownshipID"
                TblIDKey(5) = "TownShipID"
                TblIDKey(6) = "TownShip_MatherID"
                TblIDKey(7) = "TownShip_FatherID"
                TblIDKey(8) = "TownlandID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblBusinessFileLink"
                tblUsed(2) = "tblBusinessPhotoLink"
                tblUsed(3) = "tblPeoplePhotoLink"
                tblUsed(4) = "tblPeopleFileLink"
                tblUsed(5) = "tblPeopleFileLinkDocument"
                tblUsed(6) = "tblPeopleFileLinkDocument"
                tblUsed(7) = "tblPeopleFileLinkDocument"
                tblUsed(8) = "tblPeopleFileLinkCensusSubst"
            Case CBLDictionary.DictionaryModesEnum.dmType
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "TypeID"
                tblUsed(0) = "tblDocuments"
            Case CBLDictionary.DictionaryModesEnum.dmVillage
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "VillageID"
                tblUsed(0) = "tblDocuments"
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "IDLR"
                tblUsed(0) = "tblSource"
            ' Repository IDs are in a column named IDAR in tblSource but in RepositoryID in
            ' tblPhotoFiles and tblDocuments. The tblDocuments pair is the one written with quoted
            ' values below.
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                ReDim tblUsed(2)
                ReDim TblIDKey(2)
                TblIDKey(0) = "IDAR"
                TblIDKey(1) = "RepositoryID"
                TblIDKey(2) = "RepositoryID"
                tblUsed(0) = "tblSource"
                tblUsed(1) = "tblPhotoFiles"
                tblUsed(2) = "tblDocuments"
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                ReDim tblUsed(1)
                ReDim TblIDKey(1)
                TblIDKey(0) = "EventID"
                TblIDKey(1) = "EventID"
                tblUsed(0) = "tblDocuments"
                tblUsed(1) = "tblPhotoFiles"
            Case CBLDictionary.DictionaryModesEnum.dmItemType
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "ItemTypeID"
                tblUsed(0) = "tblSource"
            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                ReDim tblUsed(0)
                ReDim TblIDKey(0)
                TblIDKey(0) = "MediaTypeID"
                tblUsed(0) = "tblSource"
            ' Relationship IDs are stored only in the census link tables, always in a RelationID
            ' column.
            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                ReDim tblUsed(5)
                ReDim TblIDKey(5)
                TblIDKey(0) = "RelationID"
                TblIDKey(1) = "RelationID"
                TblIDKey(2) = "RelationID"
                TblIDKey(3) = "RelationID"
                TblIDKey(4) = "RelationID"
                TblIDKey(5) = "RelationID"
                tblUsed(0) = "tblPeopleFileLinkUSCensus_C"
                tblUsed(1) = "tblPeopleFileLinkUSCensus_D"
                tblUsed(2) = "tblPeopleFileLinkUKCensus"
                tblUsed(3) = "tblPeopleFileLinkFRCensus"
                tblUsed(4) = "tblPeopleFileLinkFORCensus"
                tblUsed(5) = "tblPeopleFileLinkCANCensus"
        End Select

        'Test that we have something to update
        If tblUsed Is Nothing Then Exit Sub

        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = gclsDAClooz.Connection

        Dim iX As Integer
        Dim StrSQL As String
        Dim ColName As String
        Dim thisTable As String
        Dim thisDoc As New CBLDoc
        'For each table
        For iX = 0 To UBound(tblUsed)
            ' The same index reads both arrays: tblUsed(iX) names the table and TblIDKey(iX) the
            ' column to rewrite in it.
            thisTable = tblUsed(iX)
            ColName = TblIDKey(iX)

            ' Only RepositoryID in tblDocuments is written with both values in double quotes, as
            ' text literals; every other pair is written unquoted, as numbers. Example: dmFarm
            ' with DictRecordID "12" and NewID "40" gives UPDATE tblDocuments SET [FarmID] = 40
            ' WHERE [FarmID]=12. The dmRepository tblDocuments pair gives SET [RepositoryID] =
            ' "40" WHERE [RepositoryID]="12".
            If ColName = "RepositoryID" And thisTable = "tblDocuments" Then
                StrSQL = String.Format("UPDATE {0} SET [{1}] = ""{2}"" WHERE [{1}]=""{3}""", thisTable, ColName, NewID, DictRecordID)
            Else
                StrSQL = String.Format("UPDATE {0} SET [{1}] = {2} WHERE [{1}]={3}", thisTable, ColName, NewID, DictRecordID)
            End If

            ' One UPDATE runs per position, in array order. A table with no row holding the old ID
            ' simply has nothing changed.
            gclsDAClooz.SQLExecuteNoQuery(StrSQL)
        Next
    End Sub
    ''' <summary>
    ''' Returns the largest non-null value in the first column of the list table, or -1 when no
    ''' table was supplied. An empty table, or one whose first column is all DBNull, gives 0.
    ''' Example: first-column values 3, DBNull, 17 and 9 give 17. The result is typed Object, and
    ''' the caller assigns it to an Integer.
    ''' </summary>
    Public Function GetMaxID_List() As Object
        If mListTable Is Nothing Then
            GetMaxID_List = -1
        Else
            Dim drThis As DataRow
            Dim MaxID As Integer = 0
            For Each drThis In mListTable.Rows
                ' AndAlso skips the comparison for DBNull cells. Both the comparison and the
                ' assignment rely on late-bound conversion of the cell value to a number.
                If Not IsDBNull(drThis(0)) AndAlso drThis(0) > MaxID Then
                    MaxID = drThis(0)
                End If
            Next
            GetMaxID_List = MaxID
        End If
    End Function
#End Region

    ''' <summary>
    ''' Performs the merge in a fixed order. First the new entry is added so it exists. For identity
    ''' kinds, its ID is read right after that insert. Then references are repointed from each old
    ''' ID to the new one, and only after all updates are the old entries deleted.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        mNewId = 0
        mModifiedCount = 0

        'Update Master Table
        mNewId = GetMaxID_List()

        ' Turns the list's highest ID into the new ID. The first group of kinds gets -1, which
        ' later triggers reading the database identity. Every other kind, whether in the second
        ' group or in Case Else, gets the maximum plus one. Example: a highest ID of 17 gives 18.
        ' With no list table, GetMaxID_List gives -1 and the result is 0, which does not trigger
        ' the identity read.
        Select Case menmDictType
            Case CBLDictionary.DictionaryModesEnum.dmEvent, CBLDictionary.DictionaryModesEnum.dmLocation, CBLDictionary.DictionaryModesEnum.dmRepository, _
            CBLDictionary.DictionaryModesEnum.dmItemType, CBLDictionary.DictionaryModesEnum.dmMediaType, CBLDictionary.DictionaryModesEnum.dmRelationship
                ' -1 is only a marker. Right after DictionaryDataAdd it is replaced by the value
                ' CloozIdentityGet returns, before any references are updated.
                mNewId = -1
            Case CBLDictionary.DictionaryModesEnum.dmSrcAuthor, CBLDictionary.DictionaryModesEnum.dmSubject, CBLDictionary.DictionaryModesEnum.dmVillage, _
                CBLDictionary.DictionaryModesEnum.dmDistrict, CBLDictionary.DictionaryModesEnum.dmTemplate, CBLDictionary.DictionaryModesEnum.dmLegacySourceType, _
                CBLDictionary.DictionaryModesEnum.dmPersonalFileNumber, CBLDictionary.DictionaryModesEnum.dmYears, CBLDictionary.DictionaryModesEnum.dmPhotoFile, _
                CBLDictionary.DictionaryModesEnum.dmLogID, CBLDictionary.DictionaryModesEnum.dmID, CBLDictionary.DictionaryModesEnum.dmAltID
                mNewId += 1
            Case Else
                mNewId += 1
        End Select

        ' Streets put the merged text in the second of the three values passed to
        ' DictionaryDataAdd; every other kind puts it in the first. The text is whatever
        ' MergeCombo shows when the button is clicked. After the add, a -1 ID is swapped for the
        ' identity the database just assigned.
        If menmDictType = CBLDictionary.DictionaryModesEnum.dmStreet Then
            'for the Streets dictionary, only 1 address can be used
            mclsDict.DictionaryDataAdd(menmDictType, mNewId, New String() {"", MergeCombo.Text, ""})
        Else
            mclsDict.DictionaryDataAdd(menmDictType, mNewId, New String() {MergeCombo.Text, "", ""})
        End If

        If mNewId = -1 Then mNewId = CloozIdentityGet()

        'Update all Tables with the new ID
        Dim iX As ItemUse
        ' By this point mNewId holds the final ID. Every merged item's old ID is passed with that
        ' same new ID, so references to any of the merged entries all end up on the one new entry.
        For Each iX In mItemCollection
            UpdateDictRecords(menmDictType, iX.ID, mNewId.ToString)
        Next

        Dim iy As ItemUse
        ' Old entries are deleted only after every reference has been moved. The value
        ' DictionaryDataDelete returns for each item is added to mModifiedCount.
        For Each iy In mItemCollection
            mModifiedCount += mclsDict.DictionaryDataDelete(menmDictType, iy.ID)
        Next

        ' The message appears once both loops finish. Close then raises FormClosing, which copies
        ' mNewId into item 0 only if DialogResult is OK.
        MessageBox.Show("Merge was successfully completed.", "Merge Complete.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Puts "-1" into item 0 to report that no merge happened. Close then raises FormClosing, which
    ''' sets item 0 again from DialogResult.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mItemCollection(0).ID = "-1"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every way of closing, including the title-bar close button, so the caller always
    ''' finds item 0's ID set. It holds the merged ID as text when DialogResult is OK, otherwise
    ''' "-1". Item 0 must exist, so the collection cannot be empty.
    ''' </summary>
    Private Sub frmDictMerge_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            'update the 0 array item with the returned data
            mItemCollection(0).ID = mNewId.ToString
        Else
            mItemCollection(0).ID = "-1"
        End If
    End Sub
End Class
