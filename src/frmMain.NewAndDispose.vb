Imports System.Data.OleDb
Imports System.ComponentModel
Imports CBLinksDLL.CBLDB
Imports CBLinksDLL
Imports CBLinksDLL.CBLCommon
Imports CBLinksDLL.SortOrder
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Kjs.AppLife.Update.Controller
Imports Kjs.AppLife.Update.Controller.Updater

Imports Clooz.ClassActivation


Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    Public dsMain As New DataSet
    Private FirstLoadLayout As Boolean = True
    Private bShutDownInProgress As Boolean = False

    Private mManualUpdateCheck As Boolean = False
    ''' <summary>
    ''' Starts at the Browse view type, so there is a defined previous grid type before any view
    ''' switch.
    ''' </summary>
    Private mPrevGridType As CBLCommon.enmViewTypes = CBLCommon.enmViewTypes.Browse
    Private mTreeSortChange As Boolean = False
    Private mPanelUpdateWidth As Integer = 0  '8/16/2010
    Private mbUpdatePopupOpen As Boolean = False  '9/8/2010
    Private mbUpdateStarted As Boolean = False  '9/9/2010
    ''' <summary>
    ''' Four recent-file menu items are declared below (mnuMRU1 to mnuMRU4), the same count as this
    ''' limit.
    ''' </summary>
    Private mMaxNumMRUs As Integer = 4  '4/2/2011 Could be more than four in the future.
    ''' <summary>
    ''' The page counter starts at 1, not 0.
    ''' </summary>
    Private mExpWarningPage As Integer = 1
    Private mExpWarningMessage As String = ""

    '  Created 11/11/2010
    '  These variables are set in CBLReports.vb on the Reports form, but used here to provide values to the Detail form's reports.
    Dim mhtSelectedID As New Hashtable

    ''' <summary>
    ''' Creates the main window. The wait cursor is set before InitializeComponent so it already
    ''' shows while the designer builds the menus, grids and explorer bar.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Show "Wait" cursor
        Me.Cursor = Cursors.WaitCursor

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only release the designer's component container on an explicit Dispose. During
        ' finalization other managed objects may already be gone, so they must not be touched
        ' then.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always call the base class, even when disposing is False. The base call releases the
        ' window handle and the child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'added 1/14/08...
    'added 12/29/07...

End Class
