Imports System.Data.OleDb
''' <summary>
''' Runs one non-query SQL statement on the shared legacy connection. On any error it shows the
''' error text and returns False.
''' </summary>
Module modConversion

	Public Function FillDataSet(ByVal strSQLin As String) As Boolean
		On Error GoTo L0
		Dim SaveCommand As OleDbCommand = New OleDbCommand(strSQLin, gconLegacy)
		SaveCommand.ExecuteNonQuery()
		Return True
L0:
		MessageBox.Show(Err.Description)
		Return False
	End Function


End Module
