' Opens a Clooz Jet database through OLE DB, refuses files whose stored database version is too
' old, and loads its people, sources, documents, images, businesses, buildings and research rows
' into one DataSet for import. Open records the path and hands a Jet connection string to
' ConnectionOpen, which opens the shared connection, passes it to the COLEDBDataAccess helper and
' checks the DatabaseVersion row in tblSystem. FillDTMgrDataSet must run after a successful Open,
' because it reads through that same connection and rebuilds dsDataSet from scratch. The person
' lookups then search table index 0 of that DataSet, so they find nothing until it has been
' filled. Close disposes the connection but leaves the DataSet in memory.
Imports System.Data.OleDb
Imports CEditCodes
Imports Clooz.modNameHandler
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

    'Events for import progress
    Public Event PeopleStart As IExtDataAccess.PeopleStartEventHandler Implements IExtDataAccess.PeopleStart
    ''' <summary>
    ''' Together with PeopleStart and PeopleEnd, this is raised by FillDTMgrDataSet once per load
    ''' with a count of zero, around the whole load rather than once per row; FillDTMgrDataSet
    ''' raises none of the Sources events.
    ''' </summary>
    Public Event PeopleRowConverted As IExtDataAccess.PeopleRowConvertedEventHandler Implements IExtDataAccess.PeopleRowConverted
    Public Event PeopleEnd As IExtDataAccess.PeopleEndEventHandler Implements IExtDataAccess.PeopleEnd
    Public Event SourcesStart As IExtDataAccess.SourcesStartEventHandler Implements IExtDataAccess.SourcesStart
    Public Event SourcesRowConverted As IExtDataAccess.SourcesRowConvertedEventHandler Implements IExtDataAccess.SourcesRowConverted
    Public Event SourcesEnd As IExtDataAccess.SourcesEndEventHandler Implements IExtDataAccess.SourcesEnd
    Public Event LogMessage As IExtDataAccess.LogMessageEventHandler Implements IExtDataAccess.LogMessage

    ''' <summary>
    ''' Rebuilt by FillDTMgrDataSet on every call, with tables added in a fixed order (0 people, 1
    ''' sources, 2 documents, 3 images, 4 businesses, 5 buildings, 6 research); the person lookups
    ''' depend on index 0 being people. The DataSet property can also replace it from outside.
    ''' </summary>
    Private dsDataSet As DataSet 'holds all the data
    ''' <summary>
    ''' Set by Open only while the connection is closed, so a second Open on a live connection
    ''' leaves the first path in place.
    ''' </summary>
    Private strFilePath As String
    Private Const MODULE_NAME As String = "CCloozDataAccess."
    ''' <summary>
    ''' One connection for the whole object, handed to mDAClooz once it opens; ConnectionClose
    ''' disposes it.
    ''' </summary>
    Private conMain As New OleDbConnection
    Friend mcomCommand As New OleDbCommand
    Private dsLists As DataSet
    Private dict As CBLDictionary
    Private census As CBLCensus
    Private link As CBLLink
    Private docs As CBLDoc
    Private people As CBLPeople
    Private business As CBLBusiness
    Private image As CBLImage
    Private building As CBLBuilding
    Private mSyncFileID As Integer
    Private mAllowSharedEvents As Boolean
    Private mbExportError As Boolean = False
    ''' <summary>
    ''' Default name returned by the ExportFileName property until a caller sets another.
    ''' </summary>
    Private logfilename As String = "Export.txt"
    Private mAdvancedImport As Integer = 0
    Private mAdvancedExport As Integer = 0
    ''' <summary>
    ''' Open sets this to Clooz before trying to connect, so it holds that value even when the open
    ''' then fails.
    ''' </summary>
    Private mExtFileType As modOpenDatabase.eFileInterfaceType
    'Translate tables: when pasting from external file, the new ID value for a row in the pasted file
    '   has to be translated against the former ID value; records the fact that a new field value should be set
    Private transBusiness As Dictionary(Of Integer, Integer)
    Private transCities As Dictionary(Of Integer, Integer)
    Private transCountry As Dictionary(Of Integer, Integer)
    Private transCounty As Dictionary(Of Integer, Integer)
    Private transDistrict As Dictionary(Of Integer, Integer)
    Private transDocuments As Dictionary(Of Integer, Integer)
    Private transEstab As Dictionary(Of Integer, Integer)
    Private transEvents As Dictionary(Of Integer, Integer)
    Private transFarm As Dictionary(Of Integer, Integer)
    Private transGiven As Dictionary(Of Integer, Integer)
    Private transLocations As Dictionary(Of Integer, Integer)
    Private transName As Dictionary(Of Integer, Integer)
    Private transNationality As Dictionary(Of Integer, Integer)
    Private transOccupation As Dictionary(Of Integer, Integer)
    Private transParish As Dictionary(Of Integer, Integer)
    Private transPeople As Dictionary(Of Integer, Integer)
    Private transPhotoFiles As Dictionary(Of Integer, Integer)
    Private transPlace As Dictionary(Of Integer, Integer)
    Private transReligion As Dictionary(Of Integer, Integer)
    Private transRepos As Dictionary(Of Integer, Integer)
    Private transRelation As Dictionary(Of Integer, Integer)
    Private transRole As Dictionary(Of Integer, Integer)
    Private transSource As Dictionary(Of Integer, Integer)
    Private transState As Dictionary(Of Integer, Integer)
    Private transStreet As Dictionary(Of Integer, Integer)
    Private transSubject As Dictionary(Of Integer, Integer)
    Private transSurname As Dictionary(Of Integer, Integer)
    Private transTownship As Dictionary(Of Integer, Integer)
    Private transVillage As Dictionary(Of Integer, Integer)
    Private trans1880EF As Dictionary(Of Integer, Integer)

    Private transItemType As Dictionary(Of Integer, Integer)
    Private transMediaType As Dictionary(Of Integer, Integer)
    Private transBuildingType As Dictionary(Of Integer, Integer)

#Region " Properties "

    Public Property FilePath() As String Implements IExtDataAccess.FilePath
        Get
            Return strFilePath
        End Get
        Set(ByVal Value As String)
            strFilePath = Value
        End Set
    End Property
    Public Property [DataSet]() As DataSet Implements IExtDataAccess.DataSet
        Get
            Return dsDataSet
        End Get
        Set(ByVal Value As DataSet)
            dsDataSet = Value
        End Set
    End Property
    Public Property SyncFileID() As Integer Implements IExtDataAccess.SyncFileID
        Get
            Return mSyncFileID
        End Get
        Set(ByVal Value As Integer)
            mSyncFileID = Value
        End Set
    End Property
    Public Property AllowSharedEvents() As Boolean Implements IExtDataAccess.AllowSharedEvents
        Get
            Return mAllowSharedEvents
        End Get
        Set(ByVal Value As Boolean)
            mAllowSharedEvents = Value
        End Set
    End Property
    Public Property ExportError() As Boolean Implements IExtDataAccess.ExportError
        Get
            Return mbExportError
        End Get
        Set(value As Boolean)
            mbExportError = value
        End Set
    End Property
    Public Property ExportFileName As String Implements IExtDataAccess.ExportFileName
        Get
            Return logfilename
        End Get
        Set(value As String)
            logfilename = value
        End Set
    End Property
    Public Property AdvancedImport() As Integer Implements IExtDataAccess.AdvancedImport
        Get
            Return mAdvancedImport
        End Get
        Set(ByVal Value As Integer)
            mAdvancedImport = Value
        End Set
    End Property
    Public Property AdvancedExport() As Integer Implements IExtDataAccess.AdvancedExport
        Get
            Return mAdvancedExport
        End Get
        Set(ByVal Value As Integer)
            mAdvancedExport = Value
        End Set
    End Property
    Public Property ExtFileType() As modOpenDatabase.eFileInterfaceType Implements IExtDataAccess.ExtFileType
        Get
            Return mExtFileType
        End Get
        Set(ByVal Value As modOpenDatabase.eFileInterfaceType)
            mExtFileType = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts True, so the source reports itself as syncable unless a caller turns it off.
    ''' </summary>
    Private mSyncable As Boolean = True
    Public Property Syncable() As Boolean Implements IExtDataAccess.Syncable
        Get
            Return mSyncable
        End Get
        Set(ByVal Value As Boolean)
            mSyncable = Value
        End Set
    End Property
