''' <summary>
''' A dialog that records the ID type for a reference file and for a target file, then lets the user
''' choose the file to sync and confirm. The Go button works in two steps: the first click shows
''' OpenDlg and stores the chosen path, and the second closes the form with OK. Filename, RefIDType
''' and TargetIDType stay in public fields once the form closes. OpenDlg must be set before Go is
''' clicked.
''' </summary>
Public Class frmSyncTransfer
    Public Filename As String
    Public RefIDType As MCommon.eIDType = MCommon.eIDType.RIN
    Public TargetIDType As MCommon.eIDType = MCommon.eIDType.RIN
    Public OpenDlg As OpenFileDialog

    Private Sub frmSyncTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.comboRefFileIDtype.SelectedIndex = 0
        Me.comboTargetFileIDtype.SelectedIndex = 0
        ' A reference path ending in "pjc" locks its ID type at the first entry.
        If Me.labelRefFilePath.Text.ToLower.EndsWith("pjc") Then
            Me.comboRefFileIDtype.Enabled = False
        End If
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Combo item Values 1 to 4 map to RIN, UserRef, AFN and FSID, and any other value maps to
        ' None. Both combos are read again on every click, so a change made between the two clicks
        ' still counts.
        Select Case CInt(Me.comboRefFileIDtype.SelectedItem.Value)
            Case 1
                RefIDType = MCommon.eIDType.RIN
            Case 2
                RefIDType = MCommon.eIDType.UserRef
            Case 3
                RefIDType = MCommon.eIDType.AFN
            Case 4
                RefIDType = MCommon.eIDType.FSID
            Case Else
                ' Nothing selected.
                RefIDType = MCommon.eIDType.None
        End Select
        Select Case CInt(Me.comboTargetFileIDtype.SelectedItem.Value)
            Case 1
                TargetIDType = MCommon.eIDType.RIN
            Case 2
                TargetIDType = MCommon.eIDType.UserRef
            Case 3
                TargetIDType = MCommon.eIDType.AFN
            Case 4
                TargetIDType = MCommon.eIDType.FSID
            Case Else
                ' Nothing selected.
                TargetIDType = MCommon.eIDType.None
        End Select
        ' The button caption doubles as the step flag, so changing either caption string breaks
        ' the second step.
        If Me.btnGo.Text = "Select File" Then
            ' Prompt for file to synch
            If Me.OpenDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                ' Cancelling the file prompt clears Filename and ends the whole dialog, not just
                ' this step.
                Filename = ""
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            Filename = Me.OpenDlg.FileName
            Me.btnGo.Text = "Perform Transfer"
            Me.labelSyncFilePath.Text = Filename
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
