''' <summary>
''' Fills the About dialog when it loads: database version and creation date when a connection is
''' open, the assembly version, a serial number that passes validation, and the registered user and
''' company read from Windows Installer through cMSI. A failure in the licensing lookup only blanks
''' that label, while any other exception stops the load and shows an error box.
''' </summary>
Public Class frmAbout

#Region " Form Events "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ver As Version
        Dim dateCreated As String = Nothing
        Dim DBFileVersion As String = Nothing
        Dim sInfo As String
        Dim sSerial As String
        Dim strComp As String
        Dim strUser As String
        Try

            'Get the CloozDB info.
            If gclsDAClooz IsNot Nothing AndAlso gclsDAClooz.Connection.State = ConnectionState.Open Then
                SystemDBInfoGet(DBFileVersion, dateCreated)
            End If

            ' With no open connection both values stay Nothing, which & turns into empty text, so
            ' only the captions show.
            sInfo = "Current DB Version: " & DBFileVersion & ",  Date Created: " & dateCreated
            lblSysInfo.Text = sInfo

            ver = New Version(Application.ProductVersion)
            ' Appends to the label's existing caption text rather than replacing it.
            Me.lblVersion.Text &= System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString

            'Serial Number
            sSerial = CStr(ghtSettings("Serial Number"))
            ' A missing or empty serial leaves the label untouched, and a non-empty serial is
            ' shown only when ValidateRegCode accepts it.
            If sSerial Is Nothing OrElse sSerial = "" Then
            ElseIf cSerial.ValidateRegCode(sSerial) Then
                Me.lblSerial.Text = "Serial #: " & sSerial
            End If

            'Get the licensing info.
            Try
                strUser = CStr(cMSI.GetUserName("{35FD3897-F6DB-4EF7-B35D-D1424245387A}"))
                strComp = CStr(cMSI.GetCompanyName("{35FD3897-F6DB-4EF7-B35D-D1424245387A}"))
                If strUser IsNot Nothing AndAlso strUser <> "" Then Me.lblLic.Text = "Licensed to: " & strUser
                ' The company is appended even when no user was found, so the label then keeps its
                ' designer text followed by " at " and the company.
                If strComp IsNot Nothing AndAlso strComp <> "" Then Me.lblLic.Text &= " at " & strComp
            Catch ex As Exception
                ' Any installer lookup error blanks the license line instead of reaching the outer
                ' error box.
                Me.lblLic.Text = ""
            End Try

        Catch ex As Exception
            'Display error message.
            MsgBox("Project Name: CLOOZ." & vbNewLine _
               & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine _
               & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

#End Region

End Class

Class cMSI
    Private Declare Ansi Function MsiGetProductInfo Lib "msi.dll" Alias "MsiGetProductInfoA" (ByVal szProduct As String, ByVal szAttribute As String, ByVal lpValueBuf As String, ByRef pcchValueBuf As Long) As Long
    Public Shared Function GetUserName(ByVal ProductCode As String) As Object
        Dim RegOwner As String
        Dim owner As Integer
        RegOwner = Space(255)
        owner = Len(RegOwner)
        ' The count goes in as the 255-character buffer size and comes back as the length written,
        ' which the next line uses to cut off the space padding.
        MsiGetProductInfo(ProductCode, "RegOwner", RegOwner, owner)
        RegOwner = RegOwner.Substring(0, owner).Trim
        Return RegOwner
    End Function

    Public Shared Function GetCompanyName(ByVal ProductCode As String) As Object
        Dim RegCompany As String
        Dim Company As Integer
        RegCompany = Space(255)
        Company = Len(RegCompany)
        MsiGetProductInfo(ProductCode, "RegCompany", RegCompany, Company)
        RegCompany = RegCompany.Substring(0, Company).Trim
        Return RegCompany
    End Function

End Class
