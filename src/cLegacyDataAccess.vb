' Opens a family-file database through OLE DB, reads its tblHR settings table into a dictionary,
' and derives from those settings the database version, shared-event support, baptism,
' default-media-folder and record-number-reuse options that the rest of the class reads. Open
' comes first: it sets strFilePath, opens conMain through ConnectionOpen and fills the fields that
' GetDefaultMediaFolder, RemoveMyDocsToken and AddMyDocsToken depend on. Those two token methods
' are inverses, turning bracketed folder tokens into real paths and back, and both return their
' input unchanged below major version 8. RepairMediaRecs rewrites matching tblBR media rows over
' the same connection, and ConnectionClose ends the session by closing and disposing conMain.
Imports System.Data.OleDb

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess
    Public Event PeopleStart As IExtDataAccess.PeopleStartEventHandler Implements IExtDataAccess.PeopleStart
    Public Event PeopleRowConverted As IExtDataAccess.PeopleRowConvertedEventHandler Implements IExtDataAccess.PeopleRowConverted
    Public Event PeopleEnd As IExtDataAccess.PeopleEndEventHandler Implements IExtDataAccess.PeopleEnd
    Public Event SourcesStart As IExtDataAccess.SourcesStartEventHandler Implements IExtDataAccess.SourcesStart
    Public Event SourcesRowConverted As IExtDataAccess.SourcesRowConvertedEventHandler Implements IExtDataAccess.SourcesRowConverted
    Public Event SourcesEnd As IExtDataAccess.SourcesEndEventHandler Implements IExtDataAccess.SourcesEnd
    Public Event LogMessage As IExtDataAccess.LogMessageEventHandler Implements IExtDataAccess.LogMessage

    Private dsDataSet As System.Data.DataSet
    Private strFilePath As String
    Const MODULE_NAME As String = "CLegacyDataAccess."
    Private conMain As New System.Data.OleDb.OleDbConnection
    Friend mcomCommand As New System.Data.OleDb.OleDbCommand
    Private mDALegacy As New COLEDBDataAccess
    ''' <summary>
    ''' Minus one means no sync file is selected; the SyncFileID setter only looks up and stamps a
    ''' record when the ID is above -1.
    ''' </summary>
    Private mSyncFileID As Integer = -1
    Private mDBVersion As String = ""       ' Complete DATABASE Version
    ''' <summary>
    ''' Stays 0 until a version string is parsed, so a file without a Version setting is treated as
    ''' older than 8 everywhere the class compares against 8.
    ''' </summary>
    Private mDBMajorVersion As Integer = 0  ' Major Version Number
    Private mDBMinorVersion As String = ""  ' Minor Version Number
    Private mSrcRefresh As Integer = 0

    Private mcblDict As New CBLDictionary       ' for import
    Private mcblDoc As New CBLDoc               ' for import

    ' these two structures are for imports of Legacy PAF files
    Private mtransPersIDtoIDIR As New Dictionary(Of Integer, Integer)
    Private mtransPersIDtoID As New Dictionary(Of Integer, Integer)

    ' various options already existing in the Legacy Database
    Private mLegacyHROptions As New Dictionary(Of String, String)
    ''' <summary>
    ''' mLegacyHROptions is filled in Open from every tblHR row, keyed by the Item column with the
    ''' Setting column as value, and cleared before each fill.
    ''' </summary>
    Private mLegacyUser7Options As New Dictionary(Of Integer, String)     ' holds AfID as integer and LegacySource as string

    Private mAllowSharedEvents As Boolean       ' depends whether Legacy is ver 8.x; add'l code in Open function
    Private mbExportError As Boolean = False
    Private mbDocumentExportInProgress As Boolean = False
    Private mDefaultMediaFolder As String = ""
    Private mbLegacyUseBaptism As Boolean = False   ' effective with Legacy 8.0 this option is not supported
    Private mbLegacyReuseRIN As Boolean = False
    Private mMyDocsFolder As String = ""    ' holds the MyDocs folder in use by THIS computer (identified when opening the Family File...)

    ''' <summary>
    ''' Open always overwrites this default with one of two folder names, chosen from the family
    ''' file's folder path.
    ''' </summary>
    Private mLFTFolder As String = "Legacy Family Tree Beta 8"      ' default ... but we get actual set in Public Function Open
    Private logfilename As String = "Export.txt"
    Private mAdvancedImport As Integer = 0	' number of people imported
    Private mAdvancedExport As Integer = 0	' number of people exported
    Private bSourceMatchWarningDone As Boolean = False ' the cLegacySources Module sets this when it shows the warning to the user as to the unalterable default matching methodology

    Private mExtFileType As modOpenDatabase.eFileInterfaceType   ' Legacy, RootsMagic, Clooz older version, PAF
    Private mSyncable As Boolean = True

    ''' <summary>
    ''' Index i names the same event type in both arrays, and both arrays hold 21 entries; indexes 0
    ''' and 1 are empty in both, and an empty entry in AltLegacyEventNames marks a type with no
    ''' alternate form.
    ''' </summary>
    Public LegacyEventNames() As String = {"", "", "Birth", "Marriage", "Death", "Funeral", "Burial", "Occupation", "Religion", "Residence", _
                                           "Immigration", "Naturalization", "Citizenship", "Census", "Deed", "Physcial Description", _
                                           "Soc. Sec. Number", "School", "Land", "Baptism", "Christening"}
    Public AltLegacyEventNames() As String = {"", "", "Alt. Birth", "Alt. Marriage", "Alt. Death", "", "Alt. Burial", "", "", "", _
                                              "", "", "", "", "", "", _
                                              "", "", "", "Alt. Baptism", "Alt.Christening"}

    Public Const IDERTYPE_BIRTH As Integer = 1
    Public Const IDERTYPE_BAPTISM As Integer = 2
    Public Const IDERTYPE_DEATH As Integer = 3
    Public Const IDERTYPE_BURIAL As Integer = 4
    ''' <summary>
    ''' IDERTYPE_MARRIAGE and IDTYPE_MARRIAGE share the value 20, so code comparing against either
    ''' constant cannot tell them apart.
    ''' </summary>
    Public Const IDERTYPE_MARRIAGE As Integer = 20
    Public Const IDERTYPE_MARR_WITNESS As Integer = 21
    Public Const IDERTYPE_INDIV_EVENTS As Integer = 30
    Public Const IDTYPE_INDIV As Integer = 0
    Public Const IDTYPE_MARRIAGE As Integer = 20

    Public Property FilePath() As String Implements IExtDataAccess.FilePath
        Get
            Return strFilePath
        End Get
        Set(ByVal Value As String)
            strFilePath = Value
        End Set
    End Property
    ''' <summary>
    ''' Facade property to hold the Connection object for use in Conversion
    ''' </summary>
    Public Property Connection() As OleDbConnection
        Get
            ' The setter swaps conMain without closing the previous connection and without passing
            ' the new one to mDALegacy, which only receives a connection inside ConnectionOpen.
            Return conMain
        End Get
        Set(ByVal value As OleDbConnection)
            conMain = value
        End Set
    End Property
    Public Property DataSet() As System.Data.DataSet Implements IExtDataAccess.DataSet
        Get
            Return dsDataSet
        End Get
        Set(ByVal Value As System.Data.DataSet)
            dsDataSet = Value
        End Set
    End Property
    ''' <summary>
    ''' Sets the synchronization file and updates its last date of use
    ''' </summary>
    ''' <param name="filepath">the synchronization file ID</param>
    Public Property SyncFileID() As Integer Implements IExtDataAccess.SyncFileID
        Get
            Return mSyncFileID
        End Get
        Set(ByVal filepath As Integer)
            ' Storing the ID comes first, so the getter returns the new value even when no
            ' matching sync file is found.
            mSyncFileID = filepath
            Dim oSyncs As New cDB_Sync
            If mSyncFileID > -1 Then
                ' A returned FileID of -1 is taken as no record found, and then nothing is
                ' written; otherwise the record gets today's date and the current user name and is
                ' saved as an update.
                Dim osync As cDB_Sync.SyncFile = oSyncs.SyncFileGet(mSyncFileID)
                If osync.FileID > -1 Then
                    osync.UpdateDate = Now.Date
                    osync.UpdatedBy = MCommon.gstrUserName
                    oSyncs.SyncFileManage(frmMain.enmActionTypes.atUpdate, osync)
                End If
            End If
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

    Public Property DBVersion() As String
        Get
            Return mDBVersion
        End Get
        Set(ByVal Value As String)
            mDBVersion = Value
            ' The first character becomes the major version and the second the minor version, so
            ' the value needs at least two characters. For example, "72" gives major 7 and minor
            ' "2". A first character that is not a digit makes TryParse set the major version to
            ' 0.
            Integer.TryParse(mDBVersion.Substring(0, 1), mDBMajorVersion)
            mDBMinorVersion = mDBVersion.Substring(1, 1)
        End Set
    End Property

    Public Property ExportError() As Boolean Implements IExtDataAccess.ExportError
        Get
            Return mbExportError
        End Get
        Set(ByVal Value As Boolean)
            mbExportError = Value
        End Set
    End Property

    Public Property ExportFileName() As String Implements IExtDataAccess.ExportFileName
        Get
            Return logfilename
        End Get
        Set(ByVal Value As String)
            logfilename = Value
        End Set
    End Property

    ''' <summary>
    ''' accessor to number of people in the selected Legacy Family File imported (if any)
    ''' </summary>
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

    Public Property Syncable() As Boolean Implements IExtDataAccess.Syncable
        Get
            Return mSyncable
        End Get
        Set(ByVal Value As Boolean)
            mSyncable = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False when the file is missing or the connection cannot be opened; otherwise the
    ''' tblHR settings are loaded and every option field below is derived from them, in an order
    ''' where the [fi31] setting can override the baptism flag read from the options file.
    ''' </summary>
    Public Function Open(ByVal filepath As String) As Boolean Implements IExtDataAccess.Open
        Dim bOpen As Boolean = False

        ' The file type is set before the existence check, so even a failed Open leaves the object
        ' marked with this interface type.
        mExtFileType = modOpenDatabase.eFileInterfaceType.Legacy

        Dim bFileExists As Boolean = System.IO.File.Exists(filepath)
        If Not bFileExists Then
            MessageBox.Show(String.Format("{0}" & vbCrLf & "Does not exist.", filepath), "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Clearing the stored path lets later calls see that no file is open.
            strFilePath = ""
            Return False
        End If

        strFilePath = filepath

        ' Open the Connection 
        bOpen = Me.ConnectionOpen(Me.ConnectionString(filepath))
        If bOpen Then
            mLegacyHROptions.Clear()

            ' here's where we look for the database version
            Dim cmdHR_Options As OleDbCommand = conMain.CreateCommand
            cmdHR_Options.CommandText = "SELECT * FROM tblHR"
            Dim rsVers As OleDbDataReader = cmdHR_Options.ExecuteReader
            Try
                While rsVers.Read
                    ' Each Item becomes a key; a repeated Item makes Add throw, and a null Item or
                    ' Setting makes CStr throw. Open closes the reader and connection, then rethrows.
                    mLegacyHROptions.Add(CStr(rsVers.Item("Item")), CStr(rsVers.Item("Setting")))
                End While
            Catch
                rsVers.Close()
                conMain.Close()
                Throw
            End Try
            rsVers.Close()

            ' Going through the DBVersion property, rather than setting the field, also parses the
            ' major and minor version.
            If mLegacyHROptions.ContainsKey("Version") Then
                Me.DBVersion = mLegacyHROptions("Version")
            End If

            If mLegacyHROptions.ContainsKey("SrcRefresh") Then
                ' A setting that is not numeric leaves mSrcRefresh at 0, because TryParse writes 0
                ' on failure.
                Integer.TryParse(mLegacyHROptions("SrcRefresh"), mSrcRefresh)
            End If

            ' A major version of 0, from a missing or unparsable Version setting, takes the older
            ' branch.
            If mDBMajorVersion >= 8 Then
                ' Legacy 8.0 Fixes the BUG and allows the Legacy Definition of shared events
                mAllowSharedEvents = True
                ' no BAPTISM option for Legacy Vers 8 +
            Else
                ' Legacy 7.x Bug: allows only a single definition
                mAllowSharedEvents = False
                ' Does Legacy options file specify BAPTISM
                Try
                    ' Reads the Legacy.usr options file as a stream and extracts the Use BAPTISM option
                    Dim LegacyOptsFile As String = ""
                    Dim sPath As String = MSettings.User_App_Data_Path

                    If sPath.Contains(":\Users\") Then
                        Dim i1 As Integer = sPath.IndexOf("\Roaming\")
                        sPath = sPath.Substring(0, i1)
                        sPath += "\Local\VirtualStore\Program Files"
                        Dim x86progpath As Object = " (x86)\Legacy\"
                        Dim progpath As Object = "\Legacy\"
                        LegacyOptsFile = CStr(sPath + x86progpath)
                        If My.Computer.FileSystem.DirectoryExists(LegacyOptsFile) Then
                            LegacyOptsFile += "Legacy.usr"
                        Else
                            LegacyOptsFile = CStr(sPath + progpath)
                            If My.Computer.FileSystem.DirectoryExists(LegacyOptsFile) Then
                                LegacyOptsFile += "Legacy.usr"
                            End If
                        End If
                    Else
                        sPath = "C:\Program Files\Legacy\"
                        If My.Computer.FileSystem.DirectoryExists(sPath) Then
                            LegacyOptsFile = sPath + "Legacy.usr"
                        Else
                            sPath = "C:\Legacy\"
                            If My.Computer.FileSystem.DirectoryExists(sPath) Then
                                LegacyOptsFile = sPath + "Legacy.usr"
                            Else
                                LegacyOptsFile = ""
                            End If
                        End If
                    End If
                    ' In the per-user branch, when neither folder exists, the plain folder path is
                    ' still kept here, so File.Exists fails on it and the flag ends up False.
                    If Not String.IsNullOrEmpty(LegacyOptsFile) Then
                        If System.IO.File.Exists(LegacyOptsFile) Then
                            Dim reader As New System.IO.StreamReader(LegacyOptsFile)
                            Try
                                Dim data As String

                                ' Only the last line read is kept in data. A file shorter than 211
                                ' lines leaves data as Nothing, so Trim throws and the surrounding
                                ' Catch sets the flag to False.
                                For j As Integer = 1 To 211
                                    data = reader.ReadLine()
                                Next
                                ' the 211th line determines whether BAPTISM is enabled
                                If data.Trim.StartsWith("1") Then
                                    mbLegacyUseBaptism = True
                                Else
                                    mbLegacyUseBaptism = False
                                End If
                            Finally
                                reader.Close()
                            End Try
                        Else
                            mbLegacyUseBaptism = False
                        End If
                    Else
                        mbLegacyUseBaptism = False
                    End If
                Catch ex As Exception
                    mbLegacyUseBaptism = False
                End Try
            End If

            ' This check runs for every version, so a [fi31] row in tblHR overrides whatever the
            ' options file gave. A Setting that is not numeric makes CInt throw out of Open.
            If mLegacyHROptions.ContainsKey("[fi31]") Then
                If CInt(mLegacyHROptions("[fi31]")) = 1 Then
                    mbLegacyUseBaptism = True
                Else
                    mbLegacyUseBaptism = False
                End If
            End If

            If mLegacyHROptions.ContainsKey("[fs122]") Then
                ' The value is kept as stored and may itself begin with a bracketed token, which
                ' both token-translation methods expand.
                mDefaultMediaFolder = mLegacyHROptions("[fs122]")
            End If

            If mLegacyHROptions.ContainsKey("UseDelIR") Then
                ' Any nonzero value enables reuse, and a value that is not numeric makes CInt
                ' throw out of Open.
                If CInt(mLegacyHROptions("UseDelIR")) <> 0 Then
                    mbLegacyReuseRIN = True
                Else
                    mbLegacyReuseRIN = False
                End If
            End If

            mMyDocsFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            ' The trailing backslash makes the Contains test match the beta 9 folder name only as
            ' a complete folder, wherever it sits in the path.
            Dim famfolder As String = EndingBackSlash(System.IO.Path.GetDirectoryName(filepath))
            If famfolder.ToLower.Contains("legacy family tree beta 9\") Then
                mLFTFolder = "Legacy Family Tree Beta 9"
            Else
                mLFTFolder = "Legacy Family Tree"
            End If
        End If

        Return bOpen
    End Function
    ''' <summary>
    ''' Open the database Connection
    ''' </summary>
    ''' <param name="Connectionstring"></param>
    Private Function ConnectionOpen(ByVal Connectionstring As String) As Boolean
        ' Opens connection to the database, returns false and shows an error to user if connection can't be established

        ' If the connection string is not set, then return false.
        If Connectionstring.Length = 0 Then
            Return False
        End If

        ' The document-export flag is cleared on every call that gets past the empty-string check,
        ' including calls that find the connection already open.
        Me.mbDocumentExportInProgress = False

        ' If the connection is currently closed, open it
        If conMain.State = ConnectionState.Closed Then
            ' The connection string can only be assigned while the connection is closed, which is
            ' why this happens inside the Closed branch.
            conMain.ConnectionString = Connectionstring

            Try
                conMain.Open()

                'set up the data access class
                mDALegacy.Connection = conMain

            Catch e As Exception
                ' Any open failure is reported to the user here and turned into False, so Open
                ' sees only the Boolean result and not the exception.
                MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Source: " & e.TargetSite.ReflectedType.Name & "." & _
                        e.TargetSite.Name & vbCrLf & _
                        "Description: " & e.Message, MsgBoxStyle.Critical, "Error")
                Return False
            End Try
        Else
            ' Connection was not closed.  Was it currently open?
            If conMain.State = ConnectionState.Open Then
                Return True
            Else
                ' Connection was neither open or closed.  Error!
                Return False
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' The path is appended unquoted after Data Source, using the Jet 4.0 OLE DB provider.
    ''' </summary>
    Private Function ConnectionString(ByVal iFileDataBaseName As String) As String
        ' Set the Connection String based on the information recieved
        Dim strSQL As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                "Data Source=" & iFileDataBaseName
        Return strSQL
    End Function
    Public Function Close() As Boolean Implements IExtDataAccess.Close
        ' The result is always True, because failures in ConnectionClose are thrown rather than
        ' returned.
        ConnectionClose()
        Return True
    End Function
    Public Sub ConnectionClose() Implements IExtDataAccess.ConnectionClose
        ' *********************************************************************************************************************************
        ' Purpose:       Closes the database connection if it is open, then disposes it.
        ' In Accepts:    Nothing.
        ' In Returns:   Nothing.
        ' *********************************************************************************************************************************

        Try
            ' Close is called only when the connection is not already closed, and Dispose runs
            ' either way; conMain still refers to the disposed object afterwards.
            If conMain.State <> ConnectionState.Closed Then
                conMain.Close()
            End If

            conMain.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function ConnectionStateGet() As ConnectionState
        ' *********************************************************************************************************************************
        ' Purpose:       Checks if the database connection is open. Returns the state value.
        ' In Accepts:    Nothing.
        ' In Returns:   ConnectionState
        ' *********************************************************************************************************************************

        Try
            ConnectionStateGet = conMain.State
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Reads the Version setting straight from tblHR on the open connection instead of from the
    ''' dictionary that Open filled. A missing row or a null value resets all three version fields
    ''' and returns an empty string; any other value goes through the DBVersion property so that the
    ''' major and minor versions are parsed again.
    ''' </summary>
    Public Function GetDBVersion() As String Implements IExtDataAccess.GetDBVersion
        Dim retval As String
        Dim cmdVersGet As OleDbCommand = Me.Connection.CreateCommand
        cmdVersGet.CommandText = "SELECT tblHR.Setting FROM tblHR WHERE tblHR.Item = 'Version'"
        Dim oVers As Object = cmdVersGet.ExecuteScalar
        If oVers Is Nothing OrElse IsDBNull(oVers) Then
            mDBVersion = ""
            mDBMajorVersion = 0
            mDBMinorVersion = ""
            Return DBVersion
        End If
        retval = CStr(oVers)
        DBVersion = retval
        Return DBVersion
    End Function

    ''' <summary>
    ''' Null or empty input becomes an empty string, and any other input gains a trailing backslash
    ''' if it lacks one. For example, "C:\Data" becomes "C:\Data\", while "C:\Data\" is returned
    ''' unchanged.
    ''' </summary>
    Public Function EndingBackSlash(ByVal astring As String) As String
        If Not String.IsNullOrEmpty(astring) Then
            If astring.EndsWith("\") = False Then
                astring += "\"
            End If
        Else
            astring = ""
        End If
        Return astring
    End Function

    ''' <summary>
    ''' returns the DefaultMediaFolder defined in Legacy Family Tree TOOLS >- MANAGE >- FILE LOCATIONS for THIS PC
    ''' </summary>
    Public Function GetDefaultMediaFolder() As String
        Dim retval As String
        If mDBMajorVersion < 8 Then
            retval = ""
        Else
            retval = EndingBackSlash(mMyDocsFolder) + mLFTFolder
            retval = EndingBackSlash(retval)
        End If
        Return retval
    End Function

    ''' <summary>
    ''' receives Legacy Default Media Folder that is defined in LFT Manage File Locations Tab
    ''' </summary>
    ''' <param name="sName"></param>
    ''' <remarks>this approach needed for version 8.1.1+</remarks>
    Public Function RemoveMyDocsToken(ByVal sName As String) As String
        If mDBMajorVersion < 8 Then
            Return sName
        End If

        Dim pad As Integer
        Dim retval As String

        If Not String.IsNullOrEmpty(sName) Then
            ' Normalizing the stored field here also changes it for later calls, such as
            ' AddMyDocsToken.
            mMyDocsFolder = EndingBackSlash(mMyDocsFolder)

            Dim fff As String = EndingBackSlash(System.IO.Path.GetDirectoryName(FilePath))
            pad = fff.Length
            ' A FilePath with no directory part gives an empty fff, and then the family-file token
            ' is not expanded.
            If (pad > 0) Then
                pad = "[Family File Folder]".Length
                If sName.ToLower.StartsWith("[family file folder]") Then
                    retval = fff + sName.Substring(pad + 1)
                    Return retval
                End If
            End If

            mDefaultMediaFolder = EndingBackSlash(mDefaultMediaFolder)
            pad = mDefaultMediaFolder.Length
            If (pad > 0) Then
                pad = "[Default Media Folder]".Length
                If sName.ToLower.StartsWith("[default media folder]") Then
                    ' The default media folder may itself start with [MyDocsLFTPath], so that
                    ' token is expanded in a second step into My Documents plus mLFTFolder.
                    sName = mDefaultMediaFolder + sName.Substring(pad + 1)
                    If sName.ToLower.StartsWith("[mydocslftpath]") Then
                        sName = sName.Replace("[MyDocsLFTPath]", mMyDocsFolder & mLFTFolder)
                    End If
                    retval = sName
                    Return retval
                End If
            End If

            If mMyDocsFolder.Length > 0 Then
                pad = "[My Documents]".Length
                If sName.ToLower.StartsWith("[my documents]") Then
                    retval = mMyDocsFolder + sName.Substring(pad + 1)
                    Return retval
                End If
            End If

            Dim myPicsFolder As String = EndingBackSlash(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures))
            ' Length is used here as a Boolean, so any nonzero length lets the token check run.
            If myPicsFolder.Length Then
                pad = Len("[My Pictures]")
                If sName.ToLower.StartsWith("[my pictures]") Then
                    retval = myPicsFolder + sName.Substring(pad + 1)
                    Return retval
                End If
            End If

            myPicsFolder = EndingBackSlash(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
            If myPicsFolder.Length Then
                pad = Len("[Desktop]")
                If sName.ToLower.StartsWith("[desktop]") Then
                    retval = myPicsFolder + sName.Substring(pad + 1)
                    Return retval
                End If
            End If

        End If
        Return sName
    End Function

    ''' <summary>
    ''' Does the reverse of RemoveMyDocsToken: replaces the longest known folder prefix with a
    ''' bracketed token, checking in the same order and returning at the first match, so a file
    ''' inside the family-file folder gets that token even when the folder also lies under My
    ''' Documents. Prefix matching ignores case. For example, FilePath "C:\Data\fam.mdb" and sName
    ''' "C:\Data\img\a.jpg" give fff "C:\Data\" (8 characters) and return "[Family File
    ''' Folder]\img\a.jpg".
    ''' </summary>
    Public Function AddMyDocsToken(ByVal sName As String) As String
        If mDBMajorVersion < 8 Then
            Return sName
        End If

        If Len(sName) = 0 Then
            Return sName
        End If

        mMyDocsFolder = EndingBackSlash(mMyDocsFolder)
        ' An incoming [MyDocsLFTPath] token is expanded first, so the path can then match one of
        ' the real folder prefixes below.
        If sName.ToLower.StartsWith("[mydocslftpath]") Then
            sName = sName.Replace("[MyDocsLFTPath]", mMyDocsFolder & mLFTFolder)
        End If

        Dim retval As String
        Dim pad As Integer

        Dim fff As String = EndingBackSlash(System.IO.Path.GetDirectoryName(FilePath))
        pad = fff.Length
        If pad > 0 Then
            If sName.ToLower.StartsWith(fff.ToLower) Then
                ' The prefix being compared ends with a backslash, so Substring(pad) starts just
                ' after it, and the added "\" restores the separator after the token.
                retval = "[Family File Folder]" + "\" + sName.Substring(pad)
                Return retval
            End If
        End If

        ' The stored default media folder is expanded the same way before being compared, because
        ' its raw value may begin with the token rather than a real path.
        fff = EndingBackSlash(mDefaultMediaFolder)
        If fff.ToLower.StartsWith("[mydocslftpath]") Then
            fff = fff.Replace("[MyDocsLFTPath]", mMyDocsFolder + mLFTFolder)
        End If
        pad = fff.Length
        If pad > 0 Then
            If sName.ToLower.StartsWith(fff.ToLower) Then
                retval = "[Default Media Folder]" + "\" + sName.Substring(pad)
                Return retval
            End If
        End If

        pad = mMyDocsFolder.Length
        If pad > 0 Then
            If sName.ToLower.StartsWith(mMyDocsFolder.ToLower) Then
                retval = "[My Documents]" + "\" + sName.Substring(pad)
                Return retval
            End If
        End If

        Dim myPicsFolder As String = EndingBackSlash(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures))
        pad = myPicsFolder.Length
        If pad > 0 Then
            If sName.ToLower.StartsWith(myPicsFolder.ToLower) Then
                retval = "[My Pictures]" + "\" + sName.Substring(pad)
                Return retval
            End If
        End If

        myPicsFolder = EndingBackSlash(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        pad = myPicsFolder.Length
        If pad > 0 Then
            If sName.ToLower.StartsWith(myPicsFolder.ToLower) Then
                retval = "[Desktop]" + "\" + sName.Substring(pad)
                Return retval
            End If
        End If

        Return sName
    End Function

    ''' <summary>
    ''' Corrects media items improperly entered by the regression of a bug in early Legacy versions
    ''' </summary>
    Private Sub RepairMediaRecs()
        Try
            ' This is a string comparison, not a numeric one, so for example "10" sorts before "8"
            ' and makes the method exit.
            If mDBVersion.ToLower < "8" Then Exit Sub

            Dim bNeedsUpdate As Boolean
            Dim cmd1 As OleDbCommand = Me.Connection.CreateCommand
            cmd1.CommandText = "SELECT * FROM tblBR WHERE ((PicType>0) AND (IDBPPic>1) AND (InStr(LCase([FilingRef]),'clooz')>0));"
            Dim reader1 As OleDbDataReader = cmd1.ExecuteReader
            Try
            While reader1.Read()
                Dim idbr As Integer = CInt(reader1.Item("IDBR"))
                Dim sPicName As String = CStr(IIf(IsDBNull(reader1.Item("PicName")), "", reader1.Item("PicName")))
                Dim sPicNameURL As String = CStr(IIf(IsDBNull(reader1.Item("PicNameURL")), "", reader1.Item("PicNameURL")))
                Dim sPicSoundName As String = CStr(IIf(IsDBNull(reader1.Item("PicSoundName")), "", reader1.Item("PicSoundName")))
                Dim sPicSoundNameURL As String = CStr(IIf(IsDBNull(reader1.Item("PicSoundNameURL")), "", reader1.Item("PicSoundNameURL")))
                Dim ipic As Integer = CInt(reader1.Item("IDBPPic"))
                Dim isnd As Integer = CInt(reader1.Item("IDBPSound"))

                Dim picT As Integer = CInt(reader1.Item("PicType"))
                ' The flag is reset for each row, so a row that matches no case is never updated.
                bNeedsUpdate = False
                Select Case picT
                    Case 1 'Birth
                        If String.IsNullOrEmpty(sPicNameURL) Then
                            sPicSoundNameURL = ""
                            sPicSoundName = ""
                            sPicNameURL = sPicName
                            sPicName = "ls.jpg"
                            isnd = ipic
                            ipic = 1
                            bNeedsUpdate = True
                        End If
                    Case 2 'Marriage
                        If String.IsNullOrEmpty(sPicNameURL) Then
                            sPicSoundNameURL = ""
                            sPicSoundName = ""
                            sPicNameURL = sPicName
                            sPicName = "lv.jpg"
                            isnd = ipic
                            ipic = 1
                            bNeedsUpdate = True
                        End If
                    Case 3 'Death
                        If String.IsNullOrEmpty(sPicNameURL) Then
                            sPicSoundNameURL = ""
                            sPicSoundName = ""
                            sPicNameURL = sPicName
                            sPicName = "lf.jpg"
                            isnd = ipic
                            ipic = 1
                            bNeedsUpdate = True
                        End If
                    Case 4 'Witness
                        If String.IsNullOrEmpty(sPicSoundNameURL) Then
                            sPicSoundNameURL = sPicSoundName
                            sPicSoundName = ""
                            sPicName = "lw.jpg"
                            sPicNameURL = ""
                            ipic = 1
                            isnd = 1
                            bNeedsUpdate = True
                        End If
                End Select
                If bNeedsUpdate Then
                    bNeedsUpdate = False
                    ' OleDb binds ? placeholders by position, so the order of the AddWithValue
                    ' calls, not the parameter names, decides which column each value is written
                    ' to.
                    Dim strCmd As String = "UPDATE tblBR SET PicName = ?, PicSoundname = ?, PicNameURL = ?, PicSoundNameURL = ?, IDBPPic = ?, IDBPSound = ? WHERE IDBR = ?"
                    Dim oCmd As OleDbCommand = New OleDbCommand(strCmd, Me.conMain)
                    oCmd.Parameters.AddWithValue("@PicName", sPicName)
                    oCmd.Parameters.AddWithValue("@PicSoundname", sPicNameURL)
                    oCmd.Parameters.AddWithValue("@PicNameURL", sPicSoundName)
                    oCmd.Parameters.AddWithValue("@PicSoundNameURL", sPicSoundNameURL)
                    oCmd.Parameters.AddWithValue("@IDBPPic", ipic)
                    oCmd.Parameters.AddWithValue("@IDBPSound", isnd)
                    oCmd.Parameters.AddWithValue("@IDBR", idbr)
                    Try
                        oCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The SQL text is logged before the exception is rethrown, and the Finally
                        ' below still closes the reader.
                        WriteToLog(String.Format("Repairing Media Records.  SQL String: {0}", strCmd), ex.Message, MCommon.eTypeLogMessage.Error)
                        Throw (ex)
                    End Try
                End If
            End While
            Finally
                reader1.Close()
            End Try
        Catch ex As OleDb.OleDbException
            Throw (ex)
        Catch exc As Exception
            Throw (exc)
        End Try
    End Sub

    ''' <summary>
    ''' Truncates the caller's variable in place to at most maxLen characters; null, empty or short
    ''' enough strings are left unchanged. For example, "abcdef" with maxLen 4 becomes "abcd".
    ''' </summary>
    Private Sub LimitStringLength(ByRef oStr As String, ByVal maxLen As Integer)
        ' Limits the length of ANY SPECIFIED String protecting the database only.  If you do not want to alter the original StrVar
        ' then make sure you pass a COPY of the variable and do NOT use as BYREF
        'Source, Repository length is 150  ' sources, rep field
        'Locn.FullText is 100   ' for Ppl sources for Birth, Death, Marr
        ' Contact FullText is 100 ' PplSource Caption and PagesOrDetails
        ' CName.Full is 150         ' tblPeople.FullName
        ' FTAttributes.Full is 254  ' tblPeople.Caption
        ' Marg Note: 999
        If String.IsNullOrEmpty(oStr) Then Exit Sub
        If oStr.Length <= maxLen Then Exit Sub
        oStr = oStr.Substring(0, maxLen)
    End Sub

End Class
