' Handles the form's Closing event: when mblnValueChange is set, it asks whether to save and, on
' Yes, reads the form through FormDataGet into mudtCANCensusDetail and passes it to
' CBLCensus.CensusUpdate as a 1901 building census. If the close is still going ahead, it calls
' MComboFly.AddHandlerToComboEditBox with False. Any exception cancels the close and shows the
' error.
Partial Public Class frm1901BldgCanadaDetail
    Inherits System.Windows.Forms.Form


    Private Sub frm1901BldgCanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            '********************************************
            'Prompt user to save changes, if any.

            If mblnValueChange = True Then
                Dim strPromptMsg, strPromptTitle As String

                '--Let user to decide whether to save the form data.
                strPromptMsg = _
                    "You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?"
                strPromptTitle = "Attention!"
                ' Answering No discards the changes; the close is cancelled only when an error occurs.
                If MsgBox(strPromptMsg, MsgBoxStyle.YesNo, strPromptTitle) = MsgBoxResult.Yes Then
                    mudtCANCensusDetail = FormDataGet()

                    With New CBLCensus
                        .CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, mudtCANCensusDetail)
                        ' This line is reached only if CensusUpdate returns without throwing, so
                        ' the caller sees OK only after the save has run.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End With
                End If
            End If

            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)

            End If
        Catch ex As Exception
            ' Cancelling keeps the form open after a failed save, so the unsaved values are still
            ' there to retry.
            e.Cancel = True
            MsgBox("Project Name: " & PRODUCTNAME & "." & vbCrLf & _
                     "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                     "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


End Class
