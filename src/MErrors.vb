''' <summary>
''' Shared constant strings: a project-name prefix, field labels and a title for showing an error,
''' and the user-facing messages for missing selections, empty tables, database connection state,
''' data-access arguments, empty strings or objects, and form, file or image failures. Each is a
''' compile-time constant, so a change takes effect wherever the constant is used once the program
''' is rebuilt.
''' </summary>
Module MErrors

#Region " Declarations "

	Friend Const PROJECT_NAME As String = "CLOOZ."

	Public Const PROJECT_NAME_TITLE As String = "Project Name: "
	Public Const SOURCE_TITLE As String = "Source: "
	Public Const DESC_TITLE As String = "Description: "
	Public Const ERROR_TITLE As String = "Error"

#End Region

#Region " Error Messages "

	Friend Const ERR_NO_SELECTED_ROW As String = "Please, select a row first."
	Friend Const ERR_TABLE_IS_EMPTY As String = "Table is empty."
	Friend Const ERR_CONNECTION_CLOSESD As String = "Connection to DB is closed."
	Friend Const ERR_CONNECTION_OPEN As String = "Connection to DB is open."
	Friend Const ERR_CONN_STR_LENGTH As String = "Connection String is zero length."
	''' <summary>
	''' The message spans two lines, and the second line is indented by a tab, so the hint about the
	''' connection string and server appears under the main message.
	''' </summary>
	Friend Const ERR_CONN_CANT_ESTAB As String = "Could not establish connection." & vbCrLf & vbTab & "Check connection string and server."
	Friend Const ERR_DA_TABLE_NAME_LENGTH As String = "Table name is zero length."
	Friend Const ERR_DA_SP_NAME_LENGTH As String = "Stored procedure name is zero length."
	Friend Const ERR_DA_INVALID_EXECTYPE As String = "Invalid execution type."
	Friend Const ERR_DA_CANT_EXEC_QUERY As String = "Could not execute DB query."
	Friend Const ERR_STRING_LENGTH As String = "Passed string is zero length."
	Friend Const ERR_OBJECT_IS_NOTHING As String = "Required object is Nothing."
	Friend Const ERR_FORM_DISPLAY As String = "Could not display form."
	Friend Const ERR_OPEN_FILE As String = "Could not open file."
	Friend Const ERR_IMAGE_CONVERT As String = "Could not convert image."

#End Region

End Module
