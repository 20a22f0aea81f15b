' Stand-in for System.Data.OleDb over Microsoft's Jet 4.0 engine, which Mono does not have. Compiled into the
' program, these types take the place of System.Data.dll's and hand the work on to SQLite through
' Mono.Data.Sqlite: every database file of the program is an SQLite file here (see the database contract in
' the README). OleDbJet.vb translates the Jet SQL; OleDbData.vb holds the reader, adapter and command builder.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        [Decimal] = 14
        UnsignedTinyInt = 17
        BigInt = 20
        Guid = 72
        Binary = 128
        WChar = 130
        VarWChar = 202
        LongVarWChar = 203
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Columns As Guid = New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>Jet's errors: ErrorCode is the HRESULT Jet gave, -2147467259 (E_FAIL) for most, duplicates included.</summary>
    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Private Const E_FAIL As Integer = -2147467259
        Private Const DB_E_ERRORSINCOMMAND As Integer = -2147217900
        Private Const DB_E_NOTABLE As Integer = -2147217865
        Private Const DB_E_PARAMNOTOPTIONAL As Integer = -2147217904

        ''' <summary>
        ''' Unlike OleDb's exception, this one carries no Errors collection: the message and
        ''' ErrorCode are all a caller can read.
        ''' </summary>
        Friend Sub New(ByVal message As String, ByVal errorCode As Integer)
            MyBase.New(message, errorCode)
            Source = "Microsoft JET Database Engine"
        End Sub

        Friend Shared Function NotFound(ByVal name As String) As OleDbException
            Return New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & name & "'.  Make sure it exists and that its name is spelled correctly.", DB_E_NOTABLE)
        End Function

        Friend Shared Function Syntax(ByVal sql As String) As OleDbException
            Return New OleDbException("Syntax error in query expression '" & sql & "'.", DB_E_ERRORSINCOMMAND)
        End Function

        Friend Shared Function Exists(ByVal name As String) As OleDbException
            Return New OleDbException("Object '" & name & "' already exists.", DB_E_ERRORSINCOMMAND)
        End Function

        Friend Shared Function NoValue() As OleDbException
            Return New OleDbException("No value given for one or more required parameters.", DB_E_PARAMNOTOPTIONAL)
        End Function

        Friend Shared Function Jet(ByVal message As String) As OleDbException
            Return New OleDbException(message, E_FAIL)
        End Function

        ''' <summary>An SQLite error as Jet reported the same fault.</summary>
        Friend Shared Function FromSqlite(ByVal ex As SqliteException, ByVal path As String) As OleDbException
            Dim lines() As String = ex.Message.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim detail As String = lines(lines.Length - 1).Trim()
            Select Case ex.ErrorCode
                Case SQLiteErrorCode.Constraint
                    If detail.StartsWith("NOT NULL") Then
                        Return Jet("The field '" & detail.Substring(detail.IndexOf(":"c) + 1).Trim() & "' cannot contain a Null value because the Required property for this field is set to True.  Enter a value in this field.")
                    End If
                    If detail.StartsWith("UNIQUE") OrElse detail.StartsWith("PRIMARY KEY") Then
                        Return Jet("The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship.  Change the data in the field or fields that contain duplicate data, remove the index, or redefine the index to permit duplicate entries and try again.")
                    End If
                Case SQLiteErrorCode.NotADatabase
                    Return Jet("Unrecognized database format '" & path & "'.")
                Case SQLiteErrorCode.CantOpen
                    Return Jet("Could not find file '" & path & "'.")
                Case SQLiteErrorCode.Busy, SQLiteErrorCode.Locked
                    Return Jet("Could not update; currently locked.")
                Case SQLiteErrorCode.ReadOnly
                    Return Jet("Cannot update.  Database or object is read-only.")
                Case SQLiteErrorCode.Error
                    If detail.StartsWith("no such table:") Then Return NotFound(detail.Substring(14).Trim())
                    If detail.StartsWith("no such column:") Then Return NoValue()
                    If detail.Contains("syntax error") OrElse detail.Contains("already exists") OrElse detail.StartsWith("duplicate column") Then
                        Return New OleDbException(detail, DB_E_ERRORSINCOMMAND)
                    End If
            End Select
            Return Jet(detail)
        End Function
    End Class

    ''' <summary>A Jet connection string's Data Source, opened as an SQLite file; Close really closes the file.</summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private mConnectionString As String = ""
        Private mInner As SqliteConnection
        Private Shared mRegistered As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Any string is taken here, and its Provider keyword is never read, whereas OleDb parses
        ''' the string when it is set and loads the provider it names.
        ''' </summary>
        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                If mInner IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                mConnectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>The file of "…;Data Source = path", with Windows separators turned to /.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In mConnectionString.Split(";"c)
                    Dim k As Integer = part.IndexOf("="c)
                    If k > 0 AndAlso String.Equals(part.Substring(0, k).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(k + 1).Trim().Trim(""""c, "'"c).Replace("\"c, "/"c)
                    End If
                Next
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' This stub gives a fixed string whether or not the connection is open, whereas OleDb asks
        ''' the provider for its version and throws InvalidOperationException on a closed
        ''' connection.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(mInner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Inner As SqliteConnection
            Get
                Return mInner
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            If mInner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim path As String = DataSource
            If path = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            If Not IO.File.Exists(path) Then Throw OleDbException.Jet("Could not find file '" & path & "'.")
            If Not mRegistered Then
                SqliteFunction.RegisterFunction(GetType(JetAddFunction))
                SqliteFunction.RegisterFunction(GetType(JetFormatFunction))
                mRegistered = True
            End If
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = path
            b.FailIfMissing = True
            b.Pooling = False
            b.DefaultTimeout = 30
            Dim c As New SqliteConnection(b.ConnectionString)
            Try
                c.Open()
                ' Jet refuses a file that is not a database when it opens it; SQLite on first read
                Using k As New SqliteCommand("SELECT count(*) FROM sqlite_master", c)
                    k.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                c.Dispose()
                Throw OleDbException.FromSqlite(ex, path)
            End Try
            mInner = c
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If mInner Is Nothing Then Return
            Dim c As SqliteConnection = mInner
            mInner = Nothing
            c.Close()
            c.Dispose()
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                Close()
                mConnectionString = ""
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), OleDbTransaction)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return DirectCast(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function

        ''' <summary>
        ''' The isolation level asked for is not passed on here, whereas OleDb hands it to the
        ''' provider.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If mInner Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is Closed.")
            Return New OleDbTransaction(Me, mInner.BeginTransaction())
        End Function

        ''' <summary>The saved query of that name in this file's MSysQueries, or Nothing.</summary>
        Friend Function SavedQuery(ByVal name As String) As String
            Return JetSql.SavedQuery(mInner, name)
        End Function

        ''' <summary>Columns schema only: restrictions {catalog, schema, table, column}, the table given.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' The catalog, schema and column restrictions are ignored here, and the table one is
            ' used even when it is Nothing, which OleDb takes as no filter; the table built holds
            ' only six of the columns of OleDb's COLUMNS rowset.
            If schema <> OleDbSchemaGuid.Columns Then Throw New ArgumentException("schema")
            If mInner Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Dim table As String = CStr(restrictions(2))
            Dim dt As New DataTable("Columns")
            dt.Columns.Add("TABLE_NAME", GetType(String))
            dt.Columns.Add("COLUMN_NAME", GetType(String))
            dt.Columns.Add("ORDINAL_POSITION", GetType(Long))
            dt.Columns.Add("IS_NULLABLE", GetType(Boolean))
            dt.Columns.Add("DATA_TYPE", GetType(Integer))
            dt.Columns.Add("CHARACTER_MAXIMUM_LENGTH", GetType(Long))
            Using cmd As New SqliteCommand("SELECT name, type, ""notnull"", cid FROM pragma_table_info(@t)", mInner)
                cmd.Parameters.Add(New SqliteParameter("@t", table))
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        Dim decl As String = r.GetString(1).ToUpperInvariant()
                        Dim t As Type = OleDbDataReader.DeclaredType(decl)
                        Dim length As Object = DBNull.Value
                        If t Is GetType(String) Then
                            Dim open As Integer = decl.IndexOf("("c)
                            ' MEMO holds up to 536870910 characters in Jet
                            length = If(open < 0, 536870910L, CLng(Val(decl.Substring(open + 1))))
                        End If
                        dt.Rows.Add(table, r.GetString(0), r.GetInt64(3) + 1, r.GetInt64(2) = 0, CInt(OleDbParameter.TypeFor(t)), length)
                    End While
                End Using
            End Using
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly mConn As OleDbConnection
        Private ReadOnly mInner As SqliteTransaction

        Friend Sub New(ByVal conn As OleDbConnection, ByVal inner As SqliteTransaction)
            mConn = conn
            mInner = inner
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return mConn
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return mConn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return mInner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Try
                mInner.Commit()
            Catch ex As SqliteException
                Throw OleDbException.FromSqlite(ex, mConn.DataSource)
            End Try
        End Sub

        Public Overrides Sub Rollback()
            mInner.Rollback()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mInner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Text or a saved query's name (StoredProcedure). Jet binds parameters by position: the n-th distinct
    ''' placeholder of the statement takes the n-th parameter; names are not looked at, extra ones are ignored.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private mText As String = ""
        Private mType As CommandType = CommandType.Text
        Private mConn As OleDbConnection
        Private mTrans As OleDbTransaction
        Private ReadOnly mParams As New OleDbParameterCollection
        Private mRowSource As UpdateRowSource = UpdateRowSource.Both
        Private mTimeout As Integer = 30
        Private mVisible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            mConn = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' The timeout is only stored and nothing here applies it, whereas OleDb passes it to the
        ''' provider and rejects a negative value with ArgumentException.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer
            Get
                Return mTimeout
            End Get
            Set(ByVal value As Integer)
                mTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return mType
            End Get
            Set(ByVal value As CommandType)
                mType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return mRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                mRowSource = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return mConn
            End Get
            Set(ByVal value As OleDbConnection)
                mConn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConn
            End Get
            Set(ByVal value As DbConnection)
                mConn = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return mParams
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mParams
            End Get
        End Property

        ''' <summary>
        ''' The transaction set here is never checked or used, so a command runs in whatever SQLite
        ''' transaction its connection has; OleDb throws InvalidOperationException when the
        ''' connection has a pending transaction and the command's Transaction is not set to it.
        ''' </summary>
        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return mTrans
            End Get
            Set(ByVal value As OleDbTransaction)
                mTrans = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return mTrans
            End Get
            Set(ByVal value As DbTransaction)
                mTrans = DirectCast(value, OleDbTransaction)
            End Set
        End Property

        ''' <summary>
        ''' Cancel does nothing in this stub, whereas OleDb asks the provider to stop a running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing here, whereas OleDb has the provider prepare the statement and
        ''' throws InvalidOperationException when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using r As OleDbDataReader = Execute(CommandBehavior.Default)
                Return r.RecordsAffected
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = Execute(CommandBehavior.Default)
                If r.FieldCount > 0 AndAlso r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return Execute(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return Execute(behavior)
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return Execute(behavior)
        End Function

        ''' <summary>Translates, binds by position and runs; the rows are read at once, so no SQLite statement stays open.</summary>
        Private Function Execute(ByVal behavior As CommandBehavior) As OleDbDataReader
            If mConn Is Nothing Then Throw New InvalidOperationException("ExecuteReader: Connection property has not been initialized.")
            If mConn.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is Closed.")
            If mText.Trim() = "" Then Throw New InvalidOperationException("ExecuteReader: CommandText property has not been initialized")
            Try
                Dim plan As JetPlan = JetSql.Plan(mConn, mText, mType)
                If plan.Action <> JetAction.Normal Then
                    JetSql.RunAction(mConn.Inner, plan)
                    Return New OleDbDataReader(Me, Nothing, behavior, 0)
                End If
                If plan.Slots.Count > mParams.Count Then Throw OleDbException.NoValue()
                Using cmd As New SqliteCommand(plan.Sql, mConn.Inner)
                    For i As Integer = 0 To plan.Slots.Count - 1
                        cmd.Parameters.Add(New SqliteParameter("@p" & i.ToString(), ToSqlite(mParams(i).Value)))
                    Next
                    Using r As SqliteDataReader = cmd.ExecuteReader(behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly))
                        Return New OleDbDataReader(Me, r, behavior, If(plan.IsSelect, -1, 0), plan.Aliases)
                    End Using
                End Using
            Catch ex As SqliteException
                Throw OleDbException.FromSqlite(ex, mConn.DataSource)
            End Try
        End Function

        ''' <summary>Values as the database contract stores them: True as -1, dates as 'yyyy-MM-dd HH:mm:ss'.</summary>
        Private Shared Function ToSqlite(ByVal v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is Boolean Then Return If(CBool(v), -1L, 0L)
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf v Is Decimal Then Return Convert.ToDouble(v)
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Char Then Return v.ToString()
            Return v
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private mName As String = ""
        Private mValue As Object
        Private mType As OleDbType?
        Private mDirection As ParameterDirection = ParameterDirection.Input
        Private mNullable As Boolean
        Private mSize As Integer
        Private mSourceColumn As String = ""
        Private mVersion As DataRowVersion = DataRowVersion.Current
        Private mNullMapping As Boolean
        Private mPrecision As Byte
        Private mScale As Byte

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            mName = name
            mValue = value
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            mName = name
            mType = dataType
            mSize = size
            SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            mDirection = direction
            mNullable = isNullable
            mPrecision = precision
            mScale = scale
            mVersion = srcVersion
            mValue = value
        End Sub

        ''' <summary>The OleDbType set, else the one of the value (a missing value counts as text, as in OleDb).</summary>
        Public Property OleDbType As OleDbType
            Get
                If mType.HasValue Then Return mType.Value
                If mValue Is Nothing OrElse TypeOf mValue Is DBNull Then Return OleDbType.VarWChar
                Return TypeFor(mValue.GetType())
            End Get
            Set(ByVal value As OleDbType)
                mType = value
            End Set
        End Property

        Friend Shared Function TypeFor(ByVal t As Type) As OleDbType
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                Case TypeCode.Int16 : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Single : Return OleDbType.Single
                Case TypeCode.Double : Return OleDbType.Double
                Case TypeCode.Decimal : Return OleDbType.Currency
                Case TypeCode.DateTime : Return OleDbType.Date
                Case TypeCode.String, TypeCode.Char : Return OleDbType.VarWChar
            End Select
            If t Is GetType(Byte()) Then Return OleDbType.LongVarBinary
            If t Is GetType(Guid) Then Return OleDbType.Guid
            Return OleDbType.Empty
        End Function

        Public Overrides Property DbType As DbType
            Get
                Select Case OleDbType
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.UnsignedTinyInt : Return DbType.Byte
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal : Return DbType.Decimal
                    Case OleDbType.Date : Return DbType.DateTime
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Binary, OleDbType.LongVarBinary : Return DbType.Binary
                    Case OleDbType.VarWChar, OleDbType.WChar, OleDbType.LongVarWChar : Return DbType.String
                End Select
                Return DbType.Object
            End Get
            Set(ByVal value As DbType)
                ' Every DbType not listed becomes VarWChar here, AnsiString and the unsigned types
                ' included, whereas OleDb maps AnsiString to VarChar and UInt32 to UnsignedInt;
                ' DbType.Date becomes Date here, whereas OleDb gives DBDate.
                Select Case value
                    Case DbType.Boolean : mType = OleDbType.Boolean
                    Case DbType.Byte : mType = OleDbType.UnsignedTinyInt
                    Case DbType.Int16 : mType = OleDbType.SmallInt
                    Case DbType.Int32 : mType = OleDbType.Integer
                    Case DbType.Int64 : mType = OleDbType.BigInt
                    Case DbType.Single : mType = OleDbType.Single
                    Case DbType.Double : mType = OleDbType.Double
                    Case DbType.Currency : mType = OleDbType.Currency
                    Case DbType.Decimal : mType = OleDbType.Decimal
                    Case DbType.Date, DbType.DateTime : mType = OleDbType.Date
                    Case DbType.Guid : mType = OleDbType.Guid
                    Case DbType.Binary : mType = OleDbType.LongVarBinary
                    Case Else : mType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            mType = Nothing
        End Sub

        ''' <summary>
        ''' Direction is only stored: Output, InputOutput and ReturnValue parameters are never given
        ''' a value after a command runs, whereas OleDb fills them from the provider.
        ''' </summary>
        Public Overrides Property Direction As ParameterDirection
            Get
                Return mDirection
            End Get
            Set(ByVal value As ParameterDirection)
                mDirection = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return mNullable
            End Get
            Set(ByVal value As Boolean)
                mNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = If(value, "")
            End Set
        End Property

        Public Overrides Property Precision As Byte
            Get
                Return mPrecision
            End Get
            Set(ByVal value As Byte)
                mPrecision = value
            End Set
        End Property

        Public Overrides Property Scale As Byte
            Get
                Return mScale
            End Get
            Set(ByVal value As Byte)
                mScale = value
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return mSize
            End Get
            Set(ByVal value As Integer)
                mSize = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return mSourceColumn
            End Get
            Set(ByVal value As String)
                mSourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return mNullMapping
            End Get
            Set(ByVal value As Boolean)
                mNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return mVersion
            End Get
            Set(ByVal value As DataRowVersion)
                mVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return mName
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly mList As New List(Of OleDbParameter)

        Friend Sub New()
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return mList(index)
            End Get
            Set(ByVal value As OleDbParameter)
                mList(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(ByVal parameterName As String) As OleDbParameter
            Get
                Return mList(RequireIndex(parameterName))
            End Get
            Set(ByVal value As OleDbParameter)
                mList(RequireIndex(parameterName)) = value
            End Set
        End Property

        ''' <summary>
        ''' This stub adds Nothing, or a parameter that already belongs to a collection, as given,
        ''' whereas OleDb throws ArgumentNullException for the first and ArgumentException for the
        ''' second.
        ''' </summary>
        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            mList.Add(value)
            Return value
        End Function

        ''' <summary>The obsolete Add(name, value) the code uses throughout.</summary>
        Public Overloads Function Add(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Function Add(ByVal value As Object) As Integer
            mList.Add(DirectCast(value, OleDbParameter))
            Return mList.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            mList.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            DirectCast(mList, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mList.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return mList(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return mList(RequireIndex(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return mList.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return mList.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function RequireIndex(ByVal parameterName As String) As Integer
            Dim k As Integer = IndexOf(parameterName)
            If k < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return k
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            mList.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        ''' <summary>
        ''' A parameter that is not in the list is passed over silently here, whereas OleDb throws
        ''' ArgumentException.
        ''' </summary>
        Public Overrides Sub Remove(ByVal value As Object)
            mList.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            mList.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            mList.RemoveAt(RequireIndex(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            mList(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            mList(RequireIndex(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return DirectCast(mList, ICollection).SyncRoot
            End Get
        End Property
    End Class

End Namespace
