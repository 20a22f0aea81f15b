' Shows the current license state and lets the user renew coverage or enter a new serial number.
' The form reads shared globals for the serial, the expiration dates and the day count, and stores
' settings in ghtSettings. A new serial is validated, saved, and expiration recalculated with
' GetExpirationDate before SetStatusText redraws the labels, so the days count is current when the
' expired check runs. Renew posts the serial to the cart through Internet Explorer, or falls back
' to the default browser.
Imports Clooz
Namespace Global.Fenvalix
Public Class frmLicenseStatus

    Private Sub frmLicenseStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SetStatusText()
    End Sub

    ''' <summary>
    ''' The trial check comes first, so a serial starting with "D" always shows the demo date, even
    ''' if the expiration string starts with "V".
    ''' </summary>
    Private Sub SetStatusText()

        'Set serial number
        lblSerialNo.Text = gblnSerial

        'Set expiration date label and date
        If gblnSerial.StartsWith("D") Then
            Label2.Text = "Current expiration date for trial:"
            lblSNExpDate.Text = gblnDemoExpireDate
        ElseIf gblnExpirationDate.StartsWith("V") Then
            Label2.Text = "Updates and technical support available through: "
            lblSNExpDate.Text = gblnExpirationDate
        Else
            Label2.Text = "Current expiration date for updates and technical support:"
            lblSNExpDate.Text = gblnExpirationDate
        End If

        ' A negative day count means coverage has ended, so the dates are hidden, the expired
        ' warning shows and Renew can be clicked.
        If gblnDaysTilExpiration < 0 Then
            Label2.Visible = False
            lblSNExpDate.Visible = False
            lblExpired.Visible = True
            btnRenew1.Enabled = True
        Else
            ' A day count of zero still counts as covered, so the dates stay shown and Renew stays
            ' off.
            lblExpired.Visible = False
            Label2.Visible = True
            lblSNExpDate.Visible = True
            btnRenew1.Enabled = False
            btnRenew1.Visible = False
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' bError sends control to the fallback browser in three cases: no IE, the "Do not use Internet
    ''' Explorer" setting is on, or creating or navigating IE throws.
    ''' </summary>
    Private Sub btnRenew1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenew1.Click

        Dim bError As Boolean = False
        Dim strHeader As Object
        Dim postData As Object
        Dim ie As SHDocVw.InternetExplorer
        Dim bytPostArray() As Byte
        Dim strUrl As String


        'Add Serial No to post data

        strUrl = "https://www.vendor.example/cart/"
        strHeader = "Content-Type: application/x-www-form-urlencoded" & vbLf & Chr(13)
        ' For serial ABC123 the body becomes "add-to-cart=198&serialno=ABC123", encoded as ASCII
        ' bytes and passed to Navigate2 as POST data with the form-urlencoded header.
        bytPostArray = System.Text.Encoding.ASCII.GetBytes("add-to-cart=198" & "&" & "serialno=" & gblnSerial)
        postData = bytPostArray

        ' And is not short-circuit, so the setting is read even when hasIEBrowser returns False.
        If hasIEBrowser() And Not CBool(ghtSettings("Do not use Internet Explorer")) Then

            Try
                ie = New SHDocVw.InternetExplorer

                'Turn on visible property
                ie.Visible = True
                ie.Navigate2(strUrl, , , postData, strHeader)

            Catch ex As Exception
                bError = True
            End Try
        Else
            bError = True
        End If

        'If IE is not available or User selected not to use IE open the shop link with 
        ' alternative browser
        If bError = True Then

            Try
                Dim myProcess As New Process
                ' The fallback opens the shop page rather than the cart, and no serial is sent
                ' with it.
                myProcess.StartInfo.FileName = getDefaultBrowser()
                myProcess.StartInfo.Arguments = "https://www.vendor.example/shop/"
                myProcess.Start()
            Catch ex As Exception
                ' The message names the failing type and method, taken from the exception's
                ' TargetSite.
                MsgBox("Project Name: FENVALIX." & vbCrLf _
                   & "Source: " & ex.TargetSite.ReflectedType.Name & _
                   "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The policy page opens in the default browser. Failures are reported the same way as in
    ''' renew.
    ''' </summary>
    Private Sub lnklblPolicy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblPolicy.LinkClicked
        Try
            Dim myProcess As New Process
            myProcess.StartInfo.FileName = getDefaultBrowser()
            myProcess.StartInfo.Arguments = "http://www.vendor.example/terms-and-policies/"
            myProcess.Start()
        Catch ex As Exception

            MsgBox("Project Name: FENVALIX." & vbCrLf _
               & "Source: " & ex.TargetSite.ReflectedType.Name & _
               "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try
    End Sub

    Private Sub btnNewSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewSerial.Click

        Try

            Dim strRegSerial As String

            ' Input is trimmed and upper-cased, so " d123 " becomes "D123" before validation and
            ' the "D" trial prefix check.
            strRegSerial = txtboxSerialNo.Text.Trim.ToUpper

            If cSerial.ValidateRegCode(strRegSerial) Then
                'Check for expired demo version
                If strRegSerial.StartsWith("D") Then
                    ' A trial serial is compared against the existing global demo expiry date. If
                    ' that date has passed, the method exits before anything is saved.
                    If Now > gblnDemoExpireDate Then
                        MessageBox.Show("The trial serial number has expired.", "Invalid Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

                ' Both the global and the persisted setting are updated before GetExpirationDate,
                ' so the recalculation uses the new serial.
                gblnSerial = strRegSerial
                ghtSettings("Serial Number") = strRegSerial
                SettingsSave(ghtSettings)

                'Update expiration date and Days til expiration
                GetExpirationDate()

                MessageBox.Show("Your serial number had been updated.", "New Serial Number Entered", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Serial Number is invalid. Please try again.", "Invalid Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' This is reached only after a successful update. Invalid or expired input exits
            ' earlier and leaves the labels as they were.
            SetStatusText()

        Catch ex As Exception
            MsgBox("Project Name: FENVALIX." & vbCrLf _
                & "Source: " & ex.TargetSite.ReflectedType.Name & _
                "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' This copies the serial currently in use, not the text in the entry box.
    ''' </summary>
    Private Sub UiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click

        'Copy serial no for clipboard
        Clipboard.SetText(gblnSerial)

    End Sub
End Class
End Namespace
