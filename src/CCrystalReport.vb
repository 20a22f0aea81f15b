''' <summary>
''' Launches the report form. The constants name the report and parameter tables, procedures and
''' columns.
''' </summary>
Public Class CCrystalReport
#Region "Consts"
    ''' <summary>
    ''' The table and procedure names are Private to this class, while the Friend column names can
    ''' be read by other types in the same assembly.
    ''' </summary>
    Private Const REPORT_TABLE_NAME As String = "tblReport"
    Private Const REPORT_SP_GET_ALL As String = "qryReportGetAll"
    Private Const REPORT_SP_GET_BY_ID As String = "qryReportGetByID"
    Private Const REPORT_PARAM_REPORT_ID As String = "@ReportID"
    Friend Const REPORT_COL_REPORT_NAME As String = "ReportName"
    Friend Const REPORT_COL_REPORT_ID As String = "ReportID"
    Friend Const REPORT_COL_REPORT_FILE As String = "ReportFile"


    Private Const REPORTPARAM_TABLE_NAME As String = "tblReportParam"
    Private Const REPORTPARAM_SP_GET_BY_REPORT_ID As String = "qryReportParamGetByReportID"
    Friend Const REPORTPARAM_COL_PARAM_NAME As String = "ParamName"
    Friend Const REPORTPARAM_COL_PARAM_TEXT As String = "ParamText"
    Friend Const REPORTPARAM_COL_PARAM_VALUE As String = "ParamValue"
    Friend Const REPORTPARAM_COL_PARAM_TYPE As String = "ParamType"
    Friend Const REPORTPARAM_COL_PARAM_ID As String = "ParamID"
    ''' <summary>
    ''' These are the lowercase values a ParamType column entry is matched against.
    ''' </summary>
    Friend Const PARAM_TYPE_NUMBER As String = "number"
    Friend Const PARAM_TYPE_STRING As String = "string"
    Friend Const PARAM_TYPE_DATE As String = "date"
#End Region

#Region "private data"
    ''' <summary>
    ''' This is set only by ShowReport, so it is Nothing until the first call and then holds the
    ''' latest connection string passed in.
    ''' </summary>
    Private mstrConnectionString As String
    ''' <summary>
    ''' Both DataSets are created with the instance and start empty.
    ''' </summary>
    Private mdsReports As New DataSet
    Private mdsParams As New DataSet
    ''' <summary>
    ''' Used unless ReportCatalogName is set before ShowReport.
    ''' </summary>
    Private mstrReportCatalogName As String = "Reports"
#End Region
    ''' <summary>
    ''' Keeps the connection string and opens frmReport modally with the catalog name.
    ''' </summary>
    Public Sub ShowReport(ByVal ConnectionString As String, Optional ByVal ReportID As Integer = -1)
        Dim frmRep As frmReport
        ' This is stored before the form is built and replaces any string from an earlier call.
        mstrConnectionString = ConnectionString
        frmRep = New frmReport
        ' The name is handed over once here, so later changes to ReportCatalogName are not passed
        ' to this form.
        frmRep.ReportCatalogName = mstrReportCatalogName
        frmRep.ShowModal()
    End Sub
    Public Property ReportCatalogName() As String
        Get
            Return mstrReportCatalogName
        End Get
        Set(ByVal Value As String)
            ' The value is not checked, so Nothing or an empty string reaches the form unchanged
            ' on the next ShowReport.
            mstrReportCatalogName = Value
        End Set
    End Property

End Class
