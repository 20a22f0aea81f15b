' Stand-in for Kjs.AppLife.Update.Controller (the AppLife Update client: UpdateController, UpdateDisplay). The
' update service can't be had: a check reads only the update location in the environment variable
' CLOOZ_UPDATE_LOCATION (which points runs and tests at this machine), never the host the code sets. The location
' offers its versions in a plain text file, versions.txt: one version a line (e.g. 3.5.2.0); blank lines and lines
' starting with # are skipped. The location names that file itself, or a folder that holds it (a folder of this
' machine, or an address ending in /, e.g. http://127.0.0.1:8080/updates/). The highest version above the host
' (entry) assembly's, or Clooz.exe's where there is no entry assembly, is reported; downloading and applying it is
' the update service's, which is not here. An unset or unreadable location, or a line that is no version, ends the
' check in an error. Own code written from the callers in src/.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Kjs.AppLife.Update.Controller

    Public Enum UpdateElevationType
        FullTrust
        AppLifeUpdateService
        SilentInstalls
    End Enum

    Public Enum ControllerDisplayMode
        Compact
        AsNeeded
    End Enum

    Public Enum UpdateStartingResponse
        ContinueUpdate
    End Enum

    Public Class CheckForUpdateCompletedEventArgs
        Inherits AsyncCompletedEventArgs
        Public Sub New(ByVal [error] As Exception)
            MyBase.New([error], False, Nothing)
        End Sub
    End Class

    Public Class UpdateStartingEventArgs
        Inherits EventArgs
        Public Property Response As UpdateStartingResponse
    End Class

    Public Class UpdateController
        Inherits Component

        Public Event CheckForUpdateCompleted As EventHandler(Of CheckForUpdateCompletedEventArgs)
        ' Raised only when an update is downloaded or applied, which this stand-in never does.
        Public Event DownloadUpdateCompleted As AsyncCompletedEventHandler
        Public Event UpdateStarting As EventHandler(Of UpdateStartingEventArgs)

        Public Property ApplicationId As Guid
        Public Property BypassProxyOnLocal As Boolean
        Public Property ElevationType As UpdateElevationType
        Public Property EnableAutoChaining As Boolean
        Public Property PublicKeyToken As String
        Public Property UpdateLocation As String
        Public Property UseHostAssemblyVersion As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The newer version the last check found, or Nothing.</summary>
        Friend NewVersion As Version

        ''' <summary>Checks for an update as the panel does, then tells the user what it found.</summary>
        Public Sub UpdateInteractive()
            If Not CheckForUpdate() Then Return
            MessageBox.Show(If(NewVersion Is Nothing, "No update is available.", ReadyText()), "Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Friend Function ReadyText() As String
            Return "Version " & NewVersion.ToString() & " is available. It can't be downloaded or applied here: this build has no update service."
        End Function

        ''' <summary>
        ''' Reads the versions the location offers and keeps the highest one above the host (entry) assembly's
        ''' version; reports through CheckForUpdateCompleted and returns whether the list could be read.
        ''' </summary>
        Friend Function CheckForUpdate() As Boolean
            Dim location = Environment.GetEnvironmentVariable("CLOOZ_UPDATE_LOCATION")
            Dim failure As Exception = Nothing
            NewVersion = Nothing
            If String.IsNullOrEmpty(location) Then
                failure = New InvalidOperationException("No update could be checked at " & UpdateLocation & ": CLOOZ_UPDATE_LOCATION names no location on this machine.")
            Else
                Try
                    Dim address As New Uri(location)
                    If location.EndsWith("/") OrElse (address.IsFile AndAlso IO.Directory.Exists(address.LocalPath)) Then address = New Uri(address.AbsoluteUri.TrimEnd("/"c) & "/versions.txt")
                    Dim request = Net.WebRequest.Create(address)
                    request.Timeout = 5000
                    If TypeOf request Is Net.HttpWebRequest AndAlso BypassProxyOnLocal Then request.Proxy = Nothing
                    Dim text As String
                    Using response = request.GetResponse(), reader As New IO.StreamReader(response.GetResponseStream())
                        text = reader.ReadToEnd()
                    End Using
                    Dim host = If(Reflection.Assembly.GetEntryAssembly(), GetType(UpdateController).Assembly).GetName().Version
                    For Each line In text.Split({ControlChars.Cr, ControlChars.Lf}).Select(Function(l) l.Trim()).Where(Function(l) l <> "" AndAlso Not l.StartsWith("#"))
                        Dim offered = Version.Parse(line)
                        If offered > host AndAlso (NewVersion Is Nothing OrElse offered > NewVersion) Then NewVersion = offered
                    Next
                Catch ex As Exception
                    failure = New InvalidOperationException("No update could be checked at " & location & ".", ex)
                End Try
            End If
            RaiseEvent CheckForUpdateCompleted(Me, New CheckForUpdateCompletedEventArgs(failure))
            Return failure Is Nothing
        End Function
    End Class

    ''' <summary>The small update status panel; it shows the state of its controller's last check.</summary>
    Public Class UpdateDisplay
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents _controller As UpdateController
        Private WithEvents _hideTimer As New Timer
        Private _started As Boolean
        Private _checked As Boolean
        Private _autoHideDelaySeconds As Integer
        Private _status As String = "No update check has run."
        ' Raised when the controller's check finds a newer version.
        Public Event UpdateReady As EventHandler

        Public Property ApplicationName As String
        ''' <summary>Set on a panel whose check has ended, the delay starts its hide (0 keeps it).</summary>
        Public Property AutoHideDelaySeconds As Integer
            Get
                Return _autoHideDelaySeconds
            End Get
            Set(ByVal value As Integer)
                _autoHideDelaySeconds = value
                If _checked Then StartHide()
            End Set
        End Property
        Public Property AutoStart As Boolean
        Public Property DisplayMode As ControllerDisplayMode
        Public Property NoUpdateCustomText As String
        Public Property NoUpdateImageLarge As Image
        Public Property NoUpdateImageSmall As Image
        Public Property ReadyToApplyCustomText As String
        Public Property ReadyToApplyImageLarge As Image
        Public Property ReadyToApplyImageSmall As Image
        Public Property SummaryCustomHtml As String
        Public Property SummaryCustomText As String

        Public Property UpdateController As UpdateController
            Get
                Return _controller
            End Get
            Set(ByVal value As UpdateController)
                _controller = value
            End Set
        End Property

        ''' <summary>With AutoStart, the panel starts a check of its controller when it first shows.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If AutoStart AndAlso Visible AndAlso Not _started AndAlso _controller IsNot Nothing Then
                _started = True
                BeginInvoke(New MethodInvoker(Sub() _controller.CheckForUpdate()))
            End If
        End Sub

        ''' <summary>
        ''' Keeps the result and raises UpdateReady for a newer version; a visible panel hides
        ''' AutoHideDelaySeconds later (0 keeps it).
        ''' </summary>
        Private Sub Controller_CheckForUpdateCompleted(ByVal sender As Object, ByVal e As CheckForUpdateCompletedEventArgs) Handles _controller.CheckForUpdateCompleted
            If e.Error IsNot Nothing Then
                _status = e.Error.Message
            ElseIf _controller.NewVersion Is Nothing Then
                _status = If(NoUpdateCustomText, "No update is available.")
            Else
                _status = If(ReadyToApplyCustomText, _controller.ReadyText())
                RaiseEvent UpdateReady(Me, EventArgs.Empty)
            End If
            _checked = True
            StartHide()
        End Sub

        Private Sub StartHide()
            If Visible AndAlso AutoHideDelaySeconds > 0 Then
                _hideTimer.Interval = AutoHideDelaySeconds * 1000
                _hideTimer.Start()
            End If
        End Sub

        Private Sub HideTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _hideTimer.Tick
            _hideTimer.Stop()
            Visible = False
        End Sub

        ''' <summary>Shows the result of the last check.</summary>
        Public Sub ShowDetailsPopup()
            MessageBox.Show(If(SummaryCustomText, _status), If(ApplicationName, "") & " Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
