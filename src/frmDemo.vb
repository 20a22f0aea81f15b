' Shows a modal license-status dialog whose text and buttons depend on a CheckActionType mode.
' ShowModal stores the mode and clears IsNewSerialEntered, lets ControlsInit set the labels, then
' shows the form. From the dialog the user can enter a serial through frmSerial. A serial starting
' with "D" switches the form to Demonstration, and any other serial switches it to Valid. Either
' way the form writes the new state to gblnSerialMode and gblnShowEnterSerial and runs
' ControlsInit again. ShowModal has to be the entry point, because it is the only place myMode
' gets its first value.
Option Strict On
Public Class frmDemo
    ''' <summary>
    ''' Expired has no branch in ControlsInit, so in that mode the controls keep the text set in the
    ''' designer.
    ''' </summary>
    Public Enum CheckActionType
        NotFound = 0
        Valid = 1
        Invalid = 2
        Demonstration = 3
        Expired = 4
    End Enum
    ''' <summary>
    ''' The caller reads this after the dialog closes. It turns True only when frmSerial closes OK
    ''' in btnSerial_Click.
    ''' </summary>
    Public IsNewSerialEntered As Boolean
    ''' <summary>
    ''' ControlsInit reads this mode. ShowModal sets it first, and btnSerial_Click replaces it after
    ''' a serial is entered.
    ''' </summary>
    Private myMode As CheckActionType
    Public Sub ShowModal(ByVal Mode As CheckActionType)
        Try
            ' see if closing with serial entered
            IsNewSerialEntered = False

            ' set the mode
            myMode = Mode

            ' Runs before ShowDialog so the dialog opens with text that matches the mode.
            ControlsInit()

            ' display the dialog
            Me.ShowDialog()

        Catch ex As Exception
            ' Reflection on the failing method gives its class and method name for the message
            ' box.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the controls named in the chosen branch and leaves the rest as they were. Only
    ''' the Valid branch hides controls, and no branch shows them again.
    ''' </summary>
    Private Sub ControlsInit()
        Select Case myMode
            Case CheckActionType.NotFound
                Me.btnClose.Text = "Close"
                Me.lblWarning.Text = "You need a Clooz 3 Serial Number (purchase one or obtain a 14 day free trial) in order to use this product."

            Case CheckActionType.Invalid
                Me.btnClose.Text = "Close"
                Me.lblWarning.Text = "Your trial period has expired. You need a Clooz 3 Serial Number in order to continue using this product."

            Case CheckActionType.Valid
                Me.btnClose.Text = "Continue to Clooz"
                Me.btnSerial.Visible = False
                Me.Label3.Visible = False
                Me.LinkLabel1.Visible = False
                Me.lblWarning.Text = "Your Clooz 3 Serial Number has been installed.  Enjoy using Clooz 3.0!"

            Case CheckActionType.Demonstration
                Me.btnClose.Text = "Continue to Clooz"
                ' Format "d" gives the short date pattern of the current culture, so the expiry
                ' date appears in the user's local style.
                Me.lblWarning.Text = String.Format("You can continue to use this product until {0}.", gblnDemoExpireDate.Date.ToString("d", System.Globalization.CultureInfo.CurrentCulture))
        End Select
    End Sub

    Private Sub frmDemo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Uses the first image in ImageList1. An empty list throws, and the Catch below
            ' reports it.
            Me.PictureBox1.Image = Me.ImageList1.Images.Item(0)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerial.Click
        Try
            ' frmSerial is shown modally, so ISClosedOK and SerialNumber are read only after the
            ' user closes it.
            Dim f As New frmSerial
            f.ShowDialog()
            If f.ISClosedOK Then
                ' The check is case-sensitive, so "D123" gives Demonstration while "d123" is
                ' treated as a licensed serial.
                If f.SerialNumber.StartsWith("D") Then
                    myMode = CheckActionType.Demonstration
                    IsNewSerialEntered = True
                    ' gblnShowEnterSerial is True after a demonstration serial and False after a
                    ' licensed one.
                    gblnShowEnterSerial = True
                    gblnSerialMode = myMode
                    ControlsInit()
                    Me.Refresh()
                Else
                    gblnShowEnterSerial = False
                    IsNewSerialEntered = True
                    myMode = CheckActionType.Valid
                    gblnSerialMode = myMode
                    ControlsInit()
                    Me.Text = "Licensed Mode"
                    Me.Label1.Text = "You are running a licensed version of Clooz"
                    Me.Refresh()

                    ' Runs only for a licensed serial, after the licensed labels have been
                    ' repainted. If CheckRegistration returns False, the registration dialog opens
                    ' modally on top of this one.
                    Dim RetVal As Boolean = CheckRegistration()

                    If RetVal = False Then
                        Dim f2 As New frmRegistration
                        f2.ShowDialog()
                    End If

                End If
            End If
            f.Close()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim oProcess As New System.Diagnostics.Process()
            ' Starts the program path returned by getDefaultBrowser and passes the site address as
            ' its argument.
            oProcess.StartInfo.FileName = getDefaultBrowser()
            oProcess.StartInfo.Arguments = "http://www.softwarevendor.example"
            oProcess.Start()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
