' Gives the same open-run-close pattern for SQL Server through SqlClient, around a single
' SqlConnection held in conMain. ConnectionOpen sets the connection string and opens the
' connection; DataGetAll and SPExecute run against it; ConnectionClose only closes it, so it can
' be opened again. SPExecute builds a fresh SqlCommand on each call, so parameters never carry
' over, and it offers DataSet, row-count and scalar results but no reader.
Imports System.Data.SqlClient
Public Class CSQLDataAccess
    Private Const MODULE_NAME As String = "CSQLDataAccess."
    'class local variables
    Private conMain As New SqlConnection
    Public Enum CommandExecuteEnum
        enmExecuteQuery = 1
        enmExecuteNonQuery = 2
        enmExecuteScalar = 3
    End Enum
    ''' <summary>
    ''' Throws if the connection is in any state other than Closed, including Open and Connecting;
    ''' an empty string throws the CLOOZ message.
    ''' </summary>
    Public Sub ConnectionOpen(ByVal Connectionstring As String)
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
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Connection to DB is open.")
        End If
    End Sub
    ''' <summary>
    ''' Closes but does not dispose, so ConnectionOpen can reuse the same SqlConnection afterwards.
    ''' </summary>
    Public Sub ConnectionClose()
        'Closes the database connection
        Try
            If conMain.State <> ConnectionState.Closed Then
                conMain.Close()
            End If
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
    ''' The name is appended as it stands: "People" gives "Select * from People". The query is built
    ''' before the length check; a Nothing name still reaches .Length and throws a
    ''' NullReferenceException there.
    ''' </summary>
    Public Function DataGetAll(ByVal TableName As String) As DataSet
        'Returns a dataset of all the elements in the table
        Dim strSql As String
        strSql = "Select * from " & TableName
        If TableName.Length = 0 Then
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Table name is zero length.")
        End If
        Try
            Dim adpMain As New SqlDataAdapter(strSql, conMain)
            Dim dsMain As New DataSet
            adpMain.Fill(dsMain)
            DataGetAll = dsMain
        Catch exError As Exception
            Throw exError
        End Try
    End Function
    ''' <summary>
    ''' The ExecuteType argument is required here, unlike in the OLE DB version.
    ''' </summary>
    Public Function SPExecute(ByVal SPName As String, ByVal ExecuteType As CommandExecuteEnum, Optional ByVal Parameters As ArrayList = Nothing) As Object
        'Executes a stored procedure and returns the results
        Dim command As New SqlCommand
        Dim param As SqlParameter

        If SPName.Length = 0 Then
            Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Stored procedure name is zero length.")
        End If
        command.CommandType = CommandType.StoredProcedure
        command.Connection = conMain
        command.CommandText = SPName
        'Add the parameters
        If Not Parameters Is Nothing Then
            'Add the arraylist of parameters to the command
            For Each param In Parameters
                command.Parameters.Add(param)
            Next
        End If
        'Execute query and return data set
        Try
            Select Case ExecuteType
                Case CommandExecuteEnum.enmExecuteQuery
                    'Returns dataset
                    Dim adpMain As New SqlDataAdapter(command)
                    Dim dsMain As New DataSet
                    adpMain.Fill(dsMain)
                    SPExecute = dsMain
                Case CommandExecuteEnum.enmExecuteNonQuery
                    'Returns affected rows
                    Dim ReturnValue As Integer
                    ReturnValue = command.ExecuteNonQuery()
                    SPExecute = ReturnValue
                Case CommandExecuteEnum.enmExecuteScalar
                    'Returns first element of first row
                    Dim ReturnValue As Object
                    ReturnValue = command.ExecuteScalar
                    SPExecute = ReturnValue
                ' Reached for any value outside 1–3, since the enum does not restrict what callers
                ' pass.
                Case Else
                    Throw New Exception("Project Name: CLOOZ." & vbCrLf & "Module Name: " & MODULE_NAME & vbCrLf & "Description: Invalid execution type.")
            End Select
        Catch exError As Exception
            Throw exError
        End Try
    End Function
End Class
