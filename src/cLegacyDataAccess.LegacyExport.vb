Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports Clooz.MCommon

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

#Region "Class-level Variable Declarations"
    '====================================================================
    ' Declarations for class Clooz.cLegacyDataAccess
    '====================================================================

#End Region

#Region "Public Constants"
    '====================================================================
    ' PUBLIC VARIABLES AND CONSTANT DECLARATIONS
    '====================================================================
#End Region

#Region "Legacy Export"
    ''' <summary>
    ''' Export digital file to Legacy
    ''' </summary>
    ''' <param name="FilePath">Path to file to be added, may be URL</param>
    ''' <param name="idir">Parent record ID</param>
    ''' <param name="idtype">Parent record type</param>
    ''' <param name="media">Digital file's mediarec</param>
    ''' <returns>True if the file was added to Legacy</returns>
    Friend Function AddFileToLegacy(ByVal FilePath As String, ByVal idir As Integer, ByVal idtype As Byte, ByVal media As MediaRec) As Boolean
        'Define variables for SQL strings and return
        Dim strEventDateText As String = ""
        Dim strFileName As String = ""      ' Without path
        Dim iBPFileNumber As Integer
        Dim strFilePath As String = ""
        Dim iFileType As Byte
        Dim MaxNum As Integer
        Dim strPicDate As String
        Dim strSQLString As String
        Dim cmd As OleDbCommand

        'Check for empty file path
        If String.IsNullOrEmpty(FilePath) Then
            Return False
        End If

        strFileName = media.FileName
        strFilePath = FilePath
        strFilePath = EndingBackSlash(strFilePath)

        'Create an entry in tblBP for the file
        MaxNum = 0
        iFileType = 0
        'Get BinaryPath entry or create one if necessary
        iBPFileNumber = SetFilePath(strFilePath)
        'Check that everything computed correctly
        If iBPFileNumber = 0 Or iBPFileNumber = 0 Then
            'Error in adding file path-- do not export this file
            If mbDocumentExportInProgress Then
                OutputToLog(String.Format("File '{0}' was not added due to path error.", strFileName), "", eTypeLogMessage.Information, logfilename)
            End If
            Return False
        ElseIf GetFileUseCount(media, iBPFileNumber, idir, idtype) Then
            'Match found -- do not export this file
            Return False
        Else
            'Compute sequential PicOrder value
            MaxNum = GetFileCount(idir, idtype)
            'Determine file type
            Dim Extension As String = ""
            ' "<URL>" in FileName marks a web link. The address itself is in FilePath, which is
            ' what gets written to PicSoundNameURL and to the log.
            If media.FileName = "<URL>" Then
                Extension = "http"
            Else
                Extension = Path.GetExtension(media.FileName)
            End If
            'Remove . from file extension
            If Not String.IsNullOrEmpty(Extension) AndAlso Extension.StartsWith(".") Then Extension = Extension.Remove(0, 1)
            ' Matching is case-insensitive. A file with no extension gives an empty string, falls
            ' to Case Else and is stored as type 0.
            Select Case Extension.ToLower
                Case "http"
                    ' Type codes used below: 0 image, 1 audio, 2 video, 3 document, 4 URL.
                    iFileType = 4
                Case "jpg", "jpeg", _
                "exif", "tiff", "raw", _
                "gif", "png", "ppm", "pgm", "pbm", "pnm", "pfm", "pcx", "img"
                    iFileType = 0
                Case "psd", "psp"
                    iFileType = 0
                Case "avi", "mpg", "vob", "mp4", "m2ts", "mov", "3gp", "mkv", "wmv"
                    iFileType = 2
                Case "wav", "aiff", "aifc", "aifr", "mp3", "wma"
                    iFileType = 1
                Case "doc", "docx", "text", "txt", "xls", "xlsx", "ppt", "pptx", "mdb", "pdf"
                    ' This is a string comparison, not a numeric one. Databases below "7e" have no
                    ' document type, so documents are stored as type 1.
                    If mDBVersion >= "7e" Then
                        iFileType = 3
                    Else
                        iFileType = 1
                    End If
                ' Unrecognised extensions are stored as images rather than being skipped.
                Case Else
                    'Assume that this is a jpeg
                    iFileType = 0
            End Select
            'Attempt to use the already computed date sort key by returning
            'the stored date. This prevents rounding errors of
            '    CDbl: 5.57999999999993E-01
            'This example shows that this date, 12/31/1899 9:53:20 AM, 
            'evaluates to 0.5800000000001001 in the export to a new DB. 
            'When the decimal is truncated and 20 zeroes appended, the 
            'manually exported database has 0.58.  This can cause inconsistent sort results.
            'Reevaluate the SortKey to avoid this problem
            Dim intYear As Integer = 0
            strPicDate = ""
            ' The INSERT writes strEventDateText to PicDate. The returned strPicDate and intYear
            ' are not used after this call.
            strPicDate = GetStoredDate(media.FDate, intYear, strEventDateText, True)
            ' 30 characters is the limit applied for PicDate. Longer text would make the INSERT
            ' fail, which is why the field lengths below are limited as well.
            LimitStringLength(strEventDateText, 30)

            'New: Must limit media field lengths to ensure no error is thrown
            'during export
            LimitStringLength(media.Caption, 255)
            LimitStringLength(strFileName, 255)
            ' FilingRef is limited to 50 characters, while caption and file name are limited to
            ' 255.
            LimitStringLength(media.FileRef, 50)

            'Build the SQL string
            If iFileType = 4 And mDBMajorVersion > 7 Then
                'URL bitmap and file location is path; text is URL
                strSQLString = "INSERT INTO tblBR(IDIR, IDType, PicType, PicOrder, PicName,PicSoundNameURL, IDBPPic, PicCaption, PicDate, PicDesc, FilingRef, PicPrint, IDBPSound) VALUES(" & idir & ", " & idtype & ", " & iFileType & "," & MaxNum & ",""lw.jpg"", """ & MCommon.QuoteDoubler(media.FilePath) & """, " & iBPFileNumber & ", """ & MCommon.QuoteDoubler(media.Caption) & """,""" & MCommon.QuoteDoubler(strEventDateText) & """,""" & MCommon.QuoteDoubler(media.Description) & """,""" & MCommon.QuoteDoubler(media.FileRef) & """, 1, 1)"
            ElseIf iFileType = 3 And mDBMajorVersion > 7 Then
                'The "picture" is a film strip in all cases
                'The file path in tblBP is the path only
                'The file name is put in the PicName location and filename stored as text in PicSoundName
                strSQLString = "INSERT INTO tblBR(IDIR, IDType, PicType, PicOrder, PicName, PicSoundName, IDBPPic, PicCaption, PicDate, PicDesc, FilingRef, PicPrint, IDBPSound) VALUES(" & idir & ", " & idtype & ", " & iFileType & "," & MaxNum & ",""lf.jpg"", """ & MCommon.QuoteDoubler(media.FileName) & """, 1, """ & MCommon.QuoteDoubler(media.Caption) & """,""" & MCommon.QuoteDoubler(strEventDateText) & """,""" & MCommon.QuoteDoubler(media.Description) & """,""" & MCommon.QuoteDoubler(media.FileRef) & """, 1, " & iBPFileNumber & ")"
            ElseIf iFileType = 2 And mDBMajorVersion > 7 Then
                'The "picture" is a loudspeaker in all cases
                'The file path in tblBP is the path only
                'The file name is put in the PicName location and filename stored as text in PicSoundName
                strSQLString = "INSERT INTO tblBR(IDIR, IDType, PicType, PicOrder, PicName, PicSoundName, IDBPPic, PicCaption, PicDate, PicDesc, FilingRef, PicPrint, IDBPSound) VALUES(" & idir & ", " & idtype & ", " & iFileType & "," & MaxNum & ",""lv.jpg"", """ & MCommon.QuoteDoubler(media.FileName) & """, 1, """ & MCommon.QuoteDoubler(media.Caption) & """,""" & MCommon.QuoteDoubler(strEventDateText) & """,""" & MCommon.QuoteDoubler(media.Description) & """,""" & MCommon.QuoteDoubler(media.FileRef) & """, 1, " & iBPFileNumber & ")"
            ElseIf iFileType = 1 And mDBMajorVersion > 7 Then
                'The "picture" is a sound box in all cases
                'The file path in tblBP is the path only
                'The file name is put in the PicName location and filename stored as text in PicSoundName
                strSQLString = "INSERT INTO tblBR(IDIR, IDType, PicType, PicOrder, PicName, PicSoundName, IDBPPic, PicCaption, PicDate, PicDesc, FilingRef, PicPrint, IDBPSound) VALUES(" & idir & ", " & idtype & ", " & iFileType & "," & MaxNum & ",""ls.jpg"", """ & MCommon.QuoteDoubler(media.FileName) & """, 1, """ & MCommon.QuoteDoubler(media.Caption) & """,""" & MCommon.QuoteDoubler(strEventDateText) & """,""" & MCommon.QuoteDoubler(media.Description) & """,""" & MCommon.QuoteDoubler(media.FileRef) & """, 1, " & iBPFileNumber & ")"
            ElseIf iFileType < 4 Then
                ' Images on any version, and types 1 to 3 on major version 7 or lower, use this
                ' single layout. The file name goes in PicName, the path record in IDBPPic, and no
                ' sound fields are set.
                strSQLString = "INSERT INTO tblBR(IDIR, IDType, PicType, PicOrder, PicName, IDBPPic, PicCaption, PicDate, PicDesc, FilingRef, PicPrint) VALUES(" & idir & ", " & idtype & ", " & iFileType & "," & MaxNum & ",""" & MCommon.QuoteDoubler(strFileName) & """, " & iBPFileNumber & ", """ & MCommon.QuoteDoubler(media.Caption) & """,""" & MCommon.QuoteDoubler(strEventDateText) & """,""" & MCommon.QuoteDoubler(media.Description) & """,""" & MCommon.QuoteDoubler(media.FileRef) & """, 1)"
            Else
                If mbDocumentExportInProgress Then
                    ' Only a URL on major version 7 or lower reaches here. Nothing is inserted and
                    ' False is returned.
                    OutputToLog(String.Format("Media export skipped: URL not supported-- {0}", media.FilePath), "", eTypeLogMessage.Warning, logfilename)
                Else
                    WriteToLog(String.Format("Media export skipped: URL not supported-- {0}", media.FilePath), "", eTypeLogMessage.Warning)
                End If

                'The unsupported file type is not exported
                Return False
            End If
            'Create a command to add the entry to tblBR
            cmd = New OleDbCommand(strSQLString, conMain)
            Try
                ' Values are concatenated into the SQL text. Strings are delimited with double
                ' quotes, so every text value goes through QuoteDoubler, while the numeric values
                ' are inserted bare.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' An INSERT error is caught and logged here; it is not rethrown to the caller.
                If mbDocumentExportInProgress Then
                    mbExportError = True
                    OutputToLog(String.Format("Adding digital file.  SQL String: {0}", strSQLString), ex.Message, eTypeLogMessage.Error, logfilename)
                Else
                    WriteToLog(String.Format("SQL String: {0}", strSQLString), "(Used to add file to Legacy.)", eTypeLogMessage.Error)
                End If
                Return False

            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' Export repository and its media to Legacy
    ''' </summary>
    ''' <param name="SyncExport">SyncExport object (byref)</param>
    ''' <returns>IDAR of record added in Legacy</returns>
    Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportRepository
        ' Stays 0 when repositories are not included.
        Dim rtnVal As Integer = 0
        If SyncExport.IncRepos Then
            If SyncExport.UseExternalRepos Then
                'Must get IDAR for existing record in Legacy
                rtnVal = SyncExport.ExternalRepos.IDAR
                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("Existing Repository used: {0}", rtnVal), "", eTypeLogMessage.Information, logfilename)
                End If
            Else
                'Export the repository
                rtnVal = AddRespositoryToLegacy(SyncExport.Repository)
                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("Repository added: {0}", rtnVal), "", eTypeLogMessage.Information, logfilename)
                End If
            End If
            ' Media are attached only to a newly added repository. An existing external repository
            ' keeps the media it already has, so they are not added a second time.
            If SyncExport.IncReposMedia = True And SyncExport.UseExternalRepos = False Then
                For Each m As MediaRec In SyncExport.ReposMedia
                    If m.Include = True Then
                        'Export digital media to Legacy
                        If AddFileToLegacy(m.FilePath, rtnVal, 70, m) = True Then
                            If mbDocumentExportInProgress Then
                                If m.FileName = "<URL>" Then
                                    OutputToLog(String.Format("Repository media added: {0}", m.FilePath), "", eTypeLogMessage.Information, logfilename)
                                Else
                                    ' The backslash is added only to build the full path for the
                                    ' log entry. URL entries log FilePath alone because their
                                    ' FileName is the "<URL>" marker.
                                    If Not m.FilePath.EndsWith("\") Then m.FilePath = m.FilePath & "\"
                                    OutputToLog(String.Format("Repository media added: {0}", m.FilePath & m.FileName), "", eTypeLogMessage.Information, logfilename)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

        Return rtnVal
    End Function

    ''' <summary>
    ''' Export source and its media to Legacy
    ''' </summary>
    ''' <param name="SyncExport">SyncExport object (byref)</param>
    ''' <returns>Legacy ID of the exported source</returns>
    Function ExportSource(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportSource
        Dim udtSource As CBLDoc.Source = SyncExport.Source
        Dim rtnVal As Boolean = False
        Dim sync As New cDB_Sync
        ' cDB_Sync needs the external database path and this accessor before any SyncFile or
        ' SyncLink call.
        sync.CurrentExternalDBPath = strFilePath
        sync.ExternalDBAccess = Me
        'Export the anchor source to Legacy
        ' Set the LegacyID for the source
        ' or use the LegacyID of the External source from SyncExport.ExternalSource
        Dim AnchorSourceID As Integer = 0

        If SyncExport.IncSource Then
            If SyncExport.UseExternalSource Then
                'Must get ID for existing record in Legacy
                AnchorSourceID = SyncExport.ExternalSource.LegacyID
                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("Existing Source used: {0}", AnchorSourceID), "", eTypeLogMessage.Information, logfilename)
                End If
            Else
                'Export the source
                If mSyncFileID = -1 Then
                    'Export file information to SyncFile table
                    Dim udtSyncFile As cDB_Sync.SyncFile
                    ' The SyncFile record identifies this external database by its path. FileID =
                    ' -1 means no record exists yet.
                    udtSyncFile = sync.SyncFileGet(strFilePath)
                    'If file does not exist, create a file record and then get it to get ID
                    If udtSyncFile.FileID = -1 Then
                        'Add external file information to SyncFile table
                        udtSyncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Legacy
                        udtSyncFile.SyncFilePath = strFilePath
                        ' Only the date is stored; the time of day is dropped.
                        udtSyncFile.UpdateDate = Now.Date
                        udtSyncFile.UpdatedBy = MCommon.gstrUserName
                        sync.SyncFileManage(frmMain.enmActionTypes.atAdd, udtSyncFile)
                        'Get ID
                        udtSyncFile = sync.SyncFileGet(strFilePath)
                    Else 'If file exists, update date, etc.
                        udtSyncFile.UpdateDate = Now.Date
                        sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, udtSyncFile)
                    End If
                    ' This is cached for the rest of the export. Whichever of ExportSource or
                    ' ExportPerson runs first sets it.
                    mSyncFileID = udtSyncFile.FileID
                End If
                'Declare SyncLink record to add link for source and set values
                Dim udtSyncLink As New cDB_Sync.SyncLink
                Try
                    AddSourceToLegacy(udtSource)
                    ' AddSourceToLegacy returns nothing. The new ID is read back from
                    ' udtSource.LegacyID.
                    AnchorSourceID = udtSource.LegacyID
                    If mbDocumentExportInProgress Then
                        OutputToLog(String.Format("Source added as: {0}", AnchorSourceID), "", eTypeLogMessage.Information, logfilename)
                    End If
                    udtSyncLink.CloozID = udtSource.SourceID
                    ' For sources, LegacyID serves as both SyncID and SyncUniqueID. Persons store
                    ' UniqueID and LinkedID separately.
                    udtSyncLink.SyncID = CStr(udtSource.LegacyID)
                    udtSyncLink.SyncID2 = ""
                    udtSyncLink.SyncID3 = ""
                    udtSyncLink.SyncID4 = ""
                    udtSyncLink.SyncUniqueID = CStr(udtSource.LegacyID)
                    udtSyncLink.SyncFileID = mSyncFileID
                    udtSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Source
                    udtSyncLink.UpdateDate = Now.Date
                    udtSyncLink.UpdatedBy = MCommon.gstrUserName
                    ' This link is what lets a later export find the source and reuse it instead
                    ' of adding a duplicate.
                    sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtSyncLink)
                Catch ex As Exception
                    ' The error always goes to the general log, and also to the export log during
                    ' a document export. If AddSourceToLegacy throws, AnchorSourceID stays 0.
                    WriteToLog(String.Format("Error exporting source record {0} (LegacyID: {1}).", udtSource.SourceID, udtSource.LegacyID), ex.Message, eTypeLogMessage.Error)
                    If mbDocumentExportInProgress Then
                        mbExportError = True
                        OutputToLog(String.Format("Error exporting source record {0} (LegacyID: {1}).", udtSource.SourceID, udtSource.LegacyID), ex.Message, eTypeLogMessage.Error, logfilename)
                    End If
                    If AnchorSourceID = 0 Then Return AnchorSourceID
                End Try
            End If
        End If

        ' Unlike repository media, source media are exported whether the source was added or
        ' reused. AnchorSourceID is used as the parent record ID.
        If SyncExport.IncSourceMedia Then
            For Each m As MediaRec In SyncExport.SourceMedia
                If m.Include = True Then
                    If AddFileToLegacy(m.FilePath, AnchorSourceID, 40, m) = True Then
                        'Export digital media to Legacy
                        If mbDocumentExportInProgress Then
                            If m.FileName = "<URL>" Then
                                OutputToLog(String.Format("Source media added: {0}", m.FilePath), "", eTypeLogMessage.Information, logfilename)
                            Else
                                If Not m.FilePath.EndsWith("\") Then m.FilePath = m.FilePath & "\"
                                OutputToLog(String.Format("Source media added: {0}", m.FilePath & m.FileName), "", eTypeLogMessage.Information, logfilename)
                            End If
                        End If
                    End If
                End If
            Next
        End If

        Return AnchorSourceID
    End Function

    ''' <summary>
    ''' Exports person to Legacy database
    ''' </summary>
    ''' <param name="update">if true, a matched person is updated</param>
    ''' <returns>IDIR of record exported or updated</returns>
    ''' <remarks>In SyncManager, person export must take place before relationship 
    ''' export. So the code must handle the fact that netcontact is a multivalued 
    ''' field with 1 to * NetContact records.</remarks>
    Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer Implements IExtDataAccess.ExportPerson
        Dim PeopleAccess As New CBLPeople
        Dim sync As New cDB_Sync
        Dim rtnVal As Boolean = False

        ' This is the same SyncFile resolution as in ExportSource, sharing the cached mSyncFileID.
        If mSyncFileID = -1 Then
            'Export file information to SyncFile table
            Dim udtSyncFile As cDB_Sync.SyncFile
            udtSyncFile = sync.SyncFileGet(strFilePath)
            If udtSyncFile.FileID = -1 Then
                'If file does not exist, create a file record and then get it to get ID
                'Add external file information to SyncFile table
                udtSyncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Legacy
                udtSyncFile.SyncFilePath = strFilePath
                udtSyncFile.UpdateDate = Now.Date
                udtSyncFile.UpdatedBy = MCommon.gstrUserName
                sync.SyncFileManage(frmMain.enmActionTypes.atAdd, udtSyncFile)
                'Get ID
                udtSyncFile = sync.SyncFileGet(strFilePath)
            Else 'If file exists, update date, etc.
                udtSyncFile.UpdateDate = Now.Date
                sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, udtSyncFile)
            End If
            mSyncFileID = udtSyncFile.FileID
        End If

        Try
            'If advanced export, put appropriate identifier
            If mAdvancedExport = eExportAdvancedOptions.ExportRefIDToRefNo Then
                udtPerson.RefNo = udtPerson.AlternatePersonID
            ElseIf mAdvancedExport = eExportAdvancedOptions.ExportRefIDToAFN Then
                udtPerson.AFN = udtPerson.AlternatePersonID
            End If
            ' The comparison is textual. An empty UniqueID, "0" or any value that sorts at or
            ' below "0" is treated as not yet in Legacy, and the person is added.
            If udtPerson.UniqueID = "" Or udtPerson.UniqueID <= "0" Then
                'Export to Legacy
                AddPersonToLegacy(udtPerson)
                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("Added to Legacy: Clooz ID {0}, RIN {1}.", udtPerson.PersonID, udtPerson.LinkedID), "", eTypeLogMessage.Information, logfilename)
                End If
                'Declare SyncLink record to add links for Person and NetContact records and set values
                Dim udtSyncLink As New cDB_Sync.SyncLink
                ' UniqueID and LinkedID are read after AddPersonToLegacy, from the values it
                ' leaves on udtPerson.
                udtSyncLink.CloozID = CInt(udtPerson.PersonID)
                udtSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Person
                udtSyncLink.SyncFileID = mSyncFileID
                udtSyncLink.SyncUniqueID = udtPerson.UniqueID
                udtSyncLink.SyncID = udtPerson.LinkedID
                udtSyncLink.SyncID2 = ""
                udtSyncLink.SyncID3 = ""
                udtSyncLink.SyncID4 = ""
                ' Unlike the source link, the date and user come from the person record rather
                ' than Now and the current user.
                udtSyncLink.UpdateDate = udtPerson.UpdateDate
                udtSyncLink.UpdatedBy = udtPerson.UpdatedBy
                sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtSyncLink)
            Else
                'If update was requested, update the match data
                If update Then
                    ' No SyncLink is written on update; the existing link stays as it is.
                    UpdatePersonInLegacy(udtPerson)
                    If mbDocumentExportInProgress Then
                        OutputToLog(String.Format("Update completed for Clooz ID {0}, RIN {1}.", udtPerson.PersonID, udtPerson.LinkedID), "", eTypeLogMessage.Information, logfilename)
                    End If
                Else
                    'If update was not requested, do nothing and report
                    'that the export was yielded.
                    If mbDocumentExportInProgress Then
                        OutputToLog(String.Format("No update of Legacy was required for Clooz ID {0}, RIN {1}.", udtPerson.PersonID, udtPerson.LinkedID), "", eTypeLogMessage.Information, logfilename)
                    End If
                End If
            End If
            ' CInt on a non-numeric UniqueID throws, which lands in the Catch and returns 0.
            Return CInt(udtPerson.UniqueID)
        Catch ex As Exception
            'Error Handler
            If mbDocumentExportInProgress Then
                'If document export, do not present a message box
                mbExportError = True
                OutputToLog(String.Format("Error exporting Clooz person record {0}.", udtPerson.PersonID), ex.Message, eTypeLogMessage.Error, logfilename)
            Else
                WriteToLog(String.Format("Error exporting Clooz person record {0}.", udtPerson.PersonID), ex.Message, eTypeLogMessage.Error)
            End If
        End Try
        ' 0 means the export failed. This line is reached only after an exception.
        Return 0
    End Function
#End Region

End Class
