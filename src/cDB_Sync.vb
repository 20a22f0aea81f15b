' Stores and reads the bookkeeping for syncing with external files. It keeps one row per external
' file (SyncFile) and one row per link (SyncLink), where a link ties a record in that file, found
' by up to five string keys, to a Clooz record id and record type. Every query runs through the
' shared global gclsDAClooz and its single command object, so each method clears that command's
' parameters before it adds its own. Lookups return a structure whose FileID or ID is -1 when no
' row matches. All writes go through SyncFileManage or SyncLinkManage, and deleting a file removes
' its links before the file row.
Imports Clooz.cDB_Sync.eSyncRecType

Public Class cDB_Sync

    ''' <summary>
    ''' Used by GetSyncFilesDS both in the SELECT text and as the name of the returned DataTable, so
    ''' renaming it changes the table name callers must look up.
    ''' </summary>
    Public Const SYNCFILE_TABLE_NAME As String = "tblSyncFile"
    Public Const SYNCLINK_TABLE_NAME As String = "tblSyncRecLink"

    Private mCurrentExternalDBPath As String
    Private mExternalDBAccess As IExtDataAccess

    ''' <summary>
    ''' The integer values are what gets written to the CloozRecType column through CInt, and stored
    ''' rows are matched against them, so existing numbers must not change. A NULL CloozRecType
    ''' reads back as 0, which is Undetermined.
    ''' </summary>
    Public Enum eSyncRecType
        Undetermined = 0
        Person = 1
        Source = 2
        Document = 3
        ExtEventType = 4
        Repository = 5
    End Enum

    ''' <summary>
    ''' Mirrors one row of the sync file table. The lookups here return it by value with FileID = -1
    ''' to mean that no row was found.
    ''' </summary>
    Public Structure SyncFile
        Dim FileID As Integer
        Dim SyncFilePath As String
        Dim SyncFileType As eFileInterfaceType
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure

    ''' <summary>
    ''' Mirrors one row of the link table. SyncUniqueID and SyncID through SyncID4 are separate
    ''' external keys, and each one has its own lookup method below. ID = -1 in a returned value
    ''' means that no row matched.
    ''' </summary>
    Public Structure SyncLink
        Dim ID As Integer
        Dim SyncFileID As Integer
        Dim SyncUniqueID As String
        Dim SyncID As String
        Dim SyncID2 As String
        Dim SyncID3 As String
        Dim SyncID4 As String
        Dim CloozID As Integer
        Dim CloozRecType As eSyncRecType
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure

    Public Property CurrentExternalDBPath() As String
        Get
            Return mCurrentExternalDBPath
        End Get
        Set(ByVal value As String)
            mCurrentExternalDBPath = value
        End Set
    End Property

    Public Property ExternalDBAccess() As IExtDataAccess
        Get
            Return mExternalDBAccess
        End Get
        Set(ByVal value As IExtDataAccess)
            mExternalDBAccess = value
        End Set
    End Property


    ''' <summary>
    ''' Runs the stored query qrySyncFileGetByID with the single FileID parameter and maps the first
    ''' row. Each NULL column becomes 0, "" or GetDefDate. When nothing is found, only FileID is set
    ''' (to -1); the path and updater stay Nothing, unlike the by-path overload.
    ''' </summary>
    Public Function SyncFileGet(ByVal SyncFileID As Integer) As SyncFile
        Try
            Dim colparams As New ArrayList

            ' The command object is shared by every method in this class, so parameters left by an
            ' earlier call are removed before this query runs.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' The parameter name is derived from the column name by FieldNameToParamName, and the
            ' value goes in the list handed to SPExecute instead of onto the command directly.
            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("FileID"), SyncFileID)
            colparams.Add(par01)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncFileGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncFile
            ' Both the no-table case and the empty-table case fall to the not-found branch, so a
            ' query that returns nothing never throws here.
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    ' IIf always evaluates both of its arguments, which is harmless here because
                    ' reading .Item twice has no side effect. The Object result is converted
                    ' implicitly to the field's type on assignment.
                    rtnfile.FileID = IIf(IsDBNull(.Item("FileID")), 0, .Item("FileID"))
                    rtnfile.SyncFilePath = IIf(IsDBNull(.Item("SyncFilePath")), "", .Item("SyncFilePath"))
                    ' The stored integer is converted straight to the enum. A NULL gives 0,
                    ' whatever member that happens to be.
                    rtnfile.SyncFileType = IIf(IsDBNull(.Item("SyncFileType")), 0, .Item("SyncFileType"))
                    ' Keeps the stored time of day. The by-path overload keeps it too, so the same
                    ' row gives the same UpdateDate whichever overload read it.
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                ' Callers test FileID against -1 to detect a missing file.
                rtnfile.FileID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Uses the same mapping as the by-ID overload but filters on the stored path, through
    ''' qrySyncFileGetByPath. When no row is found it also resets the path and type, so callers get
    ''' "" and None rather than Nothing and 0.
    ''' </summary>
    Public Function SyncFileGet(ByVal SyncFilePath As String) As SyncFile
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' The path is passed as a parameter value, not concatenated into SQL, so quotes in a
            ' file path need no escaping.
            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFilePath"), SyncFilePath)
            colparams.Add(par01)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncFileGetByPath", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncFile
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.FileID = IIf(IsDBNull(.Item("FileID")), 0, .Item("FileID"))
                    rtnfile.SyncFilePath = IIf(IsDBNull(.Item("SyncFilePath")), "", .Item("SyncFilePath"))
                    rtnfile.SyncFileType = IIf(IsDBNull(.Item("SyncFileType")), 0, .Item("SyncFileType"))
                    ' The stored time of day is kept, so a stored value such as 14:30 on some day
                    ' comes back as 14:30 on that day.
                    rtnfile.UpdateDate = CDate(IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate")))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.FileID = -1
                ' Unlike the by-ID overload, the not-found result has a usable empty path, so
                ' callers can compare it with strings without first testing for Nothing.
                rtnfile.SyncFilePath = ""
                rtnfile.SyncFileType = eFileInterfaceType.None
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds its own command on gclsDAClooz.Connection instead of going through SPExecute. It
    ''' loads the whole sync file table into a fresh DataSet whose single table carries a primary
    ''' key on FileID. Nothing here checks whether the connection is open.
    ''' </summary>
    Public Function GetSyncFilesDS() As DataSet
        Dim cmd As OleDb.OleDbCommand = gclsDAClooz.Connection.CreateCommand

        cmd.CommandText = "Select * FROM " & SYNCFILE_TABLE_NAME

        Dim da As New OleDb.OleDbDataAdapter(cmd)

        Dim ds As New DataSet

        ' The empty table is added first so that Fill loads into it. It is then renamed, because
        ' the key setup below looks the table up by SYNCFILE_TABLE_NAME.
        ds.Tables.Add(New DataTable)
        da.Fill(ds.Tables(0))
        ds.Tables(0).TableName = SYNCFILE_TABLE_NAME

        Dim pk(1) As DataColumn
        ' FileID is made the key column of the loaded table.
        pk(0) = ds.Tables(SYNCFILE_TABLE_NAME).Columns("FileID")
        ds.Tables(SYNCFILE_TABLE_NAME).PrimaryKey = pk

        Return ds
    End Function


    ''' <summary>
    ''' Finds the link for one Clooz record of the given type within one sync file, through
    ''' qrySyncRecLinkGetByCloozID. If several rows match, only the first is returned;
    ''' SyncLinkListGetByCloozID returns them all.
    ''' </summary>
    Public Function SyncLinkGetByCloozID(ByVal FileID As Integer, ByVal RecType As eSyncRecType, ByVal CloozID As Integer) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            ' OleDb binds parameters by position, so the order SyncFileID, CloozRecType, CloozID
            ' must match the stored query's parameter order. The enum is sent as its integer
            ' value.
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("CloozID"), CloozID)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetByCloozID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            ' The key strings are preset to "" so that even the not-found result (ID = -1) carries
            ' empty strings instead of Nothing. The other single-link lookups do not do this.
            rtnfile.SyncID = ""
            rtnfile.SyncUniqueID = ""
            rtnfile.SyncID2 = ""
            rtnfile.SyncID3 = ""
            rtnfile.SyncID4 = ""
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    ' Each NULL column maps to 0, "" or GetDefDate. A row with a NULL ID therefore
                    ' reads as ID 0, which callers cannot tell from a real id of 0 by the -1 test.
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                ' ID = -1 is the not-found marker that Sync_Unlink and other callers test.
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs the same stored query as SyncLinkGetByCloozID but maps every returned row. For example,
    ''' two links from one Clooz person to one file give a list of two. When there is no match, an
    ''' empty list is returned, never Nothing.
    ''' </summary>
    Public Function SyncLinkListGetByCloozID(ByVal FileID As Integer, ByVal RecType As eSyncRecType, ByVal CloozID As Integer) As List(Of SyncLink)
        Try
            Dim rtnList As New List(Of SyncLink)
            Dim colparams As New ArrayList

            ' Clearing first matters here as well, because the shared command may still hold
            ' parameters from an earlier write.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("CloozID"), CloozID)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetByCloozID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)

            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                For Each row As System.Data.DataRow In rsData.Tables(0).Rows
                    With row
                        ' A new structure is built per row. Since SyncLink is a value type, Add
                        ' stores a copy either way.
                        Dim rtnfile As New SyncLink
                        rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                        rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                        rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                        rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                        rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                        rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                        rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                        rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                        rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                        rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                        rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                        rtnList.Add(rtnfile)
                    End With
                Next
            End If

            Return rtnList

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Looks a link up by file, record type and SyncUniqueID, through qrySyncRecLinkGetByUniqueID,
    ''' and returns the first match. When nothing is found, only ID is set (to -1) and the strings
    ''' stay Nothing.
    ''' </summary>
    Public Function SyncLinkGetByUniqueID(ByVal FileID As Integer, ByVal RecType As eSyncRecType, ByVal UniqueID As String) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            ' This is the third positional parameter, after SyncFileID and CloozRecType, matching
            ' the order used by the other keyed lookups.
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("SyncUniqueID"), UniqueID)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetByUniqueID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Fetches a single link by its own ID through qrySyncRecLinkGetByID. Sync_Unlink calls it to
    ''' confirm that the row exists before deleting it.
    ''' </summary>
    Public Function SyncLinkGetByID(ByVal ID As Integer) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("ID"), ID)
            colparams.Add(par01)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The method takes (FileID, SyncID, RecType), but the query receives them as SyncFileID,
    ''' CloozRecType, SyncID. Since OleDb binds by position, the parameter order below is the one
    ''' that must match the query, not the argument order. The first matching row wins, and -1 in ID
    ''' means no match.
    ''' </summary>
    Public Function SyncLinkGetBySyncID(ByVal FileID As Integer, ByVal SyncID As String, ByVal RecType As eSyncRecType) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            ' The key string is sent as given. An empty string is still a real value to match, not
            ' "any".
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("SyncID"), SyncID)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetBySyncID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as SyncLinkGetBySyncID, but it matches on the SyncID2 column through
    ''' qrySyncRecLinkGetBySyncID2. The argument order again differs from the parameter order sent.
    ''' </summary>
    Public Function SyncLinkGetBySyncID2(ByVal FileID As Integer, ByVal SyncID2 As String, ByVal RecType As eSyncRecType) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            ' Third positional parameter after file id and record type.
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("SyncID2"), SyncID2)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetBySyncID2", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, matching the SyncID3 column through qrySyncRecLinkGetBySyncID3. It returns the
    ''' first matching row or a link with ID = -1.
    ''' </summary>
    Public Function SyncLinkGetBySyncID3(ByVal FileID As Integer, ByVal SyncID3 As String, ByVal RecType As eSyncRecType) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            ' Third positional parameter after file id and record type.
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("SyncID3"), SyncID3)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetBySyncID3", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, matching the SyncID4 column through qrySyncRecLinkGetBySyncID4. It returns the
    ''' first matching row or a link with ID = -1.
    ''' </summary>
    Public Function SyncLinkGetBySyncID4(ByVal FileID As Integer, ByVal SyncID4 As String, ByVal RecType As eSyncRecType) As SyncLink
        Try
            Dim colparams As New ArrayList

            gclsDAClooz.mcomCommand.Parameters.Clear()

            Dim par01 As New OleDb.OleDbParameter(FieldNameToParamName("SyncFileID"), FileID)
            colparams.Add(par01)
            Dim par02 As New OleDb.OleDbParameter(FieldNameToParamName("CloozRecType"), CInt(RecType))
            colparams.Add(par02)
            ' Third positional parameter after file id and record type.
            Dim par03 As New OleDb.OleDbParameter(FieldNameToParamName("SyncID4"), SyncID4)
            colparams.Add(par03)

            Dim rsData As DataSet = gclsDAClooz.SPExecute("qrySyncRecLinkGetBySyncID4", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colparams)
            Dim rtnfile As New SyncLink
            If rsData.Tables.Count > 0 AndAlso rsData.Tables(0).Rows.Count > 0 Then
                With rsData.Tables(0).Rows(0)
                    rtnfile.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                    rtnfile.SyncFileID = IIf(IsDBNull(.Item("SyncFileID")), 0, .Item("SyncFileID"))
                    rtnfile.SyncUniqueID = IIf(IsDBNull(.Item("SyncUniqueID")), "", .Item("SyncUniqueID"))
                    rtnfile.SyncID = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
                    rtnfile.SyncID2 = IIf(IsDBNull(.Item("SyncID2")), "", .Item("SyncID2"))
                    rtnfile.SyncID3 = IIf(IsDBNull(.Item("SyncID3")), "", .Item("SyncID3"))
                    rtnfile.SyncID4 = IIf(IsDBNull(.Item("SyncID4")), "", .Item("SyncID4"))
                    rtnfile.CloozID = IIf(IsDBNull(.Item("CloozID")), 0, .Item("CloozID"))
                    rtnfile.CloozRecType = IIf(IsDBNull(.Item("CloozRecType")), 0, .Item("CloozRecType"))
                    rtnfile.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                    rtnfile.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                End With
                Return rtnfile
            Else
                rtnfile.ID = -1
                Return rtnfile
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Removes every link that belongs to the file, then the file row itself, and returns
    ''' SyncFileManage's result for the second step. If the link delete throws, the file row is left
    ''' in place. The link delete also runs without the open-connection check that SyncFileManage
    ''' makes.
    ''' </summary>
    Public Function SyncFileDelete(ByVal fileid As Integer) As Integer
        Dim delFile As SyncFile
        Try
            ' The id is an Integer formatted into the text, so no quoting is involved. For
            ' example, fileid 7 gives "... WHERE SyncFileID = 7". The DELETE * form is Access SQL
            ' syntax.
            Dim strSQL As String = String.Format("Delete * FROM tblSyncRecLink WHERE SyncFileID = {0}", fileid.ToString)
            gclsDAClooz.SQLExecute(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
        ' Only FileID is filled in, because the delete branch of SyncFileManage reads nothing else
        ' from the structure.
        delFile.FileID = fileid
        ' The file row is deleted after its links, so no link row is left pointing at a FileID
        ' that no longer exists.
        Return SyncFileManage(frmMain.enmActionTypes.atDelete, delFile)
    End Function
    ''' <summary>
    ''' Dispatches an add, update or delete of one sync file row to its stored query and returns
    ''' SPExecute's result as an Integer. If the connection is not open, it shows a message box and
    ''' returns 0. Any other action type also returns 0 without running anything.
    ''' </summary>
    Public Function SyncFileManage(ByVal Actiontype As frmMain.enmActionTypes, ByVal SFile As SyncFile) As Integer
        Dim lngRet As Integer
        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try
                Select Case Actiontype
                    Case frmMain.enmActionTypes.atAdd

                        ' In this method the parameters go on the shared command itself, and
                        ' Nothing is passed for SPExecute's parameter list, unlike the lookups
                        ' above.
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        SyncFileParametersFill(frmMain.enmActionTypes.atAdd, SFile)
                        lngRet = gclsDAClooz.SPExecute("qrySyncFileInsert", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        ' The parameters are cleared again after the call, so the next user of the
                        ' shared command starts empty.
                        gclsDAClooz.mcomCommand.Parameters.Clear()

                    Case frmMain.enmActionTypes.atUpdate
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        SyncFileParametersFill(frmMain.enmActionTypes.atUpdate, SFile)
                        lngRet = gclsDAClooz.SPExecute("qrySyncFileUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                    Case frmMain.enmActionTypes.atDelete
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        ' The delete query takes only the FileID.
                        gclsDAClooz.mcomCommand.Parameters.AddWithValue("@FileID", SFile.FileID)
                        lngRet = gclsDAClooz.SPExecute("qrySyncFileDeleteByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                End Select
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' This branch shows UI from inside the data layer and leaves lngRet at 0, which is the
            ' caller's only sign that nothing ran.
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
        End If

        Return lngRet
    End Function

    ''' <summary>
    ''' Adds the parameters in the positional order the insert and update queries use: path, type
    ''' (as integer), UpdateDate, UpdatedBy. FileID is appended last, and only for an update. Adding
    ''' or reordering fields here must match the stored queries exactly.
    ''' </summary>
    Private Sub SyncFileParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal SFile As SyncFile)
        With gclsDAClooz.mcomCommand.Parameters
            .AddWithValue("@SyncFilePath", SFile.SyncFilePath)
            .AddWithValue("@SyncFileType", CInt(SFile.SyncFileType))
            .AddWithValue("@UpdateDate", SFile.UpdateDate)
            .AddWithValue("@UpdatedBy", SFile.UpdatedBy)

            ' An insert gets no FileID parameter; only an update passes the existing FileID, as
            ' its fifth and final parameter.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .AddWithValue("@FileID", SFile.FileID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Mirrors SyncFileManage for link rows. It dispatches add, update or delete to
    ''' qrySyncRecLinkInsert, qrySyncRecLinkUpdate or qrySyncRecLinkDeleteByID, returns SPExecute's
    ''' result, and returns 0 when the connection is closed or the action is not one of these three.
    ''' </summary>
    Public Function SyncLinkManage(ByVal Actiontype As frmMain.enmActionTypes, ByVal SLink As SyncLink) As Integer
        Dim lngRet As Integer
        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try
                Select Case Actiontype
                    Case frmMain.enmActionTypes.atAdd
                        ' The shared command is cleared before filling, so parameters from a
                        ' previous query cannot shift the positional binding.
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        SyncLinkParametersFill(frmMain.enmActionTypes.atAdd, SLink)
                        lngRet = gclsDAClooz.SPExecute("qrySyncRecLinkInsert", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        gclsDAClooz.mcomCommand.Parameters.Clear()

                    Case frmMain.enmActionTypes.atUpdate
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        SyncLinkParametersFill(frmMain.enmActionTypes.atUpdate, SLink)
                        lngRet = gclsDAClooz.SPExecute("qrySyncRecLinkUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                    Case frmMain.enmActionTypes.atDelete
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        ' A delete needs only the link's own ID.
                        gclsDAClooz.mcomCommand.Parameters.AddWithValue("@ID", SLink.ID)
                        lngRet = gclsDAClooz.SPExecute("qrySyncRecLinkDeleteByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                End Select
            Catch ex As Exception
                Throw ex
            End Try
        Else
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
        End If

        Return lngRet
    End Function

    ''' <summary>
    ''' Adds ten values in the positional order the link insert and update queries expect. For an
    ''' update, ID is appended as the eleventh and last parameter. CloozRecType is sent as its
    ''' integer value, as the lookups do.
    ''' </summary>
    Private Sub SyncLinkParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal SLink As SyncLink)
        With gclsDAClooz.mcomCommand.Parameters
            .AddWithValue("@SyncFileID", SLink.SyncFileID)
            .AddWithValue("@SyncUniqueID", SLink.SyncUniqueID)
            .AddWithValue("@SyncID", SLink.SyncID)
            .AddWithValue("@SyncID2", SLink.SyncID2)
            .AddWithValue("@SyncID3", SLink.SyncID3)
            .AddWithValue("@SyncID4", SLink.SyncID4)
            .AddWithValue("@CloozID", SLink.CloozID)
            .AddWithValue("@CloozRecType", CInt(SLink.CloozRecType))
            .AddWithValue("@UpdateDate", SLink.UpdateDate)
            .AddWithValue("@UpdatedBy", SLink.UpdatedBy)
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .AddWithValue("@ID", SLink.ID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Deletes one link by ID only after SyncLinkGetByID confirms the row exists, returning
    ''' SyncLinkManage's result, or 0 when the row is absent. No return type is declared, so the
    ''' function returns Object.
    ''' </summary>
    Public Function Sync_Unlink(ByVal id As Integer)
        Dim link As SyncLink = SyncLinkGetByID(id)
        ' The lookup returns ID = -1 for a missing row, so this test lets an existing row through.
        ' A row whose ID column were NULL would read as 0 and also pass.
        If link.ID > -1 Then
            Return SyncLinkManage(frmMain.enmActionTypes.atDelete, link)
        Else
            Return 0
        End If
    End Function

End Class
