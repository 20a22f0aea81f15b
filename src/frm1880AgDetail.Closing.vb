#Region "Imports"
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Janus.Windows.EditControls
#End Region

Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Declarations"

    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Implement change checking. If changes have been detected then ask to save.
        Try 'Unhandled exception handler
            'Ask to save any changed information.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf _
                        & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    If mbRequireName And (Me.cboSurname.Text.Trim = System.String.Empty And Me.cboGiven.Text.Trim = System.String.Empty) Then
                        MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        e.Cancel = True
                        Exit Sub
                    End If
                    Me.mudtUSCensusDetail = FormDataGet()
                    Dim objCensus As New CBLCensus()
                    objCensus.CensusUpdate(menmDocType, mudtUSCensusDetail)
                    ' Setting OK here also triggers the name check below, so answering No skips
                    ' that check unless OK was already set.
                    Me.DialogResult = DialogResult.OK 'This closes the child window
                End If
            End If
            'Check that the user has entered a surname or given name. If not do not close the window.
            If Me.DialogResult = DialogResult.OK And mbRequireName And (Me.cboSurname.Text.Trim = System.String.Empty And Me.cboGiven.Text.Trim = System.String.Empty) Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Cancelling leaves the free-form combo handlers attached, since they are removed
                ' only when the close goes ahead. If the user chose Yes, the name was checked
                ' before the record was saved.
                e.Cancel = True
            End If
            'remove the combo free form code if used.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch Ex As Exception
            ' The error is shown and the close is cancelled so unsaved changes are kept.
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                                & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & vbCrLf _
                                & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try 'Unhandled exception handler
    End Sub
#End Region

End Class
