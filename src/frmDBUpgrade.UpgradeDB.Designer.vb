Imports System.Data.OleDb


Partial Public Class frmDBUpgrade
    Inherits System.Windows.Forms.Form


    Private WithEvents clsDBUpgrade As cDBUpgrade
    Private WithEvents mclsUpgradeTimer As New Timer
    Private WithEvents mclsInitializeTimer As New Timer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProgressBar1 = New Janus.Windows.EditControls.UIProgressBar
        Me.ProgressBarTotal = New Janus.Windows.EditControls.UIProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 0)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(298, 26)
        Me.ProgressBar1.TabIndex = 0
        Me.ProgressBar1.Text = "UiProgressBar1"
        '
        'ProgressBarTotal
        '
        Me.ProgressBarTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarTotal.Location = New System.Drawing.Point(0, 72)
        Me.ProgressBarTotal.Name = "ProgressBarTotal"
        Me.ProgressBarTotal.Size = New System.Drawing.Size(298, 23)
        Me.ProgressBarTotal.TabIndex = 1
        Me.ProgressBarTotal.Text = "UiProgressBar1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-3, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Overall Progress:"
        '
        'frmDBUpgrade
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(298, 95)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBarTotal)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmDBUpgrade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Processing..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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

    ''' <summary>
    ''' Maps a stored version string to eCloozVersion. Up to 3.0.26 the strings have three parts,
    ''' and from 3.27 on they have two ("3.0.26" gives v326, "3.27" gives v327). The 2.0.0, 2.0.7
    ''' and 2.0.14 strings all map to v200. Any string not listed, including an empty one, gives
    ''' v99.
    ''' </summary>
    Public Function GetDBVersion(ByVal sver As String)
        Select Case sver
            Case "2.0.0"
                Return eCloozVersion.v200
            Case "2.0.7"
                Return eCloozVersion.v200
            Case "2.0.14"
                Return eCloozVersion.v200
            Case "2.1.0"
                Return eCloozVersion.v210
            Case "3.0.1"
                Return eCloozVersion.v301
            Case "3.0.2"
                Return eCloozVersion.v302
            Case "3.0.3"
                Return eCloozVersion.v303
            Case "3.0.4"
                Return eCloozVersion.v304
            Case "3.0.5"
                Return eCloozVersion.v305
            Case "3.0.6"
                Return eCloozVersion.v306
            Case "3.0.7"
                Return eCloozVersion.v307
            Case "3.0.8"
                Return eCloozVersion.v308
            Case "3.0.9"
                Return eCloozVersion.v309
            Case "3.0.10"
                Return eCloozVersion.v310
            Case "3.0.11"
                Return eCloozVersion.v311
            Case "3.0.12"
                Return eCloozVersion.v312
            Case "3.0.13"
                Return eCloozVersion.v313
            Case "3.0.14"
                Return eCloozVersion.v314
            Case "3.0.15"
                Return eCloozVersion.v315
            Case "3.0.16"
                Return eCloozVersion.v316
            Case "3.0.17"
                Return eCloozVersion.v317
            Case "3.0.18"
                Return eCloozVersion.v318
            Case "3.0.19"
                Return eCloozVersion.v319
            Case "3.0.20"
                Return eCloozVersion.v320
            Case "3.0.21"
                Return eCloozVersion.v321
            Case "3.0.22"
                Return eCloozVersion.v322
            Case "3.0.23"
                Return eCloozVersion.v323
            Case "3.0.24"
                Return eCloozVersion.v324
            Case "3.0.25"
                Return eCloozVersion.v325
            Case "3.0.26"
                Return eCloozVersion.v326
            Case "3.27"
                Return eCloozVersion.v327
            Case "3.28"
                Return eCloozVersion.v328
            Case "3.29"
                Return eCloozVersion.v329
            Case "3.30"
                Return eCloozVersion.v330
            Case "3.31"
                Return eCloozVersion.v331
            Case "3.32"
                Return eCloozVersion.v332
            Case "3.33"
                Return eCloozVersion.v333
            Case "3.34"
                Return eCloozVersion.v334
            Case "3.35"
                Return eCloozVersion.v335
            Case "3.36"
                Return eCloozVersion.v336
            Case "3.37"
                Return eCloozVersion.v337
            Case "3.38"
                Return eCloozVersion.v338
            Case "3.39"
                Return eCloozVersion.v339
            Case "3.40"
                Return eCloozVersion.v340
            Case "3.41"
                Return eCloozVersion.v341
            Case "3.42"
                Return eCloozVersion.v342
            Case "3.43"
                Return eCloozVersion.v343
            Case "3.44"
                Return eCloozVersion.v344
            Case "3.45"
                Return eCloozVersion.v345
            Case "3.46"
                Return eCloozVersion.v346
            Case "3.47"
                Return eCloozVersion.v347
            Case "3.48"
                Return eCloozVersion.v348
            Case "3.49"
                Return eCloozVersion.v349
            Case Else
                Return eCloozVersion.v99

        End Select

    End Function
    ''' <summary>
    ''' The mode must be set before ShowDialog. The 100 ms timer lets the dialog appear before the
    ''' long work starts. Any other mode starts nothing.
    ''' </summary>
    Private Sub frmDBUpgrade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mstrMode = "Upgrade" Then
            mclsUpgradeTimer.Interval = 100
            mclsUpgradeTimer.Enabled = True
        ElseIf mstrMode = "Initialize" Then
            mclsInitializeTimer.Interval = 100
            mclsInitializeTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This call blocks until the dialog closes. The new version and date are stored only when the
    ''' run ends as successful.
    ''' </summary>
    Public Function UpgradeDB(ByVal CloozConn As OleDbConnection, ByVal dbversion As eCloozVersion) As Boolean
        mconClooz = CloozConn
        mstrMode = "Upgrade"
        mUserCloozDbVersion = dbversion
        Me.ShowDialog()

        If Me.pSuccessfulFlag Then
            Clooz.MCommon.SystemDBInfoSet(CurrentCloozDBVersion, Date.Now.Date.ToString)
        End If

        Return Me.pSuccessfulFlag

    End Function
    Private Sub mclsUpgradeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mclsUpgradeTimer.Tick

        Dim BackupFilename As String
        Try

            ' The timer is stopped first so the upgrade runs once; DoEvents calls during the work
            ' would otherwise let another tick start it again.
            mclsUpgradeTimer.Enabled = False

            clsDBUpgrade = New cDBUpgrade
            clsDBUpgrade.Init(mconClooz)

            Me.ProgressBarTotal.Minimum = 0
            Me.ProgressBarTotal.Value = 0

            BackupFilename = Clooz.MSettings.User_App_Data_Path & "\" & System.IO.Path.GetFileName(gstrCloozDBName)
            ' The previous log is removed so DB_Upgrade.txt holds only this run.
            If System.IO.File.Exists(Clooz.MSettings.User_App_Data_Path & "\DB_Upgrade.txt") Then
                System.IO.File.Delete(Clooz.MSettings.User_App_Data_Path & "\DB_Upgrade.txt")
            End If

            MCommon.OutputToLog("---------------- START " & CType(DateTime.Now, String) & " ---------------------", "", eTypeLogMessage.Information, "DB_Upgrade.txt")

            MCommon.OutputToLog(String.Format("Upgrading Clooz database: {0}", gstrCloozDBName), "", eTypeLogMessage.Information, "DB_Upgrade.txt")
            ' Lets the form repaint before the file copy and the upgrade block the UI thread.
            Application.DoEvents()

            ' The connection is closed so the file copy is taken while this application holds no
            ' connection open on the database.
            gclsDAClooz.Connection.Close()
            MCommon.OutputToLog(String.Format("Backing up Clooz database to: {0}", BackupFilename), "", eTypeLogMessage.Information, "DB_Upgrade.txt")

            If System.IO.File.Exists(BackupFilename) Then
                System.IO.File.Delete(BackupFilename)
            End If
            ' The backup keeps the database's base name but uses a .bdb extension, e.g. a database
            ' named Clooz.mdb is backed up as Clooz.bdb in the user app data folder.
            BackupFilename = Clooz.MSettings.User_App_Data_Path & "\" & System.IO.Path.GetFileNameWithoutExtension(BackupFilename) & ".bdb"
            If System.IO.File.Exists(BackupFilename) Then
                System.IO.File.Delete(BackupFilename)
            End If
            System.IO.File.Copy(gstrCloozDBName, BackupFilename)
            If Not System.IO.File.Exists(BackupFilename) Then
                MessageBox.Show("Clooz was unable to backup the original file." & vbNewLine & "Database upgrade is being aborted.  Contact support@vendor.example", "Upgrade Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SuccessfulFlag = False
                Exit Sub
            End If
            gclsDAClooz.Connection.Open()

            Me.Text = "Upgrading Database"

            ExecuteUpgrade()
            ' The checks run in a set order: any error wins over warnings, and warnings win over
            ' success. The flags come from UpgradeLogMessage events raised during ExecuteUpgrade.
            If pErrorFlag Then
                SuccessfulFlag = False
                MCommon.OutputToLog("Clooz database upgrade completed with errors.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
                If MessageBox.Show("Your old CLOOZ database was upgraded with errors." & vbNewLine & "Do you want to view the upgrade log?", "CLOOZ Database Upgrade", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start(Clooz.MSettings.User_App_Data_Path & "\DB_Upgrade.txt")
                End If

                MessageBox.Show("Restoring original Clooz database (prior to upgrade).", "CLOOZ Database Upgrade", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The connection must be closed before the database file is deleted and
                ' overwritten from the backup. The restore happens only if the backup exists, and
                ' the backup is removed afterwards.
                gclsDAClooz.Connection.Close()
                If System.IO.File.Exists(BackupFilename) Then
                    System.IO.File.Delete(gstrCloozDBName)
                    System.IO.File.Copy(BackupFilename, gstrCloozDBName)
                End If
                If System.IO.File.Exists(BackupFilename) Then
                    System.IO.File.Delete(BackupFilename)
                End If
             
            ElseIf pWarningFlag Then
                MCommon.OutputToLog("Clooz database upgrade completed with warnings.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
                If MessageBox.Show("Your old CLOOZ database was upgraded with warnings." & vbNewLine & "Do you want to view the upgrade log?", "CLOOZ Database Upgrade", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start(Clooz.MSettings.User_App_Data_Path & "\DB_Upgrade.txt")
                End If


                If MessageBox.Show("Restore original Clooz database? " & vbNewLine & "Recommended response: Yes, unless you are sure the issues are acceptable.", "CLOOZ Database Upgrade", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    gclsDAClooz.Connection.Close()
                    If System.IO.File.Exists(BackupFilename) Then
                        System.IO.File.Delete(gstrCloozDBName)
                        System.IO.File.Copy(BackupFilename, gstrCloozDBName)
                    End If
                    If System.IO.File.Exists(BackupFilename) Then
                        System.IO.File.Delete(BackupFilename)
                    End If

                    SuccessfulFlag = False


                Else
                    If System.IO.File.Exists(BackupFilename) Then
                        System.IO.File.Delete(BackupFilename)
                    End If

                    ' Keeping the upgraded file counts as success, so UpgradeDB then records
                    ' CurrentCloozDBVersion.
                    SuccessfulFlag = True

                End If
            ElseIf pSuccessfulFlag Then
                SuccessfulFlag = True
                MCommon.OutputToLog("Clooz database upgrade was successfully completed.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
                If MessageBox.Show("The database upgrade has been successsfully completed." & vbNewLine & "Do you want to view the upgrade log?", "CLOOZ Database Upgrade", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start(Clooz.MSettings.User_App_Data_Path & "\DB_Upgrade.txt")
                End If

                If System.IO.File.Exists(BackupFilename) Then
                    System.IO.File.Delete(BackupFilename)
                End If

            End If


        Catch ex As Exception
            ' A failure here makes UpgradeDB return False, and no restore is attempted in this
            ' path.
            Dim stemp As String = "Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message

            Call MsgBox(stemp, MsgBoxStyle.Critical, "Error")
            SuccessfulFlag = False
            Me.Close()
        End Try
    End Sub

    Private Sub clsDBUpgrade_UpgradeStart(ByVal Title As String, ByVal MaxValue As Integer) Handles clsDBUpgrade.BeginUpgrade
        ' Progress display errors are ignored so they cannot stop the upgrade.
        On Error Resume Next
        Me.Text = Title
        Me.ProgressBarTotal.Maximum = MaxValue
        Me.ProgressBarTotal.Minimum = 0
        Me.ProgressBarTotal.Value = 0
        Me.Visible = True
    End Sub

    Private Sub clsDBUpgrade_UpgradeProcess(ByVal percent As Integer) Handles clsDBUpgrade.UpgradeProgress
        On Error Resume Next
        ' Once the bar reaches Maximum, later updates are ignored. The value passed in is measured
        ' against the MaxValue from BeginUpgrade, not against 100.
        If Me.ProgressBarTotal.Value < Me.ProgressBarTotal.Maximum Then
            Me.ProgressBarTotal.Value = percent
        End If

    End Sub
    Private Sub clsDBUpgrade_EndUpgrade() Handles clsDBUpgrade.EndUpgrade
        On Error Resume Next
        Me.ProgressBarTotal.Value = 0
        Me.Visible = False
        ' Closing only in Upgrade mode leaves an initialization dialog open when this event fires.
        If mstrMode = "Upgrade" Then Me.Close()
    End Sub

    ''' <summary>
    ''' Error, Warning and Information messages each set their own flag, and nothing resets the
    ''' flags. So one Error message anywhere marks the whole run as failed, even if later steps
    ''' succeed.
    ''' </summary>
    Private Sub clsDBUpgrade_ErrorMessage(ByVal LogMessage As String, ByVal TypeMessage As eTypeLogMessage) Handles clsDBUpgrade.UpgradeLogMessage
        If TypeMessage = eTypeLogMessage.Information Then
            SuccessfulFlag = True
        ElseIf TypeMessage = eTypeLogMessage.Error Then
            ErrorFlag = True
        ElseIf TypeMessage = eTypeLogMessage.Warning Then
            WarningFlag = True
        End If

    End Sub

    ''' <summary>
    ''' Unlike UpgradeDB, this records no version and returns no result.
    ''' </summary>
    Public Sub InitializeDB(ByVal CloozConn As OleDbConnection)
        mconClooz = CloozConn
        mstrMode = "Initialize"

        Me.ShowDialog()

    End Sub

    Private Sub mclsInitializeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mclsInitializeTimer.Tick
        Try
            mclsInitializeTimer.Enabled = False

            clsDBUpgrade = New cDBUpgrade
            clsDBUpgrade.Init(mconClooz)

            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Value = 0

            Me.Text = "Upgrading Database"

            ExecuteInitialize()

        Catch ex As Exception
            ' Initialization errors are only shown here. No flag is set, so callers see no result.
            Dim stemp As String = "Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message
            Call MsgBox(stemp, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub

    Private Sub clsDBInitialize_InitializeStart(ByVal Title As String, ByVal MaxValue As Integer) Handles clsDBUpgrade.BeginInitialization
        On Error Resume Next
        Me.Text = Title
        Me.Visible = True
        Me.ProgressBar1.Maximum = MaxValue
        Me.ProgressBar1.Value = 0
        ' The work runs on the UI thread, so DoEvents is what repaints the bar.
        Application.DoEvents()
    End Sub

    Private Sub clsDBInitialize_InitializeProcess(ByVal percent As Integer) Handles clsDBUpgrade.InitializationProgress
        On Error Resume Next
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            Me.ProgressBar1.Value = percent
        End If
        Application.DoEvents()
    End Sub
    Private Sub clsDBInitialize_EndInitialize() Handles clsDBUpgrade.EndInitialization
        On Error Resume Next
        Me.ProgressBar1.Value = 0
        Me.Visible = False
        If mstrMode = "Initialize" Then
            Me.Close()
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
