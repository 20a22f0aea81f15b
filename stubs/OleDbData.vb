' Stand-in for System.Data.OleDb over Microsoft's Jet 4.0 engine (see OleDb.vb): the data reader, data adapter
' and command builder, returning the .NET types Jet returned for each declared column type.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The rows of one statement, read at once. Values take the type Jet gave the declared column type
    ''' (LONG → Integer, YESNO → Boolean, DATETIME → Date …); expressions take the type of their values.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Friend Shared ReadOnly DateFormats() As String = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}

        Private ReadOnly mCommand As OleDbCommand
        Private ReadOnly mBehavior As CommandBehavior
        Private ReadOnly mNames() As String
        Private ReadOnly mDecl() As String
        Private ReadOnly mTypes() As Type
        Private ReadOnly mRows As New List(Of Object())
        Private ReadOnly mRecords As Integer
        Private mSchema As DataTable
        Private mRow As Integer = -1
        Private mClosed As Boolean

        Friend Sub New(ByVal command As OleDbCommand, ByVal r As SqliteDataReader, ByVal behavior As CommandBehavior, ByVal records As Integer, Optional ByVal aliases As Dictionary(Of Integer, String) = Nothing)
            mCommand = command
            mBehavior = behavior
            Dim n As Integer = If(r Is Nothing, 0, r.VisibleFieldCount)
            mNames = New String(n - 1) {}
            mDecl = New String(n - 1) {}
            mTypes = New Type(n - 1) {}
            For i As Integer = 0 To n - 1
                mNames(i) = r.GetName(i)
                mDecl(i) = r.GetDataTypeName(i)
                mTypes(i) = DeclaredType(mDecl(i))
            Next
            If r IsNot Nothing Then
                If (behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly)) <> 0 Then mSchema = r.GetSchemaTable()
                QualifyRepeatedNames(r, aliases)
                If (behavior And CommandBehavior.SchemaOnly) = 0 Then
                    While r.Read()
                        Dim row(n - 1) As Object
                        For i As Integer = 0 To n - 1
                            row(i) = ReadValue(r, i, mTypes(i))
                        Next
                        mRows.Add(row)
                    End While
                End If
                r.Close()
                If records >= 0 Then records = r.RecordsAffected
            End If
            mRecords = records
            For i As Integer = 0 To n - 1
                If mTypes(i) Is Nothing Then mTypes(i) = ValuesType(i)
            Next
            If mSchema IsNot Nothing Then
                For i As Integer = 0 To n - 1
                    mSchema.Rows(i)("ColumnName") = mNames(i)
                    mSchema.Rows(i)("DataType") = mTypes(i)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Columns of one name from two tables (SELECT * over a join) are named table.column, as Jet named them;
        ''' a column the select list names with AS keeps that name (and a table's column of that name is qualified).
        ''' </summary>
        Private Sub QualifyRepeatedNames(ByVal r As SqliteDataReader, ByVal aliases As Dictionary(Of Integer, String))
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim repeated As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each s As String In mNames
                If Not seen.Add(s) Then repeated.Add(s)
            Next
            If repeated.Count = 0 Then Return
            Dim schema As DataTable = If(mSchema, r.GetSchemaTable())
            For Each name As String In repeated
                Dim tables As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To mNames.Length - 1
                    If String.Equals(mNames(i), name, StringComparison.OrdinalIgnoreCase) Then tables.Add(schema.Rows(i)("BaseTableName").ToString())
                Next
                If tables.Count < 2 OrElse tables.Contains("") Then
                    ' one table: a column of * named again with AS (SELECT *, PersonID AS UniqueID) keeps the name,
                    ' and the table's own column is named table.column, as Jet named it
                    Dim renamed As New List(Of Integer)
                    For i As Integer = 0 To mNames.Length - 1
                        If Not String.Equals(mNames(i), name, StringComparison.OrdinalIgnoreCase) Then Continue For
                        If String.Equals(schema.Rows(i)("BaseColumnName").ToString(), mNames(i), StringComparison.OrdinalIgnoreCase) AndAlso
                           schema.Rows(i)("BaseTableName").ToString() <> "" Then renamed.Add(i)
                    Next
                    If renamed.Count = 0 OrElse renamed.Count = mNames.Count(Function(s) String.Equals(s, name, StringComparison.OrdinalIgnoreCase)) Then Continue For
                    For Each i As Integer In renamed
                        mNames(i) = schema.Rows(i)("BaseTableName").ToString() & "." & mNames(i)
                    Next
                    Continue For
                End If
                For i As Integer = 0 To mNames.Length - 1
                    If aliases IsNot Nothing AndAlso aliases.ContainsKey(i) Then Continue For
                    If String.Equals(mNames(i), name, StringComparison.OrdinalIgnoreCase) Then mNames(i) = schema.Rows(i)("BaseTableName").ToString() & "." & mNames(i)
                Next
            Next
        End Sub

        ''' <summary>The .NET type of a declared column type (database contract), or Nothing for an expression.</summary>
        Friend Shared Function DeclaredType(ByVal decl As String) As Type
            If String.IsNullOrEmpty(decl) Then Return Nothing
            Dim u As String = decl.ToUpperInvariant()
            Dim k As Integer = u.IndexOfAny({"("c, " "c})
            If k >= 0 Then u = u.Substring(0, k)
            Select Case u
                Case "COUNTER", "AUTOINCREMENT", "LONG", "INTEGER", "INT" : Return GetType(Integer)
                Case "SHORT", "SMALLINT" : Return GetType(Short)
                Case "BYTE" : Return GetType(Byte)
                Case "YESNO", "BIT" : Return GetType(Boolean)
                Case "DATETIME" : Return GetType(Date)
                Case "DOUBLE", "FLOAT", "NUMBER" : Return GetType(Double)
                Case "SINGLE", "REAL" : Return GetType(Single)
                Case "CURRENCY", "DECIMAL" : Return GetType(Decimal)
                Case "TEXT", "MEMO", "VARCHAR", "CHAR" : Return GetType(String)
                Case "LONGBINARY", "BLOB" : Return GetType(Byte())
                Case "GUID" : Return GetType(Guid)
            End Select
            Return Nothing
        End Function

        Private Shared Function ReadValue(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal t As Type) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Dim d As Date
            If t Is GetType(Date) Then
                Dim s As String
                Try
                    s = r.GetString(i)
                Catch ex As InvalidCastException
                    ' a number in a date column is Jet's day count from 30 Dec 1899 (e.g. SQL text "... 1/1/1900 ...")
                    Return Date.FromOADate(r.GetDouble(i))
                End Try
                If Date.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                If Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return s
            End If
            Dim v As Object = r.GetValue(i)
            If t Is Nothing Then
                ' an expression: Jet had no 64-bit integers, and a computed date is still a date
                If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
                If TypeOf v Is String AndAlso Date.TryParseExact(CStr(v), DateFormats(0), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return v
            End If
            If v.GetType() Is t Then Return v
            Try
                If t Is GetType(Boolean) Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                If t Is GetType(Guid) Then Return If(TypeOf v Is Byte(), New Guid(DirectCast(v, Byte())), New Guid(v.ToString()))
                ' text stored in a binary column (the code sends "" for a missing picture) comes back as its bytes, as from Jet
                If t Is GetType(Byte()) AndAlso TypeOf v Is String Then Return System.Text.Encoding.Unicode.GetBytes(CStr(v))
                Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return v
            End Try
        End Function

        ''' <summary>An expression column's type: that of its values (numbers of several kinds → Double).</summary>
        Private Function ValuesType(ByVal i As Integer) As Type
            Dim found As Type = Nothing
            For Each row As Object() In mRows
                Dim v As Object = row(i)
                If TypeOf v Is DBNull Then Continue For
                Dim t As Type = v.GetType()
                If found Is Nothing Then
                    found = t
                ElseIf found IsNot t Then
                    If IsNumber(found) AndAlso IsNumber(t) Then
                        found = GetType(Double)
                    Else
                        Return GetType(Object)
                    End If
                End If
            Next
            If found Is Nothing Then Return GetType(String)
            If found Is GetType(Double) Then
                For Each row As Object() In mRows
                    If Not TypeOf row(i) Is DBNull Then row(i) = Convert.ToDouble(row(i))
                Next
            End If
            Return found
        End Function

        Private Shared Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Double)
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mNames.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mRows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mRecords
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            If mClosed Then Return
            mClosed = True
            If (mBehavior And CommandBehavior.CloseConnection) <> 0 AndAlso mCommand.Connection IsNot Nothing Then mCommand.Connection.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function Read() As Boolean
            If mClosed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If mRow < mRows.Count Then mRow += 1
            Return mRow < mRows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            mRow = mRows.Count
            Return False
        End Function

        ''' <summary>
        ''' Unlike OleDbDataReader, whose schema table also carries columns such as
        ''' NumericPrecision, IsUnique, IsAutoIncrement, BaseTableName and BaseColumnName, this stub
        ''' builds only these six when no schema was taken in the constructor (no KeyInfo or
        ''' SchemaOnly). Here ColumnSize is always -1, AllowDBNull always True and IsKey always
        ''' False.
        ''' </summary>
        Public Overrides Function GetSchemaTable() As DataTable
            If mSchema Is Nothing Then
                mSchema = New DataTable("SchemaTable")
                mSchema.Columns.Add("ColumnName", GetType(String))
                mSchema.Columns.Add("ColumnOrdinal", GetType(Integer))
                mSchema.Columns.Add("ColumnSize", GetType(Integer))
                mSchema.Columns.Add("DataType", GetType(Type))
                mSchema.Columns.Add("AllowDBNull", GetType(Boolean))
                mSchema.Columns.Add("IsKey", GetType(Boolean))
                For i As Integer = 0 To mNames.Length - 1
                    mSchema.Rows.Add(mNames(i), i, -1, mTypes(i), True, False)
                Next
            End If
            Return mSchema
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mNames(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim k As Integer = Array.IndexOf(mNames, name)
            If k < 0 Then k = Array.FindIndex(mNames, Function(s) String.Equals(s, name, StringComparison.OrdinalIgnoreCase))
            If k < 0 Then Throw New IndexOutOfRangeException(name)
            Return k
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mTypes(ordinal)
        End Function

        ''' <summary>
        ''' OleDbDataReader gives the OLE DB type name here, such as DBTYPE_I4. This stub gives the
        ''' declared column type text, or the .NET type name for an expression column.
        ''' </summary>
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return If(String.IsNullOrEmpty(mDecl(ordinal)), mTypes(ordinal).Name, mDecl(ordinal))
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If mRow < 0 OrElse mRow >= mRows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return mRows(mRow)(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, mNames.Length)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' Unlike OleDbDataReader, whose typed getters do no conversion and throw
        ''' InvalidCastException for a value of another type, this getter and the ones below convert
        ''' with Convert. So GetInt32 on a Double value 2.5 returns 2 here instead of throwing.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b() As Byte = DirectCast(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = GetString(ordinal)
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return DirectCast(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me, (mBehavior And CommandBehavior.CloseConnection) <> 0)
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        ''' <summary>Raised before each row of Update; OleDbCommandBuilder answers it with its commands.</summary>
        Friend Event RowUpdatingJet(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        ''' <summary>
        ''' OleDbDataAdapter raises public RowUpdating and RowUpdated events that callers can
        ''' handle. This stub has neither, so only a command builder's handler sees each row before
        ''' it is sent.
        ''' </summary>
        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdatingJet(Me, value)
        End Sub
    End Class

    ''' <summary>INSERT/UPDATE/DELETE for a one-table SELECT with a key, written with ? placeholders as for Jet.</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return DirectCast(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(ByVal value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        ''' <summary>
        ''' OleDbCommandBuilder sets each generated parameter's OleDbType, and its precision and
        ''' scale where they apply, from the schema row here. This stub's empty body leaves the
        ''' parameters as created.
        ''' </summary>
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal datarow As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString(CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = DirectCast(adapter, OleDbDataAdapter)
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler a.RowUpdatingJet, AddressOf OnRowUpdating
            Else
                AddHandler a.RowUpdatingJet, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace
