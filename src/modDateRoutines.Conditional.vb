Option Strict Off
Option Explicit On

Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.IO
Imports Clooz.UpdateHandler
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Tar
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient

Imports Devart.Data.SQLite

#Region "Date Routines"
Partial Module modDateRoutines

#If Not POCKETDBDOWNLOAD Then
    Public Function SystemDate() As String
        ' Month-first format regardless of the machine's culture settings.
        Return Format(Now(), "MM-dd-yyyy")
    End Function
#End If

    Public Function GetGmtTime(Optional ByVal StartingDate As Object = Nothing) As Date
        Dim lngSeconds As Long
        lngSeconds = GetGMTTimeDifference()
        ' The offset is the one in effect now, and it is also applied to StartingDate.
        ' StartingDate is taken as local time.
        If StartingDate Is Nothing Then
            GetGmtTime = DateAdd("s", -lngSeconds, Now)
        Else
            'convert time to GMT time.
            GetGmtTime = DateAdd("s", -lngSeconds, StartingDate)
        End If

    End Function

    Public Function GetWebServerTime() As Date
        GetWebServerTime = FormatDateTime(GetGmtTime(), DateFormat.GeneralDate)
        GetWebServerTime = DateAdd("h", -7, GetWebServerTime)

    End Function


    Private Function GetGMTTimeDifference() As Long
        Dim tzd As TIME_ZONE_INFORMATION
        'Declare tzd as TIME_ZONE_INFORMATION
        'Declare lngResult as Long
        Dim lngBiasGMT As Long
        Dim lngBiasApplied As Long
        'Create variable for GMT difference when no DST (Daylight Savings Time) in effect.
        Dim lngResult As Long
        ' A return value of 2 is TIME_ZONE_ID_DAYLIGHT. Bias is in minutes and UTC = local + Bias.
        ' For US Eastern, Bias = 300 gives -18000 s. With DaylightBias = -60 in summer, the result
        ' is -14400 s.
        lngResult = GetTimeZoneInformation(tzd)
        'get the time zone data from Windows.
        lngBiasGMT = -(tzd.Bias) * 60
        'calculate standard GMT time difference.
        lngBiasApplied = lngBiasGMT
        'set applied bias to GMT bias.
        If (lngResult = 2) Then
            'if DST in effect...
            If tzd.DaylightDate.wMonth Then
                'if DST takes effect at some point during this year...
                lngBiasApplied = lngBiasGMT - (tzd.DaylightBias * 60)
                'subtract DST bias as it applies to daylight savings time.
            End If
        End If
        GetGMTTimeDifference = lngBiasApplied

    End Function

    Public Function GetLocalTimeHere(ByVal gmtTime As Date) As Date
        Dim lngSeconds As Long
        lngSeconds = GetGMTTimeDifference()
        GetLocalTimeHere = DateAdd("s", lngSeconds, gmtTime)
    End Function

    Public Function InternetTimeToVbLocalTime(ByVal DateString As String) As Date
        Dim DateAsString As String
        DateAsString = Trim(DateString)
        ' ISO 8601 dates put "T" as the 11th character ("2009-06-22T..."). Anything else goes to
        ' the RFC 822 parser.
        If Mid(DateAsString, 11, 1) = "T" Then
            'prepare ISO8601, e.g. "2009-06-22T20:34:21.273+02:00"
            InternetTimeToVbLocalTime = Iso8601TimeToLocalVbTime(DateAsString)
        Else
            'prepare Rfc822, e.g. "Thu, 22 Jun 2009 20:34:21 GMT" or "Thu, 22 Jun 2009 20:34:21 +0200" or "Thu, 22 Jun 2009 20:34:21 +02:00"
            InternetTimeToVbLocalTime = Rfc822TimeToLocalVbTime(DateAsString)
        End If

    End Function


    Private Function Iso8601TimeToLocalVbTime(ByVal sIso8601 As String) As Date
        'Iso8601 example is: "2009-06-22T20:34:21.273+02:00"    or   2010-01-28T12:48:29.1272+01:00  or
        Dim sYr, sMon, sDay, sHr, sMin, sSec, sSecFracPlusOffset, sSignAndOff As String
        Dim DateGmt As Date
        Dim TimeAdjustHrs As Long
        Dim dtLocal As Date            'adjusted to local time
        Dim bPlusTime As Boolean = False

        'calculate Date from sIso8601 string
        sYr = Left(sIso8601, 4)
        sMon = Mid(sIso8601, 6, 2)
        sDay = Mid(sIso8601, 9, 2)
        sHr = Mid(sIso8601, 12, 2)
        sMin = Mid(sIso8601, 15, 2)
        sSec = Mid(sIso8601, 18, 2)
        sSecFracPlusOffset = Mid(sIso8601, 20)

        DateGmt = CDate(DateSerial(sYr, sMon, sDay) & " " & TimeSerial(sHr, sMin, sSec))

        ' A "Z" suffix becomes an explicit zero offset, so the offset parsing below always finds
        ' digits at the end.
        sSecFracPlusOffset = Replace(Replace(sSecFracPlusOffset, "Z", "+00:00", 1, -1, vbTextCompare), ":", "")
        bPlusTime = IIf(Mid(sSecFracPlusOffset, Len(sSecFracPlusOffset) - 4, 1) = "+", True, False)
        TimeAdjustHrs = Val(Mid(sSecFracPlusOffset, Len(sSecFracPlusOffset) - 3, 2)) * 60 + _
        CInt(Right(sSecFracPlusOffset, 2))
        'For the rest of us normal people:
        If bPlusTime Then DateGmt = DateAdd("n", -TimeAdjustHrs, DateGmt) Else DateGmt = DateAdd("n", TimeAdjustHrs, DateGmt)

        'convert from GMT to Local time
        Iso8601TimeToLocalVbTime = GetLocalTimeHere(DateGmt)

    End Function


    Private Function Rfc822TimeToLocalVbTime(ByVal sRfc822 As String) As Date
        Dim DateGmt As Date
        Dim TimeAdjustHrs As Long
        Dim dtLocal As Date            'adjusted to local time
        Dim sStDTime, sStr As String
        Dim bPlusTime As Boolean = False
        Dim st As SYSTEMTIME
        Dim sTmp As String

        sTmp = sRfc822      'dont want to re-format sRfc822

        ' "GMT" becomes "+0000" so the offset parse below sees digits.
        If InStr(1, sTmp, "GMT", vbTextCompare) > 0 Then sTmp = Replace(sTmp, "GMT", "+0000")
        ' 25 characters is a full date without a zone, such as "Thu, 22 Jun 2009 20:34:21". It
        ' gets a zero offset appended.
        If Len(Trim(sTmp)) = 25 Then sTmp = sTmp & " +0000"   'rfc822 requires a day of week at start and a time offset at the end
        If InStr(1, sTmp, ",", vbBinaryCompare) = 0 Then sTmp = "Thu, " & sTmp        'this should watk, assume we dont actually know what day it was."
        ' The third argument is reserved and must be 0.
        Call InternetTimeToSystemTime(sTmp, st, 0)
        DateGmt = CDate(DateSerial(st.wYear, st.wMonth, st.wDay) & " " & TimeSerial(st.wHour, st.wMinute, st.wSecond))

        '----Parse out the Time Zone offset, it is last thing in string and is either "-hhmm" or "+hhmm" including the sign.
        'strip out proper Time Zone.  found in last 5 characters to end of strring
        sStr = Mid(sTmp, Len(sTmp) - 4, 1)
        ' Any character other than "-" in the fifth-last position counts as a positive offset.
        bPlusTime = IIf(sStr = "-", False, True)
        TimeAdjustHrs = Val(Mid(sTmp, Len(sTmp) - 3, 2)) * 60 + _
        CInt(Right(sTmp, 2))
        If bPlusTime Then DateGmt = DateAdd("n", -TimeAdjustHrs, DateGmt) Else DateGmt = DateAdd("n", TimeAdjustHrs, DateGmt)        'For the rest of us normal people:


        'convert from GMT to Local time
        Rfc822TimeToLocalVbTime = GetLocalTimeHere(DateGmt)
    End Function

    Public Function Conditional(ByVal ss As String, ByVal Alive As Integer, _
                             ByVal Gender As Integer, ByVal WasCremated As Integer) As String
        ' Old rules
        ' [[He//She]]  Gender always Present, He/She he/she His/Her he/she

        ' Phrase Rule One:
        ' [::Opt1]  Decease/Alive option

        ' Phrase Rule Two:
        '[:Gend1:Gend2]   That is, ":HisHer:hisher"

        ' Option rule
        ' If it is a single bracket after a "[", then the first option:  "[:Opt1]"

        ' Clear rule
        ' If ";;" is encountered, there is no alternate option, i.e. a Was Cremated like a headstone


        Dim i, j, k As Integer
        ' Locals i, j and k here shadow the module-level counters, so this function leaves them
        ' untouched.
        Dim Alt1, Alt2 As String


