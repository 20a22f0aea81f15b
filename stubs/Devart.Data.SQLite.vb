' Stand-in for Devart.Data.SQLite (Devart's SQLite provider, used by cRMDataAccess to read RootsMagic files).
' Own code written from the callers; only the members they use. It hands the work on to Mono.Data.Sqlite
' (/usr/lib/mono/4.5/Mono.Data.Sqlite.dll).
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports Sq = Mono.Data.Sqlite

Namespace Global.Devart.Data.SQLite

    Public Enum LockingMode
        Normal
    End Enum

    Public Enum SQLiteType
        Int
    End Enum

    ''' <summary>Builds a connection string from the Devart-style settings.</summary>
    Public Class SQLiteConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Public Property DataSource As String
            Get
                Return Value("Data Source")
            End Get
            Set(ByVal value As String)
                Me("Data Source") = value
            End Set
        End Property

        Public Property ReadOnlyDatabase As Boolean
            Get
                Return Value("Read Only") = "True"
            End Get
            Set(ByVal value As Boolean)
                Me("Read Only") = value.ToString()
            End Set
        End Property

        Public Property UTF16 As Boolean
            Get
                Return Value("UseUTF16Encoding") = "True"
            End Get
            Set(ByVal value As Boolean)
                Me("UseUTF16Encoding") = value.ToString()
            End Set
        End Property

        ''' <summary>Seconds to wait for a locked database.</summary>
        Public Property ConnectionTimeout As Integer
            Get
                Return CInt(Val(Value("Default Timeout")))
            End Get
            Set(ByVal value As Integer)
                Me("Default Timeout") = value.ToString()
            End Set
        End Property

        ''' <summary>Normal: SQLite's own file locking, which Mono.Data.Sqlite uses.</summary>
        Public Property Locking As LockingMode

        Private Function Value(ByVal key As String) As String
            Dim v As Object = Nothing
            Return If(TryGetValue(key, v), Convert.ToString(v), "")
        End Function
    End Class

    ''' <summary>
    ''' Devart's SQLiteConnection is a DbConnection, but this one derives only from Component. It
    ''' cannot be passed where a DbConnection is expected, and every call goes to the wrapped
    ''' Mono.Data.Sqlite connection.
    ''' </summary>
    Public Class SQLiteConnection
        Inherits Component
        Friend ReadOnly Inner As New Sq.SqliteConnection()

        Public Property Name As String
        ''' <summary>The form or component that owns the connection (designer).</summary>
        Public Property Owner As Object

        ''' <summary>As made by SQLiteConnectionStringBuilder.</summary>
        Public Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(ByVal value As String)
                Inner.ConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand("", Me)
        End Function

        Public Shared Sub ClearAllPools()
            Sq.SqliteConnection.ClearAllPools()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Devart's SQLiteCommand is a DbCommand, but this one only implements IDisposable. It has just
    ''' CommandText, Parameters, ExecuteReader and ExecuteScalar, so there is no ExecuteNonQuery,
    ''' Connection or CommandType here.
    ''' </summary>
    Public Class SQLiteCommand
        Implements IDisposable
        Friend ReadOnly Inner As Sq.SqliteCommand
        Public ReadOnly Property Parameters As SQLiteParameterCollection

        Public Sub New(ByVal commandText As String, ByVal connection As SQLiteConnection)
            Inner = New Sq.SqliteCommand(commandText, connection.Inner)
            Parameters = New SQLiteParameterCollection(Inner)
        End Sub

        Public Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public Function ExecuteReader() As SQLiteDataReader
            Return New SQLiteDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SQLiteParameter
        Friend ReadOnly Inner As Sq.SqliteParameter

        ''' <summary>A parameter named as in the SQL without its ':' (e.g. "IDIR" for :IDIR).</summary>
        Public Sub New(ByVal name As String, ByVal value As Object)
            Inner = New Sq.SqliteParameter(name, value)
        End Sub

        Friend Sub New(ByVal name As String, ByVal type As DbType, ByVal size As Integer)
            Inner = New Sq.SqliteParameter(name, type, size)
        End Sub

        Public Property Value As Object
            Get
                Return Inner.Value
            End Get
            Set(ByVal value As Object)
                Inner.Value = value
            End Set
        End Property
    End Class

    Public Class SQLiteParameterCollection
        Private ReadOnly _command As Sq.SqliteCommand
        Friend Sub New(ByVal command As Sq.SqliteCommand)
            _command = command
        End Sub

        Public Function Add(ByVal parameter As SQLiteParameter) As SQLiteParameter
            _command.Parameters.Add(parameter.Inner)
            Return parameter
        End Function

        ''' <summary>
        ''' The SQLiteType argument is ignored and every parameter made here is DbType.Int32,
        ''' whereas Devart's provider types the parameter from the SQLiteType it is given.
        ''' </summary>
        Public Function Add(ByVal name As String, ByVal type As SQLiteType, ByVal size As Integer) As SQLiteParameter
            Return Add(New SQLiteParameter(name, DbType.Int32, size))
        End Function
    End Class

    ''' <summary>A BLOB value read into memory.</summary>
    Public Class SQLiteBlob
        Inherits MemoryStream
        Public Sub New(ByVal data As Byte())
            MyBase.New(If(data, New Byte() {}), False)
        End Sub
    End Class

    Public Class SQLiteDataReader
        Inherits DbDataReader
        Private ReadOnly _r As DbDataReader

        Friend Sub New(ByVal reader As DbDataReader)
            _r = reader
        End Sub

        ''' <summary>The BLOB of the column (empty when the value is NULL).</summary>
        Public Function GetSQLiteBlob(ByVal name As String) As SQLiteBlob
            Return GetSQLiteBlob(_r.GetOrdinal(name))
        End Function

        Public Function GetSQLiteBlob(ByVal ordinal As Integer) As SQLiteBlob
            Dim v = _r.GetValue(ordinal)
            Return New SQLiteBlob(If(TypeOf v Is String, System.Text.Encoding.UTF8.GetBytes(CStr(v)), TryCast(v, Byte())))
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return _r(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _r(name)
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property
        Public Overrides Sub Close()
            _r.Close()
        End Sub
        Public Overrides Function Read() As Boolean
            Return _r.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return _r.NextResult()
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return _r.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return _r.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return _r.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return _r.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return _r.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return _r.GetDouble(ordinal)
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _r.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return _r.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return _r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return _r.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return _r.GetInt32(ordinal)
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return _r.GetInt64(ordinal)
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return _r.GetOrdinal(name)
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return _r.GetString(ordinal)
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return _r.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return _r.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return _r.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetEnumerator() As System.Collections.IEnumerator
            Return _r.GetEnumerator()
        End Function
    End Class

    Public Class SQLiteDataAdapter
        Inherits DbDataAdapter
        Public Sub New(ByVal selectCommand As SQLiteCommand)
            Me.SelectCommand = selectCommand.Inner
        End Sub
    End Class

End Namespace
