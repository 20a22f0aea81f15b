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

    'Property variables
    Friend qryBaseBusinessResearchTab As String
    ''' <summary>
    ''' Each query string stays Nothing, not an empty string, until it is assigned, so code that
    ''' reads one before then gets Nothing.
    ''' </summary>
    Friend qryAllCensusGet As String
    Friend qryBasePersonDocumentTab As String
    Friend qryBasePersonCensusSubstTab As String
    Friend qryReportPersonUnion As String
    Friend qryPeopleFileLinkFRCensusUpdate As String
    Friend qryPeopleFileLinkCANCensusUpdate_A2 As String
    Friend qryReportDoc As String
    Friend qryReportSubst As String
    Friend qryReportImageAll As String
    Friend qryReportSources As String
    Friend qryBaseBusinessImageTab As String
    Friend qryReportPeople As String
    Friend qryReportBusiness As String
    Friend qryBaseBusinessCensusTab As String
    Friend qryReportBusinessUnion As String
    Friend qryReportCensus As String
    Friend qryReportCensusCAN1851 As String
    Friend qryReportCensusCAN1861 As String
    Friend qryReportCensusCAN1871 As String
    Friend qryReportCensusCAN1881 As String
    Friend qryReportCensusCAN1891 As String
    Friend qryReportCensusCAN1901 As String
    Friend qryReportCensusCAN1906 As String
    Friend qryReportCensusCAN1911 As String
    Friend qryReportCensusCAN1921 As String
    Friend qryReportCensusCAN1921NL As String
    Friend qryReportCensusCAN1935 As String
    Friend qryReportCensusCAN1945 As String
    Friend qryReportCensusCAN1871MORT As String
    Friend qryReportCensusCANNonPop As String
    Friend qryReportCensusUK1841 As String
    Friend qryReportCensusUK1851 As String
    Friend qryReportCensusUK1861 As String
    Friend qryReportCensusUK1871 As String
    Friend qryReportCensusUK1881 As String
    Friend qryReportCensusUK1891 As String
    Friend qryReportCensusUK1901 As String
    Friend qryReportCensusGER1819 As String
    Friend qryReportCensusIR1901 As String
    Friend qryReportCensusIR1911 As String
    Friend qryReportCensusNRW As String

    Friend qryReportBuildingAll As String
    Friend qryReportBuildingPeople As String
    Friend qryReportBuildingBusiness As String

    Friend qryReportBuildingNoLinks As String

    'SubstSQL
    Friend qryReportSubstDirFarmBusiness As String
    Friend qryReportSubstDirFarmPeople As String
    Friend qryReportSubstDirPopBusiness As String
    Friend qryReportSubstDirPopPeople As String
    Friend qryReportSubstDirRel As String
    Friend qryReportSubstDirSch As String
    Friend qryReportSubstTax As String
    Friend qryReportSubstTithe As String
    Friend qryReportSubstVal As String
    Friend qryReportSubstVoting As String
    Friend qryReportSubstBus As String

    'Mortality Censuses
    Friend qryReportCensusUS1850Mort As String
    Friend qryReportCensusUS1860Mort As String
    Friend qryReportCensusUS1870Mort As String
    Friend qryReportCensusUS1880Mort As String
    Friend qryReportCensusUS1885Mort As String

    'Ag Censuses
    Friend qryReportCensusUS1850AG As String
    Friend qryReportCensusUS1880AG As String

    'MAnu Censuses
    Friend qryReportCensusUS1850Man As String

    Friend qryReportCensusUS1880Man12 As String
    Friend qryReportCensusUS1880Man3456 As String
    Friend qryReportCensusUS1880ManRest As String

    Friend qryReportCensusUS1880DDD As String         'Deaf-Dumb-Blind


    Friend qryReportCensusFR As String

    'DOCUMENTS
    Friend qryReportDocBirth As String
    Friend qryReportDocBurial As String
    Friend qryReportDocDeath As String
    Friend qryReportDocMarriage As String
    Friend qryReportDocRest As String
    Friend qryReportDocGeneric As String
    Friend qryReportDocGenericBus As String
    Friend qryReportDocRestBus As String

    'RESEARCH
    Friend qryReportResearchBusiness As String
    Friend qryReportResearchPeople As String

    'IMAGE
    Friend qryReportImageMapBusiness As String
    Friend qryReportImageMapPeople As String

    Friend qryResearchGetAll As String

    Friend qryReportCensusCAN1916 As String
    Friend qryReportCensusUK1911 As String
    Friend qryReportCensusUS1940 As String
    Friend qryPeopleFileLinkCANCensusUpdate_2 As String     '2nd Process
    Friend qryPeopleFileLinkCANCensusUpdate_3 As String     '2nd Process
    Friend qryPeopleFileLinkUKCensusUpdate As String
    Friend qryPeopleFileLinkUSCensusUpdate_C As String
    Friend qryDocumentsGetUSCensuses As String
    Friend qryDocumentsGetUKCensuses As String
    Friend qryDocumentsGetCANCensuses As String
    Friend qryReportCensusGENEM As String
    Friend qryReportCensusGENHH As String
    Friend qryBaseBusinessCensusTabPeople As String
    Friend qryDocumentsUpdate As String
    Friend qryDocumentsGetGENCensuses As String
    Friend qryDocRegUpdate As String
End Class