54:
        ' Reset on every pass: the branches below assign Alt1 and Alt2 only when their segment is
        ' non-empty, so a value from the previous group would otherwise carry over.
        Alt1 = ""
        Alt2 = ""

        'Standard Format  [::nav nav]
        'Short Format   [:nav nav]

        'Look for subscripted part inside

        '[::Act I [:Early//Later]]

        j = InStr(UCase(ss), "[::::", vbBinaryCompare)

        If j Then
            'change phase 3 to be [:::xxxx]
            ' Concept is to make Rules "more general"

            'Rule Three:   Standard Phase replaced with published archaic phrase.
            Alt1 = ""
            k = InStr(j + 5, ss, "]", vbBinaryCompare)
            ' With no closing "]", the last character is treated as the closer, so that character
            ' is dropped from the output.
            If k = 0 Then k = Len(ss)     'No closing bracket ']', therefore user quit editing on last character
            ' A marker with nothing after it cannot be resolved, so the whole string is returned
            ' as it stands.
            If k - j - 5 <= 0 Then Conditional = ss : Exit Function     'Something wrong here, quit examining this ss
            Alt2 = Trim(Mid(ss, j + 5, k - j - 5))
            ' This form has no first option, so Alive = 0 removes the group and the spaces in
            ' front of it.
            If Alive = 0 Then
                If Len(Alt1) Then
                    ss = Left(ss, j - 1) & Alt1 & Mid(ss, k + 1)
                Else
                    ss = RTrim(Left(ss, j - 1)) & Alt1 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                End If
            Else
                If Len(Alt2) Then
                    ss = Left(ss, j - 1) & Alt2 & Mid(ss, k + 1)
                Else
                    ss = RTrim(Left(ss, j - 1)) & Alt2 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                End If
            End If

            GoTo 54

        Else

            'Rule Four:   Standard Phase replaced with published archaic phrase.
            j = InStr(UCase(ss), "[:::", vbBinaryCompare)

            If j Then
                'change phase 3 to be [:::xxxx]
                ' Concept is to make Rules "more general"

                'Rule Four:   Standard Phase replaced with published archaic phrase.


                Alt1 = ""
                k = InStr(j + 4, ss, "]", vbBinaryCompare)
                If k = 0 Then k = Len(ss)     'No closing bracket ']', therefore user quit editing on last character
                If k - j - 3 <= 0 Then Conditional = ss : Exit Function     'Something wrong here, quit examining this ss
                Alt2 = Trim(Mid(ss, j + 4, k - j - 4))

                If Gender = 0 Then
                    If Len(Alt1) Then
                        ss = Left(ss, j - 1) & Alt1 & Mid(ss, k + 1)
                    Else
                        ss = RTrim(Left(ss, j - 1)) & Alt1 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                    End If
                Else
                    If Len(Alt2) Then
                        ss = Left(ss, j - 1) & Alt2 & Mid(ss, k + 1)
                    Else
                        ss = RTrim(Left(ss, j - 1)) & Alt2 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                    End If
                End If

                GoTo 54

            Else

                'Standard Format  [::nav nav]

                j = InStr(UCase(ss), "[::", vbBinaryCompare)

