Imports System.Reflection

''' <summary>
''' The Help menu's jobs (serial, registration, licence status, updates, about, help, links) run
''' through frmMain's menu items behind the licence gate, and the rules of modRegistration that
''' read dates and marks out of a serial, on serials written for the tests (the serial check still
''' refuses them). Addresses go to an xdg-open of the test's own that only writes them down, and
''' the update check is pointed at a folder of this machine.
''' </summary>
Public Class HelpMenuTests
    Implements IDisposable

    Private Const INVALID_SERIAL As String = "Invalid Serial Number: Serial Number is invalid. Please try again."
    Private ReadOnly mstrPath As String = Environment.GetEnvironmentVariable("PATH")
    Private mstrOpened As String
    Private ReadOnly mhtSettings As Hashtable

    ''' <summary>The settings are put back as they were after each test, for the tests that follow.</summary>
    Public Sub New()
        TestEnv.Init()
        mhtSettings = SettingsGet()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SettingsSave(mhtSettings)
        ghtSettings = SettingsGet()
        gblnSerial = ""
        Environment.SetEnvironmentVariable("PATH", mstrPath)
        Environment.SetEnvironmentVariable("CLOOZ_UPDATE_LOCATION", Nothing)
        gblnSerialMode = frmDemo.CheckActionType.Invalid
        gblnAllowUpdates = False
        gblnExpiredLicense = False
    End Sub

#Region "Helpers"

    ''' <summary>A serial for the rules: month at 2-3, day at 6-7, two-digit year at 10-11.</summary>
    Private Shared Function Serial(ByVal mm As String, ByVal dd As String, ByVal yy As String) As String
        Return "CZ" & mm & "-A" & dd & "-B" & yy & "-QQ"
    End Function

    ''' <summary>Stores a serial in the settings and reads it back as CheckSerial does.</summary>
    Private Shared Sub StoreSerial(ByVal strSerial As String)
        ghtSettings = SettingsGet()
        ghtSettings("Serial Number") = strSerial
        SettingsSave(ghtSettings)
        gblnSerial = strSerial
    End Sub

    ''' <summary>Puts an xdg-open first on the PATH that writes each address it is handed to a file.</summary>
    Private Sub WatchOpener()
        Dim strBin As String = TestEnv.TempFolder()
        mstrOpened = Path.Combine(strBin, "opened.txt")
        File.WriteAllText(Path.Combine(strBin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & mstrOpened & "'" & vbLf)
        Process.Start("chmod", "+x '" & Path.Combine(strBin, "xdg-open") & "'").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", strBin & ":" & mstrPath)
    End Sub

    ''' <summary>The addresses handed to the opener, sorted, once the expected number has come.</summary>
    Private Function Handed(ByVal intCount As Integer) As String()
        Dim dtEnd As Date = Now.AddSeconds(5)
        Dim astrLines() As String = {}
        Do
            If File.Exists(mstrOpened) Then astrLines = File.ReadAllLines(mstrOpened)
            If astrLines.Length >= intCount OrElse Now > dtEnd Then Exit Do
            Threading.Thread.Sleep(50)
        Loop
        Return astrLines.OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Runs an action and handles each dialog it opens: a message box is noted as "caption: text"
    ''' and answered OK; any other form is noted by name and, once no message box is over it, handed
    ''' to onForm (or closed). The handling runs from the message loop, so it may open dialogs.
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing) As List(Of String)
        Dim notes As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim text As Func(Of Form, String) = Function(f) CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim fresh = Application.OpenForms.Cast(Of Form)().Where(Function(f) Not seen.Contains(f) AndAlso f.Modal AndAlso f.Visible AndAlso f.IsHandleCreated).ToList()
                                 Dim boxes = fresh.Where(Function(f) text(f) IsNot Nothing).ToList()
                                 For Each f As Form In If(boxes.Count > 0, boxes, fresh)
                                     seen.Add(f)
                                     Dim frm As Form = f
                                     If boxes.Count > 0 Then
                                         notes.Add(frm.Text & ": " & text(frm))
                                         frm.BeginInvoke(New MethodInvoker(Sub() frm.DialogResult = DialogResult.OK))
                                     Else
                                         notes.Add(frm.Name)
                                         frm.BeginInvoke(New MethodInvoker(Sub() If onForm Is Nothing Then frm.Close() Else onForm(frm)))
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return notes
    End Function

