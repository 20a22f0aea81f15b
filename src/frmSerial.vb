''' <summary>
''' Dialog for typing a serial number, which it checks with ValidateRegCode. It hides itself instead
''' of closing, so the caller can still read ISClosedOK and SerialNumber afterwards. OK accepts a
''' valid serial unless it is a trial serial past gblnDemoExpireDate, then stores it in gblnSerial
''' and saves it to settings; each rejection, and Cancel, leaves ISClosedOK False and SerialNumber
''' empty.
''' </summary>
Public Class frmSerial

    Public ISClosedOK As Boolean = False
    Public SerialNumber As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ISClosedOK = False
        SerialNumber = ""

        ' Cancel keeps the serial already in gblnSerial only if it still validates, so later
        ' checks never see a rejected one.
        If Not ValidateRegCode(gblnSerial) Then
            gblnSerial = String.Empty
        End If
        Me.Hide()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            ' Trimmed and upper-cased, so the "D" trial prefix matches either case and the saved
            ' form is always uppercase.
            SerialNumber = txtA.Text.Trim.ToUpper

            If ValidateRegCode(SerialNumber) Then
                If SerialNumber.StartsWith("D") Then
                    ' Same trial rule as CheckSerial: a "D" serial is refused once the current
                    ' time passes gblnDemoExpireDate.
                    If Now > gblnDemoExpireDate Then
                        System.Windows.Forms.MessageBox.Show("The trial serial number has expired.", "Invalid Serial Number", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        SerialNumber = ""
                        gblnSerial = ""
                        ISClosedOK = False
                        Exit Sub
                    End If
                End If
                gblnSerial = SerialNumber.Trim
                ' Saved under the key CheckSerial reads on the next start.
                ghtSettings("Serial Number") = SerialNumber
                SettingsSave(ghtSettings)
                If Not SerialNumber.StartsWith("D") Then
                    gblnShowLicense = True
                End If
                ISClosedOK = True
                Me.Hide()
            Else
                System.Windows.Forms.MessageBox.Show("Serial Number is invalid. Please try again.", "Invalid Serial Number", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                gblnSerial = ""
                SerialNumber = ""
                ISClosedOK = False
                Exit Sub
            End If

        Catch Ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & Ex.TargetSite.ReflectedType.Name & "." & Ex.TargetSite.Name & vbCrLf & "Description: " & Ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA.LostFocus
        On Error Resume Next
        sender.Text = sender.Text.ToUpper
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        DisplayImage("http://www.product-site.example/register/register.htm")
        ' Marks the product registered, but CheckRegistration honours this setting only when
        ' gblnSerialMode is Valid.
        ghtSettings("Registered") = "True"
        SettingsSave(ghtSettings)
    End Sub

End Class
