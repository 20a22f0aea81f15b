' Defines what an add-in must provide to move person, source and repository records between an
' external file and this program. A caller sets the file path, data set and sync options and then
' opens the file. It then looks records up by their IDs, imports or exports them, or merges them.
' Import and the export Accept methods take the user's checked Janus grid rows. Progress comes
' back through start, per-row and end events for people and for sources. Free-form log messages
' come back with a message type.
Option Strict On
Imports Janus.Windows.GridEX

Public Interface IExtDataAccess
#Region "Add-In Properties "
    Property FilePath() As String
    Property DataSet() As DataSet
    Property SyncFileID() As Integer
    Property AllowSharedEvents() As Boolean
    Property Syncable() As Boolean
    Property ExportError() As Boolean
    Property ExportFileName() As String

    Property AdvancedImport() As Integer
    Property AdvancedExport() As Integer
    Property ExtFileType() As modOpenDatabase.eFileInterfaceType

#End Region

#Region "Add-In Methods "
    Function Open(ByVal filepath As String) As Boolean

    Function Close() As Boolean

    Sub ConnectionClose()

    Function FillDTMgrDataSet() As Boolean

    Function FillRefDataSet() As Boolean

    Function GetDBVersion() As String


    'these functions will be used ONLY in import:
    Overloads Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person

    Overloads Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person
    Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person
    Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person
    Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person

    Function GetSourceBySrcID(ByVal srcID As String) As CBLDoc.Source
    ''' <summary>
    ''' All three arguments are ByRef, so an implementation may overwrite the caller's title, label
    ''' and author strings while matching.
    ''' </summary>
    Overloads Function GetSourceByTitle(ByRef title As String, ByRef label As String, _
        ByRef author As String) As CBLDoc.Source

    ''' <summary>
    ''' Both import methods take the checked grid rows by reference with an attached flag, the same
    ''' shape as the two Accept methods used on export.
    ''' </summary>
    Sub ImportPeople(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean)
    Sub ImportSources(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean)

    Sub MergeDatabase()

    Sub SyncRefresh(ByVal reRead As Boolean)
    'these functions will be used only in export
    Function AcceptExportedPeople(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean) As Boolean

    Function AcceptExportedSources(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean) As Boolean


    Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean

    'these functions will be used both in import and export
    Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer
    Function ExportSource(ByRef SyncExport As CSyncExport) As Integer
    Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer

    Function GetPublString(ByRef Src As CBLDoc.Source) As String
    Function GetTitleString(ByRef Src As CBLDoc.Source) As String
    ''' <summary>
    ''' Each GetExternal lookup takes its record ByRef and returns a Boolean, so success comes back
    ''' as the result while found data can be written into the passed object.
    ''' </summary>
    Function GetExternalPersonByID(ByRef person As CBLPeople.Person) As Boolean
    Function GetExternalSourceByID(ByRef source As CBLDoc.Source) As Boolean
    Function GetExternalRepositoryByName(ByRef repos As CBLDoc.Repository) As Boolean


    Sub AddFamiliesToList(ByRef SyncExport As CSyncExport)
    ''' <summary>
    ''' Returns a string and also hands back a sort key and a formatted date through sortdate and
    ''' formatedDate; bUseColon is True when omitted.
    ''' </summary>
    Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, _
                       ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String

    Function GetRepositoryByID(ByVal idar As Integer) As CBLDoc.Repository
#End Region

#Region "Add-In Events "

    ''' <summary>
    ''' Start carries a message and a total, RowConverted a row index and End the count; the sources
    ''' events reuse the PeopleAmount parameter name.
    ''' </summary>
    Event PeopleStart(ByVal strMessage As String, ByVal PeopleAmount As Integer)
    Event PeopleRowConverted(ByVal RowIndex As Integer)
    Event PeopleEnd(ByVal PeopleAmount As Integer)

    Event SourcesStart(ByVal strMessage As String, ByVal PeopleAmount As Integer)
    Event SourcesRowConverted(ByVal RowIndex As Integer)
    Event SourcesEnd(ByVal PeopleAmount As Integer)

    Event LogMessage(ByVal message As String, ByVal TypeMessage As MCommon.eTypeLogMessage)

#End Region
End Interface

''' <summary>
''' Values of IExtDataAccess.AdvancedExport: where a person's alternate ID goes on export.
''' </summary>
Public Enum eExportAdvancedOptions
    ''' <summary>
    ''' Members start at 1, so an AdvancedExport value of 0 matches neither option.
    ''' </summary>
    ExportRefIDToRefNo = 1
    ExportRefIDToAFN = 2
End Enum
