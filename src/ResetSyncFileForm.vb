Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Edits the location and name of a linked external file (External File Links, Reset file
''' location/name). The caller fills FilePathTextBox with the stored path and, on OK, saves the
''' edited path through cDB_Sync.SyncFileManage.
''' </summary>
Public Class ResetSyncFileForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the file in its new place, starting in the stored file's folder and offering files of
    ''' the same kind first.
    ''' </summary>
    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        Dim dlgFile As New OpenFileDialog
        Dim strPath As String = FilePathTextBox.Text.Trim
        Dim strExt As String = ""
        Dim strFolder As String = ""
        Try
            strExt = Path.GetExtension(strPath)
            strFolder = Path.GetDirectoryName(strPath)
        Catch ex As ArgumentException
        End Try
        dlgFile.Title = "Select the new location of the linked file"
        If strExt <> "" Then
            dlgFile.Filter = String.Format("Linked file (*{0})|*{0}|All files (*.*)|*.*", strExt)
        Else
            dlgFile.Filter = "All files (*.*)|*.*"
        End If
        If strFolder <> "" AndAlso Directory.Exists(strFolder) Then dlgFile.InitialDirectory = strFolder
        dlgFile.FileName = Path.GetFileName(strPath)
        If dlgFile.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            FilePathTextBox.Text = dlgFile.FileName
        End If
    End Sub

End Class
