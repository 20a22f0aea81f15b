' Handles the main window's startup and shutdown. On load it sets up the explorer bar's new-file
' links and the update controller, gets a user name, and picks a database to open from the command
' line, the saved settings or the open-action chooser. It then restores the layout, menus and view
' mode from the shared settings table ghtSettings. The window-size helpers read and write
' ghtSettings keys, and RefreshLastUsedDB shifts database paths through ten "Previous DB Path"
' keys before ReloadMRUList copies them into ten menu items. CloozEnable and ResetMain turn the
' working controls off when no database is usable, and closing runs ApplicationClose once unless
' an update has started.
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports Clooz.modOpenDatabase
Imports Clooz.modCommon
Imports Clooz.modSurnameList
Imports Janus.Windows.ExplorerBar
Imports Kjs.AppLife.Update.Controller
Imports Devart.Data.SQLite
Imports Infralution.Controls.VirtualTree
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.Math
Imports System.Drawing.Printing.PrintDocument

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "   Class variables"

    ''' <summary>
    ''' Declared WithEvents so methods of this class can handle the data transfer form's events
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents fDBImport As frmDataTransferMgr

#End Region

#Region "   Form-specific Events"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The thread exception handler is registered before any other setup, so exceptions on the
        ' UI thread that the Try blocks below do not catch still reach it.
        Dim exceptionHandler As New ThreadExceptionHandler
        AddHandler Application.ThreadException, AddressOf exceptionHandler.Application_ThreadException

        Dim bReload As Boolean
        Dim strCommands As String
        Dim strArg As String
        Dim Group As ExplorerBarGroup
        Dim Item As ExplorerBarItem
        Dim ex As Exception
        Dim strKey As String

        Try
            bReload = True
            Group = expBar.Groups(EXP_GROUP_KEY_FILELINKS)
            ' Each listed key except keyNewAncestralQuest is made visible, and that one is hidden;
            ' items with any other key keep the visibility set in the designer.
            For Each Item In Group.Items
                strKey = Item.Key
                Select Case strKey
                    Case "keyNewClooz"
                        Item.Visible = True
                    Case "keyNewGedcom"
                        Item.Visible = True
                    Case "keyNewFTM"
                        Item.Visible = True
                    Case "keyNewLegacy"
                        Item.Visible = True
                    Case "keyNewRootsMagic"
                        Item.Visible = True
                    Case "keyNewTMG"
                        Item.Visible = True
                    Case "keyNewFamilyHistorian"
                        Item.Visible = True
                    Case "keyNewAncestralQuest"
                        Item.Visible = False
                End Select
            Next

            ' The designer-created controller is disposed and replaced by one added to the form's
            ' components container, so the form disposes it; the update display is pointed at the
            ' new instance before the instance is configured.
            CloozUpdateController.Dispose()
            CloozUpdateController = New UpdateController(components)
            UpdateDisplay1.UpdateController = CloozUpdateController
            With CloozUpdateController
                .BypassProxyOnLocal = True
                .ElevationType = UpdateElevationType.SilentInstalls
                .EnableAutoChaining = True
                C1DynamicHelp1.SetHelpTopic(CloozUpdateController, Nothing)
                .ApplicationId = UpdateSettings.CLOOZ_APPLICATION_ID
                .PublicKeyToken = "<RSAKeyValue><Modulus>kqvR23TxwDemP83bJr25QzdoBY2gKlb+V0viL5ZYvUS7o0pmpwCUhj478t/o0DrbdbAg5QCaQ/qMqCz/+w5Gf/MehXC+rSaNF4QJOJC79M/0lBI/FPlLYmFdwZ4qj2CTP6/awsNKtR8kdRT54ANgjMZX+ylPnFTD1uP9tUncXIc=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"
                .UpdateLocation = "http://updates.example/updates3"
                .UseHostAssemblyVersion = True
            End With

            vtMain.CellWidgetCreator = AddressOf CloozCellWidgetCreator
            Me.Menu = mnuMain
            filterToolStripStatusLabel.Visible = False

            'Set default main window size to 3/4 of the screen height and 7/8 of its width
            Me.Height = CInt((Screen.PrimaryScreen.Bounds.Height * 3) / 4)
            Me.Width = CInt((Screen.PrimaryScreen.Bounds.Width * 7) / 8)

            'Get program settings for user
            ghtSettings = SettingsGet()

            'get user name
            If CBool(CBool(ghtSettings.Item("Use previous User Name")) And (ghtSettings.Item("User Name") <> "")) Then
                ' The stored name is reused only when the "Use previous User Name" flag is true
                ' and a non-empty name is saved; otherwise the input dialog below asks for one.
                gstrUserName = CStr(ghtSettings.Item("User Name"))
            Else

                Dim fInput As New frmInput
                ' The same fInput instance is shown again until its text box is non-empty; each
                ' empty entry shows an error and saves the settings before the dialog reopens.
                Do
                    fInput.Text = "Please enter user name"
                    fInput.ShowDialog()

                    If fInput.txtValue.Text = "" Then
                        MsgBox("User Name can not be empty. Please enter valid User Name.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "User Name")
                    Else
                        Exit Do
                    End If

                    SettingsSave(ghtSettings)
                Loop

                gstrUserName = fInput.txtValue.Text
                ' Storing the entered name lets a later start skip the dialog when the reuse flag
                ' is set.
                ghtSettings.Item("User Name") = gstrUserName
            End If
            SettingsSave(ghtSettings)

            ' Settings are read back through SettingsGet right after saving, so the later steps
            ' use what SettingsGet returns rather than the in-memory edits.
            ghtSettings = SettingsGet()

            gblnIsLegacyPresent = IsLegacyPresent()

            ' Every argument ending in ".cdb" replaces strCommands, and one that names a missing
            ' file, or whose check throws, clears it. For example, with arguments "a.cdb b.cdb"
            ' where only a.cdb exists, strCommands ends up empty. EndsWith is case-sensitive here,
            ' so ".CDB" is not matched.
            strCommands = ""
            'Find out if the user wants to open a db the second time.
            For Each strArg In Environment.GetCommandLineArgs()
                If strArg.EndsWith(".cdb") Then
                    strCommands = strArg
                    Try
                        If File.Exists(strCommands) = False Then
                            strCommands = ""
                        End If
                    Catch ex
                        strCommands = ""
                    End Try

                End If
            Next

            ' The MRU count is read before ReloadMRUList, which also reads it again itself.
            mMaxNumMRUs = CInt(ghtSettings.Item("MAX number of MRUs"))
            Call ReloadMRUList()

            'Check Expired License flag
            If Not gblnExpiredLicense Then
                ' Open order: with no usable command-line file and "Use previous DB" true, the
                ' first MRU path opens if it exists, and otherwise the chooser is shown; a
                ' command-line file opens directly; in all other cases the chooser runs. With an
                ' expired license none of these run and the working controls are disabled.
                If strCommands = "" And CBool(ghtSettings.Item("Use previous DB")) = True Then
                    If ghtSettings.Item("Previous DB Path1").ToString.Length > 0 And System.IO.File.Exists(ghtSettings.Item("Previous DB Path1").ToString) Then
                        Call SelectDatabase("", CStr(ghtSettings.Item("Previous DB Path1")), frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
                    Else
                        Call SelectOpenAction()
                    End If
                ElseIf strCommands <> "" Then
                    'this is the normal way to select a database after the first time
                    Call SelectDatabase("", strCommands, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
                Else
                    Call SelectOpenAction()
                End If
            Else
                'if expired license
                Call CloozEnable(False)
                Me.Text = "Clooz"
                Me.Cursor = Cursors.Default
            End If

            ' An "APP Updates" value of "0" hides the update display and shows a 150-pixel panel,
            ' "1" lets it start on its own, and any other value leaves the display as designed.
            ' When updates are not allowed, the display is also disabled, and the check-updates
            ' menu item stays visible but disabled.
            If gblnAllowUpdates = True Then
                If ghtSettings("APP Updates") = "0" Then
                    UpdateDisplay1.AutoStart = False
                    UpdateDisplay1.Visible = False
                    panelUpdate.Visible = True
                    panelUpdate.Width = 150
                ElseIf ghtSettings("APP Updates") = "1" Then
                    UpdateDisplay1.AutoStart = True
                End If
            Else
                UpdateDisplay1.AutoStart = False
                UpdateDisplay1.Enabled = False
                UpdateDisplay1.Visible = False
                panelUpdate.Visible = True
                panelUpdate.Width = 150
                menuitemCheckUpdates.Enabled = False
                menuitemCheckUpdates.Visible = True
            End If

        Catch ex
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name + _
                vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any failure in the startup block drops the database handles and disables the working
            ' controls, so the form opens empty instead of half-loaded.
            ResetMain()
        End Try

        'When a new database is ""selected"", (aka DatabaseLoadDone), these lines also run so that the 
        'Data is displayed on the main form's screen.
        Try
            ' grdMain.Enabled is used as the sign that a database is loaded, because CloozEnable
            ' switches it together with the other controls. Only then is the current database
            ' moved to the top of the MRU list and the settings saved.
            If grdMain.Enabled Then

                RefreshLastUsedDB()
                'update mru
                'save settings since they were changed
                SettingsSave(ghtSettings)
            Else
                ReloadMRUList()
            End If

            'make sure a progress bar is not on the screen  
            ' mfrmSplash is a global variable
            If Not mfrmProgressBar Is Nothing Then
                ' The progress bar and splash forms may still be open after a database load or a
                ' failed startup, so each is closed if it exists.
                mfrmProgressBar.Close()
            End If
            If Not mfrmSplash Is Nothing Then
                mfrmSplash.Close()
            End If

            'get display info
            mnuHelp_Serial.Visible = gblnShowEnterSerial
            mnuHelp_Reg.Visible = gblnShowRegistration
            mnuHelp_License.Visible = gblnShowLicense

            'Restore the position and size of the form.
            Call SetFormDisplay()
            ' "TREE" shows the virtual tree and "GRID" shows the grid; any other value leaves both
            ' controls as they are. The button text and image name the view the user would switch
            ' to.
            If ghtSettings("Show tree as default") = "TREE" Then
                GridToolStrip.DisplayModeButton.Text = "Show Grid"
                GridToolStrip.DisplayModeButton.Image = My.Resources.view_details16
                vtMain.Visible = True
                grdMain.Visible = False

            ElseIf ghtSettings("Show tree as default") = "GRID" Then

                GridToolStrip.DisplayModeButton.Text = "Show Composite"
                GridToolStrip.DisplayModeButton.Image = My.Resources.tree16
                vtMain.Visible = False
                grdMain.Visible = True
            End If

            'Restore the display of the BarExplorer
            Call SetExplorerVisibility()
            GridToolStrip.SetFocus()
        Catch ex
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name +
                vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


        ' This runs after both Try blocks, so the registration check happens whenever "APP
        ' Updates" is "1", whether or not a database opened.
        If ghtSettings("APP Updates") = "1" Then
            DoRegistrationCheck()

        End If
    End Sub

    ''' <summary>
    ''' Set as vtMain's cell widget factory during load, so each cell the tree draws gets a new
    ''' CloozCellWidget bound to its row and column.
    ''' </summary>
    Public Function CloozCellWidgetCreator(ByVal arowWidget As RowWidget, ByVal acolumn As Column) As CellWidget

        Dim acellWidget As CellWidget = New CloozCellWidget(arowWidget, acolumn)
        Return acellWidget
        'Store any additional information you need in the cell widget
    End Function

    ''' <summary>
    ''' Restores the window from the four saved bounds keys and the saved state. If the "Main Window
    ''' Form Y" key is missing or empty, no layout was stored and the window is maximized instead.
    ''' Only X is checked against the screen: a saved X of 5000 on a screen whose bounds are 0,0 to
    ''' 1920 wide moves both X and Y to that screen's top-left corner, while the saved width and
    ''' height are kept.
    ''' </summary>
    Private Sub SetFormDisplay()
        Dim FWidth As Integer
        Dim FHeight As Integer
        Dim FXCoordinate As Integer
        Dim FYCoordinate As Integer
        Dim Rslt As Rectangle
        Dim fp As New System.Drawing.Point()
        Dim WinState As Integer
        Dim ex As System.Exception

        If Not ghtSettings.ContainsKey("Main Window Form Y") Then
            Me.WindowState = FormWindowState.Maximized
            Exit Sub
        End If

        If ghtSettings.Item("Main Window Form Y") = "" Then
            Me.WindowState = FormWindowState.Maximized
            Exit Sub
        End If

        Try
            FXCoordinate = CInt(ghtSettings.Item("Main Window Form X"))
            FYCoordinate = CInt(ghtSettings.Item("Main Window Form Y"))
            FWidth = CInt(ghtSettings.Item("Main Window Form Width"))
            FHeight = CInt(ghtSettings.Item("Main Window Form Height"))

            fp.X = FXCoordinate
            fp.Y = FYCoordinate
            Rslt = Screen.GetBounds(fp)

            If FXCoordinate > (Rslt.X + Rslt.Width) Then
                FXCoordinate = CInt(Rslt.X)
                FYCoordinate = CInt(Rslt.Y)

            End If

            Me.SetBounds(FXCoordinate, FYCoordinate, FWidth, FHeight)

            ' The state is stored as the integer value of FormWindowState (0 Normal, 1 Minimized,
            ' 2 Maximized); SaveFormDisplay never writes 1.
            WinState = CInt(ghtSettings.Item("Main Window Form state"))

            Me.WindowState = CType(WinState, FormWindowState)

        Catch ex
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name +
                            vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written until the "Main Window Form Y" key exists, so this only updates a layout
    ''' that is already stored. A minimized window is saved as Normal so the next start never opens
    ''' minimized.
    ''' </summary>
    Private Sub SaveFormDisplay()
        Dim ex As System.Exception

        If Not ghtSettings.ContainsKey("Main Window Form Y") Then Exit Sub

        Try
            ghtSettings.Item("Main Window Form state") = CInt(If(Me.WindowState = FormWindowState.Minimized, FormWindowState.Normal, Me.WindowState)).ToString
            If Me.WindowState = FormWindowState.Normal Then

                ' In the Normal state the live bounds are the restore size, so they are saved
                ' directly.
                ghtSettings.Item("Main Window Form Width") = Me.DesktopBounds.Width.ToString
                ghtSettings.Item("Main Window Form Height") = Me.DesktopBounds.Height.ToString
                ghtSettings.Item("Main Window Form X") = Me.Location.X.ToString
                ghtSettings.Item("Main Window Form Y") = Me.Location.Y.ToString

            Else

                ' For a maximized window RestoreBounds gives its normal size and position, so
                ' restoring later un-maximizes to the size the user last had.
                ghtSettings.Item("Main Window Form Width") = Me.RestoreBounds.Width.ToString
                ghtSettings.Item("Main Window Form Height") = Me.RestoreBounds.Height.ToString
                ghtSettings.Item("Main Window Form X") = Me.RestoreBounds.X.ToString
                ghtSettings.Item("Main Window Form Y") = Me.RestoreBounds.Y.ToString

            End If

        Catch ex
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name +
                            vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    ''' <summary>
    ''' Each census group's visibility follows its boolean setting, read under the key names exactly
    ''' as written here.
    ''' </summary>
    Private Sub SetExplorerVisibility()

        expBar.Groups(EXP_GROUP_KEY_CAN_CENSUSES).Visible = CBool(ghtSettings("Canadian Census"))
        expBar.Groups(EXP_GROUP_KEY_GR_CENSUSES).Visible = CBool(ghtSettings("German Census"))
        expBar.Groups(EXP_GROUP_KEY_IR_CENSUSES).Visible = CBool(ghtSettings("Irish Census"))
        expBar.Groups(EXP_GROUP_KEY_NRW_CENSUSES).Visible = CBool(ghtSettings("Nrowegian Census"))
        expBar.Groups(EXP_GROUP_KEY_FR_CENSUSES).Visible = CBool(ghtSettings("French Census"))
        expBar.Groups(EXP_GROUP_KEY_UK_CENSUSES).Visible = CBool(ghtSettings("UK Census"))
        expBar.Groups(EXP_GROUP_KEY_US_CENSUSES).Visible = CBool(ghtSettings("US Census"))

    End Sub

    ''' <summary>
    ''' Replaces both data access objects with new ones, clears the database names and the tree view
    ''' data, unbinds the grid and disables the working controls, leaving no database selected.
    ''' </summary>
    Private Sub ResetMain()

        gclsDAClooz = New COLEDBDataAccess
        gclsDALegacy = New COLEDBDataAccess
        gbTreeDataView = Nothing
        gstrCloozDBName = ""
        gstrLegacyDBName = ""
        gblnIsLegacyInUse = False

        grdMain.DataSource = Nothing

        primaryfileToolStripStatusLabel.Text = ""

        Call CloozEnable(False)

    End Sub

    ''' <summary>
    ''' First clears the slots above the MRU limit. Then, unless the current database is already
    ''' first, it shifts entries down and puts it in slot 1. Index 0 of strSaveName is a
    ''' placeholder, so index n names slot n. With limit 3, slots A,B,C and current D, the result is
    ''' D,A,B. If the current database is B, slot 3 is skipped because B is found in slot 2, giving
    ''' B,A,C without a duplicate.
    ''' </summary>
    Private Sub RefreshLastUsedDB()

        mMaxNumMRUs = CInt(ghtSettings("MAX number of MRUs"))

        Dim strSaveName() As String = New String() _
            {"", "Previous DB Path1", "Previous DB Path2", "Previous DB Path3", _
             "Previous DB Path4", "Previous DB Path5", "Previous DB Path6", "Previous DB Path7", _
             "Previous DB Path8", "Previous DB Path9", "Previous DB Path10"}

        ' A limit of 10 clears nothing, and a limit of 0 clears every slot.
        For index = (mMaxNumMRUs + 1) To 10
            ghtSettings(strSaveName(index)) = ""
        Next

        'Add the current database to the mru list in settings unless the mru is zero
        If mMaxNumMRUs > 0 Then
            If ghtSettings("Previous DB Path1") <> gstrCloozDBName Then

                If mMaxNumMRUs > 1 Then
                    For orderIndex = mMaxNumMRUs To 2 Step -1
                        Dim blnDoIt As Boolean = True
                        ' Scans the slots above orderIndex for the current database. If it is
                        ' found, the shift into orderIndex is skipped, so the slot below it is not
                        ' duplicated and later entries stay where they are.
                        For index = 2 To (orderIndex - 1)
                            If ghtSettings(strSaveName(index)) = gstrCloozDBName Then
                                blnDoIt = False
                            End If
                        Next
                        If blnDoIt Then
                            ghtSettings(strSaveName(orderIndex)) = ghtSettings(strSaveName(orderIndex - 1))
                        End If
                    Next
                End If

                ghtSettings("Previous DB Path1") = gstrCloozDBName
            End If
        End If

        Call ReloadMRUList()


    End Sub

    ''' <summary>
    ''' All ten menu items are hidden and emptied first. Slot n is then shown only when n is within
    ''' the MRU limit and its saved path is non-empty, so a lower limit hides entries that are still
    ''' stored.
    ''' </summary>
    Friend Sub ReloadMRUList()

        mMaxNumMRUs = CInt(ghtSettings("MAX number of MRUs"))

        mnuMRU1.Text = ""
        mnuMRU1.Visible = False
        mnuMRU2.Text = ""
        mnuMRU2.Visible = False
        mnuMRU3.Text = ""
        mnuMRU3.Visible = False
        mnuMRU4.Text = ""
        mnuMRU4.Visible = False
        mnuMRU5.Text = ""
        mnuMRU5.Visible = False
        mnuMRU6.Text = ""
        mnuMRU6.Visible = False
        mnuMRU7.Text = ""
        mnuMRU7.Visible = False
        mnuMRU8.Text = ""
        mnuMRU8.Visible = False
        mnuMRU9.Text = ""
        mnuMRU9.Visible = False
        mnuMRU10.Text = ""
        mnuMRU10.Visible = False
        If mMaxNumMRUs >= 1 Then
            If ghtSettings("Previous DB Path1") <> "" Then
                mnuMRU1.Text = CStr(ghtSettings("Previous DB Path1"))
                mnuMRU1.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 2 Then
            If ghtSettings("Previous DB Path2") <> "" Then
                mnuMRU2.Text = CStr(ghtSettings("Previous DB Path2"))
                mnuMRU2.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 3 Then
            If ghtSettings("Previous DB Path3") <> "" Then
                mnuMRU3.Text = CStr(ghtSettings("Previous DB Path3"))
                mnuMRU3.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 4 Then
            If ghtSettings("Previous DB Path4") <> "" Then
                mnuMRU4.Text = CStr(ghtSettings("Previous DB Path4"))
                mnuMRU4.Visible = True
            End If
        End If

        If mMaxNumMRUs >= 5 Then
            If ghtSettings("Previous DB Path5") <> "" Then
                mnuMRU5.Text = CStr(ghtSettings("Previous DB Path5"))
                mnuMRU5.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 6 Then
            If ghtSettings("Previous DB Path6") <> "" Then
                mnuMRU6.Text = CStr(ghtSettings("Previous DB Path6"))
                mnuMRU6.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 7 Then
            If ghtSettings("Previous DB Path7") <> "" Then
                mnuMRU7.Text = CStr(ghtSettings("Previous DB Path7"))
                mnuMRU7.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 8 Then
            If ghtSettings("Previous DB Path8") <> "" Then
                mnuMRU8.Text = CStr(ghtSettings("Previous DB Path8"))
                mnuMRU8.Visible = True
            End If
        End If
        If mMaxNumMRUs >= 9 Then
            If ghtSettings("Previous DB Path9") <> "" Then
                mnuMRU9.Text = CStr(ghtSettings("Previous DB Path9"))
                mnuMRU9.Visible = True
            End If
        End If
        If mMaxNumMRUs = 10 Then
            If ghtSettings("Previous DB Path10") <> "" Then
                mnuMRU10.Text = CStr(ghtSettings("Previous DB Path10"))
                mnuMRU10.Visible = True
            End If
        End If
    End Sub

    'sets form components to be Enable/Disable from other parts of the code
    ' since all objects get to the same place.
    Private Sub CloozEnable(ByVal Value As Boolean)
        ' Only these controls change state; other menu items keep theirs. grdMain.Enabled is also
        ' read by frmMain_Load as the sign that a database is loaded.
        grdMain.Enabled = Value
        expBar.Enabled = Value

        mnuEdit.Enabled = Value
        mnuClooz.Enabled = Value
        mnuReport.Enabled = Value
        mnuSearch.Enabled = Value
        mnuFile_Transfer.Enabled = Value
        GridToolStrip.Enabled = Value
        mnuRegenAltSurnames.Enabled = Value
        mnuMediaTool.Enabled = Value

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any pending registration check is aborted first. A close request that arrives while
        ' bShutDownInProgress is set is cancelled, so this handler calls ApplicationClose at most
        ' once. When mbUpdateStarted is set, the form closes without calling ApplicationClose.
        Try
            'prevent the app closing from  registration failure while other processing is going on.
            If mAPIClient IsNot Nothing Then
                mAPIClient.AbortRegCheck()
            End If
            'is application shutdown in in process
            If bShutDownInProgress = True Then
                'don't try to shut it down again
                e.Cancel = True
                Exit Sub
            Else
                'mark the fact that application shutdown in in process
                bShutDownInProgress = True
            End If

            'close the application if not in process of updating
            If Not mbUpdateStarted Then
                Call ApplicationClose(True)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name + vbCrLf + "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region

End Class
