''' <summary>
''' A startup dialog that turns the checked radio button into an OpenActionEnum value when OK is
''' pressed, then closes. Before showing it, the caller sets LastisAvailable. The Shown handler
''' reads that flag to decide whether to preselect the last-used option or the open-existing option.
''' After closing, the caller reads IsClosedOK and OpenAction.
''' </summary>
Public Class frmSelectOpenAction

    ''' <summary>
    ''' Read only in the Shown handler, so it must be set before the form is shown to have any
    ''' effect.
    ''' </summary>
    Private lastAvailable As Boolean = False
    Public Property LastisAvailable() As Boolean
        Get
            Return Me.lastAvailable
        End Get
        Set(ByVal Value As Boolean)
            Me.lastAvailable = Value
        End Set
    End Property
    Enum OpenActionEnum
        OpenNew = 1
        OpenExisting = 2
        OpenLast = 3
        Import = 4
        Sync = 5
        ExitApplication = 6
    End Enum
    ''' <summary>
    ''' Stays OpenNew if OK is pressed with none of the four handled buttons checked.
    ''' </summary>
    Dim menmOpenAction As OpenActionEnum = OpenActionEnum.OpenNew
    Public ReadOnly Property OpenAction() As OpenActionEnum
        Get
            Return Me.menmOpenAction
        End Get
    End Property

    Private mblnIsClosedOK As Boolean
    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    Private Sub frmSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.mblnIsClosedOK = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only OpenNew, OpenLast, OpenExisting and ExitApplication are ever assigned here; Import
        ' and Sync never are.
        If Me.radNew.Checked Then
            Me.menmOpenAction = OpenActionEnum.OpenNew
        ElseIf Me.radLastUsed.Checked Then
            Me.menmOpenAction = OpenActionEnum.OpenLast
        ElseIf Me.radOpen.Checked Then
            Me.menmOpenAction = OpenActionEnum.OpenExisting
        ElseIf Me.radExit.Checked Then
            Me.menmOpenAction = OpenActionEnum.ExitApplication
        End If
        Me.mblnIsClosedOK = True
        Me.Close()
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.mblnIsClosedOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' When no last item is available, disabling radLastUsed and moving the check to radOpen keeps
    ''' the preselected choice on an enabled option.
    ''' </summary>
    Private Sub frmSelectOpenAction_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Me.lastAvailable Then
            Me.radLastUsed.Enabled = True
            Me.radLastUsed.Checked = True
            Me.radLastUsed.Focus()
        Else
            Me.radLastUsed.Enabled = False
            Me.radLastUsed.Checked = False
            Me.radOpen.Checked = True
            Me.radOpen.Focus()
        End If

    End Sub
End Class
