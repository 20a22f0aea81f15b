' Wraps one OLE DB connection and a reusable command object so callers can run stored procedures
' and SQL text against it. A caller opens conMain with ConnectionOpen (Item can build a Jet
' connection string from a database file path), runs SPExecute, SQLExecute, SQLExecuteScalar or
' SQLExecuteNoQuery, and finally calls ConnectionClose, which closes and disposes it. SPExecute
' and SQLExecuteScalar both reuse mcomCommand, so its type, text and parameters carry over from
' one call to the next. SQLExecuteNoQuery runs its statement inside a transaction on the same
' connection.
Imports System.Data.OleDb
Public Class COLEDBDataAccess
    Private Const MODULE_NAME As String = "COLEDBDataAccess."
    'class local variables
    Private conMain As New OleDbConnection
    ''' <summary>
    ''' Shared by SPExecute and SQLExecuteScalar: each call overwrites CommandType, Connection and
    ''' CommandText, but the Parameters collection keeps whatever an earlier SPExecute call left in
    ''' it.
    ''' </summary>
    Friend mcomCommand As New OleDbCommand

    Friend Property Connection() As OleDbConnection
        Get
            Return conMain
        End Get
        Set(ByVal Value As OleDbConnection)
            conMain = Value
        End Set
    End Property

    Public Enum CommandExecuteEnum
        enmExecuteQuery = 1
        enmExecuteNonQuery = 2
        enmExecuteScalar = 3
        enmExecuteReader = 4
    End Enum
    ''' <summary>
    ''' Recreates conMain if Connection was set to Nothing. Throws when the connection is not
    ''' Closed, so a second call without ConnectionClose fails; an empty string throws the CLOOZ
    ''' message, and Nothing throws a NullReferenceException from .Length.
    ''' </summary>
    Public Sub ConnectionOpen(ByVal Connectionstring As String)
        If conMain Is Nothing Then
            conMain = New OleDbConnection
        End If
        'Accepts the connection string, and opens connection to database
        If Connectionstring.Length = 0 Then
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Connection String is zero length.")
        End If
        'Open connection
        If conMain.State = ConnectionState.Closed Then
            conMain.ConnectionString = Connectionstring
            Try
                conMain.Open()
            Catch exError As Exception
                Throw exError
            End Try
        Else
            Throw New Exception("Connection is already open")
        End If
    End Sub
    ''' <summary>
    ''' Only builds text and opens nothing: obj("family.mdb") returns the Jet provider string ending
    ''' in "Data Source = family.mdb", ready to pass to ConnectionOpen.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal iFileDataBaseName As String) As String
        Get
            Dim Conn As String
            Conn = "Provider=Microsoft.Jet.OLEDB.4.0;OLE DB Services = -2;Data Source = " & iFileDataBaseName
            Return Conn
        End Get
    End Property
    ''' <summary>
    ''' Returns quietly when conMain is Nothing; otherwise closes it only if it is not already
    ''' closed, and disposes it in either case.
    ''' </summary>
    Public Sub ConnectionClose()
        'Closes the database connection
        Try
            If conMain Is Nothing Then Return
            If conMain.State <> ConnectionState.Closed Then
                conMain.Close()
            End If
            conMain.Dispose()
        Catch exError As Exception
            Throw exError
        End Try
    End Sub
    Public Function ConnectionStateGet() As ConnectionState
        'Returns the current state of the connection object
        'Note: This may not work thru MTS
        Try
            ConnectionStateGet = conMain.State
        Catch exError As Exception
            Throw exError
        End Try
    End Function
    ''' <summary>
    ''' Defaults to a DataSet result. An empty or Nothing name throws before mcomCommand is touched;
    ''' any other failure is rethrown unchanged to the caller.
    ''' </summary>
    Public Function SPExecute(ByVal SPName As String, Optional ByVal ExecuteType As CommandExecuteEnum = CommandExecuteEnum.enmExecuteQuery, Optional ByVal Parameters As ArrayList = Nothing) As Object
        If String.IsNullOrEmpty(SPName) Then
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Stored procedure name is zero length.")
        End If
        Try
            mcomCommand.CommandType = CommandType.StoredProcedure
            mcomCommand.Connection = conMain
            mcomCommand.CommandText = SPName
            'Add the parameters
            If Not Parameters Is Nothing Then
                ' The old parameters are cleared only when a non-empty list is passed, so passing
                ' Nothing or an empty list runs the procedure with the parameters from the
                ' previous call.
                If Parameters.Count > 0 Then
                    mcomCommand.Parameters.Clear()
                End If

                For Each param As OleDbParameter In Parameters
                    mcomCommand.Parameters.Add(param)
                Next
            End If
            'Execute query and return data set
            Select Case ExecuteType
                Case CommandExecuteEnum.enmExecuteQuery
                    'Returns dataset
                    Dim adpMain As New OleDbDataAdapter(mcomCommand)
                    Dim dsMain As New DataSet
                    adpMain.Fill(dsMain)
                    Return dsMain
                Case CommandExecuteEnum.enmExecuteNonQuery
                    'Returns affected rows
                    Dim param As New OleDbParameter
                    ' Any String-typed parameter whose Value is Nothing gets an empty string, so
                    ' such parameters are sent as "" rather than without a value; only this
                    ' non-query mode does this.
                    For Each param In mcomCommand.Parameters
                        If param.DbType = DbType.String And param.Value Is Nothing Then
                            param.Value = ""
                        End If
                    Next
                    Dim ReturnValue As Integer
                    ReturnValue = mcomCommand.ExecuteNonQuery()
                    Return ReturnValue
                Case CommandExecuteEnum.enmExecuteScalar
                    'Returns first element of first row
                    Dim ReturnValue As Object
                    ReturnValue = mcomCommand.ExecuteScalar
                    Return ReturnValue
                Case CommandExecuteEnum.enmExecuteReader
                    ' The open reader stays attached to conMain and the caller owns closing it.
                    Return mcomCommand.ExecuteReader
                Case Else
                    Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Invalid execution type.")
            End Select
        Catch oleException As OleDbException
            Throw oleException
        Catch exError As Exception
            Throw exError
        End Try
    End Function
    ''' <summary>
    ''' Uses its own adapter and leaves mcomCommand alone; errors from Fill reach the caller
    ''' directly.
    ''' </summary>
    Public Function SQLExecute(ByVal SQL As String) As DataSet
        Dim adpMain As New OleDbDataAdapter(SQL, conMain)
        Dim dsMain As New DataSet
        adpMain.Fill(dsMain)
        Return dsMain
    End Function
    ''' <summary>
    ''' Reuses mcomCommand as a text command, so any parameters still attached from an earlier
    ''' SPExecute call stay in its collection.
    ''' </summary>
    Public Function SQLExecuteScalar(ByVal SqL As String) As Object
        Dim ret As Object
        Try
            mcomCommand.CommandType = CommandType.Text
            mcomCommand.Connection = conMain
            mcomCommand.CommandText = SqL
            ret = mcomCommand.ExecuteScalar
        Catch ex As Exception
            Throw ex
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Uses a separate command bound to a transaction: commits when ExecuteNonQuery succeeds and
    ''' returns the affected-row count. BeginTransaction requires conMain to be open, and only
    ''' OleDbException triggers the rollback.
    ''' </summary>
    Public Function SQLExecuteNoQuery(ByVal SQL As String) As Integer
        Dim com As New OleDbCommand(SQL, conMain)
        Dim trans As OleDbTransaction = Nothing
        Dim ReturnValue As Integer
        Try
            trans = conMain.BeginTransaction
            com.Transaction = trans
            ReturnValue = com.ExecuteNonQuery()
            trans.Commit()
        Catch exError As OleDbException
            Try
                ' Errors from Rollback are swallowed so that the original exception is the one
                ' rethrown.
                trans.Rollback()
            Catch
            End Try
            ' Every OleDbException is rethrown after the rollback, so the caller can tell that the
            ' update failed.
            Throw exError
        End Try
        Return ReturnValue
    End Function

End Class
