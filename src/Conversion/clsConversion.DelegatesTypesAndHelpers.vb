' Declares the event delegate signatures, the table-mapping structure and the enums used by the
' conversion class. It also holds helpers that translate between month names and numbers, read
' values through OleDb, count or clear table rows, and format values as SQL literal text. PR and
' FormatString work as a pair: PR decides how a value is written into statement text, and
' FormatString doubles single quotes so a string stays inside its quotes. GetRows and
' ClearNewCloozTable run on a connection the caller has already opened, while
' GetYearFromPFLByPersonalFileID opens its own connection from oOldCloozConnect's connection
' string.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports Devart.Data.SQLite

Namespace Conversion

	Partial Public Class clsConversion

		Public Delegate Sub BeginConversionEventHandler()
		Public Delegate Sub BeginRowConvertionEventHandler(ByVal DataRow As DataRow, ByVal RowIndex As Integer)
		Public Delegate Sub BeginTableConvertionEventHandler(ByVal TableNameConvertionFrom As String, ByVal TableNameConvertionTo As String, ByVal Rows As Integer)
		Public Delegate Sub EndConvertionEventHandler()
		Public Delegate Sub EndRowConvertionEventHandler(ByVal RowIndex As Integer)
		Public Delegate Sub EndTableConvertionEventHandler(ByVal TableNameConvertionFrom As String, ByVal TableNameConvertionTo As String, ByVal Rows As Integer)
		Public Delegate Sub ErrorConvertionEventHandler(ByVal Message As String)
		Public Delegate Sub ImageFileErrorEventHandler(ByVal DataRow As DataRow, ByVal RowIndex As Integer, ByVal Message As String)
		Public Delegate Sub LogMessageEventHandler(ByVal message As String, ByVal TypeMessage As eTypeLogMessage)

		''' <summary>
		''' Pairs an input table name with an output table name and records whether that mapping is
		''' Automatic or Custom.
		''' </summary>
		Public Structure stTablesArray

			Public Sub New(ByVal _InputTableName As String, ByVal _OutputTableName As String, ByVal _TypeOperation As eTypeOperation)
				InputTableName = _InputTableName
				OutputTableName = _OutputTableName
				TypeOperation = _TypeOperation
			End Sub
			Public InputTableName As String

			Public OutputTableName As String

			Public TypeOperation As eTypeOperation

		End Structure

		''' <summary>
		''' Selects which branch the two-argument PR takes.
		''' </summary>
		Public Enum eEnumTypeData
			IsOriginal
			IsString
			IsBoolen
		End Enum
		Public Enum eTypeOperation
			''' <summary>
			''' The values start at 1, so a default-initialized field holding 0 matches neither
			''' member.
			''' </summary>
			Automatic = 1
			Custom = 2
		End Enum

		''' <summary>
		''' A month outside 1 to 12 matches no Case, so the function returns Nothing.
		''' </summary>
		Private Function GetMonthNameByNumber(ByVal Month As Integer) As String
			Select Case Month
				Case 1
					Return "January"
				Case 2
					Return "February"
				Case 3
					Return "March"
				Case 4
					Return "April"
				Case 5
					Return "May"
				Case 6
					Return "June"
				Case 7
					Return "July"
				Case 8
					Return "August"
				Case 9
					Return "September"
				Case 10
					Return "October"
				Case 11
					Return "November"
				Case 12
					Return "December"

			End Select
		End Function



		''' <summary>
		''' The parameter is untyped, and the numeric results come back as strings because of the
		''' declared return type. For example, "MAR" lowercases to "mar" and returns "3". Nothing,
		''' DBNull and the text "Null" (the token PR writes) return "0", and an unrecognised name
		''' logs a warning and also returns "0".
		''' </summary>
		Private Function GetMonthNumberByName(ByVal MonthName) As String
			' OrElse stops at the first match, so DBNull and Nothing are handled before the
			' comparison with the string "Null" is reached.
			If MonthName Is DBNull.Value OrElse MonthName Is Nothing OrElse MonthName = "Null" Then
				Return 0
			End If
			Select Case MonthName.ToLower
				Case "january", "jan" : Return 1
				Case "february", "feb" : Return 2
				Case "march", "mar" : Return 3
				Case "april", "apr" : Return 4
				Case "may" : Return 5
				Case "june", "jun" : Return 6
				Case "july", "jul" : Return 7
				Case "august", "aug" : Return 8
				Case "september", "sep" : Return 9
				Case "october", "oct" : Return 10
				Case "november", "nov" : Return 11
				Case "december", "dec" : Return 12
				Case Else
					WriteToLog("Value '" & MonthName & "' cannot be directly converted to month information.", "", eTypeLogMessage.Warning)
					Return 0
			End Select
		End Function

		''' <summary>
		''' Returns the Year of the first PeopleFileLink row matching the ID, as text. Appending ""
		''' turns a DBNull Year into an empty string. When no row matches, Res is never assigned and
		''' Nothing is returned.
		''' </summary>
		Private Function GetYearFromPFLByPersonalFileID(ByVal PersonalFileID As String)


			Dim Res

			Dim OLEdbConnect As New OleDb.OleDbConnection(Me.oOldCloozConnect.ConnectionString)
			Dim OleDBCmd As OleDbCommand

			OLEdbConnect.Open()
			OleDBCmd = New OleDb.OleDbCommand("select Year from PeopleFileLink where PersonalFileID=?", OLEdbConnect)
			' OleDb binds parameters by position, so this value fills the single ? no matter what
			' the parameter is named. A null ID is sent as an empty string.
			OleDBCmd.Parameters.AddWithValue("@PersonalFileID", If(PersonalFileID, String.Empty))
			' With CloseConnection, closing the reader also closes OLEdbConnect.
			Dim Reader As OleDbDataReader = OleDBCmd.ExecuteReader(CommandBehavior.CloseConnection)
			While Reader.Read
				Res = Reader("Year") & ""


				' Only the first matching row is read before the reader is closed.
				Reader.Close()
				Return Res
			End While

			Reader.Close()
			Return Res

		End Function

		Private Function IsFieldExists(ByVal Table As DataTable, ByVal ColumnName As String) As Boolean
			For Each column As DataColumn In Table.Columns
				If column.ColumnName = ColumnName Then Return True
			Next
			Return False
		End Function

		Private Sub ClearNewCloozTable(ByVal oConnect As OleDbConnection, ByVal TableName As String)
			Dim CntDeletedRows As Integer
			' Deletes every row of the table. TableName is concatenated into the SQL text, so it
			' must be a valid table name.
			Dim Command1 As New OleDbCommand("delete from " & TableName & "", oConnect)
			CntDeletedRows = Command1.ExecuteNonQuery
			Console.WriteLine(CntDeletedRows & " were deleteted from " & TableName)
		End Sub

		''' <summary>
		''' Scans the first table of the DataSet in order and returns the Event of the first row
		''' whose EventID matches. A DBNull Event or no matching row gives "".
		''' </summary>
		Private Function GetEventName(ByVal EventDS As DataSet, ByVal EventID As Integer) As String
			For Each EventRow As DataRow In EventDS.Tables(0).Rows
				If EventRow("EventID") = EventID Then
					Return IIf(IsDBNull(EventRow("Event")), "", EventRow("Event"))
				End If
			Next
			Return ""

		End Function
		'The Public PR() Function is the preferred method of preparing a 
		'string for a T-SQL expression. It determines the datatype of a value
		'and handles it accordingly.
		Public Function PR(ByVal value As Object) As String
			Try
				' Nothing and DBNull become the unquoted token Null. For example, "O'Neil" becomes
				' 'O''Neil', and the number 5 becomes 5.
				If value Is DBNull.Value OrElse value Is Nothing Then
					Return "Null"
				End If

				If TypeOf value Is String Then
					Return "'" & Me.FormatString(value) & "'"
				Else
					Return value.ToString
				End If

			Catch ex As Exception
				Throw ex
			End Try
		End Function

		''' <summary>
		''' IsString always quotes the value, so a null becomes ''. IsBoolen writes False for a null
		''' and Null when the conversion fails. IsOriginal behaves like the one-argument PR for
		''' non-string values.
		''' </summary>
		Public Function PR(ByVal value As Object, ByVal TypeData As eEnumTypeData) As String
			If TypeData = eEnumTypeData.IsString Then
				Return String.Format("'{0}'", Me.FormatString(value))
			ElseIf (TypeData = eEnumTypeData.IsBoolen) Then
				Try
					If IsDBNull(value) Then
						Return "False"
					End If
					If value Is Nothing Then
						Return "False"
					End If
					' For example, the number 0 converts to False and is returned as "False".
					value = CType(value, Boolean)
					Return value.ToString
				Catch ex As Exception
					Return "Null"
				End Try
			Else
				Try
					If IsDBNull(value) Then
						Return "Null"
					End If
					If value Is Nothing Then
						Return "Null"
					End If
					Return value.ToString
				Catch ex As Exception
					Throw ex
				End Try
			End If
		End Function

		Private Function FormatString(ByVal val As Object) As String
			Try
				If val Is Nothing Then
					val = String.Empty
				End If
				If IsDBNull(val) Then
					val = String.Empty
				End If
				Dim sValue As String = CStr(val)
				' The IndexOf check only skips Replace when there is no quote, and the result is
				' the same either way.
				Dim i As Integer = sValue.IndexOf("'")
				If i > -1 Then
					Return sValue.Replace("'", "''")
				End If
				Return sValue
			Catch ex As Exception
				Throw ex
			End Try
		End Function

		''' <summary>
		''' Counts the table's rows with Count(*) through ExecuteScalar, which requires Connection
		''' to be open already.
		''' </summary>
		Private Function GetRows(ByVal TableName As String, ByVal Connection As OleDbConnection) As Integer
			Dim strSql As String = "Select Count(*) from " & TableName
			Dim Command As New OleDbCommand(strSql, Connection)
			Dim RowCount As Integer = Command.ExecuteScalar
			Return RowCount
		End Function

	End Class

End Namespace
