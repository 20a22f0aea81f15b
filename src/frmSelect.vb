''' <summary>
''' A modal-style picker that asks the user to choose one of three radio options: picture, website
''' or document. OK and Cancel hide the form rather than close it, so the instance and its radio
''' states stay readable. The caller checks IsClosedOK and then the matching Is property. The OK
''' flag is cleared on load and whenever the form becomes visible.
''' </summary>
Public Class frmSelect

    Private mblnIsClosedOK As Boolean
    Private Sub frmSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.radPicture.Checked = True
        Me.radWebsite.Checked = False
        Me.radDocument.Checked = False
        Me.mblnIsClosedOK = False
    End Sub

    ''' <summary>
    ''' Clearing the flag on every show means an earlier OK on this same hidden instance cannot be
    ''' mistaken for a new one.
    ''' </summary>
    Private Sub frmSelect_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            Me.mblnIsClosedOK = False
        End If
    End Sub

    Public ReadOnly Property IsClosedOK() As Boolean
        Get
            Return mblnIsClosedOK
        End Get
    End Property

    Public ReadOnly Property IsPicture() As Boolean
        Get
            Return Me.radPicture.Checked
        End Get
    End Property

    Public ReadOnly Property IsWebsite() As Boolean
        Get
            Return Me.radWebsite.Checked
        End Get
    End Property
    Public ReadOnly Property IsDocument() As Boolean
        Get
            Return Me.radDocument.Checked
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.mblnIsClosedOK = True
        ' Hiding keeps the instance alive so the caller can still query the radio-backed
        ' properties.
        Me.Hide()

    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.mblnIsClosedOK = False
        Me.Hide()
    End Sub

End Class
