''' <summary>
''' Licence state shared by the start-up gate and the serial dialogs. CheckLegality gets the saved
''' serial's class from CheckSerial (not found, invalid, trial, valid or expired) and sets the
''' module's gbln flags from it. Expiry comes from a date coded inside the serial: GetExpirationDate
''' works it out and sets gblnExpirationDate, which CheckBuildDate and SerialNotExpired then test.
''' CheckSerial loads ghtSettings and gblnSerial, so it has to run before CheckRegistration and
''' GetExpirationDate.
''' </summary>
Friend Module modRegistration
    Friend gblnShowEnterSerial As Boolean
    Friend gblnShowRegistration As Boolean
    Friend gblnShowLicense As Boolean = False
    ''' <summary>
    ''' Starts as Invalid; CheckLegality sets it from CheckSerial, and CheckRegistration counts the
    ''' "Registered" setting only while it is Valid.
    ''' </summary>
    Friend gblnSerialMode As frmDemo.CheckActionType = frmDemo.CheckActionType.Invalid
    Friend gblnBetaTestExpireDate As Date
    Friend gblnDemoExpireDate As Date
    Friend gblnSerial As String = ""
    Friend gblnDemoDays As Integer = 1
    ''' <summary>
    ''' Holds either the expiry date as "dd MMMM yyyy" text or, while the licence is unexpired,
    ''' "Version 4.x"; CheckBuildDate and SerialNotExpired read a leading "V" as not expired.
    ''' </summary>
    Friend gblnExpirationDate As String
    Friend gblnAllowUpdates As Boolean = False
    ''' <summary>
    ''' Whole days from today to the trial or licence end; negative once the end has passed, and
    ''' -365 for a serial that starts with a digit.
    ''' </summary>
    Friend gblnDaysTilExpiration As Integer = 0
    Friend gblnExpiredLicense As Boolean = False

    Public Sub ShowExpirationMsg()
        System.Windows.Forms.MessageBox.Show("This is a newer version of Clooz than your serial number supports." & vbCrLf & "See the Help Menu, License Status item to renew your update support." & vbCrLf & "Otherwise, uninstall Clooz, and reinstall an older version found at" & vbCrLf & _
                                              "http://setups.vendor-site.example", "Expired Clooz Serial Number", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' The licence gate of Sub Main. A licensed serial starts the program at once. A trial or an
    ''' expired serial first shows frmDemo in that mode and then starts, an expired one with the
    ''' program's functions off. With no serial, or one that does not validate, frmDemo offers to
    ''' enter one: the program starts only when a serial is accepted there, and otherwise False
    ''' ends it. The flags that frmMain_Load reads are set here.
    ''' </summary>
    Friend Function CheckLegality() As Boolean
        ' Must come first: CheckSerial fills gblnSerial and ghtSettings, which CheckRegistration
        ' and GetExpirationDate read.
        gblnSerialMode = CheckSerial()

        If gblnSerialMode <> frmDemo.CheckActionType.Valid Then
            Dim dlgDemo As New frmDemo
            dlgDemo.ShowModal(gblnSerialMode)
            ' frmDemo sets gblnSerialMode itself when it accepts a new serial.
            If (gblnSerialMode = frmDemo.CheckActionType.NotFound OrElse gblnSerialMode = frmDemo.CheckActionType.Invalid) _
                AndAlso Not dlgDemo.IsNewSerialEntered Then
                Return False
            End If
        End If

        Select Case gblnSerialMode
            Case frmDemo.CheckActionType.Valid
                gblnShowEnterSerial = False
                gblnShowLicense = True
                ' The registration prompt is wanted only when neither the serial's letter mark nor
                ' the saved "Registered" setting marks it registered.
                gblnShowRegistration = Not CheckRegistration()
                ' SerialNotExpired clears it when the update support has run out.
                gblnAllowUpdates = True
                SerialNotExpired()
            Case frmDemo.CheckActionType.Demonstration
                gblnShowEnterSerial = True
                gblnShowLicense = False
                gblnShowRegistration = False
                gblnAllowUpdates = False
            Case frmDemo.CheckActionType.Expired
                gblnExpiredLicense = True
                gblnShowEnterSerial = False
                gblnShowLicense = True
                gblnShowRegistration = False
                gblnAllowUpdates = False
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' The serial check of CheckSerial and frmSerial; see cSerial.ValidateRegCode.
    ''' </summary>
    Friend Function ValidateRegCode(ByVal RegCode As String) As Boolean
        Return cSerial.ValidateRegCode(RegCode)
    End Function

    Private Function CheckSerial() As frmDemo.CheckActionType
        Dim strSerial As String

        ghtSettings = SettingsGet()
        strSerial = ghtSettings("Serial Number")
        strSerial = strSerial.Trim.ToUpper()
        ' Stored before validation, so even an invalid serial sits in gblnSerial until frmSerial's
        ' Cancel clears it.
        gblnSerial = strSerial

        If strSerial Is Nothing Or strSerial = "" Then
            Return frmDemo.CheckActionType.NotFound
        End If

        Dim chrSerial() As Char
        chrSerial = strSerial.ToCharArray

        If ValidateRegCode(strSerial) Then
            If strSerial.StartsWith("D") Then
                ' An out-of-date trial counts as Invalid, not Expired, so CheckLegality ends
                ' start-up unless frmDemo gets a new serial.
                If Now > gblnDemoExpireDate Then
                    Return frmDemo.CheckActionType.Invalid
                Else
                    ' Whole days left in the trial, counted by DateDiff from now to
                    ' gblnDemoExpireDate.
                    gblnDaysTilExpiration = DateDiff(DateInterval.Day, Now, gblnDemoExpireDate)
                    Return frmDemo.CheckActionType.Demonstration
                End If
            Else
                ' A non-trial serial must start with a letter; the build-date check then decides
                ' between Valid and Expired.
                If Char.IsLetter(chrSerial(0)) Then
                    If CheckBuildDate() Then
                        Return frmDemo.CheckActionType.Valid
                    Else
                        Return frmDemo.CheckActionType.Expired
                    End If
                Else
                    gblnDaysTilExpiration = -(365)
                    Return frmDemo.CheckActionType.Invalid
                End If
            End If
        Else
            Return frmDemo.CheckActionType.Invalid
        End If
    End Function

    Friend Function CheckRegistration() As Boolean
        Dim blnSerialRegistered As Boolean = False
        Dim chrSerial() As Char
        chrSerial = gblnSerial.ToCharArray
        ' The registered mark is two letters: the 16th and 17th characters when the serial is
        ' longer than 17, otherwise its last two; a serial of two or fewer characters never has
        ' it.
        If chrSerial.Length > 17 Then
            If Char.IsLetter(chrSerial(15)) AndAlso Char.IsLetter(chrSerial(16)) Then
                blnSerialRegistered = True
            End If
        ElseIf chrSerial.Length > 2 Then
            If Char.IsLetter(chrSerial(chrSerial.Length - 2)) AndAlso Char.IsLetter(chrSerial(chrSerial.Length - 1)) Then
                blnSerialRegistered = True
            End If
        End If

        Dim Registration As String = ghtSettings("Registered")
        ' And binds tighter than Or, so this reads as (Registered is "True" and mode is Valid) or
        ' the letter mark, and the letter mark alone is enough.
        If Registration = "True" And gblnSerialMode = frmDemo.CheckActionType.Valid Or blnSerialRegistered = True Then
            Return True
        Else
            Return False
        End If

    End Function

    Friend Function CheckBuildDate() As Boolean
        Dim dtBuild As Date
        Dim lngDay As Integer
        Dim lngMonth As Integer
        Dim lngYear As Integer

        ' The first four characters of the BuildDate resource are dropped; month, day and year are
        ' then read at offsets 0, 3 and 6.
        Dim strTemp As String = My.Resources.BuildDate.Remove(0, 4)
        If Integer.TryParse(strTemp.Substring(0, 2), lngMonth) = False Then
            lngMonth = 1
        End If
        If Integer.TryParse(strTemp.Substring(3, 2), lngDay) = False Then
            lngDay = 1
        End If
        If Integer.TryParse(strTemp.Substring(6, 4), lngYear) = False Then
            lngYear = -10
        End If

        dtBuild = New Date(lngYear, lngMonth, lngDay)

        ' Must run before the "V" test below, because it is what sets gblnExpirationDate.
        Dim ExpirationDate As DateTime = GetExpirationDate()


        Dim GetReleaseVersion As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        Dim VersionNumber As Integer = 0


        If GetReleaseVersion.Length > 0 Then
            VersionNumber = GetReleaseVersion.Substring(0, 1)
        End If


        ' A leading "V" means the licence is unexpired: builds with a major version below 5 pass
        ' and the others fail. An expired licence is judged against the build date instead.
        If gblnExpirationDate.StartsWith("V") And VersionNumber < 5 Then
            Return True
        ElseIf gblnExpirationDate.StartsWith("V") Then
            Return False
        Else
            'Add one day for expiration date to accommodate lifetime license users
            'where expiration date will always be within a day of the beginning of the version release.

            ExpirationDate = ExpirationDate.AddDays(1)
            ' With the one-day margin, an expiration on the day before the build still passes,
            ' while one two days before fails.
            If ExpirationDate < dtBuild Then
                Return False
            Else
                Return True
            End If
        End If

    End Function

    Friend Function SerialNotExpired() As Boolean
        Dim dtmReleaseDate As Date
        dtmReleaseDate = Date.Today

        Dim ExpirationDate As DateTime = GetExpirationDate()

        Dim GetReleaseVersion As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        Dim VersionNumber As Integer = 0
        If GetReleaseVersion.Length > 0 Then
            VersionNumber = GetReleaseVersion.Substring(0, 1)
        End If
        If gblnExpirationDate.StartsWith("V") And VersionNumber < 5 Then
            Return True
        ElseIf gblnExpirationDate.StartsWith("V") Then
            gblnAllowUpdates = False
            Return False
        ElseIf dtmReleaseDate > ExpirationDate Then
            gblnAllowUpdates = False
            Return False
        Else
            Return True
        End If

    End Function

    Friend Function GetExpirationDate() As DateTime

        Dim lngDay As Integer
        Dim lngMonth As Integer
        Dim lngYear As Integer

        ' The serial's date sits at zero-based offsets 2, 6 and 10 as two-digit month, day and
        ' year; a non-numeric month or day becomes 1.
        If Integer.TryParse(gblnSerial.Substring(2, 2), lngMonth) = False Then
            lngMonth = 1
        End If
        If Integer.TryParse(gblnSerial.Substring(6, 2), lngDay) = False Then
            lngDay = 1
        End If
        If Integer.TryParse(gblnSerial.Substring(10, 2), lngYear) = False Then
            lngYear = -10
        End If


        ' Two-digit years are read as 2000 plus the value.
        lngYear = lngYear + 2000
        Dim dtFinalDay As New Date(lngYear, lngMonth, lngDay)
        lngYear = lngYear + 1
        ' The licence ends one year past the serial's date (a 29 February date on 28 February).
        Dim dtBuild As Date = dtFinalDay.AddYears(lngYear - dtFinalDay.Year)

        ' A fixed earliest end date: an end that would fall before it is moved up to it.
        Dim today As New Date(2015, 04, 1)

        If today > dtBuild Then
            dtBuild = today
        End If

        Dim releaseDate As New Date(2016, 7, 23)
        Dim endDate As New Date(2016, 07, 31)
        Dim releaseDateV5 As New Date(2015, 7, 23)

        ' Serial dates up to endDate whose end, after the floor above, reaches releaseDate get a
        ' second year, so dtBuild becomes two years past dtFinalDay.
        If dtFinalDay <= endDate And dtBuild >= releaseDate Then
            lngYear = lngYear + 1

            dtBuild = dtFinalDay.AddYears(lngYear - dtFinalDay.Year)
        End If

        ' Serial dates on or after releaseDateV5 add 25 more years. lngYear goes from year+1 (or
        ' year+2 after the step above) to year+26 (or year+27), and this replaces any floor.
        If dtFinalDay >= releaseDateV5 Then
            lngYear = lngYear + 25

            dtBuild = dtFinalDay.AddYears(lngYear - dtFinalDay.Year)
        End If


        Dim currentDate As Date = Date.Today
        ' Days from today to the end: an end 10 days away gives 10, and one that passed yesterday
        ' gives -1, which marks the licence expired.
        gblnDaysTilExpiration = DateDiff(DateInterval.Day, currentDate, dtBuild)


        If gblnDaysTilExpiration < 0 Then
            gblnExpiredLicense = True
        Else
            gblnExpiredLicense = False
        End If

        gblnExpirationDate = dtBuild.ToString("dd MMMM yyyy")
        If gblnExpiredLicense = False Then gblnExpirationDate = "Version 4.x"

        Return dtBuild


    End Function

End Module
