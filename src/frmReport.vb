#Region "Imports"

Imports Clooz.CBLCommon
Imports CBLConst

#End Region

''' <summary>
''' Replace the View Form with a general viewer to handle all kinds of reports:
''' census, people detail, business details, books by library.
''' </summary>
''' <remarks> There are two types of reports:
''' 1. Reports that list data (read from database tables), aggregate the data by parent row, 
'''    and display spouse/sibling info for people reports, employee info for business reports.
'''    These reports read the database from Clooz. 
'''    For example, on the Data home page, select one or multiple records and run a report for 
'''    just that subset of records. Or run a report of all records. 
'''    
''' 2. Reports that calculate results. These reports
'''    calculate, using the database as the source of data. These reports are charts, summary reports.
'''
''' </remarks>
Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a new control to a field
    ''' moves its handlers to that control.
    ''' </summary>
    Friend WithEvents grdMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnRun As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents chkPrimary As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GridToolStripView1 As Clooz.gridToolStripView
    Friend WithEvents AltIDComboBox As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents AltIDLabel As System.Windows.Forms.Label
    Friend WithEvents grdMainContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowAlternateIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClear As Janus.Windows.EditControls.UIButton

    ''' <summary>
    ''' Each report is a pair of constants: the .rpt file to load and the title shown for it.
    ''' </summary>
    Private Const REPORT_PEOPLE_FILE As String = "ReportPeople.rpt"
    Private Const REPORT_PEOPLE_NAME As String = "People Report"

    Private Const REPORT_BUSINESS_FILE As String = "ReportBusiness.rpt"
    Private Const REPORT_BUSINESS_NAME As String = "Businesses Report"

    Private Const REPORT_CENSUS_US1790_FILE As String = "rptCensusUS1790.rpt"
    Private Const REPORT_CENSUS_US1790_NAME As String = "US Population Census 1790 Report"

    Private Const REPORT_CENSUS_US1800_FILE As String = "rptCensusUS1800.rpt"
    Private Const REPORT_CENSUS_US1800_NAME As String = "US Population Census 1800 Report"

    Private Const REPORT_CENSUS_US1810_FILE As String = "rptCensusUS1800.rpt"
    Private Const REPORT_CENSUS_US1810_NAME As String = "US Population Census 1810 Report"

    Private Const REPORT_CENSUS_US1850_FILE As String = "rptCensusUS1850.rpt"
    Private Const REPORT_CENSUS_US1850_NAME As String = "US Population Census 1850 Report"

    Private Const REPORT_CENSUS_US1860_FILE As String = "rptCensusUS1860.rpt"
    Private Const REPORT_CENSUS_US1860_NAME As String = "US Population Census 1860 Report"

    Private Const REPORT_CENSUS_US1880_FILE As String = "rptCensusUS1880.rpt"
    Private Const REPORT_CENSUS_US1880_NAME As String = "US Population Census 1880 Report"

    Private Const REPORT_CENSUS_US1890_FILE As String = "rptCensusUS1890.rpt"
    Private Const REPORT_CENSUS_US1890_NAME As String = "US Population Census 1890 Report"

    Private Const REPORT_CENSUS_FR1831_FILE As String = "rptCensusFR1831.rpt"
    Private Const REPORT_CENSUS_FR1831_NAME As String = "France Census 1831 Report "

    Private Const REPORT_CENSUS_FR1856_FILE As String = "rptCensusFR1856.rpt"
    Private Const REPORT_CENSUS_FR1856_NAME As String = "France Census 1856 Report"


#Region "Module Level variables"
    Private mstrReportCatalogName As String = "Reports"

    'information on report to run
    Private mudtReport As Report
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons and concatenation need
    ''' no null check.
    ''' </summary>
    Private mstrCurrentFullPath As String = ""
    Private mblnIsHeaderClicked As Boolean

    'DataView for source table to report on
    Private mdvDataView As New DataView()

    'Pass in ID of record (Person ID for PeopleReports, Business for business report)
    Private mintCurrentID As Integer

    'type of view the report is shown for
    Private menmViewType As enmViewTypes


    'variables for handling AdditionalID views
    Public mblnValueChange As Boolean 'used to handle change in selected value
    ''' <summary>
    ''' Public, so code outside the form can set it before the form is shown; it starts at 0.
    ''' </summary>
    Public mAltIDItem As Integer = 0
    ''' <summary>
    ''' Public and starts False; it changes only if other code sets it.
    ''' </summary>
    Public mShowAltColMenu As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent creates the WithEvents controls and wires their handlers; no control on
    ''' the form can be used before it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release the designer's components only on an explicit Dispose, never from the finalizer.
        ' The field stays Nothing when the designer added nothing that needs it, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose must run on both paths so the form's own handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
