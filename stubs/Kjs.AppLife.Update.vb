' Stand-in for Kjs.AppLife.Update.Controller (the AppLife Update client: UpdateController, UpdateDisplay). The
' update service can't be had: a check tries only the update location in the environment variable
' CLOOZ_UPDATE_LOCATION (which points runs and tests at this machine), never the host the code sets, and then
' reports through CheckForUpdateCompleted that no update could be checked. Own code written from the callers in src/.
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

        ''' <summary>
        ''' Checks for an update: tries the location set in the environment, if any, and reports that no
        ''' update could be checked.
        ''' </summary>
        Public Sub UpdateInteractive()
            Dim location = Environment.GetEnvironmentVariable("CLOOZ_UPDATE_LOCATION")
            Dim failure As Exception = Nothing
            If String.IsNullOrEmpty(location) Then
                location = UpdateLocation
            Else
                Try
                    Dim request = Net.WebRequest.Create(location)
                    request.Timeout = 5000
                    If TypeOf request Is Net.HttpWebRequest AndAlso BypassProxyOnLocal Then request.Proxy = Nothing
                    request.GetResponse().Close()
                Catch ex As Exception
                    failure = ex
                End Try
            End If
            RaiseEvent CheckForUpdateCompleted(Me, New CheckForUpdateCompletedEventArgs(
                New InvalidOperationException("No update could be checked at " & location & ": this build has no update service client.", failure)))
        End Sub
    End Class

    ''' <summary>The small update status panel; it shows the state of its controller's last check.</summary>
    Public Class UpdateDisplay
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents _controller As UpdateController
        Private WithEvents _hideTimer As New Timer
        Private _started As Boolean
        Private _status As String = "No update check has run."
        ' Raised when an update is ready to apply, which never happens with this stand-in.
        Public Event UpdateReady As EventHandler

        Public Property ApplicationName As String
        Public Property AutoHideDelaySeconds As Integer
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
                BeginInvoke(New MethodInvoker(AddressOf _controller.UpdateInteractive))
            End If
        End Sub

        ''' <summary>Keeps the result; a visible panel hides AutoHideDelaySeconds later (0 keeps it).</summary>
        Private Sub Controller_CheckForUpdateCompleted(ByVal sender As Object, ByVal e As CheckForUpdateCompletedEventArgs) Handles _controller.CheckForUpdateCompleted
            _status = If(e.Error Is Nothing, If(NoUpdateCustomText, "No update is available."), e.Error.Message)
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
