' Runs a database conversion from an input database to an output database once the form is shown,
' and reports progress and outcome. Loading arms a 200 ms timer whose first tick calls the Run
' handler. That handler builds a fresh converter from the stored names, resets the four result
' flags, disables Run, starts the conversion and closes the form. Events raised by the converter
' update the label and progress bar and set the flags, which callers read through the read-only
' properties afterwards.
Option Explicit On 
Option Strict On

Imports Clooz.Conversion
Imports Infralution.Controls

Public Class frmConversion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    ''' <summary>
    ''' Stores both names so the Run handler, which builds its own converter from them, uses the
    ''' same databases; the converter created here is replaced when Run executes.
    ''' </summary>
    Public Sub New(ByVal _mstrInputDBName As String, ByVal _mstrOutputDBNameClooz As String)
        MyBase.New()

        con = New Clooz.Conversion.clsConversion(_mstrInputDBName, _mstrOutputDBNameClooz)
        mstrInputDBName = _mstrInputDBName
        mstrOutputDBNameClooz = _mstrOutputDBNameClooz
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private mstrInputDBName As String
    Private mstrOutputDBNameClooz As String
    Private mstrOutputDBNameLegacy As String
    ''' <summary>
    ''' The result flags are cleared at each run and only set to True by the converter's event
    ''' handlers; SuccessfulFlag turns True on any Information message, so it can be True together
    ''' with ErrorFlag.
    ''' </summary>
    Private ErrorFlag As Boolean = False
    Private WarningFlag As Boolean = False
    Private SuccessfulFlag As Boolean = False
    Private EndConvertingFlag As Boolean = False
    Private ThreadConvertion As System.Threading.Thread
    Friend WithEvents con As Clooz.Conversion.clsConversion
#Region " Properties "
    Public Property pInputDBName() As String
        Get
            Return mstrInputDBName
        End Get
        Set(ByVal Value As String)
            mstrInputDBName = Value
            Me.Text = Value
        End Set
    End Property
    Public Property pOutputCloozDBName() As String
        Get
            Return mstrOutputDBNameClooz
        End Get
        Set(ByVal Value As String)
            mstrOutputDBNameClooz = Value
        End Set
    End Property
    Public Property pOutputLegacyDBName() As String
        Get
            Return mstrOutputDBNameLegacy
        End Get
        Set(ByVal Value As String)
            mstrOutputDBNameLegacy = Value
        End Set
    End Property
    Public ReadOnly Property pErrorFlag() As Boolean
        Get
            Return ErrorFlag
        End Get
    End Property
    Public ReadOnly Property pWarningFlag() As Boolean
        Get
            Return WarningFlag
        End Get
    End Property
    Public ReadOnly Property pSuccessfulFlag() As Boolean
        Get
            Return SuccessfulFlag
        End Get
    End Property
    Public ReadOnly Property pEndConvertingFlag() As Boolean
        Get
            Return EndConvertingFlag
        End Get
    End Property
#End Region
    Private mintLegacySourceLastID As Integer
    Public ReadOnly Property LegacySourceLastID() As Integer
        Get
            Return mintLegacySourceLastID
        End Get
    End Property
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Try
            ' Built from the property values, which the two-argument constructor fills in;
            ' otherwise set pInputDBName and pOutputCloozDBName before the form loads. Assigning a
            ' WithEvents field moves the handlers below onto this new instance.
            con = New Clooz.Conversion.clsConversion(mstrInputDBName, mstrOutputDBNameClooz)
            ErrorFlag = False
            WarningFlag = False
            SuccessfulFlag = False
            EndConvertingFlag = False
            btnRun.Enabled = False
            con.Start()
            Me.Close()
        Catch ex As Exception
            ' Close is reached only when Start returns normally, so after an exception the form
            ' stays open and shows the failing method as Type.Method taken from TargetSite.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name _
             & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the bar's range to the table's row count, so later row events map RowIndex straight
    ''' onto it: for a 500-row table, RowIndex 250 shows the bar half full. On Error Resume Next
    ''' drops any UI exception instead of stopping the conversion.
    ''' </summary>
    Private Sub con_BeginTableConvertion(ByVal TableNameConvertionFrom As String, ByVal TableNameConvertionTo As String, ByVal Rows As Integer) Handles con.BeginTableConvertion
        'Convertion goes to the following table
        On Error Resume Next
        lblProgressTo.Text = "Current table: " + TableNameConvertionTo
        ProgressBar1.Maximum = Rows
        ProgressBar1.Value = 0
        ' Pumps pending window messages so the new label and bar values are painted before control
        ' returns to the converter.
        Application.DoEvents()

    End Sub
    Private Sub con_EndTableConvertion(ByVal TableNameConvertionFrom As String, ByVal TableNameConvertionTo As String, ByVal Rows As Integer) Handles con.EndTableConvertion
        On Error Resume Next
        ProgressBar1.Value = 0
        Application.DoEvents()
    End Sub
    Private Sub con_EndRowConvertion(ByVal RowIndex As Integer) Handles con.EndRowConvertion
        On Error Resume Next
        ' A RowIndex above Maximum raises an out-of-range error, which On Error Resume Next
        ' swallows, leaving the bar at its previous value.
        ProgressBar1.Value = RowIndex
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Re-enables Run and sets the flag callers read to learn that the converter has finished.
    ''' </summary>
    Private Sub con_EndConvertion() Handles con.EndConvertion
        On Error Resume Next
        btnRun.Enabled = True
        EndConvertingFlag = True
    End Sub
    ''' <summary>
    ''' Image file problems are logged as warnings, so they set WarningFlag rather than ErrorFlag.
    ''' </summary>
    Private Sub con_ImageFileError(ByVal DataRow As System.Data.DataRow, ByVal RowIndex As Integer, ByVal Message As String) Handles con.ImageFileError
        con_LogMessage(Message, MCommon.eTypeLogMessage.Warning)
    End Sub
    ''' <summary>
    ''' Chooses the state image by message type (0 information, 1 error, 2 warning) and sets the
    ''' matching flag; any other type leaves every flag unchanged.
    ''' </summary>
    Private Sub con_LogMessage(ByVal message As String, ByVal TypeMessage As MCommon.eTypeLogMessage) Handles con.LogMessage
        Dim lvi As New System.Windows.Forms.ListViewItem(message)
        If TypeMessage = MCommon.eTypeLogMessage.Information Then
            lvi.StateImageIndex = 0
            SuccessfulFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Error Then
            lvi.StateImageIndex = 1
            ErrorFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Warning Then
            lvi.StateImageIndex = 2
            WarningFlag = True
        End If

    End Sub



    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' A closed dialog is not disposed, so callers can still read the result flags.
        Me.Close()
    End Sub

    Private Sub frmConversion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    ''' <summary>
    ''' Deferring the run to a timer tick lets Load finish and the form appear before the conversion
    ''' begins.
    ''' </summary>
    Private WithEvents tmrStart As New Timer
    Private Sub frmConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrStart.Interval = 200
        tmrStart.Enabled = True
    End Sub
    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled before calling Run so the timer fires only once; otherwise ticks pumped by the
        ' DoEvents calls in the progress handlers could start the run again.
        tmrStart.Enabled = False
        btnRun_Click(Nothing, Nothing)
    End Sub

End Class
