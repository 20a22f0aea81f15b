' Builds a Windows version label for registration and runs one asynchronous HTTP verification
' request, writing the outcome to the console. GetUpdateInfo creates the WebClient held in the
' asyncClient field, attaches RegCheckDone and starts the download. RegCheckDone reports
' cancellation, error or result, then disposes and clears that field. AbortRegCheck cancels
' through the same field, so only the most recently started request is tracked. Exceptions in
' these methods are caught and discarded.
Option Strict On
Imports System.Net

Public Class CloozApiClient

    Private asyncClient As WebClient

    Sub New()
    End Sub

    Public Sub performRegistration()

        Dim myVersion As String
        Dim regString As String
        Dim os As System.OperatingSystem

        myVersion = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()

        'Ie - it's easier to pass the OS as text, instead of having to translate the 'major/minor' numbers every time - maybe something better to do in future;
        'xpV = Windows%20XP
        'vV   = Windows%20Vista
        'w7V   = Windows%207
        'w8V   = Windows%208
        'w81V   = Windows%2081

        Dim v As String = "Windows%20"
        ' Major and minor numbers pick the name appended to "Windows%20", where %20 is a
        ' URL-encoded space. For example, 6.1 gives "Windows%207". Any pair not listed leaves only
        ' "Windows%20".
        os = Environment.OSVersion
        If os.Version.Major = 5 And os.Version.Minor = 1 Then
            v = v & "XP"
        ElseIf os.Version.Major = 6 Then
            If os.Version.Minor = 0 Then
                v = v & "Vista"
            ElseIf os.Version.Minor = 1 Then
                v = v & "7"
            ElseIf os.Version.Minor = 2 Then
                v = v & "8"
            ElseIf os.Version.Minor = 3 Then
                v = v & "8.1"
            End If
        ElseIf os.Version.Major = 10 Then
            v = v & "10"
        End If

        ' For example, a value of 30 turns "Windows%207" into "Windows%207[30]".
        v = v & String.Format("[{0}]", gblnDaysTilExpiration)

        regString = ghtSettings("Implementation GUID").ToString()

    End Sub

    Public Sub GetUpdateInfo(serial As String, vers As String, win As String, impGuid As String)
        Dim sFormat As String = "http://registration.example:pppp/usage/reg/usages/verify?serial={0}&version={1}&os={2}&sysid={3}"
        Try
            asyncClient = New WebClient()
            AddHandler asyncClient.DownloadStringCompleted, AddressOf RegCheckDone
            ' The placeholders are filled in order with serial, vers, win and impGuid.
            Dim aUri As New Uri(String.Format(sFormat, serial, vers, win, impGuid))
            asyncClient.DownloadStringAsync(aUri)
            Console.WriteLine(String.Format("RegCheck Requested: {0}", aUri.AbsoluteUri))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PostUpdateCheck(serial As String, vers As String, win As String, impGuid As String)
        'maybe not needed... but alternative method for updates?
    End Sub

    ''' <summary>
    ''' Cancelled and Error are checked before Result is read, because reading Result throws when
    ''' the operation was cancelled or failed.
    ''' </summary>
    Private Sub RegCheckDone(sender As Object, data As System.Net.DownloadStringCompletedEventArgs)
        Try
            If data.Cancelled Then
                Console.WriteLine("RegCheck was cancelled")
            ElseIf data.Error IsNot Nothing Then
                Console.WriteLine(data.Error.Message)
            Else
                Dim result As String = data.Result
                Console.WriteLine(result)
            End If
            ' Clearing the field makes AbortRegCheck do nothing once the request has finished.
            asyncClient.Dispose()
            asyncClient = Nothing
        Catch ex As Exception
        End Try

    End Sub

    Public Sub AbortRegCheck()
        Try
            If asyncClient IsNot Nothing Then
                ' CancelAsync runs only while a download is in progress. The completion handler
                ' then fires with Cancelled set to True.
                If asyncClient.IsBusy Then
                    asyncClient.CancelAsync()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
