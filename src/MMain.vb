Imports System.IO
''' <summary>
''' Main hooks an unhandled-exception handler, sets up the application data location and stops when
''' CheckLegality returns False. It then shows the splash screen modally before running the main
''' form as the application's message loop. CloozHandler writes the exception, one level of inner
''' exception, and their stack traces to an error report file in the user's application data folder.
''' </summary>
Module MMain

	Sub Main()

		Dim myAppDomain As AppDomain
		myAppDomain = AppDomain.CurrentDomain
		' Registered before any other step, so unhandled exceptions raised in this domain from
		' here on reach CloozHandler.
		AddHandler myAppDomain.UnhandledException, AddressOf CloozHandler

		'Set the default location of program files (do not change).
		SetupAppData()

		If CheckLegality() = False Then Exit Sub

		Dim splash As New frmSplash
		splash.Cursor = Cursors.WaitCursor
		' ShowDialog blocks until the splash form closes, so the main form starts only afterwards.
		splash.ShowDialog() ' then continue

		Application.Run(New frmMain)
	End Sub

	Sub CloozHandler(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
		Dim e As Exception = DirectCast(args.ExceptionObject, Exception)
		Dim ErrorMsg As String

		Dim strErrorReport As String = "ErrorReport.txt"
		' Deletes any earlier report before this failure's entries are written.
		If File.Exists(User_App_Data_Path & "\" & strErrorReport) Then File.Delete(User_App_Data_Path & "\" & strErrorReport)

		ErrorMsg = "Unhandled Exception in Clooz:" & vbCrLf & e.Message & vbCrLf & vbCrLf & e.GetType.ToString & vbCrLf & vbCrLf & "Stack Trace:" & vbCrLf & _
			e.StackTrace

		OutputToLog("---------------- START " & DateTime.Now & " ---------------------", "", eTypeLogMessage.[Error], strErrorReport)

		OutputToLog("Fatal Unhandled Error: " & ErrorMsg, "", eTypeLogMessage.Information, strErrorReport)

		'log any inner exceptions
		If e.InnerException IsNot Nothing AndAlso Not String.IsNullOrEmpty(e.InnerException.Message) Then
			ErrorMsg = "Unhandled Exception in Clooz:" & vbCrLf & e.InnerException.Message & vbCrLf & e.InnerException.GetType.ToString & vbCrLf & vbCrLf & "Stack Trace:" & vbCrLf & _
				e.InnerException.StackTrace

			OutputToLog("InnerMessage: " & ErrorMsg, "", eTypeLogMessage.[Error], strErrorReport)
		End If

	End Sub

End Module
