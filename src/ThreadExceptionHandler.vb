''' <summary>
''' Handles an unhandled UI-thread exception by showing its message, type and stack trace in a
''' stop-icon message box and then asking the application to exit.
''' </summary>
Class ThreadExceptionHandler

    ' Handle the UI exceptions by showing a dialog box, then end the application.
    Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            Dim result As DialogResult = Me.ShowThreadExceptionDialog(e.Exception)

        Catch
            ' If building or showing the detailed dialog throws, a plain fatal-error box is shown
            ' instead, and Finally requests exit even if that box fails too.
            Try
                MessageBox.Show("Fatal Error", "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                Application.Exit()
            End Try
        End Try

        ' Exits the program.
        Application.Exit()

    End Sub

    ' Creates the error message and displays it.
    Private Function ShowThreadExceptionDialog(ByVal ex As Exception) As DialogResult
        ' The text is a fixed header, then the exception message, its type name and its stack
        ' trace, with a blank line between each block.
        Dim errorMsg As String = "Unhandled Exception in Clooz:" & ControlChars.CrLf & "Please copy the information below and send to support@helpdesk.example." & ControlChars.CrLf & ControlChars.CrLf
        errorMsg = errorMsg & ex.Message & ControlChars.CrLf & ControlChars.CrLf & ex.GetType.ToString & ControlChars.CrLf & ControlChars.CrLf & "Stack Trace:" & ControlChars.CrLf & ex.StackTrace
        Return MessageBox.Show(errorMsg, "Fatal Clooz Application Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
    End Function

End Class
