Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports UtilityFunctions
Imports Clooz.DBUpdate_043
Imports ChilkatEmailTest
Imports Clooz.DBUpdate_044

Partial Public Class frmDBUpgrade
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer 'Required by the Windows Form Designer

    ''' <summary>
    ''' ProgressBarTotal shows overall progress and ProgressBar1 shows the current step.
    ''' </summary>
    Friend WithEvents ProgressBarTotal As Janus.Windows.EditControls.UIProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As Janus.Windows.EditControls.UIProgressBar

    Private mintIncrement As Integer
    Private mconClooz As OleDbConnection

    Private mstrMode As String
    Private mintLegacySourceLastID As Integer 'Used to track the last SrcID from the legacy clooz database

    ''' <summary>
    ''' This is the version of the file being upgraded, and eCurrentCloozDBVersion is the version it
    ''' is brought up to.
    ''' </summary>
    Dim mUserCloozDbVersion As eCloozVersion

    ''' <summary>
    ''' These three flags are separate Booleans that all start False, so nothing stops more than one
    ''' of them being set at once.
    ''' </summary>
    Dim ErrorFlag As Boolean
    Dim WarningFlag As Boolean
    Dim SuccessfulFlag As Boolean

    'Version System Constants
    Public Const eCurrentCloozDBVersion As eCloozVersion = eCloozVersion.v348
    ''' <summary>
    ''' Keep this text in step with eCurrentCloozDBVersion above, since both name the same target
    ''' version. Const values are copied into any other assembly that reads them when it compiles,
    ''' so such callers must be rebuilt after either value changes.
    ''' </summary>
    Public Const CurrentCloozDBVersion As String = "3.48"

    ' The query texts that AddQuery passes are in the modules DBUpdate_043 and DBUpdate_044.
End Class
