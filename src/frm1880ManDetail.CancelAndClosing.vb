' Handles leaving the detail form, whether through any of the eight Cancel buttons or any other
' kind of close. The Closing handler reads the shared mblnValueChange flag and offers to save both
' census detail records through CBLCensus. It then checks that the required name fields are filled
' before letting the form close. The Cancel buttons clear that flag first, so closing through them
' skips the save prompt.
Option Strict Off
Option Explicit On 

Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.UI.StatusBar
Imports Infralution.Controls.VirtualTree

Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------
    '  Declare member variables for the corresponding form 
    '-------------------------------------------------
    '-------------------------------------------------
    '  Declarations for a form opened in Add mode
    '-------------------------------------------------
    '-------------------------------------------------
    '  Declartations required during form operation
    '-------------------------------------------------

    '-------------------------------------------------
    '  Declare data structures specific for the form
    '-------------------------------------------------

    '========================================================================================
    '   Form specific:
    '========================================================================================
    '
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel1.Click, _
    btnCancel7.Click, btnCancel6.Click, btnCancel5.Click, btnCancel4.Click, btnCancel3.Click, btnCancel2.Click, _
    btnCancel8.Click
        ' Clearing the flag before Close means frm_Closing sees no pending change and does not ask
        ' to save.
        mblnValueChange = False
        Me.Close()
    End Sub

    '========================================================================================
    '   Validate:
    '========================================================================================
    '
    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim objCensusRecord As CBLCensus
        Dim lngRetVal As Integer
        Dim blnSaving As Boolean = False

        Try
            If mblnValueChange = True Then              '   the value of the field have been changed
                If MsgBox("You have got unsaved data in the form." + vbCrLf + _
                    "Would you like to save data?" _
                    , MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    ' Both structures are read from the form before saving; the E record is then
                    ' written under menmDocType1 and the F record under menmDocType2, in that
                    ' order.
                    mudtUSCensusDetail_E = FormDataGetE()
                    mudtUSCensusDetail_F = FormDataGetF()

                    objCensusRecord = New CBLCensus

                    ' If a name is required but both surname and given name are blank, nothing is
                    ' saved here; DialogResult still becomes OK, so the check below warns and
                    ' keeps the form open.
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And _
                        cboGiven.Text.Trim = String.Empty) Then
                        ' The flag is set only around the two updates, so an exception thrown
                        ' while saving cancels the close in the Catch block.
                        blnSaving = True
                        lngRetVal = objCensusRecord.CensusUpdate(menmDocType1, mudtUSCensusDetail_E)
                        lngRetVal = objCensusRecord.CensusUpdate(menmDocType2, mudtUSCensusDetail_F)
                        blnSaving = False
                    End If

                    ' Setting OK makes the required-field checks below apply to this close.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If

            ' These checks run only when DialogResult is OK, for example after a Yes answer above.
            ' The close is blocked only when both name boxes are empty after trimming.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And _
                mbRequireName = True And cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' This check is separate from the name check, so both warnings can appear in one close
            ' attempt. If the name check passed, the data has already been saved even when the
            ' company name is missing.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And _
                mbRequireCompanyName = True And txtCompany.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' The call runs only when the form is really closing, so a cancelled close leaves the
            ' combo edit box handlers as they were.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            ' Any exception here is reported; a failed save keeps the form open, otherwise the
            ' close goes ahead unless e.Cancel was already set.
            If blnSaving Then e.Cancel = True
            ' Reports the method where the exception was thrown, together with its declaring type.
            MsgBox("Project Name: CLOOZ." + vbCrLf + _
                "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name() + vbCrLf + _
                "Description: " + ex.Message(), MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

End Class
