''' <summary>
''' Collects one alternate ID string through a modal dialog. Load caps the text box at 50 characters
''' and resets AlternateID to empty, which discards any value set before showing. OK copies the box
''' text into AlternateID, while Cancel leaves it empty.
''' </summary>
Public Class frmAltIDEdit

#Region "Properties"

    Private _altID As String

    Public Property AlternateID() As String
        Get
            Return _altID
        End Get
        Set(ByVal value As String)
            _altID = value
        End Set
    End Property

#End Region

    Private Sub frmAltIDEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        altIDEditBox.MaxLength = 50
        _altID = ""
        altIDEditBox.Text = _altID
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        _altID = altIDEditBox.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
