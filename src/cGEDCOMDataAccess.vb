Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Collections.Generic
Imports System.Xml

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

    Public Event PeopleStart As IExtDataAccess.PeopleStartEventHandler Implements IExtDataAccess.PeopleStart

    ''' <summary>
    ''' Triggers for each row converted
    ''' </summary>
    ''' <remarks></remarks>
    Public Event PeopleRowConverted As IExtDataAccess.PeopleRowConvertedEventHandler Implements IExtDataAccess.PeopleRowConverted

    ''' <summary>
    ''' Triggers at the end of the DataTable generation
    ''' </summary>
    ''' <remarks></remarks>
    Public Event PeopleEnd As IExtDataAccess.PeopleEndEventHandler Implements IExtDataAccess.PeopleEnd

    Public Event SourcesStart As IExtDataAccess.SourcesStartEventHandler Implements IExtDataAccess.SourcesStart

    ''' <summary>
    ''' Triggers for each row converted
    ''' </summary>
    ''' <remarks></remarks>
    Public Event SourcesRowConverted As IExtDataAccess.SourcesRowConvertedEventHandler Implements IExtDataAccess.SourcesRowConverted

    ''' <summary>
    ''' Triggers at the end of the DataTable generation
    ''' </summary>
    ''' <remarks></remarks>
    Public Event SourcesEnd As IExtDataAccess.SourcesEndEventHandler Implements IExtDataAccess.SourcesEnd
    Public Event LogMessage As IExtDataAccess.LogMessageEventHandler Implements IExtDataAccess.LogMessage

    ' define a string array that will contain the supported event names for Legacy Files, also see:
    ' HandleEVEN and WriteIndividualEvents
    Friend LegacyEventNames() As String = New String() {"", "", "Birth", "Marriage", "Death", "Funeral", "Burial", "Occupation", "Religion", "Residence", "Immigration", "Naturalization", "Citizenship", "Census", "Deed", "Physcial Description", "Soc. Sec. Number", "School", "Land", "Baptism", "Christening"}

    ' define a string array that will contain the GEDCOM Event Names, also see:
    ' HandleEVEN and WriteIndividualEvents
    Friend GEDCOMEventNames() As String = New String() {"<undeclared>", "<generic>", "BIRT", "MARR", "DEAT", "Funeral", "BURI", "OCCU", "RELI", "RESI", "IMMI", "NATU", "Citizenship", "CENS", "Deed", "Physical Description", "SSN", "School", "Land", "BAPM", "CHR"}
    ''' <summary>
    ''' These three arrays are read by the same index and each has 21 entries. An event added or
    ''' removed must be changed at the same position in all three, or names and type codes drift
    ''' apart.
    ''' </summary>
    Private GEDCOMEventTypesGen() As Integer = New Integer() {0, 0, 1, 3, 1, 4, 1, 2, 2, 2, 1, 1, 4, 1, 4, 4, 2, 4, 4, 1, 1}
    Private dictEventTypeIndex As Dictionary(Of String, Integer)

    ''' <summary>
    ''' Holds the DataTables objects
    ''' </summary>
    ''' <remarks></remarks>
    Protected dsDataSet As DataSet

    ' <summary>
    ' Holds the path of the GEDCOM file
    ' </summary>
    ' <remarks></remarks>
    Private strFilePath As String

    ' the module name is used for error reporting
    Private Const MODULE_NAME As String = "CGEDCOMDataAccess."

    ' define the connection object
    Private conMain As IDbConnection

    ' defines the command object
    Friend mcomCommand As New OleDb.OleDbCommand

    ' define the reader object that is being
    ' used to read the GEDCOM file.
    Protected gedcomReader As GedcomReader

    ' define an array holding the family reference numbers.
    Private FAMList As ArrayList

    ' define an array holding the repository cross references
    Private REPOList As ArrayList

    ' define a couple of arrays that will hold reference records
    ' for the families ("events"). This is needed so that we can handle
    ' the linkages between records after having written all of them.
    ' What we store is the recid, plus the primary ref and the other
    ' links needed to re-assemble the record:
    ' dictFAM(x)=recid,primary ref, FAMS pointer1,FAMS pointer1, etc.
    Private dictFAM As Dictionary(Of String, String)

    ' define a dictionary holding the repositories. Same logic as dictFAM
    ' for the families.
    Private dictREPO As Dictionary(Of String, String)

    ' this holds the name of the program which created the GEDCOM file getting
    ' imported (format: name vers, as we would expect it to be in the GEDCOM file)
    Protected sSourceName As String

    ' this holds the version information of the program which created the
    ' GEDCOM file getting imported (format: name vers, as we would expect it to
    ' be in the GEDCOM file)
    Protected sSourceVers As String

    ' this holds the pre-formatted SOUR line present in the header of the
    ' Gedcom file to be exported
    Protected sHeaderSOUR As String

    ' this holds the pre-formatted DEST line present in the header of the
    ' Gedcom file to be exported
    Protected sHeaderDEST As String

    ' this holds the pre-formatted CHAR line present in the header of the
    ' Gedcom file to be exported
    Protected sHeaderCHAR As String

    ' this holds the pre-formatted DATE line present in the header of the
    ' Gedcom file to be exported
    Protected sHeaderDATE As String

    ' this holds the pre-formatted FORM line present in the header of the
    ' Gedcom file to be exported
    Protected sHeaderFORM As String

    ''' <summary>
    ''' Holds the SyncFileID of the destination file
    ''' </summary>
    ''' <remarks></remarks>
    Private mSyncFileID As Integer = -1

    ' define if we had an export error
    Private mbExportError As Boolean = False

    ' the name of the export file
    Protected logfilename As String = "Export.txt"

    ' define if we have an import running in "advanced import" mode
    Protected mAdvancedImport As Integer = 0

    ' define if we have an export running in "advanced export" mode
    Protected mAdvancedExport As Integer = 0


    ' This flag avoids repeated source matching warnings
    Protected bSourceMatchWarningDone As Boolean = False

    ' defines if an document export is in progress
    Protected mbDocumentExportInProgress As Boolean = False
    Private mbLegacyUseBaptism As Boolean = False
    Private mbAllowSharedEvents As Boolean
    Private mbUseSharedEvents As Boolean = False

    Private mbIncAllFamIndividuals As Boolean = False
    Private mbIncGedcom551 As Boolean = False

    Protected mbSyncSources As Boolean = False
    Private mExtFileType As modOpenDatabase.eFileInterfaceType

    ' this will hold the file path for writing the GEDCOM file
    ' — needed in cases where the import command and the export command
    ' point to or use a different file
    Private mGEDCOMFilePath As String = ""
    Protected mSyncable As Boolean = False

    ' we keep the maximum unused X-REF for the INDIs
    Protected mMaxIndixref As Integer = 0

    ' we also keep the maximum X-REF for the INDIs so we can handle
    ' the numerical offset for X-REFs
    Protected mMaxIndixrefOffset As Integer = 0

    ' we keep the maximum unused X-REF for the SOURs
    Protected mMaxSOURxref As Integer = 0

    ' we also keep the maximum X-REF for the SOURs so we can handle
    ' the numerical offset for X-REFs
    Protected mMaxSOURxrefOffset As Integer = 0

    ' we keep the maximum unused X-REF for the REPOs (for future versions)
    Protected mMaxREPOxref As Integer = 0

    ' we also keep the maximum X-REF for the REPOs so we can handle
    ' the numerical offset for X-REFs
    Protected mMaxREPOxrefOffset As Integer = 0

    ' we keep the maximum unused X-REF for the FAMs (for future versions)
    Protected mMaxFAMxref As Integer = 0

    ' we also keep the maximum X-REF for the FAMs so we can handle
    ' the numerical offset for X-REFs
    Protected mMaxFAMxrefOffset As Integer = 0

    ' we keep the maximum unused X-REF for the OBJEs (for future versions)
    Protected mMaxOBJExref As Integer = 0

    ' we also keep the maximum X-REF for the OBJEs so we can handle
    ' the numerical offset for X-REFs
    Protected mMaxOBJExrefOffset As Integer = 0
    Protected dictINDIXREF As New Dictionary(Of String, String)

    Protected People As New List(Of CBLPeople.Person)
    Protected ChildLinks As New List(Of familyChildLink)
    Protected SpouseLinks As New List(Of familySpouseLink)
    Protected dictNewFAM As New Dictionary(Of String, Boolean)
    Protected dictModifiedFAM As New Dictionary(Of String, Boolean)


    ' we define a couple of constants for the different EVEN elements
    Public Const IDERTYPE_BIRTH As Integer = 1

    Public Const IDERTYPE_BAPTISM As Integer = 2

    Public Const IDERTYPE_DEATH As Integer = 3

    Public Const IDERTYPE_BURIAL As Integer = 4
    Public Const IDERTYPE_MARRIAGE As Integer = 20
    Public Const IDERTYPE_MARR_WITNESS As Integer = 21

    ' this is for individual events
    Public Const IDERTYPE_INDIV_EVENTS As Integer = 30

    ' we define two constants for people and marriages (SOUR identifiers only)
    Public Const IDTYPE_INDIV As Integer = 0

    Public Const IDTYPE_MARRIAGE As Integer = 20

    ''' <summary>
    ''' Setting FilePath neither checks the file nor opens a reader; only Open does both.
    ''' </summary>
    Public Property FilePath() As String Implements IExtDataAccess.FilePath
        Get
            Return strFilePath
        End Get
        Set(ByVal value As String)
            strFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' A DataSet assigned here must have a tblPeople table with the columns ProcessINDI writes, or
    ''' ProcessINDI fails on its first row.
    ''' </summary>
    Public Property DataSet() As System.Data.DataSet Implements IExtDataAccess.DataSet
        Get
            Return dsDataSet
        End Get
        Set(ByVal value As System.Data.DataSet)
            dsDataSet = value
        End Set
    End Property

    Public Property SyncFileID() As Integer Implements IExtDataAccess.SyncFileID
        Get
            Return mSyncFileID
        End Get
        Set(ByVal value As Integer)
            mSyncFileID = value
        End Set
    End Property

    Public ReadOnly Property SourceName() As String
        Get
            Return sSourceName
        End Get
    End Property

    Public ReadOnly Property SourceVersion() As String
        Get
            Return sSourceVers
        End Get
    End Property

    Public Property AllowSharedEvents() As Boolean Implements IExtDataAccess.AllowSharedEvents
        Get
            Return mbAllowSharedEvents
        End Get
        Set(ByVal value As Boolean)
            mbAllowSharedEvents = value
        End Set
    End Property

    Public Overridable Property Syncable() As Boolean Implements IExtDataAccess.Syncable
        Get
            Return mSyncable
        End Get
        Set(ByVal value As Boolean)
            mSyncable = value
        End Set
    End Property

    Public Property ExportError() As Boolean Implements IExtDataAccess.ExportError
        Get
            Return mbExportError
        End Get
        Set(ByVal value As Boolean)
            mbExportError = value
        End Set
    End Property

    Public Property ExportFileName() As String Implements IExtDataAccess.ExportFileName
        Get
            Return logfilename
        End Get
        Set(ByVal value As String)
            logfilename = value
        End Set
    End Property

    Public Property AdvancedImport() As Integer Implements IExtDataAccess.AdvancedImport
        Get
            Return mAdvancedImport
        End Get
        Set(ByVal value As Integer)
            mAdvancedImport = value
        End Set
    End Property

    Public Property AdvancedExport() As Integer Implements IExtDataAccess.AdvancedExport
        Get
            Return mAdvancedExport
        End Get
        Set(ByVal value As Integer)
            mAdvancedExport = value
        End Set
    End Property

    Public Property ExtFileType() As modOpenDatabase.eFileInterfaceType Implements IExtDataAccess.ExtFileType
        Get
            Return mExtFileType
        End Get
        Set(ByVal value As modOpenDatabase.eFileInterfaceType)
            mExtFileType = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from FilePath; Open does not set it, so it stays empty until assigned.
    ''' </summary>
    Public Property GEDCOMFilePath() As String
        Get
            Return mGEDCOMFilePath
        End Get
        Set(ByVal value As String)
            mGEDCOMFilePath = value
        End Set
    End Property

    Public Property MaxIndiXREF() As Integer
        Get
            Return mMaxIndixref
        End Get
        Set(ByVal value As Integer)
            mMaxIndixref = value
        End Set
    End Property

    Public Property MaxIndiXREFOffset() As Integer
        Get
            Return mMaxIndixrefOffset
        End Get
        Set(ByVal value As Integer)
            mMaxIndixrefOffset = value
        End Set
    End Property

    Public Property MaxSourXREF() As Integer
        Get
            Return mMaxSOURxref
        End Get
        Set(ByVal value As Integer)
            mMaxSOURxref = value
        End Set
    End Property

    Public Property MaxSourXREFOffset() As Integer
        Get
            Return mMaxSOURxrefOffset
        End Get
        Set(ByVal value As Integer)
            mMaxSOURxrefOffset = value
        End Set
    End Property

    Public Property MaxRepoXREF() As Integer
        Get
            Return mMaxREPOxref
        End Get
        Set(ByVal value As Integer)
            mMaxREPOxref = value
        End Set
    End Property

    Public Property MaxRepoXREFOffset() As Integer
        Get
            Return mMaxREPOxrefOffset
        End Get
        Set(ByVal value As Integer)
            mMaxREPOxrefOffset = value
        End Set
    End Property

    Public Property MaxFamXREF() As Integer
        Get
            Return mMaxFAMxref
        End Get
        Set(ByVal value As Integer)
            mMaxFAMxref = value
        End Set
    End Property

    Public Property MaxFamXREFOffset() As Integer
        Get
            Return mMaxFAMxrefOffset
        End Get
        Set(ByVal value As Integer)
            mMaxFAMxrefOffset = value
        End Set
    End Property

    Public Property MaxObjeXREF() As Integer
        Get
            Return mMaxOBJExref
        End Get
        Set(ByVal value As Integer)
            mMaxOBJExref = value
        End Set
    End Property

    Public Property MaxObjeXREFOffset() As Integer
        Get
            Return mMaxOBJExrefOffset
        End Get
        Set(ByVal value As Integer)
            mMaxOBJExrefOffset = value
        End Set
    End Property

    Public Property SyncSources() As Boolean
        Get
            Return mbSyncSources
        End Get
        Set(ByVal value As Boolean)
            mbSyncSources = value
        End Set
    End Property

    Public Property IncAllFamIndividuals() As Boolean
        Get
            Return mbIncAllFamIndividuals
        End Get
        Set(ByVal value As Boolean)
            mbIncAllFamIndividuals = value
        End Set
    End Property

    Public Property IncGedcom551() As Boolean
        Get
            Return mbIncGedcom551
        End Get
        Set(ByVal value As Boolean)
            mbIncGedcom551 = value
        End Set
    End Property

    ' Performs the open routine for a DataExchangeFormat
    Public Overridable Function Open(ByVal filepath As String) As Boolean _
            Implements IExtDataAccess.Open
        ' Shows a modal error box and returns False before strFilePath changes, so a failed Open
        ' keeps the previous path and reader.
        If Not File.Exists(filepath) Then
            MessageBox.Show(String.Format("{0}" & vbCrLf & "Does not exist.", filepath), "Data File Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        strFilePath = filepath

        ' set the File Interface Type to "GEDCOM"
        AllowSharedEvents = False
        ' Each Open resets AllowSharedEvents to False and the file type to GEDCOM, overriding any
        ' earlier setting.
        mExtFileType = modOpenDatabase.eFileInterfaceType.GEDCOM

        ' open a connection...
        Return ConnectionOpen(ConnectionString(strFilePath))

    End Function

    ' Connects to the specified GEDCOM
    ' iFileDataBaseName The Database to open
    ' 
    Private Function ConnectionOpen(ByVal Connectionstring As String) As Boolean

        ' An empty path returns False and keeps the existing reader.
        If Connectionstring.Length = 0 Then Return False

        ' If there's a GEDCOM stream open, close it…
        If gedcomReader IsNot Nothing Then
            ' The previous reader is closed before it is replaced, so reopening does not leave the
            ' earlier file open.
            If gedcomReader.ReadState <> ReadState.Closed Then gedcomReader.Close()
        End If
        ' ConnectionString returns its argument unchanged, so the reader receives the plain file
        ' path.
        gedcomReader = New GedcomReader(Connectionstring)

        ' nullify the connection object since we are not really using
        ' the database engine
        conMain = Nothing

        Return True
    End Function

    ' Returns a fully qualified connection string for the specified database name
    ' iFileDataBaseName The Database to get the connectionstring
    '	 
    Private Function ConnectionString(ByVal iFileDataBaseName As String) As String

        Dim strConn As String
        strConn = iFileDataBaseName
        Return strConn
    End Function

    ' Performs the close routine for a DataExchangeFormat
    Public Overridable Function Close() As Boolean Implements IExtDataAccess.Close
        ConnectionClose()
        ' Always returns True; an exception from ConnectionClose propagates instead of producing
        ' False.
        Close = True
    End Function

    ' closes a connection to a GEDCOM database
    Public Overridable Sub ConnectionClose() Implements IExtDataAccess.ConnectionClose
        Try
            ' Closes only an existing reader that is not already closed, so calling Close before
            ' Open or a second time does nothing.
            If Not gedcomReader Is Nothing AndAlso gedcomReader.ReadState <> ReadState.Closed Then
                gedcomReader.Close()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Public Overridable Function GetDBVersion() As String Implements IExtDataAccess.GetDBVersion
        ' Always returns an empty string.
        Dim Version = ""
        GetDBVersion = Version
    End Function

    Public Overridable Function ConnectionStateGet() As ConnectionState
        Try
            ' Before Open, gedcomReader is Nothing and this throws NullReferenceException.
            If gedcomReader.ReadState = ReadState.Closed Then
                Return ConnectionState.Closed
            ElseIf gedcomReader.ReadState = ReadState.Interactive Or _
            gedcomReader.ReadState = ReadState.Initial Then
                Return ConnectionState.Open
            ElseIf gedcomReader.ReadState = ReadState.EndOfFile Or _
            gedcomReader.ReadState = ReadState.Error Then
                ' A reader that has reached the end of the file reports Broken, the same as one in
                ' error. Any other ReadState falls through, and the function then returns the
                ' default value, ConnectionState.Closed.
                Return ConnectionState.Broken
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ' raises start and proportion events
    Public Sub RaisePeopleStart(ByVal strMessage As String, ByVal PeopleAmount As Integer)
        ' RaiseEvent calls the handlers synchronously on the calling thread, so a slow progress
        ' handler slows the import.
        RaiseEvent PeopleStart(strMessage, PeopleAmount)
    End Sub

    Public Sub RaisePeopleRowConverted(ByVal RowIndex As Integer)
        RaiseEvent PeopleRowConverted(RowIndex)
    End Sub

    Public Sub RaisePeopleEnd(ByVal PeopleAmount As Integer)
        RaiseEvent PeopleEnd(PeopleAmount)
    End Sub

    Public Sub RaiseSourcesStart(ByVal strMessage As String, ByVal PeopleAmount As Integer)
        RaiseEvent SourcesStart(strMessage, PeopleAmount)
    End Sub

    Public Sub RaiseSourcesRowConverted(ByVal RowIndex As Integer)
        RaiseEvent SourcesRowConverted(RowIndex)
    End Sub

    Public Sub RaiseSourcesEnd(ByVal PeopleAmount As Integer)
        RaiseEvent SourcesEnd(PeopleAmount)
    End Sub

    Public Sub RaiseLogMessage(ByVal message As String, ByVal TypeMessage As MCommon.eTypeLogMessage)
        RaiseEvent LogMessage(message, TypeMessage)
    End Sub


    ''' <summary>
    ''' Replaces dsDataSet with a new DataSet, so any DataSet assigned through the DataSet property
    ''' and all rows loaded so far are dropped.
    ''' </summary>
    Private Sub ConstructDataSet()
        dsDataSet = New DataSet
        ' Tables are added in this fixed order and configured by index, Tables(0) to Tables(5);
        ' each Columns(0) call refers to the first column added just before it. Reordering the Add
        ' calls changes which table each index points to.
        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(0).TableName = "tblPeople"
        dsDataSet.Tables(0).Columns.Add("PersonID", Type.GetType("System.Int64"))
        dsDataSet.Tables(0).Columns.Add("LinkedID", Type.GetType("System.Int64"))
        dsDataSet.Tables(0).Columns.Add("UniqueID", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("Surname", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("GivenT", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("Given", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("Prefix", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("Suffix", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("MarriedNames", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("BirthYear", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("MarriageYear", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("DeathYear", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("Sex", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("RefNo", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("AFN", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("FSID", Type.GetType("System.String"))
        dsDataSet.Tables(0).Columns.Add("UID", Type.GetType("System.String"))

        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(1).TableName = "tblSource"
        dsDataSet.Tables(1).Columns.Add("SourceID", Type.GetType("System.Int32"))
        ' SourceID is the primary key and is not generated, so every row must be given a distinct,
        ' non-null SourceID or Rows.Add throws.
        dsDataSet.Tables(1).Columns(0).AutoIncrement = False
        dsDataSet.Tables(1).Columns.Add("LegacyID", Type.GetType("System.Int32"))
        dsDataSet.Tables(1).Columns.Add("Source Title", Type.GetType("System.String"))
        dsDataSet.Tables(1).Columns.Add("Source Author", Type.GetType("System.String"))
        dsDataSet.Tables(1).Columns.Add("SourceLabel", Type.GetType("System.String"))
        dsDataSet.Tables(1).Columns.Add("BulkCapture", Type.GetType("System.String"))
        dsDataSet.Tables(1).Columns.Add("IDAR", Type.GetType("System.Int32"))
        dsDataSet.Tables(1).Columns.Add("Source Name", Type.GetType("System.String"))
        dsDataSet.Tables(1).PrimaryKey = New DataColumn() {dsDataSet.Tables(1).Columns("SourceID")}

        ' this is for the repositories
        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(2).TableName = "tblRepos"
        dsDataSet.Tables(2).Columns.Add("IDAR", Type.GetType("System.Int32"))
        dsDataSet.Tables(2).Columns.Add("XREFID", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("AddrName", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Address1", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Address2", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("City", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("State", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("ZipCode", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Country", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Phone1", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Phone2", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("Email", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("HomePage", Type.GetType("System.String"))
        dsDataSet.Tables(2).Columns.Add("AddrNotes", Type.GetType("System.String"))
        ' IDAR is a primary key without auto-increment, with the same rule as SourceID.
        dsDataSet.Tables(2).PrimaryKey = New DataColumn() {dsDataSet.Tables(2).Columns("IDAR")}

        ' this is for the marriages / families in the GEDCOM file
        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(3).TableName = "tblMarriages"
        dsDataSet.Tables(3).Columns.Add("MarrID", Type.GetType("System.Int32"))
        ' Auto-increment keys use the DataColumn defaults, seed 0 and step 1: the first row gets
        ' 0, the second 1. The same applies to tblFamilies and tblChildren.
        dsDataSet.Tables(3).Columns(0).AutoIncrement = True
        dsDataSet.Tables(3).Columns.Add("HusbXRef", Type.GetType("System.String"))
        dsDataSet.Tables(3).Columns.Add("WifeXRef", Type.GetType("System.String"))
        dsDataSet.Tables(3).Columns.Add("MarrDate", Type.GetType("System.String"))
        dsDataSet.Tables(3).PrimaryKey = New DataColumn() {dsDataSet.Tables(3).Columns("MarrID")}

        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(4).TableName = "tblFamilies"
        dsDataSet.Tables(4).Columns.Add("ID", Type.GetType("System.Int32"))
        dsDataSet.Tables(4).Columns(0).AutoIncrement = True
        ' These link columns are String while the table keys are Int32, so matching them against
        ' MarrID, ID or IDCR needs a conversion.
        dsDataSet.Tables(4).Columns.Add("IDMR", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("IDIRHusb", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("HusbOrder", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("HusbSurname", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("HusbGivenName", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("IDIRWife", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("WifeOrder", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("WifeSurname", Type.GetType("System.String"))
        dsDataSet.Tables(4).Columns.Add("WifeGivenName", Type.GetType("System.String"))
        dsDataSet.Tables(4).PrimaryKey = New DataColumn() {dsDataSet.Tables(4).Columns("ID")}

        dsDataSet.Tables.Add(New DataTable)
        dsDataSet.Tables(5).TableName = "tblChildren"
        dsDataSet.Tables(5).Columns.Add("IDCR", Type.GetType("System.Int32"))
        dsDataSet.Tables(5).Columns(0).AutoIncrement = True
        dsDataSet.Tables(5).Columns.Add("IDMR", Type.GetType("System.String"))
        dsDataSet.Tables(5).Columns.Add("IDIR", Type.GetType("System.String"))
        dsDataSet.Tables(5).PrimaryKey = New DataColumn() {dsDataSet.Tables(5).Columns("IDCR")}

    End Sub

    Protected Overridable Sub ProcessINDI(ByVal ind As INDI)
        ' here a record will be processed
        Dim tblPeople As DataRow = dsDataSet.Tables("tblPeople").NewRow

        ' Individuals without a name are skipped entirely: no row is added and mMaxIndixref is not
        ' raised for their XREF.
        If String.IsNullOrEmpty(ind.Name) Then Return

        Dim GivenT As String = ""
        Dim strNamePieces() As String
        Dim NameIndex As Integer
        Dim strName As String = ind.Name
        Dim strSurname As String = ""
        Dim strFirstname As String = ""

        ' Splitting on slashes gives the given part, the surname and the trailing text. "John
        ' /Smith/ Jr" yields "John ", "Smith", " Jr". "John /Smith/" yields three pieces with an
        ' empty last one. "John /Smith" yields two pieces and nothing is taken from the name, so
        ' the GIVN fallback below applies. More than two slashes also takes nothing.
        strNamePieces = strName.Split(New String() {"/"}, StringSplitOptions.None)
        Dim strtmp As String = ""
        Dim strRefno As String = ""
        Dim strAFN As String = ""
        Dim strFSID As String = ""
        If strNamePieces.Length > 3 Then
            ' invalid format if there are more than two slashes
        ElseIf strNamePieces.Length = 3 Then
            ' this is the standard. If there are three parts, then we assume a valid format...
            GivenT = IIf(String.IsNullOrEmpty(strNamePieces(0)), "", strNamePieces(0).Trim)
            ' strFirstname holds the text after the closing slash; below it is appended to GivenT
            ' and becomes the Suffix column when NSFX is empty.
            strSurname = IIf(String.IsNullOrEmpty(strNamePieces(1)), "", strNamePieces(1).Trim)
            strFirstname = IIf(String.IsNullOrEmpty(strNamePieces(2)), "", strNamePieces(2).Trim)
        ElseIf strNamePieces.Length = 2 Then
        Else
            ' there is only one piece, and we take it as the given name
            If strNamePieces.Length = 1 Then
                ' The single piece is kept untrimmed here; the Trim when GivenT is stored removes
                ' surrounding spaces.
                GivenT = IIf(String.IsNullOrEmpty(strNamePieces(0)), "", strNamePieces(0))
            End If
        End If
        ' Also reached for two pieces or more than three, where nothing was taken from the name.
        If GivenT = String.Empty Then
            ' if the given name is blank, take it from the GIVN tag
            GivenT = IIf(String.IsNullOrEmpty(ind.GIVN), "", ind.GIVN)
        End If

        ' check for prefix: convert it to name
        If ind.NPFX.Length > 0 And GivenT.StartsWith(ind.NPFX) = False Then
            ' Runs when NPFX is not already at the start of GivenT, and rebuilds GivenT from NPFX
            ' plus GIVN, dropping whatever came from the slashed name. Example: name "John
            ' /Smith/", NPFX "Dr", GIVN "John" gives "Dr John". NPFX must not be Nothing, since
            ' its Length is read directly and And evaluates both sides.
            GivenT = ind.NPFX & " " & ind.GIVN
        End If
        ' then check for suffix: convert it to name
        If ind.NSFX.Length > 0 Then
            ' NSFX wins over the trailing text, and only one of them is appended. "John /Smith/
            ' Jr" with no NSFX gives "John, Jr"; with NSFX "Sr" it gives "John, Sr".
            GivenT = GivenT & ", " & ind.NSFX
        ElseIf strFirstname.Length > 0 Then
            GivenT = GivenT & ", " & strFirstname
        End If

        ' the first and essential information needed...
        If ind.XREF.StartsWith("I") Then
            strtmp = ind.XREF.Replace("I", "")
            tblPeople("LinkedID") = Long.Parse(strtmp)
        ElseIf ind.XREF.StartsWith("P") Then
            strtmp = ind.XREF.Replace("P", "")
            tblPeople("LinkedID") = Long.Parse(strtmp)
        Else
            strtmp = ind.XREF
            tblPeople("LinkedID") = Long.Parse(ind.XREF)
        End If

        ' store the INDIXREF in case we need to handle the offsets
        If Integer.TryParse(strtmp, NameIndex) Then
            If NameIndex > mMaxIndixref Then mMaxIndixref = NameIndex
        End If


        ' UID: used for reconciliation of modified files;
        ' without a UID the XREF is used instead
        If Not String.IsNullOrEmpty(ind.UID) Then
            tblPeople("UniqueID") = ind.UID
        Else
            tblPeople("UniqueID") = ind.XREF
        End If

        ' Prefer SURN over the surname taken from the slashed name
        tblPeople("Surname") = IIf(String.IsNullOrEmpty(ind.SURN), strSurname, ind.SURN)
        tblPeople("GivenT") = GivenT.Trim

        ' last but not least we should add the sub-elements of the name field
        tblPeople("Given") = IIf(String.IsNullOrEmpty(ind.GIVN), "", ind.GIVN)
        tblPeople("Prefix") = IIf(String.IsNullOrEmpty(ind.NPFX), "", ind.NPFX)
        ' Same precedence as GivenT: NSFX if present, otherwise the text after the closing slash.
        tblPeople("Suffix") = IIf(String.IsNullOrEmpty(ind.NSFX), strFirstname, ind.NSFX)
        tblPeople("BirthYear") = ind.BIRIDATE
        tblPeople("DeathYear") = ind.DEATDATE

        ' MarriageYear and MarriedNames are always blank for rows added by this method.
        tblPeople("MarriageYear") = ""

        tblPeople("MarriedNames") = ""
        tblPeople("Sex") = IIf(String.IsNullOrEmpty(ind.SEX), "", ind.SEX)

        ' REFN, AFN and FSFTID must not be Nothing, because Length is read directly; an empty
        ' value stores an empty string.
        If ind.REFN.Length > 0 Then
            strRefno = ind.REFN
        End If
        If ind.AFN.Length > 0 Then
            strAFN = ind.AFN
        End If
        If ind.FSFTID.Length > 0 Then
            strFSID = ind.FSFTID
        End If

        tblPeople("RefNo") = strRefno
        tblPeople("AFN") = strAFN
        tblPeople("FSID") = strFSID

        ' tblPeople has no primary key, so an XREF that appears twice produces two rows without an
        ' error. PersonID is not set here and stays DBNull.
        dsDataSet.Tables("tblPeople").Rows.Add(tblPeople)
    End Sub

End Class