#End Region

#Region "Jobs"

    <Fact>
    Public Sub EnterSerialRefusesEmptyAndInventedSerials()
        StoreSerial("A1204X1509Y27ZZ")
        Using frm As New frmMain
            Dim notes = Drive(Sub() frm.mnuHelp_Serial.PerformClick(),
                              Sub(f)
                                  Dim dlg As frmSerial = DirectCast(f, frmSerial)
                                  For Each strSerial As String In {"", "CLZ3-0412-2611-AB"}
                                      dlg.txtA.Text = strSerial
                                      dlg.btnOK.PerformClick()
                                  Next
                                  dlg.btnCancel.PerformClick()
                              End Sub)
            Assert.Equal({"frmSerial", INVALID_SERIAL, INVALID_SERIAL}, notes)
        End Using
        Assert.Equal("A1204X1509Y27ZZ", CStr(SettingsGet()("Serial Number")))
        Assert.Equal(frmDemo.CheckActionType.Invalid, gblnSerialMode)
    End Sub

    ''' <summary>Register needs the mode an accepted serial sets; the gate never sets it here.</summary>
    <Theory>
    <InlineData(frmDemo.CheckActionType.Invalid, "Serial Number Required: Enter your serial number before registering.", "", "False")>
    <InlineData(frmDemo.CheckActionType.Valid, Nothing, "http://www.genealogy-software.example/register/register.htm", "True")>
    Public Sub RegisterHandsTheRegistrationPageToTheBrowser(ByVal mode As frmDemo.CheckActionType, ByVal strMessage As String, ByVal strAddress As String, ByVal strRegistered As String)
        WatchOpener()
        ghtSettings("Registered") = "False"
        SettingsSave(ghtSettings)
        gblnSerialMode = mode
        Using frm As New frmMain
            Assert.Equal(If(strMessage Is Nothing, New String() {}, {strMessage}), Drive(Sub() frm.mnuHelp_Reg.PerformClick()))
        End Using
        Assert.Equal(If(strAddress = "", New String() {}, {strAddress}), Handed(If(strAddress = "", 0, 1)))
        Assert.Equal(strRegistered, CStr(SettingsGet()("Registered")))
    End Sub

    <Theory>
    <InlineData("03", "10", "14", False)>
    <InlineData("09", "01", "15", True)>
    Public Sub LicenseStatusShowsTheStoredSerialAndItsExpiry(ByVal mm As String, ByVal dd As String, ByVal yy As String, ByVal blnCurrent As Boolean)
        WatchOpener()
        Dim strSerial As String = Serial(mm, dd, yy)
        StoreSerial(strSerial)
        ' As the gate does for an accepted serial (SerialNotExpired).
        GetExpirationDate()
        Dim shown As New List(Of Object)
        Using frm As New frmMain
            Dim notes = Drive(Sub() frm.mnuHelp_License.PerformClick(),
                              Sub(f)
                                  Dim dlg As Fenvalix.frmLicenseStatus = DirectCast(f, Fenvalix.frmLicenseStatus)
                                  shown.AddRange({dlg.lblSerialNo.Text, dlg.lblSNExpDate.Text, dlg.lblSNExpDate.Visible, dlg.lblExpired.Visible, dlg.btnRenew1.Visible AndAlso dlg.btnRenew1.Enabled})
                                  If dlg.btnRenew1.Visible Then dlg.btnRenew1.PerformClick()
                                  dlg.txtboxSerialNo.Text = "CLZ3-0412-2611-AB"
                                  dlg.btnNewSerial.PerformClick()
                                  dlg.btnClose.PerformClick()
                              End Sub)
            Assert.Equal({"frmLicenseStatus", INVALID_SERIAL}, notes)
        End Using
        Assert.Equal(New Object() {strSerial, gblnExpirationDate, blnCurrent, Not blnCurrent, Not blnCurrent}, shown)
        Assert.Equal(If(blnCurrent, "Version 4.x", "01 April 2015"), gblnExpirationDate)
        Assert.Equal(If(blnCurrent, New String() {}, {"https://www.vendor.example/shop/"}), Handed(If(blnCurrent, 0, 1)))
        Assert.Equal(strSerial, CStr(SettingsGet()("Serial Number")))
    End Sub

    ''' <summary>Updates need a licensed copy; with one, the registration check runs and the updater reports.</summary>
    <Theory>
    <InlineData(False, "Updates Not Available: You must have a licensed copy of Clooz to obtain updates.  (See License Status)")>
    <InlineData(True, "Software Updater Error: Clooz could not complete the check for updates." & vbLf)>
    Public Sub CheckForUpdatesEndsInTheUpdatersMessage(ByVal blnAllowed As Boolean, ByVal strMessage As String)
        Environment.SetEnvironmentVariable("CLOOZ_UPDATE_LOCATION", New Uri(Path.Combine(TestEnv.TempFolder(), "updates")).AbsoluteUri)
        gblnAllowUpdates = blnAllowed
        Using frm As New frmMain
            Dim notes = Drive(Sub() frm.menuitemCheckUpdates.PerformClick())
            Assert.Single(notes)
            Assert.StartsWith(strMessage, notes(0).Replace(vbCrLf, vbLf))
        End Using
    End Sub

    ''' <summary>
    ''' With updates allowed and "APP Updates" 1, the status panel checks when the main window shows,
    ''' hides after its delay and gives way to the expiry warning.
    ''' </summary>
    <Fact>
    Public Sub StatusPanelUpdaterChecksAtStartThenShowsTheExpiryWarning()
        Environment.SetEnvironmentVariable("CLOOZ_UPDATE_LOCATION", New Uri(Path.Combine(TestEnv.TempFolder(), "updates")).AbsoluteUri)
        StoreSerial(Serial("09", "01", "15"))
        ghtSettings("APP Updates") = "1"
        ghtSettings("Use previous User Name") = "True"
        ghtSettings("User Name") = "Tester"
        ghtSettings("Use previous DB") = "False"
        SettingsSave(ghtSettings)
        gblnAllowUpdates = True
        gblnDaysTilExpiration = 12
        Using frm As New frmMain
            frm.UpdateDisplay1.AutoHideDelaySeconds = 1
            Dim notes = Drive(Sub()
                                  frm.Show()
                                  Dim dtEnd As Date = Now.AddSeconds(10)
                                  Do Until frm.btnExpWarning.Visible OrElse Now > dtEnd
                                      Application.DoEvents()
                                      Threading.Thread.Sleep(20)
                                  Loop
                              End Sub)
            Assert.Equal("Updating expires in 12 days", frm.btnExpWarning.Text)
            ' No database is opened at the start here; then the updater reports.
            Assert.Equal(3, notes.Count)
            Assert.Equal("frmSelectOpenAction", notes(0))
            Assert.StartsWith("Software Updater Error: Clooz could not complete the check for updates.", notes(2))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndDatabaseVersions()
        TestEnv.NewDatabase()
        StoreSerial("A1204X1509Y27ZZ")
        Dim strDate As String = CStr(TestEnv.Query("SELECT [Value] FROM tblSystem WHERE [Parameter] = 'DatabaseDate'").Rows(0)(0))
        Dim shown As New List(Of String)
        Using frm As New frmMain
            Dim notes = Drive(Sub() frm.mnuHelp_About.PerformClick(),
                              Sub(f)
                                  Dim dlg As frmAbout = DirectCast(f, frmAbout)
                                  shown.AddRange({dlg.lblVersion.Text, dlg.lblSysInfo.Text, dlg.lblSerial.Text})
                                  dlg.btnExit.PerformClick()
                              End Sub)
            Assert.Equal({"frmAbout"}, notes)
        End Using
        Assert.Equal({"Clooz ® Version " & GetType(frmMain).Assembly.GetName().Version.ToString(),
                      "Current DB Version: 3.48,  Date Created: " & strDate,
                      "Serial #:"}, shown)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub HelpAndF1HandTheHelpFileToTheOpener(ByVal blnF1 As Boolean)
        WatchOpener()
        Using frm As New frmMain
            Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim notes = Drive(Sub()
                                  If blnF1 Then
                                      onKeyDown.Invoke(frm, {New KeyEventArgs(Keys.F1)})
                                  Else
                                      frm.mnuHelp_Help.PerformClick()
                                  End If
                              End Sub)
            Assert.Empty(notes)
        End Using
        Assert.Equal({Path.Combine(Application.StartupPath, "Clooz3.chm")}, Handed(1))
    End Sub

    <Fact>
    Public Sub WebsiteSupportAndEmailHandTheirAddressesToTheOpener()
        WatchOpener()
        Using frm As New frmMain
            Assert.Empty(Drive(Sub()
                                   frm.mnuHelp_Website.PerformClick()
                                   frm.mnuHelp_KB.PerformClick()
                                   frm.mnuHelp_Support.PerformClick()
                               End Sub))
        End Using
        Assert.Equal({"http://www.product.example", "http://www.product.example/support/", "mailto:support@product.example"}, Handed(3))
    End Sub