TryAgain:

                If j Then

                    ''Rule Five: Alive And Dead Phrase
                    ''A special case makes the full rules below difficult
                    ' So in rare cases, for the first time two [::] groups exist in a string, thus
                    '   The result won't be parsed correctly as  Left(ss,j-1) & Alt_Appropriate & Mid(ss,k+1)
                    'The fix is to accept rule one ]as-is.
                    k = InStr(j + 1, ss, "]", vbBinaryCompare)
                    If k = 0 Then k = Len(ss)
                    If k - j - 3 <= 0 Then Conditional = ss : Exit Function     'Something wrong here, quit examining this ss

                    'Both rule one  and rule two  Start with this code

                    Alt1 = Mid(ss, j + 3, k - j - 3)
                    ' A nested "[" means the first "]" closes the inner group. The scan then moves
                    ' to the inner marker and resolves it first. If that marker is neither "[:"
                    ' nor "[::", the text is returned unchanged.
                    i = InStr(Alt1, "[", vbBinaryCompare)      ' Future Version, look for any other "[" inside rule 
                    If i Then
                        ' Alt1 begins at j + 3, so its character i sits at j + i + 2 in ss. For
                        ' "[::a [:b]]", i = 3 and the new j points at "[:b]".
                        j = j + i + 2
                        If Mid(ss, j, 2) = "[:" And Not Mid(ss, j + 2, 1) = ":" Then
                            GoTo TryAgain2
                        ElseIf Mid(ss, j, 3) = "[::" And Not Mid(ss, j + 3, 1) = ":" Then
                            GoTo TryAgain
                        End If


                        Conditional = ss
                        Exit Function
                    End If

                    i = InStr(j + 3, ss, "::", vbBinaryCompare)
                    If i = 0 Or i > k Then
                        Alt1 = Mid(ss, j + 3, k - j - 3)
                        Alt2 = ""
                    Else
                        If i > j + 2 Then
                            Alt1 = Trim(Mid(ss, j + 3, i - j - 3))  '[::Alt1::Alt2]
                        End If
                        If k > i + 1 Then
                            Alt2 = Trim(Mid(ss, i + 2, k - i - 2))
                        End If
                    End If

                    ' Alive = 0 keeps the text before "::" and any other value keeps the text
                    ' after it. "He [::lived::lives] here" gives "He lived here" or "He lives
                    ' here".
                    If Alive = 0 Then
                        If Len(Alt1) Then
                            ss = Left(ss, j - 1) & Alt1 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt1 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    Else
                        If Len(Alt2) Then
                            ss = Left(ss, j - 1) & Alt2 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt2 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    End If

                    GoTo 54

                End If

                'Rule Six short format   [:nav nav]

                j = InStr(UCase(ss), "[:", vbBinaryCompare)

