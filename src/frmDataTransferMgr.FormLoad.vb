' Drives a form that compares the Clooz database with one other genealogy file, so people and
' sources can be moved between them. The constructor records the other file's interface type and
' path. Load finds or registers a sync-file record for that path, fills a two-table Clooz dataset
' through stored procedures keyed by the record's ID, and picks an IExtDataAccess implementation
' for the file type. It then fills the other-side grids through fillOtherGrid. Shown closes the
' form if the other side failed to load; otherwise it raises DataLoadDone and may refill the Clooz
' tables. Progress events from the access object drive the progress bar and status label during
' conversion.
Option Strict Off
Option Explicit On

Imports Janus.Windows.GridEX
Imports Devart.Data.SQLite
Imports System.IO

Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tables are used by position: index 0 is renamed "tblPeople" and index 1 "tblSource". Shown
    ''' refills them by index, so the order of the adds in Load must stay the same.
    ''' </summary>
    Dim dsClooz As New DataSet

    ''' <summary>
    ''' The adapters are kept after Load so that Shown can rerun the same stored procedures when it
    ''' refills the Clooz tables.
    ''' </summary>
    Friend WithEvents daDataAdapterP As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents daDataAdapterS As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' True for every interface type except None and Clooz. Only the attached case shows
    ''' btnToOther.
    ''' </summary>
    Dim IsAttachedDB As Boolean = False

    ''' <summary>
    ''' Load sets this to True as its last step. Shown clears it after raising DataLoadDone, so that
    ''' first-display work runs once.
    ''' </summary>
    Dim FirstTime = False

    Dim glbOtherDBType As modOpenDatabase.eFileInterfaceType = modOpenDatabase.eFileInterfaceType.None
    Dim glbOtherDBTypeName As String = ""

    Dim mSyncFileID As Integer = 0
    Dim mSyncCloozRecType As cDB_Sync.eSyncRecType = cDB_Sync.eSyncRecType.Person

    ''' <summary>
    ''' Declared WithEvents so the People* and Sources* handlers below receive conversion progress.
    ''' </summary>
    Dim WithEvents OtherDBAccess As IExtDataAccess

    Public Event DataLoadStart As DataLoadStartEventHandler
    Public Event DataLoadDone As DataLoadDoneEventHandler
    Dim bUseRefFile As Boolean = False

    ''' <summary>
    ''' Stays False until fillOtherGrid gets data. If it is still False when the form is shown,
    ''' Shown closes the form. This includes type values that are not greater than zero, because for
    ''' those fillOtherGrid is never called.
    ''' </summary>
    Dim mbOtherGridFilled As Boolean = False

    Public ReadOnly Property pErrorFlag() As Boolean
        Get
            pErrorFlag = ErrorFlag
        End Get
    End Property

    Public ReadOnly Property pWarningFlag() As Boolean
        Get
            pWarningFlag = WarningFlag
        End Get
    End Property

    Public ReadOnly Property pSuccessfulFlag() As Boolean
        Get
            pSuccessfulFlag = SuccessfulFlag
        End Get
    End Property

    Dim glbAdvancedImport As Integer = 0
    Dim glbAdvancedExport As Integer = 0

    Dim ErrorFlag As Boolean = False
    Dim WarningFlag As Boolean = False
    Dim SuccessfulFlag As Boolean = False
    ''' <summary>
    ''' While this is True, btnRefreshOther does nothing.
    ''' </summary>
    Dim TransferInProgress As Boolean = False

    ''' <summary>
    ''' Together with bUseRefFile, these flags let Shown refill the Clooz people and source tables.
    ''' Shown resets both to False after its refill check.
    ''' </summary>
    Private bAllowPeopleSyncTransfer As Boolean = True
    Private bAllowSourceSyncTransfer As Boolean = True

    Public Property AllowPeopleSyncTransfer() As Boolean
        Get
            AllowPeopleSyncTransfer = bAllowPeopleSyncTransfer
        End Get
        Set(value As Boolean)
            bAllowPeopleSyncTransfer = value
        End Set
    End Property

    Public Property AllowSourceSyncTransfer() As Boolean
        Get
            AllowSourceSyncTransfer = bAllowSourceSyncTransfer
        End Get
        Set(value As Boolean)
            bAllowSourceSyncTransfer = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to True has no lasting effect when gRefFileID is negative or gRefFilePath is
    ''' empty, because Load forces it back to False in that case.
    ''' </summary>
    Public Property UseRefFile() As Boolean
        Get
            UseRefFile = bUseRefFile
        End Get
        Set(value As Boolean)
            bUseRefFile = value
        End Set
    End Property

    Public Sub New(interfaceType As eFileInterfaceType, cloozdbname As String, otherfilepath As String)
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()
        glbOtherDBType = interfaceType
        lblCloozFile.Text = System.IO.Path.GetFileName(cloozdbname)
        lblOtherFile.Text = System.IO.Path.GetFileName(otherfilepath)
        mOtherDBPath = otherfilepath
        gCloozfilename = cloozdbname

        ' Only None and Clooz count as non-attached. Every other file type enables two-way
        ' transfer buttons in Load.
        If interfaceType = eFileInterfaceType.None Or interfaceType = eFileInterfaceType.Clooz Then
            IsAttachedDB = False
        Else
            IsAttachedDB = True
        End If
    End Sub

    Private Sub frmDataTransferMgr_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim cmdSources As New OleDb.OleDbCommand
        Dim cmdPeople As New OleDb.OleDbCommand
        Dim cmdRefPeople As New OleDb.OleDbCommand
        Dim cmdRefSources As New OleDb.OleDbCommand

        Dim cmdOtherSource As New OleDb.OleDbCommand
        Dim cmdOtherPeople As New OleDb.OleDbCommand
        Dim cmdOtherRefPeople As New OleDb.OleDbCommand
        Dim cmdOtherRefSources As New OleDb.OleDbCommand
        Dim db_SyncFile As cDB_Sync.SyncFile

        Try

            ' The wait cursor stays on until Shown resets it, or until the fillOtherGrid error
            ' path does.
            Cursor = Cursors.WaitCursor

            MonthName_ = MSettings.ghtSettings("Month format in date conversions")
            MonthCaps_ = MSettings.ghtSettings("Use CAPS for month name")

            db_Sync = New cDB_Sync

            db_Sync.CurrentExternalDBPath = mOtherDBPath
            ' refdb_Sync is created only when a reference file is configured. Otherwise
            ' bUseRefFile is switched off, which stops Shown from refilling the tables.
            If gRefFileID > -1 And gRefFilePath <> "" Then
                refdb_Sync = New cDB_Sync
            Else
                bUseRefFile = False
            End If

            ' A FileID of -1 means this path has no sync record yet. A record is then added with
            ' today's date and the current user, and read back to obtain its assigned ID.
            ' mlastIOdate comes from the first lookup, before any record is added.
            db_SyncFile = db_Sync.SyncFileGet(mOtherDBPath)
            mlastIOdate = db_SyncFile.UpdateDate
            If db_SyncFile.FileID = -1 Then
                db_SyncFile.SyncFilePath = mOtherDBPath
                db_SyncFile.SyncFileType = glbOtherDBType
                db_SyncFile.UpdateDate = Now().Date
                db_SyncFile.UpdatedBy = gstrUserName
                db_Sync.SyncFileManage(frmMain.enmActionTypes.atAdd, db_SyncFile)
                db_SyncFile = db_Sync.SyncFileGet(mOtherDBPath)
            End If
            mSyncFileID = db_SyncFile.FileID
            mSyncCloozRecType = cDB_Sync.eSyncRecType.Person

            'retrieve clooz people
            cmdSources.Parameters.Clear()

            cmdSources.CommandType = CommandType.StoredProcedure
            cmdSources.Connection = gclsDAClooz.Connection
            cmdSources.CommandText = "qryPeopleGetAllwithSync"
            cmdSources.Parameters.AddWithValue("@FileID", mSyncFileID)
            cmdSources.Parameters.AddWithValue("@CloozRecType", CInt(mSyncCloozRecType))

            daDataAdapterP = New System.Data.OleDb.OleDbDataAdapter(cmdSources)

            ' Each table is added and filled before it is renamed. Filling index 0 and then index
            ' 1 is what makes the positional references elsewhere correct.
            dsClooz.Tables.Add(New DataTable)
            daDataAdapterP.Fill(dsClooz.Tables(0))
            dsClooz.Tables(0).TableName = "tblPeople"

            'retrieve clooz source list
            cmdPeople.Parameters.Clear()
            cmdPeople.CommandType = CommandType.StoredProcedure
            cmdPeople.Parameters.AddWithValue("@FileID", mSyncFileID)
            cmdPeople.Parameters.AddWithValue("@CloozRecType", 2)
            cmdPeople.Connection = gclsDAClooz.Connection

            cmdPeople.CommandText = "qrySourceGetAllwithSync"
            daDataAdapterS = New System.Data.OleDb.OleDbDataAdapter(cmdPeople)
            dsClooz.Tables.Add(New DataTable)
            daDataAdapterS.Fill(dsClooz.Tables(1))
            dsClooz.Tables(1).TableName = "tblSource"

            ' A GEDCOM file is reclassified by the source name read from the file. "FTM" becomes
            ' FTM and "FAMILY_HISTORIAN" becomes FHist; any other or empty name stays GEDCOM. This
            ' has to run before the Select Case so the matching access class is created.
            If glbOtherDBType = eFileInterfaceType.GEDCOM And mOtherDBPath <> "" Then
                Dim sourcename = GetGedSource(mOtherDBPath)
                If Not String.IsNullOrEmpty(sourcename) Then
                    If sourcename = "FTM" Then
                        glbOtherDBType = eFileInterfaceType.FTM
                    ElseIf sourcename = "FAMILY_HISTORIAN" Then
                        glbOtherDBType = eFileInterfaceType.FHist
                    End If
                End If
            End If

            ' Any unlisted type leaves OtherDBAccess as Nothing with the name "None". SyncFileID
            ' is then skipped, and fillOtherGrid is reached only when the type value is greater
            ' than zero.
            Select Case glbOtherDBType
                Case eFileInterfaceType.Clooz
                    glbOtherDBTypeName = "Clooz database"
                    OtherDBAccess = New cCloozDataAccess
                Case eFileInterfaceType.GEDCOM
                    glbOtherDBTypeName = "GEDCOM file"
                    OtherDBAccess = New cGEDCOMDataAccess
                Case eFileInterfaceType.FTM
                    glbOtherDBTypeName = "FTM GEDCOM file"
                    OtherDBAccess = New cFTMDataAccess
                Case eFileInterfaceType.Legacy
                    glbOtherDBTypeName = "Legacy database"
                    OtherDBAccess = New cLegacyDataAccess
                Case eFileInterfaceType.RootsMagic
                    glbOtherDBTypeName = "RootsMagic database"
                    OtherDBAccess = New cRMDataAccess
                Case eFileInterfaceType.TMG
                    OtherDBAccess = New cTMGDataAccess
                    glbOtherDBTypeName = "Master Genealogist database"
                Case eFileInterfaceType.FHist
                    OtherDBAccess = New cFHDataAccess
                    glbOtherDBTypeName = "Family Historian file"
                Case eFileInterfaceType.AncQuest
                    OtherDBAccess = New cAQDataAccess
                    glbOtherDBTypeName = "Ancestral Quest file"
                Case Else
                    OtherDBAccess = Nothing
                    glbOtherDBTypeName = "None"
            End Select
            db_Sync.ExternalDBAccess = OtherDBAccess
            If OtherDBAccess IsNot Nothing Then Me.OtherDBAccess.SyncFileID = mSyncFileID

            gridPeople.RootTable.Columns("ID").DataMember = "SyncID"

            ' Column 2 shows "RIN" for Legacy files and "ID" for every other type.
            If glbOtherDBType = eFileInterfaceType.Legacy Then
                gridPeople.CurrentTable.Columns(2).Caption = "RIN"
            Else
                gridPeople.CurrentTable.Columns(2).Caption = "ID"
            End If

            ' If fillOtherGrid throws, the message names the file type, DataLoadDone is raised and
            ' the cursor is reset. Load then exits, skipping SetCloozGrid and the button setup,
            ' and Shown later closes the form because mbOtherGridFilled is still False.
            Try
                If glbOtherDBType > 0 Then
                    fillOtherGrid()
                    ' An unfilled other side exits Load without showing a message. The Clooz grids
                    ' stay unbound, and the cursor stays busy until Shown.
                    If Not mbOtherGridFilled Then
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("Data access error with the {0}." & vbCrLf & "{1}", glbOtherDBTypeName, ex.Message), "Data Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                RaiseEvent DataLoadDone()
                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The Clooz grids are bound only after the other side has loaded.
            gridPeople.SetDataBinding(dsClooz, "tblPeople")

            SetGridSortOrderByColumn(gridPeople, {"Surname", "Given Names"})

            gridSources.SetDataBinding(dsClooz, "tblSource")
            SetGridSortOrderByColumn(gridSources, {"Source Name"})

            If gridSources.RowCount > 0 Then
                gridSources.MoveTo(0)
            End If
            If gridPeople.RowCount > 0 Then gridPeople.MoveTo(0)

        Catch ex As OleDb.OleDbException
            MessageBox.Show("Error loading data for grids" & vbCrLf & ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mbOtherGridFilled = False
        Catch ex As Exception
            MessageBox.Show("Error loading data for grids" & vbCrLf & ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mbOtherGridFilled = False
        End Try

        SetCloozGrid()

        ' Clooz-to-Clooz offers only the bulk transfer into Clooz. An attached external file gets
        ' both directions. The remaining case gets only the move into Clooz.
        If glbOtherDBType = eFileInterfaceType.Clooz Then
            btnAllToClooz.Enabled = True
            btnAllToClooz.Visible = True
            btnToClooz.Visible = False
            btnToClooz.Enabled = False
            btnToOther.Visible = False
            btnToOther.Enabled = False
        ElseIf IsAttachedDB Then
            btnAllToClooz.Enabled = False
            btnAllToClooz.Visible = False
            btnToClooz.Visible = True
            btnToClooz.Enabled = True
            btnToOther.Visible = True
            btnToOther.Enabled = True
        Else
            btnAllToClooz.Enabled = False
            btnAllToClooz.Visible = False
            btnToClooz.Visible = True
            btnToClooz.Enabled = True
            btnToOther.Visible = False
            btnToOther.Enabled = False
        End If

        ' This text stays visible until the first pass of Shown clears it.
        lblAction.Text = "Reading data from the " & glbOtherDBTypeName
        lblAction.Visible = True

        SetImportExport()

        FirstTime = True
    End Sub

    Private Sub frmDataTransferMgr_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' After Close, leave at once so the checks below do not run.
        If Not mbOtherGridFilled Then
            RaiseEvent DataLoadDone()
            Cursor = Cursors.Default
            Close()
            Exit Sub
        End If
        If FirstTime Then
            RaiseEvent DataLoadDone()
            Cursor = Cursors.Default
            lblAction.Text = ""
            lblAction.Visible = False
            FirstTime = False
        End If
        ' Each table is cleared before it is refilled so rows are replaced rather than appended.
        ' Refetch and Refresh then make the bound grid show the new rows.
        If bUseRefFile And bAllowPeopleSyncTransfer Then
            dsClooz.Tables("tblPeople").Clear()
            daDataAdapterP.Fill(dsClooz.Tables(0))
            gridPeople.Refetch()
            gridPeople.Refresh()
        End If
        If bUseRefFile And bAllowSourceSyncTransfer Then
            dsClooz.Tables("tblSource").Clear()
            daDataAdapterS.Fill(dsClooz.Tables(1))
            gridSources.Refetch()
            gridSources.Refresh()
        End If
        bAllowPeopleSyncTransfer = False
        bAllowSourceSyncTransfer = False
    End Sub

    ''' <summary>
    ''' Opens the other file, asks the accessor to fill its dataset, and binds the other-side grids
    ''' to that dataset. The progress bar's Maximum is set by the PeopleStart and SourcesStart
    ''' events raised during the fill. If Open returns False, mbOtherGridFilled keeps its previous
    ''' value: False on the first call, possibly True on a refresh.
    ''' </summary>
    Private Sub fillOtherGrid()

        progBar.Enabled = True
        progBar.Minimum = 0
        progBar.Value = 0
        progBar.Visible = True

        If OtherDBAccess.Open(mOtherDBPath) Then

            mbOtherGridFilled = OtherDBAccess.FillDTMgrDataSet
            If mbOtherGridFilled Then

                gridOtherPeople.SetDataBinding(OtherDBAccess.DataSet, "tblPeople")

                SetGridSortOrderByColumn(gridOtherPeople, {"Surname", "Given Names"})

                gridOtherSources.SetDataBinding(OtherDBAccess.DataSet, "tblSource")
                SetGridSortOrderByColumn(gridOtherSources, {"Source Name"})

                ' Legacy is the only branch whose caption differs ("RIN"). Every other type gets
                ' "ID".
                Select Case glbOtherDBType
                    Case eFileInterfaceType.Clooz
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"
                    Case eFileInterfaceType.GEDCOM
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"
                    Case eFileInterfaceType.FTM
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"
                    Case eFileInterfaceType.Legacy
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "RIN"
                    Case eFileInterfaceType.RootsMagic
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"
                    Case eFileInterfaceType.TMG
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"

                    Case Else
                        gridOtherPeople.CurrentTable.Columns(2).Caption = "ID"
                End Select

                If gridOtherSources.RowCount > 0 Then
                    gridOtherSources.MoveTo(0)
                End If

                If gridOtherPeople.RowCount > 0 Then
                    gridOtherPeople.MoveTo(0)
                End If
            End If
        End If

        ' When transferring between two Clooz databases, every other-side record is checked and
        ' column 0 is made unselectable. The select-all and clear-all buttons are also disabled,
        ' so the whole set is always transferred.
        If mbOtherGridFilled And glbOtherDBType = eFileInterfaceType.Clooz Then
            gridOtherPeople.CheckAllRecords()
            gridOtherSources.CheckAllRecords()
            gridOtherPeople.RootTable.Columns(0).Selectable = False
            gridOtherSources.RootTable.Columns(0).Selectable = False

            btnClearAllOther.Enabled = False
            btnSelectAllOther.Enabled = False
        End If
        progBar.Visible = False

    End Sub

    ''' <summary>
    ''' Refresh requests are ignored while a transfer is running.
    ''' </summary>
    Private Sub btnRefreshOther_Click(sender As Object, e As EventArgs) Handles btnRefreshOther.Click
        If TransferInProgress Then

        Else
            RefreshOtherDB()
        End If
    End Sub

    ''' <summary>
    ''' Refills the other side, redraws both of its grids, and re-checks all records for Clooz.
    ''' Errors are reported in a message box and not passed on.
    ''' </summary>
    Private Sub RefreshOtherDB()
        Try
            fillOtherGrid()
            gridOtherPeople.Refetch()
            gridOtherPeople.Refresh()
            gridOtherSources.Refetch()
            gridOtherSources.Refresh()

            If glbOtherDBType = eFileInterfaceType.Clooz Then

                gridOtherPeople.CheckAllRecords()
                gridOtherSources.CheckAllRecords()

            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & _
        vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
        vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Value is reset to 0 before Maximum is set to the new count, so a smaller count does not
    ''' conflict with a leftover value. DoEvents repaints the form during a long conversion. Because
    ''' of On Error Resume Next, a failing assignment is skipped.
    ''' </summary>
    Private Sub frmDataTransferMgr_PeopleStart(ByVal strMessage As String, ByVal PeopleAmount As Integer) Handles OtherDBAccess.PeopleStart
        On Error Resume Next

        lblAction.Text = strMessage
        lblAction.Visible = True

        progBar.Value = 0
        progBar.Visible = True
        progBar.Maximum = PeopleAmount
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
    End Sub

    Private Sub frmDataTransferMgr_PeopleRowConverted(ByVal RowIndex As Integer) Handles OtherDBAccess.PeopleRowConverted
        On Error Resume Next
        ' Updates stop once Value reaches Maximum. With a Maximum of 500, a RowIndex of 600
        ' arriving while Value is below 500 makes the assignment throw. On Error Resume Next skips
        ' that line, and DoEvents still runs.
        If (progBar.Value < progBar.Maximum) Then

            progBar.Value = RowIndex

        End If

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Fills and then hides the bar. The label text is cleared but the label is left visible.
    ''' </summary>
    Private Sub frmDataTransferMgr_PeopleEnd(ByVal PeopleAmount As Integer) Handles OtherDBAccess.PeopleEnd

        On Error Resume Next
        lblAction.Text = ""
        progBar.Value = progBar.Maximum

        progBar.Visible = False

        Me.Cursor = Cursors.Default
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Mirrors PeopleStart for sources. The PeopleAmount parameter holds the count that becomes the
    ''' bar's Maximum.
    ''' </summary>
    Private Sub frmDataTransferMgr_SourcesStart(ByVal strMessage As String, ByVal PeopleAmount As Integer) Handles OtherDBAccess.SourcesStart
        On Error Resume Next

        If Not FirstTime Then

        End If
        lblAction.Text = strMessage
        progBar.Value = 0
        progBar.Visible = True
        progBar.Maximum = PeopleAmount
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

    End Sub

    Private Sub frmDataTransferMgr_SourcesRowConverted(ByVal RowIndex As Integer) Handles OtherDBAccess.SourcesRowConverted
        On Error Resume Next

        If (progBar.Value < progBar.Maximum) Then

            progBar.Value = RowIndex

        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Unlike PeopleEnd, this leaves the label text unchanged and makes the label visible.
    ''' </summary>
    Private Sub frmDataTransferMgr_SourcesEnd(ByVal PeopleAmount As Integer) Handles OtherDBAccess.SourcesEnd
        On Error Resume Next

        progBar.Value = progBar.Maximum
        progBar.Visible = False
        lblAction.Visible = True
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

End Class