#End Region

#Region "Rules"

    ''' <summary>
    ''' The licence runs a year past the serial's date, at least to 1 April 2015; a year more when
    ''' that ends after 23 July 2016 for a date up to 31 July 2016; 25 more for a date from 23 July
    ''' 2015. An unread month or day is 1, an unread year 1990.
    ''' </summary>
    <Theory>
    <InlineData("03", "10", "14", "2015-04-01")>
    <InlineData("05", "01", "15", "2016-05-01")>
    <InlineData("xx", "yy", "zz", "2015-04-01")>
    <InlineData("01", "15", "16", "2043-01-15")>
    <InlineData("08", "01", "16", "2042-08-01")>
    <InlineData("xx", "yy", "16", "2043-01-01")>
    <InlineData("02", "29", "16", "2043-02-28")>
    Public Sub GetExpirationDateReadsTheSerialsDate(ByVal mm As String, ByVal dd As String, ByVal yy As String, ByVal strEnd As String)
        gblnSerial = Serial(mm, dd, yy)
        Dim dtEnd As Date = Date.Parse(strEnd, Globalization.CultureInfo.InvariantCulture)
        Assert.Equal(dtEnd, GetExpirationDate())
        Assert.Equal(CInt(DateDiff(DateInterval.Day, Date.Today, dtEnd)), gblnDaysTilExpiration)
        Assert.Equal(dtEnd < Date.Today, gblnExpiredLicense)
        Assert.Equal(If(dtEnd < Date.Today, dtEnd.ToString("dd MMMM yyyy"), "Version 4.x"), gblnExpirationDate)
    End Sub

    ''' <summary>
    ''' A serial counts as registered when its last two characters are letters (3 to 17 characters)
    ''' or its 16th and 17th are (longer ones), or when Registered is set and the mode is Valid.
    ''' </summary>
    <Theory>
    <InlineData("CZ09-A01-B15-QQ", "False", frmDemo.CheckActionType.Invalid, True)>
    <InlineData("CZ09-A01-B15-Q7", "False", frmDemo.CheckActionType.Valid, False)>
    <InlineData("CZ09-A01-B15-Q7", "True", frmDemo.CheckActionType.Valid, True)>
    <InlineData("CZ09-A01-B15-Q7", "True", frmDemo.CheckActionType.Expired, False)>
    <InlineData("CZ09-A01-B15-00AB1234", "False", frmDemo.CheckActionType.Invalid, True)>
    <InlineData("CZ09-A01-B15-0000XY", "False", frmDemo.CheckActionType.Invalid, False)>
    <InlineData("AB", "False", frmDemo.CheckActionType.Invalid, False)>
    Public Sub CheckRegistrationReadsTheSerialsMarks(ByVal strSerial As String, ByVal strRegistered As String, ByVal mode As frmDemo.CheckActionType, ByVal blnRegistered As Boolean)
        gblnSerial = strSerial
        ghtSettings("Registered") = strRegistered
        gblnSerialMode = mode
        Assert.Equal(blnRegistered, CheckRegistration())
    End Sub

#End Region

End Class