TryAgain2:

                If j Then
                    k = InStr(j + 1, ss, "]", vbBinaryCompare)
                    If k = 0 Then k = Len(ss)
                    If k - j - 2 <= 0 Then Conditional = ss : Exit Function     'Something wrong here, quit examining this ss
                    Alt1 = Mid(ss, j + 2, k - j - 2)

                    'Both rule one  and rule two  Start with this code

                    i = InStr(Alt1, "[", vbBinaryCompare)      ' Future Version, look for any other "[" inside rule
                    If i Then
                        ' Alt1 begins at j + 2 here, so the inner "[" sits at j + i + 1.
                        j = j + i + 1
                        If Mid(ss, j, 3) = "[::" And Not Mid(ss, j + 3, 1) = ":" Then
                            GoTo TryAgain
                        ElseIf Mid(ss, j, 2) = "[:" And Not Mid(ss, j + 2, 1) = ":" Then
                            GoTo TryAgain2
                        End If
                        Conditional = ss
                        Exit Function
                    End If


                    i = InStr(j + 2, ss, "::", vbBinaryCompare)
                    If i = 0 Or i > k Then
                        Alt1 = Mid(ss, j + 2, k - j - 2)
                        Alt2 = ""
                    Else
                        If i > j + 1 Then
                            Alt1 = Trim(Mid(ss, j + 2, i - j - 2))  '[::Alt1::Alt2]
                        End If
                        If k > i + 1 Then
                            Alt2 = Trim(Mid(ss, i + 2, k - i - 2))
                        End If
                    End If

                    ' Gender 1 keeps the part after "::", and 0 or 2 keep the part before it. Any
                    ' other value keeps both parts joined by "//".
                    If Gender = 1 Then
                        If Len(Alt2) Then
                            ss = Left(ss, j - 1) & Alt2 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt2 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    ElseIf Gender = 0 Or Gender = 2 Then
                        If Len(Alt1) Then
                            ss = Left(ss, j - 1) & Alt1 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt1 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    Else
                        ss = Left(ss, j - 1) & Alt1 & "//" & Alt2 & Mid(ss, k + 1)

                    End If

                    GoTo 54

                End If

                'Rule Seven - See rule Two
                ' "If ';' directly follows the 'open brace' '[', then the code section is to be totally removed if
                ' IsCremated is true, otherwise, the first option is kept.

                ' Removed;  [:NoRemains]
                'Removed + Keep;  [:Remains:NoRemains]
                '     See disclosure in help file if this option is used.  *DI Disclosure*

                j = InStr(UCase(ss), "[;;", vbBinaryCompare)
                If j Then

                    k = InStr(j + 1, ss, "]", vbBinaryCompare)
                    If k = 0 Then k = Len(ss)

                    i = InStr(j + 3, ss, "::", vbBinaryCompare)
                    If i = 0 Or i > k Then
                        Alt1 = Mid(ss, j + 3, k - j - 3)
                        Alt2 = ""
                    Else
                        If i > j + 2 Then
                            Alt1 = Trim(Mid(ss, j + 3, i - j - 3))
                        End If
                        If k > i + 1 Then
                            Alt2 = Trim(Mid(ss, i + 2, k - i - 2))
                        End If
                    End If

                    ' WasCremated = 0 keeps the first part and any other value keeps the second.
                    ' An empty part removes the group and the spaces before it.
                    If WasCremated = 0 Then
                        If Len(Alt1) Then
                            ss = Left(ss, j - 1) & Alt1 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt1 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    Else
                        If Len(Alt2) Then
                            ss = Left(ss, j - 1) & Alt2 & Mid(ss, k + 1)
                        Else
                            ss = RTrim(Left(ss, j - 1)) & Alt2 & Mid(ss, k + 1)   'trailing space is probably cumbersome
                        End If
                    End If
                    GoTo 54
                End If
            End If
        End If

        Conditional = ss

    End Function

    Public Function GetMsg(ByVal id As Long, _
                           ByVal ParamArray vParm() As Object) As String

        ' An empty ParamArray has UBound -1, so Cc is 0 and no substitution happens.
        Dim Cc As Long = UBound(vParm) + 1   'Cc = Number of parameters
        Dim m_dtrMessage As DataRow
        Dim Key As Object

        Key = id            'get string recd number
        ' Find searches the primary key, so gtblMessage must have one set on the id column.
        m_dtrMessage = gtblMessage.Rows.Find(Key)

        ' A missing id shows a message box and returns "". Callers get an empty string, not an
        ' exception.
        If m_dtrMessage Is Nothing Then
            MsgBox("The Message File record # " & id & " was not found.", MsgBoxStyle.Critical, sError)
            ' record not found.
            GetMsg = ""
            Exit Function
        End If

        ' See if alternate language is defined for this machine.
        Dim s1 As String
        s1 = ""
        Dim L As Integer
        Dim N As Long
        Dim Z As String

        ' Get alternate language.
        If LanguageUseLongestMsg_ Then

            N = 0
            GetMsg = ""

            For L = 0 To UBound(LanguageListAry_)
                If Len(LanguageListAry_(L)) Then
                    Z = m_dtrMessage.Item(LanguageListAry_(L)) & ""
                    If Len(Z) > Len(GetMsg) Then
                        If LanguageUseFirstLetter_ Then
                            ' The first character is replaced with the letter configured for that
                            ' language, and the rest is kept.
                            GetMsg = LanguageFirstLetter_(L) & Mid(Z, 2)
                        Else
                            GetMsg = Z
                        End If
                    End If
                End If
            Next
            Z = ""

        ElseIf ForeignLanguage_ = "Native" Then
            GetMsg = m_dtrMessage.Item("Native") & ""
        Else
            GetMsg = m_dtrMessage.Item(ForeignLanguage_) & ""

            ' An empty foreign text falls back to the native column. So does a row whose Skip
            ' field is True, even when foreign text exists.
            If Len(GetMsg) = 0 Then
                ' no foreign language message.
                GetMsg = m_dtrMessage.Item("Native") & ""
            ElseIf m_dtrMessage.Item("Skip") = True Then
                ' If the field is skipped, get native language text.
                GetMsg = m_dtrMessage.Item("Native") & ""
            End If
        End If

        ' Replace any parameters.
        If Cc > 0 Then
            ' If any "%s" is present, placeholders are filled in parameter order. Parameters
            ' beyond the number of "%s" are ignored.
            If InStr(GetMsg, "%s") Then
                ' Messages with the variables %s, %s, %s.
                For N = 1 To Cc
                    L = InStr(1, GetMsg, "%s")
                    If L > 0 Then
                        Z = Left(GetMsg, L - 1) & CStr(vParm(N - 1)) & Mid(GetMsg, L + 2)
                        GetMsg = Z   'message is built up here
                    End If
                Next
            Else
                ' Messages with varibles %1, %2, etc.
                For N = 1 To Cc
                    ' Each "%N" is replaced once, at its first occurrence. N counts from 1 and
                    ' matches vParm(N - 1).
                    L = InStr(1, GetMsg, "%" & N)
                    If L > 0 Then
                        Z = Left(GetMsg, L - 1) & CStr(vParm(N - 1)) & Mid(GetMsg, L + 2)
                        GetMsg = Z   'message is built up here
                    End If
                Next
            End If
        End If

        If InStr(GetMsg, "{") Then
            ' Replace {\n} with a new line in the message returned.
            L = InStr(1, GetMsg, "{\n\n}")
            Do While L > 0
                ' "{\n\n}" is 6 characters long and "{\n}" and "{\t}" are 4. These lengths are the
                ' skip counts in Mid.
                GetMsg = Left(GetMsg, L - 1) & vbNewLine & vbNewLine & Mid(GetMsg, L + 6)
                L = InStr(1, GetMsg, "{\n\n}")
            Loop
            L = InStr(1, GetMsg, "{\n}")
            Do While L > 0
                GetMsg = Left(GetMsg, L - 1) & vbNewLine & Mid(GetMsg, L + 4)
                L = InStr(1, GetMsg, "{\n}")
            Loop

            L = InStr(1, GetMsg, "{\t}")
            Do While L > 0
                GetMsg = Left(GetMsg, L - 1) & vbTab & Mid(GetMsg, L + 4)
                L = InStr(1, GetMsg, "{\t}")
            Loop
        End If

    End Function


    Function iVal(ByVal s As String) As Integer
        ' Error Trap on Alphabetic input, since Val() only gives zero instead of error.
        On Error GoTo err_
        ' Val returns 0 for text that does not start with a number. The handler covers a result
        ' too large for an Integer, and that result also becomes 0.
        iVal = Val(s) ' ERROR IF ALPHA STRING   
        Exit Function
err_:   Resume next1
next1:  iVal = 0

    End Function

    Function CheckPart(ByVal ThePart As String) As Integer
        ' ThePart should be letters only and should be single words.
        ' Function will convert lower case to upper case, and non letters
        ' will be dropped.
        ' If all H are converted, then 1 is returned.

        j = 0
        For i = 1 To Len(ThePart)
            j = Asc(UCase(Mid(ThePart, i, 1)))
            If j < 65 Or (j > 90 And j < 192) Or (j > 223) Then
                j = 1000
                Exit For
            End If

        Next i
        If j <> 1000 Then
            CheckPart = 1
        Else
            CheckPart = 0
        End If
    End Function

    Function sVal(ByVal s As String) As Single
        ' Error Trap on Alphabetic input, since Val() only gives zero instead of error.
        On Error GoTo err_
        ' A result beyond the Single range also becomes 0.
        sVal = Val(s) ' ERROR IF ALPHA STRING   
        Exit Function
err_:   Resume next1
next1:  sVal = 0
    End Function

    Function Proper(ByVal s As String) As String
        'Capitalize the first letter.
        If Len(s) Then
            ' Only the first character changes, and the rest keeps its case. An empty string
            ' returns "".
            Proper = UCase(Left(s, 1)) & Mid(s, 2)
        Else
            Proper = ""
        End If
    End Function

End Module
#End Region
