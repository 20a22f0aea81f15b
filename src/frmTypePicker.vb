''' <summary>
''' Asks the user how to handle a type value with no Legacy match: choose an existing Legacy type,
''' add it to Legacy, or take the remaining option. ShowModal loads parallel id and name lists into
''' the combo box and blocks until the dialog is dismissed. On closing, the chosen option becomes
''' Action, which the caller reads along with ExtTypeName and UseForAll.
''' </summary>
Public Class frmTypePicker

    Private _TypeName As String
    Private _TypeValue As String
    Private _Action As Integer
    Private idList As List(Of Integer)
    Private typeList As List(Of String)
    Private dbSync As New cDB_Sync
    Private mExtTypeName As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Both lists must line up by index, because the closing handler reads both at the same
    ''' position; typeList must also be non-empty, or setting SelectedIndex to 0 throws.
    ''' </summary>
    Public Sub ShowModal(ByVal tname As String, ByVal tvalue As String, ByRef aidList As List(Of Integer), ByRef atypeList As List(Of String))
        _TypeName = tname
        _TypeValue = tvalue
        _Action = 0
        idList = aidList
        typeList = atypeList

        MessageLabel.Text = String.Format("The {0} type: '{1}' could not be found in Legacy.", _TypeName, _TypeValue)
        cbox_UseFuture.Text = cbox_UseFuture.Text.Replace("XXX", _TypeValue)

        Me.Text = String.Format("{0} Type Picker", _TypeName)

        For Each item As String In typeList
            comboTypes.Items.Add(item)
        Next

        ' Item 0 starts selected but is refused on close, so the user must move off it.
        comboTypes.SelectedIndex = 0

        ShowDialog()

    End Sub

    ''' <summary>
    ''' Setting DialogResult ends the ShowDialog loop and raises FormClosing, where the choice is
    ''' checked.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub frmTypePicker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If radioUseLegacy.Checked = True Then
            Dim selIndex As Integer = comboTypes.SelectedIndex
            If selIndex < 1 Then
                MessageBox.Show("No Legacy type was selected.", "Incomplete Selection", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cancelling and clearing DialogResult keeps the dialog open for another pick.
                e.Cancel = True
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If
            ' For example, index 2 gives typeList(2) as ExtTypeName and idList(2) as Action.
            mExtTypeName = typeList(selIndex)
            _Action = idList(selIndex)

        ElseIf radioAddLegacy.Checked Then
            MessageBox.Show("Remember to edit the sentences for this event in Legacy.", "Event Type Reminder", MessageBoxButtons.OK, MessageBoxIcon.Information)
            _Action = -1
        Else
            ' Reached when neither of the first two radio buttons is checked.
            _Action = -2
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Public Property TypeName() As String
        Get
            Return _TypeName
        End Get
        Set(ByVal value As String)
            _TypeName = value
        End Set
    End Property

    Public Property TypeValue() As String
        Get
            Return _TypeValue
        End Get
        Set(ByVal value As String)
            _TypeValue = value
        End Set
    End Property

    Public Property Action() As Integer
        Get
            Return _Action
        End Get
        Set(ByVal value As Integer)
            _Action = value
        End Set
    End Property

    Public ReadOnly Property UseForAll() As Boolean
        Get
            Return cbox_UseFuture.Checked
        End Get
    End Property

    Public ReadOnly Property ExtTypeName() As String
        Get
            Return mExtTypeName
        End Get
    End Property

End Class
