' Builds the DataSets behind the program's list views, link finders and person or business tabs,
' and binds and formats the tab grids. Each public method first clears the parameters on the
' shared gclsDAClooz command. It then picks a stored procedure or SQL text from an enum, runs it
' through SPExecute or SQLExecute, and renames the first result table where a fixed name is
' expected. BaseGridFill goes on to bind the result to a GridEX, hide columns, and call
' SetColumnWidth so that the last visible column fills the grid. MaxIDGet and SetGrigSorting are
' shared helpers for sorting grids.
Imports System.Data.OleDb
Imports System.data
Imports Janus.Windows.GridEX
Imports Clooz.dsViews

''' <summary>
''' Keeps no state of its own. Every query goes through the global gclsDAClooz object, so calls
''' share that object's command and its parameter collection.
''' </summary>
Public Class CBLCommon
    Const MODULE_NAME As String = "CBLCommon."

    ''' <summary>
    ''' ViewDataGet selects its query from these values. Browse and vtEntireDatabase have no case
    ''' there, so they return the empty DataSet. The values are explicit integers, so renumbering
    ''' one changes what any stored or compared integer means.
    ''' </summary>
    Enum enmViewTypes
        Browse = 0
        vtPeople = 1
        vtBusinesses = 2
        vtBuildings = 3
        vtDirectories = 4
        vtDocuments = 5
        vtImages = 6
        vtCensusSubst = 7
        vtAllCensuses = 8
        vtUKCensuses = 9
        vtFRCensuses = 10
        vtGRCensuses = 11
        vtIRCensuses = 12
        vtNRWCensuses = 13
        vtCANCensuses = 14
        vtUSCensuses = 15
        vtSources = 16
        vtResearch = 17

        vtList = 18
        vtEntireDatabase = 19
        vtRepository = 20

        vtPeopleLink = 21
        vtBusinessLink = 22

        vtCensusSubstPeople = 23
        vtCensusSubstBusiness = 24
        vtTaxRecords = 25

        vtGENCensuses = 26

        vtExternalLinks = 27

    End Enum


    ''' <summary>
    ''' ViewLinkGet selects a stored procedure, and for most members a DocumentTypeID range, from
    ''' these values. The three members prefixed bl or vt are still members of this enum, not of
    ''' enmViewTypes.
    ''' </summary>
    Public Enum enmViewLink
        vlPeople = 1
        vlBusinesses = 2
        vlBuildings = 3
        vlDirectories = 4
        vlDocuments = 5
        vlPhotos = 6
        vlCensuses = 7
        blCensusSubsts = 8
        vlImages = 9
        vlReseachLog = 10
        vtCensusPeople = 11
        vtCensusBusiness = 12
        vtOtherFiles = 13
    End Enum

    ''' <summary>
    ''' Chooses between the person and business branches in BaseGridFill and SetColumnWidth. It also
    ''' decides whether the ID parameter is named PersonID or BusinessID.
    ''' </summary>
    Public Enum BaseModeEnum
        bmPeople = 1
        bmBusiness = 2
    End Enum

    ''' <summary>
    ''' Returns the DataSet for one view type. In most cases table 0 is renamed (tblDocuments,
    ''' tblPeople, tblSource, tblBusiness, tblSyncFile), so callers can bind by a fixed name
    ''' whatever the query called it. DocTypeID is only read by the two census-substitute link
    ''' cases.
    ''' </summary>
    Public Function ViewDataGet( _
        ByVal ViewType As enmViewTypes, _
        Optional ByVal DocTypeID As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing) As DataSet


        ' This fresh DataSet is returned unchanged, with no tables, for view types without a case.
        ' It is also the container handed to FillwithAddresses for vtRepository.
        Dim dsDocs As DataSet = New DataSet


        Try
            ' Clears any parameters left on the shared command from an earlier call before this
            ' call's queries run.
            gclsDAClooz.mcomCommand.Parameters.Clear()
            Select Case ViewType
                Case enmViewTypes.vtDocuments
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsDocumentsGetAll")
                    ' The rename comes before FillwithEvents, so that helper receives the table
                    ' under its final name.
                    dsDocs.Tables(0).TableName = "tblDocuments"
                    FillwithEvents(dsDocs)
                Case enmViewTypes.vtAllCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryAllCensusGet")
                    dsDocs.Tables(0).TableName = "tblDocuments"
                Case enmViewTypes.vtSources
                    ' Zero counts as a valid sync file ID. Only a negative value, such as -1,
                    ' selects the plain query without the FileID and record-type parameters.
                    If gbPrimeSyncFileID >= 0 Then
                        Dim llistParameters As New Collections.ArrayList()
                        ' The FileID parameter is added before the record type. OleDb binds
                        ' parameters by position, so this order must match the order the query
                        ' declares them in.
                        Dim opstrFileID As New OleDbParameter("FileID", gbPrimeSyncFileID)
                        Dim opsType = New OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Source)
                        llistParameters.Add(opstrFileID)
                        llistParameters.Add(opsType)

                        dsDocs = gclsDAClooz.SPExecute("qrySourceGetAllwithSync", _
                         COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                         llistParameters)

                    Else
                        dsDocs = gclsDAClooz.SPExecute("qrySourceGetAll")

                    End If

                    dsDocs.Tables(0).TableName = "tblSource"
                Case enmViewTypes.vtPeople
                    'WebForm person view list
                    If gbPrimeSyncFileID >= 0 Then
                        Dim llistParameters As New Collections.ArrayList()
                        Dim opstrFileID As New OleDbParameter("FileID", gbPrimeSyncFileID)
                        Dim opsType = New OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Person)
                        llistParameters.Add(opstrFileID)
                        llistParameters.Add(opsType)
                        dsDocs = gclsDAClooz.SPExecute("qryPeopleGetAllwithSync", _
                         COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                         llistParameters)
                    Else
                        dsDocs = gclsDAClooz.SPExecute("qryPeopleGetAll")

                    End If

                    dsDocs.Tables(0).TableName = "tblPeople"
                ' Runs the same queries and sets the same table name as vtPeople. Only the calling
                ' grid differs.
                Case enmViewTypes.vtPeopleLink
                    'Find person link grid
                    If gbPrimeSyncFileID >= 0 Then
                        Dim llistParameters As New Collections.ArrayList()
                        Dim opstrFileID As New OleDbParameter("FileID", gbPrimeSyncFileID)
                        Dim opsType = New OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Person)
                        llistParameters.Add(opstrFileID)
                        llistParameters.Add(opsType)
                        dsDocs = gclsDAClooz.SPExecute("qryPeopleGetAllwithSync", _
                         COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                         llistParameters)
                    Else
                        dsDocs = gclsDAClooz.SPExecute("qryPeopleGetAll")

                    End If

                    dsDocs.Tables(0).TableName = "tblPeople"

                Case enmViewTypes.vtBusinesses
                    dsDocs = gclsDAClooz.SPExecute("qryBusinessGetAll")
                    dsDocs.Tables(0).TableName = "tblBusiness"
                Case enmViewTypes.vtBusinessLink
                    'This is for finding link to Business when in baseBusinessCensusTab
                    Dim strBusinessSQL As String = "SELECT 0 AS [Select],tblBusiness.BusinessID AS ID, " _
                    & "tblBusiness.AlternateBusinessID AS [Alternate ID], " _
                    & "tblBusiness.[Business/Organization Name], " _
                    & "tblBusiness.[Owner Name], " _
                    & "tblBusiness.[Date Opened], " _
                    & "tblBusiness.[Date Closed]" _
                    & "FROM tblBusiness ORDER BY tblBusiness.BusinessID;"

                    ' Runs ad-hoc SQL rather than a stored procedure. It puts a constant 0 column
                    ' named Select first, exposes BusinessID as ID, and returns rows ordered by
                    ' BusinessID.
                    dsDocs = gclsDAClooz.SQLExecute(strBusinessSQL)
                    dsDocs.Tables(0).TableName = "tblBusiness"
                Case enmViewTypes.vtBuildings
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetAllBuildings")
                    dsDocs.Tables(0).TableName = "tblDocuments"
                Case enmViewTypes.vtResearch
                    Dim llistParameters As New Collections.ArrayList()
                    ' The parameter name comes from FieldNameToParamName rather than a literal,
                    ' and its value is fixed to the research document type. The caller's DocTypeID
                    ' is not used here.
                    Dim opstrDocTypeID As New OleDbParameter(FieldNameToParamName("DocumentTypeID"), CBLDoc.DocTypeEnum.dtResearch)
                    llistParameters.Add(opstrDocTypeID)
                    dsDocs = gclsDAClooz.SPExecute("qryResearchGetAll", _
                     COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                     llistParameters)

                    dsDocs.Tables(0).TableName = "tblDocuments"

                Case enmViewTypes.vtDirectories, _
                    enmViewTypes.vtCensusSubst, _
                    enmViewTypes.vtTaxRecords
                    'Finding documents to link from People or Buildings Documents Tab
                    Dim strSQL As String = ""
                    ' All three view types read the same saved query. CensusSubst is unfiltered,
                    ' Directories keeps DocumentTypeID 120 through 125 (BETWEEN includes both
                    ' ends), and TaxRecords keeps only 8.
                    If ViewType = enmViewTypes.vtCensusSubst Then
                        strSQL = "SELECT * FROM qryDocumentsCensusSubstGetAll"
                    ElseIf ViewType = enmViewTypes.vtDirectories Then
                        strSQL = "SELECT * FROM qryDocumentsCensusSubstGetAll WHERE DocumentTypeID BETWEEN 120 AND 125"
                    ElseIf ViewType = enmViewTypes.vtTaxRecords Then
                        strSQL = "SELECT * FROM qryDocumentsCensusSubstGetAll WHERE DocumentTypeID = 8"
                    End If
                    dsDocs = gclsDAClooz.SQLExecute(strSQL)
                    dsDocs.Tables(0).TableName = "tblDocuments"


                    FillwithEvents(dsDocs)
                Case enmViewTypes.vtCensusSubstPeople

                    Dim strSQL As String


                    ' CInt turns the enum into a plain number in the SQL text. If DocTypeID's
                    ' integer value is 9, the clause reads WHERE pfl.DocumentTypeID = 9. DISTINCT
                    ' collapses repeated link rows for the same document, and the link table's
                    ' DocumentTypeID is returned as the first column.
                    strSQL = "SELECT DISTINCT pfl.DocumentTypeID AS DocumentTypeID, d.* FROM qryDocumentsCensusSubstGetAll d " & _
                        "INNER JOIN tblPeopleFileLinkCensusSubst pfl ON d.DocumentID = pfl.DocumentID " & _
                        "WHERE pfl.DocumentTypeID = " & CInt(DocTypeID)


                    dsDocs = gclsDAClooz.SQLExecute(strSQL)
                    dsDocs.Tables(0).TableName = "tblDocuments"

                    FillwithEvents(dsDocs)

              Case enmViewTypes.vtCensusSubstBusiness

                Dim strSQL As String


                ' Same shape as the people query, but joins tblBusinessFileLink. Only documents
                ' linked to a business with the requested type are returned.
                strSQL = "SELECT DISTINCT bfl.DocumentTypeID AS DocumentTypeID, d.* FROM qryDocumentsCensusSubstGetAll d " & _
                    "INNER JOIN tblBusinessFileLink bfl ON d.DocumentID = bfl.DocumentID " & _
                    "WHERE bfl.DocumentTypeID = " & CInt(DocTypeID)


                dsDocs = gclsDAClooz.SQLExecute(strSQL)
                dsDocs.Tables(0).TableName = "tblDocuments"

                FillwithEvents(dsDocs)


                Case enmViewTypes.vtImages
                    ' Table 0 is not renamed in this case, so it keeps the name SPExecute gave it.
                    ' Both helpers run on the dataset before it is returned.
                    dsDocs = gclsDAClooz.SPExecute("qryPhotoFilesGetAll")
                    FillwithEvents(dsDocs)
                    ShowShortFilePaths(dsDocs)
                ' The country census cases differ only in the stored procedure name. Each one
                ' renames table 0 to tblDocuments.
                Case enmViewTypes.vtUKCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetUKCensuses")
                    dsDocs.Tables(0).TableName = "tblDocuments"

                Case enmViewTypes.vtFRCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetFRCensuses")
                    dsDocs.Tables(0).TableName = "tblDocuments"
                Case enmViewTypes.vtGRCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetGRCensuses")
                    dsDocs.Tables(0).TableName = "tblDocuments"
                Case enmViewTypes.vtIRCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetIRCensuses")
                    dsDocs.Tables(0).TableName = "tblDocuments"
                Case enmViewTypes.vtNRWCensuses
                    dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetNRWCensuses")
                    dsDocs.Tables(0).TableName = "tblDocuments"
            Case enmViewTypes.vtCANCensuses
                dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetCANCensuses")
                dsDocs.Tables(0).TableName = "tblDocuments"

            Case enmViewTypes.vtUSCensuses
                dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetUSCensuses")
                dsDocs.Tables(0).TableName = "tblDocuments"
            Case enmViewTypes.vtGENCensuses
                dsDocs = gclsDAClooz.SPExecute("qryDocumentsGetGENCensuses")
                dsDocs.Tables(0).TableName = "tblDocuments"
            Case enmViewTypes.vtList
                    ' Runs no query. The dataset is built in memory from the dictionary modes.
                    dsDocs = FillListTable()
                Case enmViewTypes.vtRepository
                    ' Passes the still-empty DataSet from the top of the method, so whatever
                    ' FillwithAddresses puts into it is returned.
                    FillwithAddresses(dsDocs)
                Case enmViewTypes.vtExternalLinks
                    ' Returns the per-file sync counts under the table name tblSyncFile.
                    dsDocs = gclsDAClooz.SPExecute("qrySyncCountByFile")
                    dsDocs.Tables(0).TableName = "tblSyncFile"


            End Select


            ' The returned dataset holds whatever the chosen case produced. Callers must not
            ' assume table 0 exists for view types without a case.
            Return dsDocs

        Catch ex As Exception

            ' Any failure reaches the caller, including the error from Tables(0) when a query
            ' returns no table. Nothing is logged here.
            Throw ex

        End Try
    End Function

    ''' <summary>
    ''' Builds a one-table DataSet listing dictionary modes, with ID holding the enum's integer
    ''' value and List holding its display text. Row order follows the order of the statements
    ''' below, not the enum's numeric order. The table is added without a name.
    ''' </summary>
    Private Function FillListTable() As DataSet
        'Create a hidden ID table to list out all types of dictionaries for mapping
        Dim row As DataRow
        Dim listTbl As DataTable
        Dim ds As New DataSet
        listTbl = New DataTable               ' Construction of a table object
        listTbl.Columns.Add(New DataColumn("ID", GetType(Integer)))
        listTbl.Columns.Add(New DataColumn("List", GetType(String)))

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmCities
        ' Replace removes every "dm" in the enum name, not only the prefix. For example, dmCities
        ' becomes "Cities" and dmItemType becomes "ItemType".
        row("List") = CBLDictionary.DictionaryModesEnum.dmCities.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmCountry
        row("List") = CBLDictionary.DictionaryModesEnum.dmCountry.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmCounty
        row("List") = CBLDictionary.DictionaryModesEnum.dmCounty.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmDistrict
        row("List") = CBLDictionary.DictionaryModesEnum.dmDistrict.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmEstablishment
        row("List") = CBLDictionary.DictionaryModesEnum.dmEstablishment.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmEvent
        row("List") = CBLDictionary.DictionaryModesEnum.dmEvent.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmFarm
        row("List") = CBLDictionary.DictionaryModesEnum.dmFarm.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmGiven
        row("List") = CBLDictionary.DictionaryModesEnum.dmGiven.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmLocation
        row("List") = CBLDictionary.DictionaryModesEnum.dmLocation.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmName
        row("List") = CBLDictionary.DictionaryModesEnum.dmName.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmNationality
        row("List") = CBLDictionary.DictionaryModesEnum.dmNationality.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmOccupation
        row("List") = CBLDictionary.DictionaryModesEnum.dmOccupation.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmParish
        row("List") = CBLDictionary.DictionaryModesEnum.dmParish.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmPlace
        row("List") = CBLDictionary.DictionaryModesEnum.dmPlace.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmReligion
        row("List") = CBLDictionary.DictionaryModesEnum.dmReligion.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmRelationship
        row("List") = CBLDictionary.DictionaryModesEnum.dmRelationship.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmRole
        row("List") = CBLDictionary.DictionaryModesEnum.dmRole.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmState
        row("List") = CBLDictionary.DictionaryModesEnum.dmState.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmStreet
        row("List") = CBLDictionary.DictionaryModesEnum.dmStreet.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmSubject
        row("List") = CBLDictionary.DictionaryModesEnum.dmSubject.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmSurname
        row("List") = CBLDictionary.DictionaryModesEnum.dmSurname.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmTownship
        row("List") = CBLDictionary.DictionaryModesEnum.dmTownship.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmType
        row("List") = CBLDictionary.DictionaryModesEnum.dmType.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmVillage
        row("List") = CBLDictionary.DictionaryModesEnum.dmVillage.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmItemType
        row("List") = CBLDictionary.DictionaryModesEnum.dmItemType.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        row = listTbl.NewRow
        row("ID") = CBLDictionary.DictionaryModesEnum.dmMediaType
        row("List") = CBLDictionary.DictionaryModesEnum.dmMediaType.ToString.Replace("dm", "")
        listTbl.Rows.Add(row)

        ' The table is added to a new DataSet so the caller receives the same type that the
        ' query-backed view types return.
        ds.Tables.Add(listTbl)
        Return ds

    End Function

    ''' <summary>
    ''' Fills a person or business tab grid for one record. It chooses a procedure from the mode and
    ''' tab, passes ID as the filter, adds event names for some tabs, drops any Thumbnail column,
    ''' binds the grid, hides columns and sets widths. ID defaults to -1 when the caller gives none,
    ''' and that value is sent as-is.
    ''' </summary>
    Public Sub BaseGridFill(ByRef Grid As Janus.Windows.GridEX.GridEX, _
                            ByVal BaseMode As BaseModeEnum, _
                            ByVal BaseTabMode As Object, _
                            Optional ByVal ID As Integer = -1)
        'Fill tabs (Buildings, Docs, CensusSubst and CAnsueses) for Person or Business 
        '  Note four separate subs originally done; combined here
        Dim ds As New DataSet
        Dim strStoredProcedure As String


        Try
            ' Clears the shared command's parameters so only the single ID parameter built below
            ' goes with the call.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            If BaseMode = BaseModeEnum.bmPeople Then

                ' BaseTabMode is an Object, so it is compared by value against whichever form's
                ' enum matches BaseMode. The business branch has no external-links tab.
                Select Case BaseTabMode
                    Case frmBasePerson.BasePersonModesEnum.bmBuildings
                        strStoredProcedure = "qryBasePersonBuildingTab"
                    Case frmBasePerson.BasePersonModesEnum.bmDocuments
                        strStoredProcedure = "qryBasePersonDocumentTab"
                    Case frmBasePerson.BasePersonModesEnum.bmCensusSubt
                        strStoredProcedure = "qryBasePersonCensusSubstTab"
                    Case frmBasePerson.BasePersonModesEnum.bmCensuses
                        strStoredProcedure = "qryBasePersonCensusTab"
                    Case frmBasePerson.BasePersonModesEnum.bmImages
                        strStoredProcedure = "qryBasePersonImageTab"
                    Case frmBasePerson.BasePersonModesEnum.bmResearchLogs
                        strStoredProcedure = "qryBasePersonResearchTab"
                    Case frmBasePerson.BasePersonModesEnum.bmExternalLinks
                        strStoredProcedure = "qryBasePersonExtLinksTab"

                End Select

            ElseIf BaseMode = BaseModeEnum.bmBusiness Then

                Select Case BaseTabMode
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmBuildings
                        strStoredProcedure = "qryBaseBusinessBuildingTab"
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmDocuments
                        strStoredProcedure = "qryBaseBusinessDocumentTab"
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmCensusSubt
                        strStoredProcedure = "qryBaseBusinessCensusSubstTab"
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmCensuses
                        strStoredProcedure = "qryBaseBusinessCensusTab"
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmImages
                        strStoredProcedure = "qryBaseBusinessImageTab"
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmResearchLogs
                        strStoredProcedure = "qryBaseBusinessResearchTab"

                End Select

            End If

            'Pass ID (BusinessID or PersonID) to filter for only records related to that one
            Dim llistParameters As New Collections.ArrayList()
            ' One parameter serves both modes. Its name is set from BaseMode so it matches the
            ' procedure's PersonID or BusinessID parameter.
            Dim opstrID As New OleDbParameter
            Select Case BaseMode
                Case BaseModeEnum.bmPeople
                    opstrID.ParameterName = "PersonID"
                Case BaseModeEnum.bmBusiness
                    opstrID.ParameterName = "BusinessID"
            End Select
            ' The ID is bound whether or not it was supplied, so the default -1 reaches the
            ' procedure.
            opstrID.Value = ID
            llistParameters.Add(opstrID)

            ds = gclsDAClooz.SPExecute(strStoredProcedure, _
                        COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                        llistParameters)
            ' Event names are added only for the document, census-substitute and image tabs of
            ' either mode. Buildings, censuses, research and external-links results go to the grid
            ' as returned.
            If strStoredProcedure = "qryBaseBusinessDocumentTab" _
                Or strStoredProcedure = "qryBaseBusinessCensusSubstTab" _
                Or strStoredProcedure = "qryBaseBusinessImageTab" _
                Or strStoredProcedure = "qryBasePersonDocumentTab" _
                Or strStoredProcedure = "qryBasePersonCensusSubstTab" _
                Or strStoredProcedure = "qryBasePersonImageTab" Then

                FillDSWithEventNames(ds, False)

            End If

          

            'Somehow Thumbnail column is getting returned in baseBusiness Image tab...Removing it here
            'Could find no effective place in SQL to removed; this works fine
            For Each dcCol As DataColumn In ds.Tables(0).Columns
                ' Exit For after the removal is required: changing a column collection while For
                ' Each walks it would break the loop. Only one column named Thumbnail can exist,
                ' so stopping there misses nothing.
                If dcCol.ColumnName = "Thumbnail" Then
                    ds.Tables(0).Columns.Remove(dcCol)
                    Exit For
                End If
            next


            'Bind dataset to grid
            With Grid
                ' Binds to table 0 by its own name, whatever name the procedure returned it with.
                .SetDataBinding(ds, ds.Tables(0).TableName)
                'Note that .RetrieveStructure has to be call right way once data Grid is bound
                ' or else GridFillRecord and creating new record for SelectedRows won't work (current record has to be set to something)
                If strStoredProcedure <> "qryBasePersonExtLinksTab" Then
                    ' On the external-links tab the structure is not retrieved. The RootTable
                    ' keeps the columns it already has, and SetColumnWidth later sizes Link,
                    ' SyncID and SyncFilePath on that layout.
                    .RetrieveStructure()
                End If

            End With

            'Call mCommon to set columns vizibility depending on reference tab (Buildings, Docs, CensusSubst, Census
            'First call sets whichcolumns are to be visible/not visible
            If BaseMode = BaseModeEnum.bmPeople Then
                ' The string passed lists the columns to hide for each tab. Person document and
                ' census-substitute tabs also hide PersonID, and the image tab also hides
                ' FileType. The external-links tab gets no visibility call.
                Select Case BaseTabMode
                    Case frmBasePerson.BasePersonModesEnum.bmBuildings, _
                        frmBasePerson.BasePersonModesEnum.bmCensuses, _
                        frmBasePerson.BasePersonModesEnum.bmResearchLogs
                        GridColumnsVisibilitySet(Grid, , "ID,DocumentID,DocumentTypeID,Age,Surname,AlternateGiven,Occupation,Role,EventID")
                    Case frmBasePerson.BasePersonModesEnum.bmDocuments, _
                        frmBasePerson.BasePersonModesEnum.bmCensusSubt
                        GridColumnsVisibilitySet(Grid, , "ID,PersonID,DocumentID,DocumentTypeID,Age,Surname,AlternateGiven,Occupation,Role,EventID")

                    Case frmBasePerson.BasePersonModesEnum.bmImages
                        'FileType is hidden (used for linking to sync)
                        GridColumnsVisibilitySet(Grid, , "ID,PersonID,Age,Surname,AlternateGiven,Occupation,Role,EventID,FileType")

                    Case frmBasePerson.BasePersonModesEnum.bmExternalLinks
                        'set Widths here

                End Select

            ElseIf BaseMode = BaseModeEnum.bmBusiness Then
                ' On the business side, census substitutes also hide Primary. Images hide
                ' BusinessID, Business Name and FileType in place of DocumentID.
                Select Case BaseTabMode
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmBuildings, _
                        frmBaseBusiness.BaseBusinessModesEnum.bmDocuments, _
                        frmBaseBusiness.BaseBusinessModesEnum.bmCensuses, _
                        frmBaseBusiness.BaseBusinessModesEnum.bmResearchLogs

                        GridColumnsVisibilitySet(Grid, , "ID,DocumentID,EventID,DocumentTypeID")

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmCensusSubt
                        GridColumnsVisibilitySet(Grid, , "ID,DocumentID,Primary,EventID,DocumentTypeID")

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmImages

                        GridColumnsVisibilitySet(Grid, , "ID,BusinessID,EventID,DocumentTypeID,Business Name,FileType")


                End Select
            End If


            ' Runs last, after binding and visibility, so the columns it sizes by key already
            ' exist on the RootTable.
            SetColumnWidth(Grid, BaseMode, BaseTabMode)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Gives fixed widths to every column but the last, which receives the grid's client width
    ''' minus their sum so the row fills the grid. Column keys must match the captions each
    ''' procedure returns exactly. The censuses tab uses "Personal File #" with a space, while the
    ''' documents tabs use "Personal File#".
    ''' </summary>
    Private Sub SetColumnWidth(ByRef Grid As Janus.Windows.GridEX.GridEX, ByVal BaseMode As BaseModeEnum, ByVal BaseTabMode As Object)
        'Set End-user readable column names, width and format
        With Grid.RootTable


            If BaseMode = BaseModeEnum.bmPeople Then
                Select Case BaseTabMode
                    Case frmBasePerson.BasePersonModesEnum.bmBuildings

                        .Columns("Building ID").Width = 104
                        .Columns("Year").Width = 49
                        .Columns("City").Width = 87
                        .Columns("Township").Width = 98
                        .Columns("County").Width = 97
                        .Columns("State/Province").Width = 101
                        ' 536 is the sum of the six widths above: 104+49+87+98+97+101. With a
                        ' client width of 800, Country gets 264.
                        .Columns("Country").Width = Grid.ClientSize.Width - 536

                    Case frmBasePerson.BasePersonModesEnum.bmDocuments

                        .Columns("Personal File#").Width = 85
                        .Columns("Event").Width = 103
                        .Columns("Primary").Width = 50
                        .Columns("Year").Width = 37
                        .Columns("City").Width = 63
                        .Columns("Township").Width = 65
                        .Columns("County").Width = 72
                        .Columns("State/Province").Width = 86
                        ' 561 is 85+103+50+37+63+65+72+86, the eight fixed widths above.
                        .Columns("Country").Width = Grid.ClientSize.Width - 561

                    Case frmBasePerson.BasePersonModesEnum.bmCensusSubt

                        .Columns("Personal File#").Width = 85
                        .Columns("Event").Width = 134
                        .Columns("Year").Width = 45
                        .Columns("City").Width = 63
                        .Columns("Township").Width = 80
                        .Columns("County").Width = 72
                        .Columns("State/Province").Width = 86
                        ' 565 is 85+134+45+63+80+72+86.
                        .Columns("Country").Width = Grid.ClientSize.Width - 565

                    Case frmBasePerson.BasePersonModesEnum.bmCensuses
                        .Columns("Personal File #").Width = 104
                        .Columns("Year").Width = 49
                        .Columns("City").Width = 87
                        .Columns("Township").Width = 98
                        .Columns("County").Width = 97
                        .Columns("State/Province").Width = 101
                        .Columns("Country").Width = Grid.ClientSize.Width - 536

                    Case frmBasePerson.BasePersonModesEnum.bmImages
                        .Columns("Image #").Width = 108
                        .Columns("Event").Width = 123
                        .Columns("File").Width = 200
                        ' 431 is 108+123+200. A client width under 431 would give Description a
                        ' negative width.
                        .Columns("Description").Width = Grid.ClientSize.Width - 431

                    Case frmBasePerson.BasePersonModesEnum.bmResearchLogs
                        .Columns("Personal File#").Width = 116
                        .Columns("Search Objective").Width = 335
                        ' 451 is 116+335, the two fixed research columns.
                        .Columns("Time Period").Width = Grid.ClientSize.Width - 451

                    Case frmBasePerson.BasePersonModesEnum.bmExternalLinks
                        .Columns("Link").Width = 16
                        .Columns("SyncID").Width = 100
                        ' 116 is 16+100, so SyncFilePath takes the rest of the row.
                        .Columns("SyncFilePath").Width = Grid.ClientSize.Width - 116


                End Select

            ElseIf BaseMode = BaseModeEnum.bmBusiness Then
                Select Case BaseTabMode
                    Case frmBaseBusiness.BaseBusinessModesEnum.bmBuildings

                        .Columns("Building ID").Width = 104
                        .Columns("Year").Width = 49
                        .Columns("City").Width = 87
                        .Columns("Township").Width = 98
                        .Columns("County").Width = 97
                        .Columns("State/Province").Width = 101
                        ' The business layouts repeat the person layouts with the same widths and
                        ' offsets, so a change to one side does not carry to the other.
                        .Columns("Country").Width = Grid.ClientSize.Width - 536

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmDocuments

                        .Columns("Personal File#").Width = 85
                        .Columns("Event").Width = 103
                        .Columns("Primary").Width = 50
                        .Columns("Year").Width = 37
                        .Columns("City").Width = 63
                        .Columns("Township").Width = 65
                        .Columns("County").Width = 72
                        .Columns("State/Province").Width = 86
                        .Columns("Country").Width = Grid.ClientSize.Width - 561

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmCensusSubt

                        .Columns("Personal File#").Width = 85
                        .Columns("Event").Width = 134
                        .Columns("Year").Width = 45
                        .Columns("City").Width = 63
                        .Columns("Township").Width = 80
                        .Columns("County").Width = 72
                        .Columns("State/Province").Width = 86
                        .Columns("Country").Width = Grid.ClientSize.Width - 565

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmCensuses
                        .Columns("Personal File #").Width = 104
                        .Columns("Year").Width = 49
                        .Columns("City").Width = 87
                        .Columns("Township").Width = 98
                        .Columns("County").Width = 97
                        .Columns("State/Province").Width = 101
                        .Columns("Country").Width = Grid.ClientSize.Width - 536

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmImages
                        .Columns("Image #").Width = 108
                        .Columns("Event").Width = 123
                        .Columns("File").Width = 200
                        .Columns("Description").Width = Grid.ClientSize.Width - 431

                    Case frmBaseBusiness.BaseBusinessModesEnum.bmResearchLogs
                        ' This key is "Personal FileID#", which differs from the person research
                        ' tab's "Personal File#". It has to match what the business research
                        ' procedure returns.
                        .Columns("Personal FileID#").Width = 116
                        .Columns("Search Objective").Width = 335
                        .Columns("Time Period").Width = Grid.ClientSize.Width - 451

                End Select

            End If

        End With
    End Sub

    ''' <summary>
    ''' Returns the candidate rows for a link finder. Most links call
    ''' qryDocumentsGetByDocTypeIDRange with a start and end DocumentTypeID. Images and the two
    ''' census-tab links call their procedure with no parameters.
    ''' </summary>
    Public Function ViewLinkGet(ByVal ViewLink As enmViewLink) As DataSet

        Dim dsViewLink As New DataSet
        Dim intDocTypeEnd As Long
        Dim intDocTypeStart As Long
        Dim strStoredProcedure As String

        Try

            gclsDAClooz.mcomCommand.Parameters.Clear()
            Select Case ViewLink
                Case enmViewLink.vlBuildings
                    strStoredProcedure = "qryDocumentsGetByDocTypeIDRange"
                    ' Each range case sets both bounds. Buildings and research logs use a single
                    ' type (start equals end), while documents use 11 to 21.
                    intDocTypeStart = 1
                    intDocTypeEnd = 1

                Case enmViewLink.vlDocuments
                    strStoredProcedure = "qryDocumentsGetByDocTypeIDRange"
                    intDocTypeStart = 11
                    intDocTypeEnd = 21


                Case enmViewLink.vlCensuses
                    strStoredProcedure = "qryDocumentsGetByDocTypeIDRange"
                    intDocTypeStart = 22
                    intDocTypeEnd = 140

                Case enmViewLink.vtCensusPeople
                    'From people tab
                    strStoredProcedure = "qryBaseBusinessCensusTabPeople"
                Case enmViewLink.vtCensusBusiness
                    'From business tab
                    strStoredProcedure = "qryBaseBusinessCensusTabBusiness"
                Case enmViewLink.blCensusSubsts
                    strStoredProcedure = "qryDocumentsGetByDocTypeIDRange"
                    intDocTypeStart = 6
                    intDocTypeEnd = 10

                Case enmViewLink.vlImages

                    strStoredProcedure = "qryPhotoFilesGetAll" 

                Case enmViewLink.vlReseachLog

                    strStoredProcedure = "qryDocumentsGetByDocTypeIDRange"
                    intDocTypeStart = 4
                    intDocTypeEnd = 4

            End Select

            ' These three links skip the range parameters entirely, so any bounds set for them
            ' would be ignored.
            If ViewLink = enmViewLink.vlImages _
                Or ViewLink = enmViewLink.vtCensusPeople _
                Or ViewLink = enmViewLink.vtCensusBusiness Then

                dsViewLink = gclsDAClooz.SPExecute(strStoredProcedure)

            Else
                Dim llistParameters As New Collections.ArrayList()
                ' DocTypeStart is added before DocTypeEnd, matching positional OleDb binding. The
                ' variable is reused for the second parameter, but the list already holds the
                ' first one.
                Dim opstrDocTypeStart As New OleDbParameter("DocTypeStart", intDocTypeStart)
                llistParameters.Add(opstrDocTypeStart)
                opstrDocTypeStart = New OleDbParameter("DocTypeEnd", intDocTypeEnd)
                llistParameters.Add(opstrDocTypeStart)

                dsViewLink = gclsDAClooz.SPExecute(strStoredProcedure, _
                        COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                        llistParameters)

            End If

            Return dsViewLink


        Catch ex As Exception

            Throw ex

        End Try
    End Function


    ''' <summary>
    ''' Returns the largest value in one column of one table, or 0 when the table has no rows. Both
    ''' names are joined directly into the SQL, so names that need brackets must arrive bracketed.
    ''' For example, "tblPeople" and "PersonID" give Select max(PersonID) as MaxID from tblPeople.
    ''' </summary>
    Public Shared Function MaxIDGet(ByVal TableName As String, _
        ByVal IDColumnName As String) As Integer
        'Used when sorting by the ID value for grid


        Dim strSQL As String = "Select max(" & IDColumnName & ") as MaxID" _
            & " from " & TableName
        Dim dsIDRecs As DataSet = gclsDAClooz.SQLExecute(strSQL)
        Dim intMaxID As Integer

        ' MAX over an empty table yields one row holding NULL, which shows up here as DBNull and
        ' becomes 0. With IDs 3 and 7 the result is 7.
        If IsDBNull(dsIDRecs.Tables(0).Rows(0).Item(0)) Then
            intMaxID = 0
        Else
            intMaxID = dsIDRecs.Tables(0).Rows(0).Item(0)
        End If

        Return intMaxID

    End Function


    ''' <summary>
    ''' Maps the end of a tree path to a single ascending sort column. Branches are tested in order
    ''' and the first match wins. A path that matches none leaves the grid's current sorting
    ''' unchanged.
    ''' </summary>
    Public Shared Sub SetGrigSorting(ByVal Grid As GridEX, ByVal FullPath As String)
        ' Used in ViewFinderdList and ViewCollectionsImages()

        Dim sortKey As GridEXSortKey
        'Images tab...doesn't have an Event col
        If FullPath = "Images\All Images\By Personal File #" _
             Or FullPath = "Images\All Maps\By Personal File #" _
             Or FullPath = "Images\All Photos\By Personal File #" _
             Or FullPath = "Images\All Photos with People\By Personal File #" Then

            ' These exact image paths must be tested before the general "By Personal File #"
            ' branch. Otherwise they would sort by PersonalFileID, which image grids do not have.
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("PhotoFile"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Event") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Event"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Personal File #") _
            Or FullPath.EndsWith("By Building ID") Then
            ' "By Building ID" paths also sort on PersonalFileID.
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("PersonalFileID"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Year") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Year"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Surname") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Surname"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Country") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Country"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By State/Province") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("State"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By County") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("County"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Township") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Township"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By City") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("City"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Subject") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("Subject"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Log ID") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("SD"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Title") _
        Or FullPath.EndsWith("By Source Title") Then
            ' Both "By Title" and "By Source Title" paths sort on SourceTitle. A path ending "By
            ' Article Title" does not match here and sorts on ArticleTitle instead.
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("SourceTitle"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Author/Creator") _
        Or FullPath.EndsWith("By Author") _
        Or FullPath.EndsWith("By Creator") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("AuthorName"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Article Title") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("ArticleTitle"), SortOrder.Ascending)
        ElseIf FullPath.EndsWith("By Source Type") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("DatabaseName"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Log ID") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("SD"), SortOrder.Ascending)

        ElseIf FullPath.EndsWith("By Location") Then
            sortKey = New GridEXSortKey(Grid.RootTable.Columns("SourceLocation"), SortOrder.Ascending)

        End If


        ' Existing sort keys are cleared before the new one is added, so the grid ends up sorted
        ' on exactly one column.
        If Not sortKey Is Nothing Then
            Grid.RootTable.SortKeys.Clear()
            Grid.RootTable.SortKeys.Add(sortKey)
        End If
    End Sub

    ''' <summary>
    ''' Same as MCommon.PaddedStr.
    ''' </summary>
    Public Function PaddedStr(ByVal aStr As String, Optional ByVal maxwidth As Integer = 5) As String
        Return MCommon.PaddedStr(aStr, maxwidth)
    End Function

    Private Sub test()
    End Sub
End Class
