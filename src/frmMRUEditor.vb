''' <summary>
''' Lets the user prune the recently used database paths kept in the shared settings table. Loading
''' blanks any slot above the configured maximum and lists each non-empty slot as a checked entry.
''' Closing blanks every slot up to the maximum, writes the still-checked entries back from slot 1
''' without gaps, and then saves the settings.
''' </summary>
Public Class frmMRUEditor

    ''' <summary>
    ''' Index 0 is an unused blank, so slot numbers 1 to 10 index the settings keys directly.
    ''' </summary>
    Private DB_Paths() As String = New String() {"", "Previous DB Path1", "Previous DB Path2", _
                                                 "Previous DB Path3", "Previous DB Path4", _
                                                 "Previous DB Path5", "Previous DB Path6", _
                                                 "Previous DB Path7", "Previous DB Path8", _
                                                 "Previous DB Path9", "Previous DB Path10"}


    Private Sub frmMRUEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim maxMRU As Integer
        Dim newItemIndex As Integer
        maxMRU = MSettings.ghtSettings.Item("MAX number of MRUs")
        ' Slots above the current maximum are emptied so that they are not kept.
        For i = maxMRU + 1 To 10
            MSettings.ghtSettings.Item(DB_Paths(i)) = ""
        Next
        For i = 1 To maxMRU
            If CStr(MSettings.ghtSettings.Item(DB_Paths(i))) <> "" Then
                newItemIndex = chklistBox.Items.Add(MSettings.ghtSettings.Item(DB_Paths(i)))
                chklistBox.SetItemChecked(newItemIndex, True)
            End If
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim i As Integer
        Dim maxMRU As Integer, foo As Integer
        maxMRU = MSettings.ghtSettings.Item("MAX number of MRUs")
        For i = 1 To maxMRU
            MSettings.ghtSettings.Item(DB_Paths(i)) = ""
        Next
        i = 1
        ' For example, if slots 1 to 3 hold A, B and C and B is unchecked, slot 1 gets A, slot 2
        ' gets C and slot 3 stays blank.
        For foo = 0 To chklistBox.CheckedItems.Count - 1
            MSettings.ghtSettings.Item(DB_Paths(i)) = CStr(chklistBox.CheckedItems.Item(foo))
            i = i + 1
        Next
        MSettings.SettingsSave(MSettings.ghtSettings)
        Me.Close()
    End Sub
End Class