#End Region

#Region " Constructor, Destructor "

    ''' <summary>
    ''' Receives conMain after it opens in ConnectionOpen, so this helper and this class work over
    ''' the same connection.
    ''' </summary>
    Private mDAClooz As New COLEDBDataAccess
#End Region

#Region " Connection and dataset routines "


    Public Function Open(ByVal filepath As String) As Boolean Implements IExtDataAccess.Open
        ' A missing file is reported to the user in a message box and yields False before any
        ' connection state changes.
        If System.IO.File.Exists(filepath) = False Then
            MessageBox.Show(String.Format("{0}" & vbCrLf & "Does not exist.", filepath), "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' The path is recorded only when not yet connected; if the connection is already open,
        ' ConnectionOpen below returns False and the earlier path stays.
        If conMain.State = ConnectionState.Closed Then strFilePath = filepath
        mAllowSharedEvents = False

        mExtFileType = modOpenDatabase.eFileInterfaceType.Clooz

        Return ConnectionOpen(ConnectionString(filepath))
    End Function
    ''' <summary>
    ''' Open the clooz data file 
    ''' </summary>
    ''' <param name="connString"></param>
    ''' <returns>True if can open the file; False if not</returns>
    ''' <remarks>Peculiar situation:Importing existing Clooz data file. Contact Replace piece of contacts</remarks>
    ''' -----------------------------------------------------------------------------
    Private Function ConnectionOpen(ByVal connString As String) As Boolean
        ' An empty connection string is rejected without touching conMain; ConnectionString always
        ' prepends the provider text, so it does not produce one.
        If (connString.Length = 0) Then
            Return False
        End If


        ' In any state other than Closed the method returns False without reconnecting, so a
        ' second Open does not replace the live connection.
        If conMain.State = ConnectionState.Closed Then
            conMain.ConnectionString = connString
            Try
                conMain.Open()
                'if have existing connection passed with object, store it for data access object
                mDAClooz.Connection = conMain

                Dim strDBVersion As String = ""
                Dim strSQL1 As String = "SELECT [Value] FROM tblSystem " & _
                                  "Where [Parameter]='DatabaseVersion'"
                Dim comVersion As New OleDbCommand(strSQL1, conMain)
                ' ExecuteScalar returns the first column of the first matching row, the stored
                ' version text, which is then handed to the version parser.
                strDBVersion = CStr(comVersion.ExecuteScalar)
                If IsDBNull(strDBVersion) Then strDBVersion = ""

                Dim bProcess As Boolean = False
                Dim iVerMaster, iVerCollection As frmDBUpgrade.eCloozVersion
                ' The version text is mapped to an eCloozVersion value. The file is accepted only
                ' when that value is at least v348 and not v99; a file whose value falls below
                ' v348, or equals v99, gets the upgrade message, its connection is closed and
                ' False is returned.
                iVerCollection = CType(CInt(frmDBUpgrade.GetDBVersion(strDBVersion)), frmDBUpgrade.eCloozVersion)
                iVerMaster = frmDBUpgrade.eCloozVersion.v348
                If iVerCollection < iVerMaster Or iVerCollection = frmDBUpgrade.eCloozVersion.v99 Then
                    bProcess = False
                Else
                    bProcess = True
                End If

                'Peculiar situation:Importing existing Clooz data file. Contact Replace piece of contacts

                If Not bProcess Then
                    MessageBox.Show("Clooz file needs to be upgraded to version 3 or better." & vbCrLf & _
                        "Open with the Clooz program (as primary file) first.", "Old Clooz File Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Closing before returning keeps a refused file from holding the connection,
                    ' so the next Open starts from the Closed state again.
                    conMain.Close()
                    Return False
                End If
            Catch ex As Exception
                ' Any failure while opening or querying the version closes the connection before
                ' rethrowing, so the caller gets the exception and conMain is left closed.
                conMain.Close()
                Throw ex
            End Try
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Open the clooz data file return boolean
    ''' </summary>
    ''' <param name="iFileDataBaseName"></param>
    ''' <returns>string</returns>
    ''' <remarks></remarks>
    Private Function ConnectionString(ByVal iFileDataBaseName As String) As String
        ' Jet 4.0 provider with the path appended unquoted as the data source, so the path is used
        ' exactly as it was passed to Open.
        Dim mStrConnectionstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & iFileDataBaseName
        Return mStrConnectionstring
    End Function


    ''' <summary>
    ''' Always reports True; if ConnectionClose throws, the exception propagates instead of a False
    ''' result.
    ''' </summary>
    Public Function Close() As Boolean Implements IExtDataAccess.Close
        ConnectionClose()
        Return True
    End Function
    Public Sub ConnectionClose() Implements IExtDataAccess.ConnectionClose
        Try
            If conMain.State <> ConnectionState.Closed Then
                conMain.Close()
            End If
            ' Dispose runs even when the connection was already closed.
            conMain.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Public Function ConnectionStateGet() As ConnectionState
        Try
            Return conMain.State
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns an empty string without querying; the version check done while opening reads
    ''' tblSystem directly instead.
    ''' </summary>
    Public Function GetDBVersion() As String Implements IExtDataAccess.GetDBVersion
        Return ""
    End Function


    ''' <summary>
    ''' Loads nothing and returns False, so callers get no reference tables from this source.
    ''' </summary>
    Public Function FillRefDataSet() As Boolean Implements IExtDataAccess.FillRefDataSet
        'fill the dataset that hold referance tables.
        Return False
    End Function


    Public Function FillDTMgrDataSet() As Boolean Implements IExtDataAccess.FillDTMgrDataSet
        'fill the dataset that hold tables for DM Manager, people, includes business, buildings, documents, and source
        Dim daDocuments As OleDbDataAdapter
        Dim daPhotoFiles As OleDbDataAdapter
        Dim daBusinesses As OleDbDataAdapter
        Dim daBuildings As OleDbDataAdapter
        Dim daResearch As OleDbDataAdapter
        Dim comPeople As New OleDbCommand
        Dim comSources As New OleDbCommand
        Dim comDocuments As New OleDbCommand
        Dim comPhotoFiles As New OleDbCommand
        Dim comBusinesses As New OleDbCommand
        Dim comBuildings As New OleDbCommand
        Dim comEvents As New OleDbCommand

        Try
            'fill dataset with People
            dsDataSet = New DataSet

            ' FillDTMgrDataSet needs a prior successful Open; otherwise it shows an error box and
            ' returns False, leaving dsDataSet as the new empty DataSet created just above.
            If conMain Is Nothing OrElse conMain.State <> ConnectionState.Open Then
                MsgBox("Project Name: CLOOZ." + vbCrLf + "Source: Clooz database access." + vbCrLf + "Description: Connection not opened.", MsgBoxStyle.Critical, "Error")
                Return False
            End If

            RaiseEvent PeopleStart("", 0)
            comPeople.Parameters.Clear()
            comPeople.CommandType = CommandType.Text
            comPeople.Connection = conMain
            ' PersonID is copied into UniqueID and LinkedID so the lookups can filter on either
            ' name. GivenT joins prefix, given name and suffix: Prefix 'Dr', Given 'Ann', Suffix
            ' 'Jr' gives 'Dr Ann, Jr', and with both prefix and suffix empty it is just 'Ann'.
            ' Rows are ordered by Surname, then Given.
            comPeople.CommandText = "SELECT *, PersonID as UniqueID, PersonID as LinkedID, IIf([tblPeople]![Prefix]>'',[tblPeople]![Prefix]+' ','')+[tblPeople]![Given]+IIf([tblPeople]![Suffix]>'',', '+[tblPeople]![Suffix],'') AS GivenT FROM(tblPeople) ORDER BY Surname, Given"
            Dim daPeople As OleDbDataAdapter = New OleDbDataAdapter(comPeople)
            dsDataSet.Tables.Add(New DataTable)
            ' Each table is filled at the next index and named afterwards, so the order of these
            ' blocks must match the Tables(n) indexes used here and in the person lookups.
            daPeople.Fill(dsDataSet.Tables(0))
            dsDataSet.Tables(0).TableName = "tblPeople"
            RaiseEvent PeopleRowConverted(0)

            comSources.Parameters.Clear()
            comSources.CommandType = CommandType.Text
            comSources.Connection = conMain
            ' Adds display columns: Source Name and Source Title both repeat SourceTitle, and
            ' Source Author takes the article author's name when there is one, otherwise the
            ' publisher's name through the second tblName alias. The left joins and the outer
            ' right join keep every source, even one with no document type, author or publisher.
            comSources.CommandText = "SELECT tblSource.*, tblSource.SourceTitle as [Source Name], tblSource.SourceTitle AS [Source Title], iif(tblName.Name IS NULL,tblName_1.Name,tblName.Name) AS [Source Author], tblDocumentType.DocumentType AS [Document Type] FROM tblName AS tblName_1 RIGHT JOIN ((tblSource LEFT JOIN tblDocumentType ON tblSource.DocumentTypeID=tblDocumentType.DocumentTypeID) LEFT JOIN tblName ON tblSource.ArticleAuthorID=tblName.NameID) ON tblName_1.NameID=tblSource.PublisherID ORDER BY tblSource.SourceTitle"
            Dim daSource As OleDbDataAdapter = New OleDbDataAdapter(comSources)
            dsDataSet.Tables.Add(New DataTable)
            daSource.Fill(dsDataSet.Tables(1))
            dsDataSet.Tables(1).TableName = "tblSource"


            'add documents (Exclude photos and files that are buildings:
            'Only reading in the records that have a type between 6 and 93, 
            '103 and 126 and 138 and 140.
            'all other tables should remain empty.
            comDocuments.Parameters.Clear()
            comDocuments.CommandType = CommandType.Text
            comDocuments.Connection = conMain
            ' The BETWEEN ranges are inclusive, so DocumentTypeID 93 and 103 are loaded while 94
            ' through 102 are not, and 127 through 137 are skipped as well.
            comDocuments.CommandText = "SELECT * FROM tblDocuments WHERE (((DocumentTypeID BETWEEN 6 AND 93) OR (DocumentTypeID BETWEEN 103 AND 126)) OR (DocumentTypeID BETWEEN 138 AND 140))"
            daDocuments = New OleDbDataAdapter(comDocuments)
            dsDataSet.Tables.Add(New DataTable)
            daDocuments.Fill(dsDataSet.Tables(2))
            dsDataSet.Tables(2).TableName = "tblDocuments"


            'photos
            comPhotoFiles.Parameters.Clear()
            comPhotoFiles.CommandType = CommandType.Text
            comPhotoFiles.Connection = conMain
            comPhotoFiles.CommandText = "SELECT * FROM tblPhotoFiles"
            daPhotoFiles = New OleDbDataAdapter(comPhotoFiles)
            dsDataSet.Tables.Add(New DataTable)
            daPhotoFiles.Fill(dsDataSet.Tables(3))
            ' Photo rows come from tblPhotoFiles but the table is named tblImages in the DataSet,
            ' so consumers must look it up under that name.
            dsDataSet.Tables(3).TableName = "tblImages"

            comBusinesses.Parameters.Clear()
            comBusinesses.CommandType = CommandType.Text
            comBusinesses.Connection = conMain
            comBusinesses.CommandText = "SELECT * FROM tblBusiness"
            daBusinesses = New OleDbDataAdapter(comBusinesses)
            dsDataSet.Tables.Add(New DataTable)
            daBusinesses.Fill(dsDataSet.Tables(4))
            ' Named tblBusinesses in the DataSet although the database table is tblBusiness.
            dsDataSet.Tables(4).TableName = "tblBusinesses"

            comBuildings.Parameters.Clear()
            comBuildings.CommandType = CommandType.Text
            comBuildings.Connection = conMain
            ' Buildings are the tblDocuments rows with DocumentTypeID 1; the ranges for table 2
            ' start at 6, so these rows are not loaded twice.
            comBuildings.CommandText = "SELECT * FROM tblDocuments WHERE [DocumentTypeID] = 1"
            daBuildings = New OleDbDataAdapter(comBuildings)
            dsDataSet.Tables.Add(New DataTable)
            daBuildings.Fill(dsDataSet.Tables(5))
            dsDataSet.Tables(5).TableName = "tblBuildings"

            comEvents.Parameters.Clear()
            comEvents.CommandType = CommandType.Text
            comEvents.Connection = conMain
            ' Rows with DocumentTypeID 135 become tblResearch; 135 lies in the gap between 126 and
            ' 138 left by the table 2 filter, so no row appears in both tables.
            comEvents.CommandText = "SELECT * FROM tblDocuments WHERE [DocumentTypeID] = 135"
            daResearch = New OleDbDataAdapter(comEvents)
            dsDataSet.Tables.Add(New DataTable)
            daResearch.Fill(dsDataSet.Tables(6))
            dsDataSet.Tables(6).TableName = "tblResearch"

            ' Raised only after all seven tables have loaded; an exception in any earlier step
            ' skips it and propagates to the caller.
            RaiseEvent PeopleEnd(0)

        Catch dberror As OleDb.OleDbException
            Throw dberror
        Catch ex As Exception
            Throw ex
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Searches table 0 for the first row whose UniqueID equals the argument. The argument is
    ''' pasted unquoted into the filter, so it must be numeric text: '42' gives 'UniqueID = 42'. If
    ''' the DataSet has no tables or nothing matches, the returned person has an empty UniqueID,
    ''' which is the not-found result.
    ''' </summary>
    Public Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByUniqueID
        Dim aRows() As DataRow
        Dim dr As DataRow
        Dim Person As CBLPeople.Person
        Person.UniqueID = ""
        If dsDataSet Is Nothing = False AndAlso dsDataSet.Tables.Count > 0 Then
            aRows = dsDataSet.Tables(0).Select("UniqueID = " & UniqueID)
            If aRows.Length > 0 Then
                dr = aRows(0)
                With Person
                    ' A DBNull column becomes an empty string, so none of these string fields is
                    ' set to a database null.
                    .UniqueID = CStr(IIf(IsDBNull(dr.Item("UniqueID")) = True, "", dr.Item("UniqueID")))
                    .LinkedID = CStr(IIf(IsDBNull(dr.Item("LinkedID")) = True, "", dr.Item("LinkedID")))
                    .Given = CStr(IIf(IsDBNull(dr.Item("Given")) = True, "", dr.Item("Given")))
                    .Surname = CStr(IIf(IsDBNull(dr.Item("Surname")) = True, "", dr.Item("Surname")))
                    .Prefix = CStr(IIf(IsDBNull(dr.Item("Prefix")) = True, "", dr.Item("Prefix")))
                    .Suffix = CStr(IIf(IsDBNull(dr.Item("Suffix")) = True, "", dr.Item("Suffix")))
                    .MarriedNames = CStr(IIf(IsDBNull(dr.Item("MarriedNames")) = True, "", dr.Item("MarriedNames")))
                    .BirthYear = CStr(IIf(IsDBNull(dr.Item("BirthYear")) = True, "", dr.Item("BirthYear")))
                    .MarriageYear = CStr(IIf(IsDBNull(dr.Item("MarriageYear")) = True, "", dr.Item("MarriageYear")))
                    .DeathYear = CStr(IIf(IsDBNull(dr.Item("DeathYear")) = True, "", dr.Item("DeathYear")))
                    ' Fields that tblPeople does not supply are blanked, and the update stamp is
                    ' today's date with the time dropped, together with the current global user
                    ' name.
                    .AlternatePersonID = ""
                    .AltSurnames = ""
                    .AFN = ""
                    .RefNo = ""
                    .FSID = ""
                    .UpdateDate = Now().Date
                    .UpdatedBy = gstrUserName
                End With
            End If
        End If
        Return Person
    End Function
    ''' <summary>
    ''' Same lookup and field mapping as GetPersonByUniqueID, but filtered on LinkedID; both columns
    ''' hold PersonID, so for the same number the two methods return the same row.
    ''' </summary>
    Public Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID
        Dim aRows() As DataRow
        Dim dr As DataRow
        Dim Person As CBLPeople.Person
        Person.UniqueID = ""
        If dsDataSet Is Nothing = False AndAlso dsDataSet.Tables.Count > 0 Then
            aRows = dsDataSet.Tables(0).Select("LinkedID = " & LinkedID)
            If aRows.Length > 0 Then
                dr = aRows(0)
                With Person
                    .UniqueID = CStr(IIf(IsDBNull(dr.Item("UniqueID")) = True, "", dr.Item("UniqueID")))
                    .LinkedID = CStr(IIf(IsDBNull(dr.Item("LinkedID")) = True, "", dr.Item("LinkedID")))
                    .Given = CStr(IIf(IsDBNull(dr.Item("Given")) = True, "", dr.Item("Given")))
                    .Surname = CStr(IIf(IsDBNull(dr.Item("Surname")) = True, "", dr.Item("Surname")))
                    .Prefix = CStr(IIf(IsDBNull(dr.Item("Prefix")) = True, "", dr.Item("Prefix")))
                    .Suffix = CStr(IIf(IsDBNull(dr.Item("Suffix")) = True, "", dr.Item("Suffix")))
                    .MarriedNames = CStr(IIf(IsDBNull(dr.Item("MarriedNames")) = True, "", dr.Item("MarriedNames")))
                    .BirthYear = CStr(IIf(IsDBNull(dr.Item("BirthYear")) = True, "", dr.Item("BirthYear")))
                    .MarriageYear = CStr(IIf(IsDBNull(dr.Item("MarriageYear")) = True, "", dr.Item("MarriageYear")))
                    .DeathYear = CStr(IIf(IsDBNull(dr.Item("DeathYear")) = True, "", dr.Item("DeathYear")))
                    .AlternatePersonID = ""
                    .AltSurnames = ""
                    .AFN = ""
                    .RefNo = ""
                    .FSID = ""
                    .UpdatedBy = gstrUserName
                    .UpdateDate = Now().Date
                End With
            End If
        End If
        Return Person
    End Function
    ''' <summary>
    ''' The second, third and fourth linked IDs have no column in this data, so each of these
    ''' methods returns a person whose only set field is an empty UniqueID, the same not-found
    ''' result as a failed lookup.
    ''' </summary>
    Public Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID2
        Dim Person As CBLPeople.Person
        Person.UniqueID = ""
        Return Person
    End Function
    Public Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID3
        Dim Person As CBLPeople.Person
        Person.UniqueID = ""
        Return Person
    End Function
    Public Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person Implements IExtDataAccess.GetPersonByLinkedID4
        Dim Person As CBLPeople.Person
        Person.UniqueID = ""
        Return Person
    End Function

#End Region


End Class
