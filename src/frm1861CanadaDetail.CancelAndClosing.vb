#Region "Imports"
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing
Imports Devart.Data.SQLite


#End Region

Partial Public Class frm1861CanadaDetail
    Inherits System.Windows.Forms.Form

#Region "Event Procedures"

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag stops the Closing handler from offering to save what the user chose to
        ' discard.
        mblnValueChange = False
        Me.Close()
    End Sub 'btnCancel_Click

    Private Sub frm1861CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim objCensus As CBLCensus, lngRecsAffected As Int32
        Try

            'parent form will perform any required census updates all we need to ensure here is that data
            'has been saved before closing
            If mblnValueChange AndAlso _
                   MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                mudtCANCensusDetail = FormDataGet()

                If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then
                    objCensus = New CBLCensus
                    lngRecsAffected = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1861Census, mudtCANCensusDetail)
                End If
                ' Marking the close as OK also makes the blank-name check below apply to an entry
                ' offered for saving here.
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If

            'final check - avoid accidental blank entries even if we only get here when form is cancelled!
            'we will only do this check if the form is closing with result = OK
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancelling keeps the form open for the missing name, and the combo popup handler
                ' below stays attached.
                e.Cancel = True
            End If

            ' The popup handler is detached only when the form really closes.
            If e.Cancel = False Then
                'remove combo popup window from application event list
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch excep As Exception
            ' An error is reported here and the close is cancelled, so the form stays open with
            ' its entries.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & excep.TargetSite.ReflectedType.Name & "." _
                & excep.TargetSite.Name & ControlChars.CrLf & "Description: " _
                & excep.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True

        End Try

    End Sub '1861CanadaDetail_Closing
#End Region

End Class
