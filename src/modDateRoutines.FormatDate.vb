' Turns an encoded date string into report text and a Long sort key, returning both through ByRef
' arguments. FormatDate first deals with text-only inputs: empty, a lone "?", colon-prefixed
' literal text, and single letters a to v that name relative periods. Otherwise it reads six
' numeric fields at fixed positions and picks a layout by which fields are zero. The layout
' follows module-level settings such as DateFormat_, DateSep_, MonthCaps_, MonthName_,
' FourDigitYear_ and the translation flags. Qualifier words, era markers and brackets are added
' afterwards. Each non-error path ends at L2, which clears UseUnderlines_, so that flag applies to
' a single call.
Option Strict Off
Option Explicit On

Partial Module modDateRoutines

    ''' <summary>
    ''' stdt is read by position. Character 1 chooses the qualifier and the joiners, and character 2
    ''' is an era mark. Characters 3-4, 5-6 and 7-10 give the start day, month and year; characters
    ''' 11-12, 13-14 and 15-18 give the end day, month and year. For example, "001503195000000000"
    ''' yields d1 = 15, mon1 = 3, d3 = 1950 with all end fields zero, which is a single full date.
    ''' With DateFormat_ = 0 it prints the month name, "15", a comma and the D4d year text. rdt and
    ''' ldt are outputs.
    ''' </summary>
    Public Sub FormatDate(ByVal stdt As String, ByRef rdt As String, ByRef ldt As Long)

        'stdt: start date
        'rdt: result date
        'ldt: resulting Long date for sorts
        On Error GoTo ErrHandler


        ' Set to True (-1) only when character 2 of stdt is '2'. Near the end it makes tAD_ the
        ' first word of rdt.
        Dim i As Integer

        ' Holds iVal of the first character. The values 1, 2, 3, 4, 5 and 8 add a qualifier word.
        ' The values 3 and 4 also move the sort key to just before or just after the plain date.
        Dim j As Integer
        Dim msg1 As String

        ' d1, mon1 and d3 are printed as the start day, month and year; day2, d5 and d6 are
        ' printed as the end day, month and year. A zero field counts as absent, and the pattern
        ' of absent fields picks the branch below.
        Dim d1 As Long
        Dim mon1 As Long
        Dim d3 As Long
        Dim day2 As Long
        Dim d5 As Long
        Dim d6 As Long

        ' k walks rdt when separators are rewritten. m holds the hundreds base taken from d3, used
        ' to complete a two-digit d6.
        Dim k As Integer
        Dim m As Integer
        ' Sort key as text. Each layout branch fills it, and lVal turns it into ldt at the end. BC
        ' dates get a leading "-" first.
        Dim dtempstr As String
        Dim suffix As String
        ' Separator placed between two bare years in the year-to-year branch when the first
        ' character is none of F, 5, | or M.
        Dim dtype As String
        ' Joiner used by some range layouts. The values " @@ " and " ^^ " are placeholders that
        ' are replaced near the end by the To word or the OR word.
        Dim dcomma As String
        ' Joiner between the start and end parts of most ranges. It is a spaced To word for M and
        ' F, a spaced and-word for j = 5, the " ^^ " placeholder for |, and otherwise a bare
        ' hyphen. Layouts 1 and 3 test for the bare hyphen to decide between dcomma and tDash.
        Dim tDash As String

        Dim pos As Integer

        ' Nonzero when a colon-prefixed stdt has a backslash at character 19. The date is then
        ' parsed only to get ldt, and at the end rdt is replaced by the text from character 20 on.
        Dim KeepBackslash As Integer

        KeepBackslash = 0

        ' For empty input, rdt is empty or the blank underline pattern. ldt gets -99999999, the
        ' value shared by the empty, "?", plain colon and single-letter results, so all such rows
        ' sort together.
        If Not stdt = "" Then
        Else
            rdt = ""
            ldt = -99999999
            If UseUnderlines_ Then
                rdt = "_____/_____/_____"
            End If
            GoTo L2
        End If


        ' A lone "?" gives the Unknown message cased by MonthCaps_: 0 gives initial capitals, 2
        ' gives lower case, and any other value gives upper case.
        If stdt = "?" Then
            rdt = GetMsg(10697) 'Unknown
            If MonthCaps_ = 0 Then
                rdt = InitCaps(rdt, 0, 0)
            ElseIf MonthCaps_ = 2 Then
                rdt = LCase(rdt)
            Else
                rdt = UCase(rdt)
            End If
            ldt = -99999999
            GoTo L2
        End If

        ' With a colon prefix the rest of stdt is shown as literal text with no date parsing, so
        ' ":abc" gives "abc". A backslash at character 19 is the exception: parsing goes on so
        ' that a real sort key can be computed.
        If Left(stdt, 1) = ":" Then
            If Mid(stdt, 19, 1) = "\" Then
                KeepBackslash = True
            Else
                rdt = Mid(stdt, 2)
                ldt = -99999999
                GoTo L2
            End If
        End If

        ' A one-character code from a to v names a relative period. Each case takes its phrase
        ' from rptWord_ when TranslatedReport_ is set, and from GetMsg otherwise. Any other single
        ' character goes on to the positional parsing below.
        If Len(stdt) = 1 Then
            Select Case stdt
                Case "a"
                    If TranslatedReport_ Then
                        rdt = rptWord_(262)
                    Else
                        rdt = GetMsg(3114) 'Last Year
                    End If

                Case "b"
                    If TranslatedReport_ Then
                        rdt = rptWord_(263)
                    Else
                        rdt = GetMsg(3160) 'Last Month
                    End If

                Case "c"
                    If TranslatedReport_ Then
                        rdt = rptWord_(258)
                    Else
                        rdt = GetMsg(2301)
                    End If


                Case "d"
                    If TranslatedReport_ Then
                        rdt = rptWord_(257)
                    Else
                        rdt = GetMsg(5713) 'Current week, including today
                    End If


                Case "e"
                    If TranslatedReport_ Then
                        rdt = rptWord_(260)
                    Else
                        rdt = GetMsg(9499) 'Current year
                    End If

                Case "f"
                    If TranslatedReport_ Then
                        rdt = rptWord_(259)
                    Else
                        rdt = GetMsg(11413) 'Current month (this month)
                    End If

                ' For g, h, i and j, UseSubmitted_ chooses between two different phrases, and each
                ' phrase has its own rptWord_ slot.
                Case "g"
                    If UseSubmitted_ Then
                        If TranslatedReport_ Then
                            rdt = rptWord_(250)
                        Else
                            rdt = GetMsg(9535) 'Last day of last month
                        End If

                    Else
                        If TranslatedReport_ Then
                            rdt = rptWord_(251)
                        Else
                            rdt = GetMsg(9519) 'Last day
                        End If

                    End If

                Case "h"
                    If UseSubmitted_ Then
                        If TranslatedReport_ Then
                            rdt = rptWord_(252)
                        Else
                            rdt = GetMsg(2481) 'First day of last month
                        End If

                    Else
                        If TranslatedReport_ Then
                            rdt = rptWord_(253)
                        Else
                            ' The GetMsg text here, and in cases i and q, is lower-cased before
                            ' the shared casing step after the Select. That step then applies
                            ' MonthCaps_ to it like any other phrase.
                            rdt = LCase(GetMsg(2438))
                        End If
                    End If
                Case "i"
                    If UseSubmitted_ Then
                        If TranslatedReport_ Then
                            rdt = rptWord_(254)
                        Else
                            rdt = GetMsg(10677) 'First day of this month
                        End If

                    Else
                        If TranslatedReport_ Then
                            rdt = rptWord_(255)
                        Else
                            rdt = LCase(GetMsg(10670)) 'This day
                        End If
                    End If
                Case "j"
                    If UseSubmitted_ Then
                        If TranslatedReport_ Then
                            rdt = rptWord_(264)
                        Else
                            rdt = GetMsg(2693) '1st day of next month
                        End If

                    Else
                        If TranslatedReport_ Then
                            rdt = rptWord_(265)
                        Else
                            rdt = GetMsg(2662) 'Next day
                        End If
                    End If
                Case "k"
                    If TranslatedReport_ Then
                        rdt = rptWord_(266)
                    Else
                        rdt = GetMsg(2135) '14 days before today, inclusive
                    End If

                Case "l"
                    If TranslatedReport_ Then
                        rdt = rptWord_(261)
                    Else
                        rdt = GetMsg(1826) '6 days before today, inclusive
                    End If

                Case "m"
                    If TranslatedReport_ Then
                        rdt = rptWord_(267)
                    Else
                        rdt = GetMsg(3389) '30 days before today, inclusive
                    End If

                Case "n"
                    If TranslatedReport_ Then
                        rdt = rptWord_(268)
                    Else
                        rdt = GetMsg(3391) '31 days before today, inclusive
                    End If

                Case "o"
                    If TranslatedReport_ Then
                        rdt = rptWord_(269)
                    Else
                        rdt = GetMsg(8796) '365 days before today, inclusive
                    End If

                Case "p"
                    If TranslatedReport_ Then
                        rdt = rptWord_(270)
                    Else
                        rdt = GetMsg(7915) '366 days before today, inclusive
                    End If


                Case "q"
                    If TranslatedReport_ Then
                        rdt = rptWord_(256)
                    Else
                        rdt = LCase(GetMsg(3491)) 'One day ago
                    End If

                Case "r"
                    If TranslatedReport_ Then
                        rdt = rptWord_(37)
                    Else
                        rdt = GetMsg(8061)
                    End If

                Case "s"
                    If TranslatedReport_ Then
                        rdt = rptWord_(271)
                    Else
                        rdt = GetMsg(1704)
                    End If

                Case "t"
                    If TranslatedReport_ Then
                        rdt = rptWord_(272)
                    Else
                        rdt = GetMsg(6156)
                    End If


                Case "u"
                    If TranslatedReport_ Then
                        rdt = rptWord_(273)
                    Else
                        rdt = GetMsg(7175)
                    End If

                Case "v"
                    If TranslatedReport_ Then
                        rdt = rptWord_(274)
                    Else
                        rdt = GetMsg(6996)
                    End If

            End Select

            ' Asc values 97 to 118 are the characters a to v, so only phrases set by the Select
            ' above are cased and returned here. Other letters have already fallen through.
            If Len(stdt) = 1 Then
                If Asc(stdt) >= 97 And Asc(stdt) <= 118 Then
                    If MonthCaps_ = 0 Then
                        rdt = InitCaps(rdt, 0, 0)
                        ' Runs only for MonthCaps_ = 0, after InitCaps, so the match is made
                        ' against the capitalised text. An exact match swaps in another message
                        ' text.
                        If rdt = GetMsg(10671) Then
                            rdt = GetMsg(10670)
                        End If

                    ElseIf MonthCaps_ = 2 Then
                        rdt = LCase(rdt)
                    Else
                        rdt = UCase(rdt)
                    End If

                    ' Case conversion above can alter the casing stored in rptWord_(261) or
                    ' GetMsg(1825). A case-insensitive match restores the stored form exactly.
                    If TranslatedReport_ Then
                        If UCase(rdt) = UCase(rptWord_(261)) Then
                            rdt = rptWord_(261)
                        End If

                    Else
                        If UCase(rdt) = UCase(GetMsg(1825)) Then
                            rdt = GetMsg(1825)
                        End If
                    End If

                    ldt = -99999999
                    GoTo L2
                End If
            End If
        End If

        'start here - now dates are singles, doubles, triples (catch ::)
        i = 0
        ' BCFlag_ is module-level and is only ever set to True below, so it must be cleared on
        ' each parsed call. Otherwise a BC mark from an earlier call would carry over. It also
        ' blocks two-digit year completion.
        BCFlag_ = 0
        ' Qualifier code for the parsed date; the tests below use the values 1 to 5 and 8.
        j = iVal(Left(stdt, 1))


        ' For DateFormat_ 0, 1 or 4, DateSep_ 0 gives "/", 2 gives ".", 3 gives a space, and
        ' anything else gives "-". Other formats keep "-".
        dtype = "-"
        If DateFormat_ = 0 Or DateFormat_ = 1 Or DateFormat_ = 4 Then
            If DateSep_ = 0 Then
                dtype = "/"
            ElseIf DateSep_ = 2 Then
                dtype = "."
            ElseIf DateSep_ = 3 Then
                dtype = " "
            Else
                dtype = "-"
            End If
        End If

        ' j = 5 joins with the and-word, either literal under EnglishDates_ or from GetMsg(1438).
        ' F and | get the placeholders, and everything else gets a hyphen.
        If j = 5 Then
            If EnglishDates_ Then
                dcomma = " and "
            Else
                dcomma = " " & GetMsg(1438) & " "
            End If
        ElseIf Left(stdt, 1) = "F" Then
            dcomma = " @@ "
        ElseIf Left(stdt, 1) = "|" Then
            dcomma = " ^^ "
        Else
            dcomma = "-"
        End If

        ' M and F get a spaced, lower-cased To word: from the report table when translated, " to "
        ' under EnglishDates_, or GetMsg(10447) otherwise.
        If Left(stdt, 1) = "M" Or Left(stdt, 1) = "F" Then 'Mutual or Fuzzy range
            If TranslatedReport_ Then
                tDash = " " & LCase(rptWord_(283)) & " " 'To
            ElseIf EnglishDates_ Then
                tDash = " to "
            Else
                tDash = " " & LCase(GetMsg(10447)) & " " 'To
            End If
        ElseIf j = 5 Then
            If EnglishDates_ Then
                tDash = " and "
            Else
                tDash = " " & GetMsg(1438) & " "
            End If
        ElseIf Left(stdt, 1) = "|" Then
            tDash = " ^^ "
        Else
            tDash = "-"
        End If

        ' Character 2 is an era mark: '1' sets BCFlag_ and '2' sets i. Any other character leaves
        ' both off.
        If Mid(stdt, 2, 1) = "1" Then BCFlag_ = True
        If Mid(stdt, 2, 1) = "2" Then i = True

        ' Each lVal reads a fixed slice, so stdt must keep this layout, with absent parts
        ' zero-filled. A shorter string gives Mid shorter or empty slices.
        d1 = lVal(Mid(stdt, 3, 2))
        mon1 = lVal(Mid(stdt, 5, 2))
        d3 = lVal(Mid(stdt, 7, 4))
        day2 = lVal(Mid(stdt, 11, 2))
        d5 = lVal(Mid(stdt, 13, 2))
        d6 = lVal(Mid(stdt, 15, 4))

        ' When d6 is 2000, a d3 of 1599 becomes 1600 and a d3 of 1699 becomes 1700. d6 is cleared
        ' in both cases, so no end year is shown.
        If d6 = 2000 Then
            If d3 = 1599 Then d3 = 1600 : d6 = 0
            If d3 = 1699 Then d3 = 1700 : d6 = 0
        End If

        ' With no start day, month or year, rdt is empty and ldt is 0. Every later decoration is
        ' skipped because it sits in the Else part. This differs from empty input, which gives
        ' -99999999.
        If mon1 + d1 + d3 = 0 Then
            rdt = ""
            dtempstr = "00000000"
            ldt = 0

        Else

            ' m is the century of d3: for 1950, Left("1950", 2) & "00" gives 1900. Years below
            ' 1000 give m = 0.
            If d3 > 999 Then
                m = iVal(Left(CStr(d3), 2) & "00")
            Else
                m = 0
            End If

            ' An end year from 1 to 99 is read as a year in the start year's century unless the
            ' date is BC. With d3 = 1950 and d6 = 55, d6 becomes 1955. When m is 0 the short value
            ' stays as it is.
            If d6 > 99 Then
                d6 = d6
            ElseIf d6 > 0 And BCFlag_ = 0 Then
                If m <> 0 Then
                    d6 = m + d6
                End If
            End If


            ' With no end-date fields this block formats a single date, chosen by which of d1,
            ' mon1 and d3 are set. The ElseIf chain after it handles ranges.
            If day2 = 0 And d5 = 0 And d6 = 0 Then
                ' With no year, the result is day-month, month-only or day-only text. The year
                ' part of the sort key is "0000".
                If d3 = 0 Then
                    If d1 > 0 And mon1 > 0 Then
                        If DateFormat_ = 0 Or DateFormat_ = 4 Then
                            ' MonthName's second argument is its abbreviate flag, so a nonzero
                            ' MonthName_ gives short month names. A month number MonthName rejects
                            ' raises an error and ends in the handler.
                            rdt = MonthName(mon1, MonthName_) & " " & d1
                            ' The underline form marks the missing year with a blank; layout 4
                            ' puts the blank before the month instead.
                            If UseUnderlines_ Then
                                If DateFormat_ = 0 Then
                                    rdt = MonthName(mon1, MonthName_) & " " & d1 & "/_____/"
                                Else
                                    rdt = "_____/" & rdt
                                End If
                            End If

                        End If

                        ' Layout 1 prints the day first, followed by DayPeriod() and the month
                        ' name.
                        If DateFormat_ = 1 Then
                            rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_)
                            If UseUnderlines_ Then
                                rdt = d1 & " " & MonthName(mon1, MonthName_) & "/_____/"
                            End If
                        End If

                        If DateFormat_ = 2 Then
                            rdt = CStr(mon1) & "." & CStr(d1)
                            If UseUnderlines_ Then
                                rdt = mon1 & "." & d1 & "/_____/"
                            End If
                        End If

                        If DateFormat_ = 3 Then
                            rdt = CStr(d1) & " " & CStr(mon1)
                            If UseUnderlines_ Then
                                rdt = d1 & " " & mon1 & "/_____/"
                            End If
                        End If

                        ' j = 3 moves the key back one day. With d1 = 5 the key is built from
                        ' d2(mon1) and d2(4). On day 1 it takes LastDayOfMonth(d3, mon1 - 1) with
                        ' d3 = 0. 1 January wraps to "00001231".
                        If j = 3 Then
                            If d1 > 1 Then
                                dtempstr = "0000" & d2(mon1) & d2(d1 - 1)
                            ElseIf mon1 > 1 Then
                                dtempstr = "0000" & d2(mon1 - 1) & LastDayOfMonth(d3, mon1 - 1)
                            Else
                                dtempstr = "00001231"
                            End If
                        ElseIf j = 4 Then
                            If d1 < LastDayOfMonth(d3, mon1) Then
                                dtempstr = "0000" & d2(mon1) & d2(d1 + 1)
                            ElseIf mon1 < 12 Then
                                dtempstr = "0000" & d2(mon1 + 1) & "01"
                            Else
                                dtempstr = "00000101"
                            End If
                        Else
                            dtempstr = "0000" & d2(mon1) & d2(d1)
                        End If

                    ElseIf d1 = 0 And mon1 > 0 Then


                        ' For a month only, layouts 2 to 5 show the missing day and year as "??"
                        ' and "????", or as underline blanks. The key ends in "00", below any real
                        ' day of that month.
                        If DateFormat_ <= 1 Then
                            rdt = MonthName(mon1, MonthName_)
                            If UseUnderlines_ Then
                                If DateFormat_ = 0 Then
                                    rdt = MonthName(mon1, MonthName_) & "/_____/_____"
                                Else
                                    rdt = "_____/" & rdt & "/_____"
                                End If
                            End If

                        End If

                        If DateFormat_ = 2 Then
                            rdt = d2(mon1) & ".??.????"
                            If UseUnderlines_ Then
                                rdt = d2(mon1) & "/_____/_____"
                            End If
                        End If

                        If DateFormat_ = 3 Then
                            rdt = "??." & d2(mon1) & ".????"
                            If UseUnderlines_ Then
                                rdt = "_____/" & d2(mon1) & "/_____"
                            End If
                        End If

                        If DateFormat_ = 4 Then
                            rdt = "???? " & MonthName(mon1, MonthName_) & " ??"
                            If UseUnderlines_ Then
                                rdt = "_____/" & MonthName(mon1, MonthName_) & "/_____"
                            End If
                        End If

                        If DateFormat_ = 5 Then
                            rdt = "????." & d2(mon1) & ".??"
                            If UseUnderlines_ Then
                                rdt = "_____/" & d2(mon1) & "/_____"
                            End If
                        End If

                        dtempstr = "0000" & d2(mon1) & "00"

                    ElseIf mon1 = 0 And d1 > 0 Then

                        ' For a day only, layouts 0, 1, 4 and 5 show the day with its
                        ' NumberSuffix. Layouts 2 and 3 use "??" or underline blanks for the rest.
                        ' The key is "000000" followed by the d2 day part.
                        If DateFormat_ <= 1 Or DateFormat_ >= 4 Then
                            suffix = NumberSuffix(d1)
                            rdt = d1 & suffix
                        End If


                        If DateFormat_ = 2 Then
                            rdt = "??." & d2(d1) & ".????"
                            If UseUnderlines_ Then
                                rdt = "_____/" & d2(d1) & "/_____"
                            End If
                        End If

                        If DateFormat_ = 3 Then
                            rdt = d2(d1) & ".??.????"
                            If UseUnderlines_ Then
                                rdt = d2(d1) & "/_____/_____"
                            End If
                        End If

                        dtempstr = "000000" & d2(d1)

                    End If

                ElseIf mon1 > 0 And d1 > 0 Then


                    ' Complete single date. Every layout prints the year through D4d with
                    ' FourDigitYear_. The key comes from MakeSortDate, which receives j as well as
                    ' the date parts.
                    If DateFormat_ = 0 Then
                        rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & ", " & D4d(FourDigitYear_, d3, mon1, d1)
                    End If

                    If DateFormat_ = 1 Then
                        rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)
                    End If

                    If DateFormat_ = 2 Then
                        rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                    End If

                    If DateFormat_ = 3 Then
                        rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                    End If

                    If DateFormat_ = 4 Then
                        rdt = D4d(FourDigitYear_, d3, mon1, d1) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1))
                    End If

                    If DateFormat_ = 5 Then
                        rdt = D4d(FourDigitYear_, d3, mon1, d1) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1))
                    End If

                    dtempstr = MakeSortDate(j, d3, mon1, d1)

                ElseIf d1 = 0 And mon1 > 0 Then
                    ' A first character of b puts " q " between the month and the year, and
                    ' DateFormat_ is not used.
                    If Left(stdt, 1) = "b" Then
                        rdt = MonthName(mon1, MonthName_) & " q " & D4d(FourDigitYear_, d3, mon1, d1)

                    Else

                        If DateFormat_ = 4 Then
                            rdt = D4d(FourDigitYear_, d3, mon1, d1) & " " & MonthName(mon1, MonthName_)
                            If UseUnderlines_ Then
                                rdt = rdt & "/_____"
                            End If
                        ElseIf DateFormat_ = 5 Then
                            rdt = D4d(FourDigitYear_, d3, mon1, d1) & "." & OneOrTwoDigit(CStr(mon1))
                            If UseUnderlines_ Then
                                rdt = rdt & "/_____"
                            End If
                        ElseIf DateFormat_ <= 1 Then
                            rdt = MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)
                            If UseUnderlines_ Then
                                If DateFormat_ = 0 Then
                                    rdt = MonthName(mon1, MonthName_) & "/_____/" & D4d(FourDigitYear_, d3, mon1, d1)
                                Else
                                    rdt = "_____/" & rdt
                                End If
                            End If

                        ElseIf DateFormat_ >= 2 Then
                            rdt = CStr(mon1) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                            If UseUnderlines_ Then
                                If DateFormat_ = 2 Then
                                    rdt = mon1 & "./_____/" & D4d(FourDigitYear_, d3, mon1, d1)
                                Else
                                    rdt = "_____/" & rdt
                                End If
                            End If
                        End If

                        ' Month-year keys normally use day "15". j = 3 uses the last day of the
                        ' previous month, and j = 4 uses the 1st of the next month. January and
                        ' December step the year through d3 - 1 and d3 + 1.
                        If j = 3 Then
                            If mon1 > 1 Then
                                dtempstr = d4(1, d3) & d2(mon1 - 1) & LastDayOfMonth(d3, mon1 - 1)
                            Else
                                dtempstr = d4(1, d3 - 1) & d2(12) & LastDayOfMonth(d3, mon1 - 1)
                            End If

                        ElseIf j = 4 Then
                            If mon1 < 12 Then
                                dtempstr = d4(1, d3) & d2(mon1 + 1) & "01"
                            Else
                                dtempstr = d4(1, d3 + 1) & d2(1) & "01"
                            End If

                        Else
                            dtempstr = d4(1, d3) & d2(mon1) & "15"
                        End If
                    End If

                ElseIf d1 = 0 And mon1 = 0 Then
                    ' For a year only, the plain key is the year followed by "0701". j = 3 puts
                    ' "1231" after d3 - 1, and j = 4 puts "0101" after d3 + 1.
                    rdt = D4d(FourDigitYear_, d3, mon1, d1)
                    If j = 3 Then
                        dtempstr = d4(1, d3 - 1) & "1231"
                    ElseIf j = 4 Then
                        dtempstr = d4(1, d3 + 1) & "0101"
                    Else
                        dtempstr = d4(1, d3) & "0701"
                    End If

                    ' Underline blanks go before the year for layouts 0 to 3 and after it for
                    ' layouts 4 and 5.
                    If UseUnderlines_ Then
                        If DateFormat_ < 4 Then
                            rdt = "_____/_____/" & rdt
                        Else
                            rdt = rdt & "_____/_____/"
                        End If
                    End If

                End If


            ElseIf d1 >= 0 And mon1 = 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 = 0 Then

                ' The start has only a day (or none) and the end has a day and month, so the
                ' result prints as the pair d1/day2 under month d5. The key is built from d5 and
                ' d1.
                If DateFormat_ = 0 Then
                    rdt = MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If

                If DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_)
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If

                If DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5))
                End If
                If DateFormat_ = 4 Then
                    rdt = MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If

                If DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If


                dtempstr = "0000" & d2(d5) & d2(d1)


            ElseIf d1 > 0 And mon1 = 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 > 0 Then
                ' Day range inside one month and year. For d1 = 1, day2 = 15, d5 = 3 and d6 =
                ' 1950, layout 0 prints the month name, "1", dcomma, "15", a comma and the year.
                ' Layouts 1 and 3 use tDash instead when it is not a bare hyphen, so F gets its To
                ' word there.
                If DateFormat_ = 0 Then
                    rdt = MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & ", " & D4d(FourDigitYear_, d6, d5, day2)
                End If

                If DateFormat_ = 1 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & D4d(FourDigitYear_, d6, d5, day2)
                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & D4d(FourDigitYear_, d6, d5, day2)
                    End If

                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & "." & D4d(FourDigitYear_, d6, d5, day2)
                End If

                If DateFormat_ = 3 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & D4d(FourDigitYear_, d6, d5, day2)
                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & D4d(FourDigitYear_, d6, d5, day2)
                    End If

                End If
                If DateFormat_ = 4 Then
                    rdt = D4d(FourDigitYear_, d6, d5, day2) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 5 Then
                    rdt = D4d(FourDigitYear_, d6, d5, day2) & "." & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2))
                End If

                dtempstr = MakeSortDate(j, d6, d5, d1)

            ElseIf d1 > 0 And mon1 > 0 And d3 > 0 And day2 > 0 And d5 = 0 And d6 = 0 Then

                ' Day range within the start date's month and year, with day2 as the end day. The
                ' joiners follow the same dcomma/tDash rule as the branch above, and the key uses
                ' the start date.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & ", " & D4d(FourDigitYear_, d3, mon1, d1)
                End If

                If DateFormat_ = 1 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)

                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)

                    End If
                End If

                If DateFormat_ = 2 Then

                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & "." & D4d(FourDigitYear_, d3, mon1, d1)

                End If

                If DateFormat_ = 3 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                    End If
                End If
                If DateFormat_ = 4 Then
                    rdt = D4d(FourDigitYear_, d3, mon1, d1) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 5 Then
                    rdt = D4d(FourDigitYear_, d3, mon1, d1) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & dcomma & OneOrTwoDigit(CStr(day2))
                End If

                dtempstr = MakeSortDate(j, d3, mon1, d1)

            ElseIf d1 > 0 And mon1 > 0 And d3 > 0 And day2 > 0 And d5 = 0 And d6 = 0 Then


                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & ", " & D4d(FourDigitYear_, d3, mon1, d1)
                End If

                If DateFormat_ = 1 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)
                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & D4d(FourDigitYear_, d3, mon1, d1)

                    End If
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                End If

                If DateFormat_ = 3 Then
                    If tDash = "-" Then
                        rdt = OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)
                    Else
                        rdt = OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & D4d(FourDigitYear_, d3, mon1, d1)

                    End If
                End If
                If DateFormat_ = 4 Then
                    rdt = D4d(FourDigitYear_, d3, mon1, d1) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 5 Then
                    rdt = D4d(FourDigitYear_, d3, mon1, d1) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "/" & OneOrTwoDigit(CStr(day2))
                End If

                dtempstr = MakeSortDate(j, d6, d5, d1)

            ElseIf d1 = 0 And mon1 > 0 And d3 = 0 And day2 = 0 And d5 > 0 And d6 = 0 Then

                ' Month to month with no days or years. The key uses mon1 only: for j = 3, the
                ' previous month with "30"; for j = 4, the next month's 1st; otherwise "15".
                ' January and December wrap to "00000030" and "00000101".
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_)
                End If
                If DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_)
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5))
                End If
                If DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5))
                End If
                If DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_)
                End If
                If DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5))
                End If

                If j = 3 Then
                    If mon1 > 1 Then
                        dtempstr = "0000" & d2(mon1 - 1) & "30"
                    Else
                        dtempstr = "00000030"
                    End If

                ElseIf j = 4 Then
                    If mon1 < 12 Then
                        dtempstr = "0000" & d2(mon1 + 1) & "01"
                    Else
                        dtempstr = "00000101"
                    End If
                Else
                    dtempstr = "0000" & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 = 0 Then

                ' Month to month-day with no years. For j = 4 the key is the day after day2 in
                ' month d5, moving to the 1st of d5 + 1 when day2 is 31.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_)
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5))
                End If
                If DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & " " & OneOrTwoDigit(CStr(day2))
                End If

                If j = 3 Then
                    If mon1 > 1 Then
                        dtempstr = "0000" & d2(mon1 - 1) & "30"
                    Else
                        dtempstr = "00000030"
                    End If
                ElseIf j = 4 Then
                    If day2 < 31 Then
                        dtempstr = "0000" & d2(d5) & d2(day2 + 1)
                    Else
                        dtempstr = "0000" & d2(d5 + 1) & "01"
                    End If
                Else
                    dtempstr = "0000" & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 > 0 Then

                ' Month to a full end date. For j = 3 the key is day "14" of mon1 in d6, one below
                ' the plain "15", so the before-form sorts just ahead of the plain range. For j =
                ' 4 the key is the end date, built by MakeSortDate.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2)) & " " & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2)) & "." & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                End If
                If DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5)) & " " & OneOrTwoDigit(CStr(day2))
                End If

                If j = 3 Then
                    dtempstr = d4(1, d6) & d2(mon1) & "14"
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)
                Else
                    dtempstr = d4(1, d6) & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 = 0 And day2 = 0 And d5 > 0 And d6 > 0 Then

                ' Month to month-year. Both months print against the year d6, and for j = 4 the
                ' key is day 31 of the end month.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                End If

                If DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                End If
                If DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_)
                End If
                If DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5))
                End If

                If j = 3 Then
                    dtempstr = d4(1, d6) & d2(mon1) & "14"
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, 31)
                Else
                    dtempstr = d4(1, d6) & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 > 0 And d5 > 0 And day2 > 0 And d6 > 0 Then


                ' Month-year to a full end date. The key is day "14" of the start month for j = 3,
                ' the end date for j = 4, and day "15" otherwise.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & ", " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2)) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & " " & MonthName(mon1, MonthName_) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & "." & OneOrTwoDigit(CStr(mon1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5)) & " " & OneOrTwoDigit(CStr(day2))
                End If
                If j = 3 Then
                    dtempstr = d4(1, d3) & d2(mon1) & "14"
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)

                Else
                    dtempstr = d4(1, d3) & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 > 0 And day2 = 0 And d5 = 0 And d6 > 0 Then

                ' Month-year to a year with no end month. For j = 4 the key pairs mon1 with the
                ' end year d6 and day "16", one past the plain mid-month key.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = CStr(mon1) & "." & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = CStr(mon1) & "." & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(mon1, MonthName_)
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(mon1))
                End If
                If j = 3 Then
                    dtempstr = d4(1, d3) & d2(mon1) & "14"
                ElseIf j = 4 Then
                    dtempstr = d4(1, d6) & d2(mon1) & "16"
                Else
                    dtempstr = d4(1, d3) & d2(mon1) & "15"
                End If


            ElseIf d1 = 0 And mon1 > 0 And d3 > 0 And day2 = 0 And d5 > 0 And d6 > 0 Then
                ' Month-year to month-year. Layouts 4 and 5 join with dcomma, the others with
                ' tDash. MakeSortDate gets day 1 for j = 3, day 31 of the end month for j = 4, and
                ' day 15 otherwise.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = CStr(mon1) & "." & d4(FourDigitYear_, d3) & tDash & CStr(d5) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = CStr(mon1) & "." & d4(FourDigitYear_, d3) & tDash & CStr(d5) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & " " & MonthName(mon1, MonthName_) & dcomma & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & "." & OneOrTwoDigit(CStr(mon1)) & dcomma & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5))
                End If
                If j = 3 Then
                    dtempstr = MakeSortDate(j, d3, mon1, 1)
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, 31)
                Else
                    dtempstr = MakeSortDate(j, d3, mon1, 15)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 = 0 Then

                ' Day-month to day-month with no years. For j = 3 the key uses d1 itself when it
                ' is above 1, and otherwise "30" of the previous month. For j = 4 and the plain
                ' case, the key uses the end month and day.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5))
                ElseIf DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2))
                End If

                If j = 3 Then
                    If d1 > 1 Then
                        dtempstr = "0000" & d2(mon1) & d2(d1)
                    ElseIf mon1 > 1 Then
                        dtempstr = "0000" & d2(mon1 - 1) & "30"
                    Else
                        dtempstr = "00000030"
                    End If

                ElseIf j = 4 Then
                    If day2 < 31 Then
                        dtempstr = "0000" & d2(d5) & d2(day2 + 1)
                    Else
                        dtempstr = "0000" & d2(d5 + 1) & "01"
                    End If
                Else
                    dtempstr = "0000" & d2(d5) & d2(day2)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 = 0 And day2 > 0 And d5 > 0 And d6 > 0 Then
                ' Day-month to a full end date. Every key takes the end year d6; it pairs that
                ' year with the start day and month, except for j = 4, which uses the end date.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2)) & ", " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2))
                End If

                If j = 3 Then
                    dtempstr = MakeSortDate(j, d6, mon1, d1)
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)
                Else
                    dtempstr = MakeSortDate(j, d6, mon1, d1)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 = 0 And day2 = 0 And d5 > 0 And d6 = 0 Then

                ' Day-month to a month with no years. d6 and day2 are zero here, so the parts
                ' passed to MakeSortDate have a zero year.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5))
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5))
                ElseIf DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5))
                End If
                If j = 3 Then
                    dtempstr = MakeSortDate(j, d6, mon1, d1)
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)
                Else
                    dtempstr = MakeSortDate(j, d6, mon1, d1)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 > 0 And day2 = 0 And d5 > 0 And d6 > 0 Then

                ' Full start date to month-year. For j = 4 the key is the 1st of the month after
                ' d5 in d6, and December rolls to "0101" of d6 + 1. Other values key on the start
                ' date.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & ", " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5))
                End If

                If j = 4 Then
                    If d5 < 12 Then
                        dtempstr = d4(1, d6) & d2(d5 + 1) & "01"
                    Else
                        dtempstr = d4(1, d6 + 1) & "0101"
                    End If
                Else
                    dtempstr = MakeSortDate(j, d3, mon1, d1)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 = 0 And day2 = 0 And d5 > 0 And d6 > 0 Then

                ' Day-month to month-year. The start day and month take the end year d6 in the
                ' key, and j = 4 rolls past d5 as in the branch above.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_)
                ElseIf DateFormat_ = 5 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5))
                End If

                If j = 4 Then
                    If d5 < 12 Then
                        dtempstr = d4(1, d6) & d2(d5 + 1) & "01"
                    Else
                        dtempstr = d4(1, d6 + 1) & "0101"
                    End If
                Else
                    dtempstr = MakeSortDate(j, d6, mon1, d1)
                End If


            ElseIf d1 > 0 And mon1 > 0 And d3 > 0 And day2 = 0 And d5 = 0 And d6 > 0 Then

                ' Full start date to a year. For j = 4 the key is "0101" after d6; other values
                ' key on the start date.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & ", " & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "." & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & ", " & d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6)
                End If

                If j = 4 Then
                    dtempstr = d4(1, d6) & "0101"
                Else
                    dtempstr = MakeSortDate(j, d3, mon1, d1)
                End If


            ElseIf mon1 > 0 And d1 > 0 And d3 > 0 And d5 > 0 And day2 > 0 And d6 > 0 Then
                ' Full date to full date. For j = 4 the key is the end date; every other value
                ' keys on the start date, with j passed to MakeSortDate.
                If DateFormat_ = 0 Then
                    rdt = MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & ", " & d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2)) & ", " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & DayPeriod() & " " & MonthName(mon1, MonthName_) & " " & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = OneOrTwoDigit(CStr(d1)) & "." & OneOrTwoDigit(CStr(mon1)) & "." & d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & " " & MonthName(mon1, MonthName_) & " " & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & "." & OneOrTwoDigit(CStr(mon1)) & "." & OneOrTwoDigit(CStr(d1)) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2))
                End If

                If j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)
                Else
                    dtempstr = MakeSortDate(j, d3, mon1, d1)
                End If


            ElseIf d1 = 0 And mon1 = 0 And d3 > 0 And day2 > 0 And d5 > 0 And d6 > 0 Then
                ' Year to a full end date. The plain key is d3 followed by "0000". For j = 3 the
                ' key is "1231" after d3 - 1, and for j = 4 it is the end date.
                If DateFormat_ = 0 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2)) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & DayPeriod() & " " & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 2 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & OneOrTwoDigit(CStr(day2)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(day2)) & "." & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_) & " " & OneOrTwoDigit(CStr(day2))
                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5)) & " " & OneOrTwoDigit(CStr(day2))
                End If
                If j = 3 Then
                    dtempstr = d4(1, d3 - 1) & "1231"
                ElseIf j = 4 Then
                    dtempstr = MakeSortDate(j, d6, d5, day2)
                Else
                    dtempstr = d4(1, d3) & "0000"
                End If


            ElseIf d1 = 0 And mon1 = 0 And d3 > 0 And day2 = 0 And d5 > 0 And d6 > 0 Then

                ' Year to month-year. For j = 4 the key is the 1st of the month after d5, and
                ' December rolls into January of d6 + 1.
                If DateFormat_ = 0 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 1 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & MonthName(d5, MonthName_) & " " & d4(FourDigitYear_, d6)

                ElseIf DateFormat_ = 2 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 3 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & OneOrTwoDigit(CStr(d5)) & "." & d4(FourDigitYear_, d6)
                ElseIf DateFormat_ = 4 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & " " & MonthName(d5, MonthName_)

                ElseIf DateFormat_ = 5 Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6) & "." & OneOrTwoDigit(CStr(d5))

                End If
                If j = 3 Then
                    dtempstr = d4(1, d3 - 1) & "1231"
                ElseIf j = 4 Then
                    If d5 < 12 Then
                        dtempstr = d4(1, d6) & d2(d5 + 1) & "01"
                    Else
                        dtempstr = d4(1, d6 + 1) & "0101"
                    End If
                Else
                    dtempstr = d4(1, d3) & "0000"
                End If


            ElseIf d1 = 0 And mon1 = 0 And d3 > 0 And day2 = 0 And d5 = 0 And d6 > 0 Then

                ' Year to year. F, 5 and | join with dcomma (a placeholder or the and-word), M
                ' joins with the To word, and other codes use dtype. For example, DateFormat_ 0
                ' with DateSep_ 0 gives "/".
                If Left(stdt, 1) = "F" Or Left(stdt, 1) = "5" Or Left(stdt, 1) = "|" Then
                    rdt = d4(FourDigitYear_, d3) & dcomma & d4(FourDigitYear_, d6)
                ElseIf Left(stdt, 1) = "M" Then
                    rdt = d4(FourDigitYear_, d3) & tDash & d4(FourDigitYear_, d6)
                Else
                    rdt = d4(FourDigitYear_, d3) & dtype & d4(FourDigitYear_, d6)
                End If

                If j = 3 Then
                    dtempstr = d4(1, d3 - 1) & "1231"
                ElseIf j = 4 Then
                    dtempstr = d4(1, d6 + 1) & "0101"
                Else
                    dtempstr = d4(1, d3) & "0000"
                End If

            End If

            ' The month-name layouts 0, 1 and 4 get MonthCaps_ casing here: 0 gives initial
            ' capitals, 1 gives upper case, and other values give lower case. ConvertToToCaret
            ' runs before the casing and ConvertCaretToTo after it, so the pair surrounds the case
            ' change.
            If DateFormat_ <= 1 Or DateFormat_ = 4 Then
                rdt = ConvertToToCaret(rdt)
                If MonthCaps_ = 0 Then
                    rdt = InitCaps(rdt, 0, 0)
                ElseIf MonthCaps_ = 1 Then
                    rdt = UCase(rdt)
                Else
                    rdt = LCase(rdt)
                End If
                rdt = ConvertCaretToTo(rdt)
            End If

            ' Looks, in the upper-cased text, for a space followed by the GetMsg(1438) word. When
            ' it is found, the Mid$ statement writes the word back in its stored casing over at
            ' most five characters starting at that space. The length of rdt does not change.
            pos = CInt(CStr(InStr(UCase(rdt), " " & UCase(GetMsg(1438)), CompareMethod.Binary)) & " ")
            If (pos) Then
                Mid$(rdt, pos, 5) = " " & GetMsg(1438) & " "
            End If

            ' Layouts 2 to 5 are built with "." and each dot is changed to the DateSep_ character
            ' from "/-. ": 0 gives "/", 1 gives "-", 2 gives ".", 3 gives a space. With DateSep_ =
            ' 1, "3.15.1950" becomes "3-15-1950". Qualifier words are added later, so their dots
            ' are left alone.
            If DateFormat_ >= 2 Then
                For k = 1 To Len(rdt)
                    If Mid(rdt, k, 1) = "." Then
                        Mid$(rdt, k, 1) = Mid("/-. ", DateSep_ + 1, 1)
                    End If
                Next
            End If

            ' LTrim drops the leading space when tAD_ is empty, so no stray blank is left in front
            ' of the date.
            If i Then
                rdt = LTrim(tAD_ & " " & rdt)
            End If

            ' BCBefore_ puts the BC word before or after the date. The key text gains a leading
            ' "-" before lVal reads it, so "00001231" becomes "-00001231".
            If BCFlag_ Then
                If BCBefore_ Then
                    rdt = tBC_ & " " & rdt
                Else
                    rdt = rdt & " " & tBC_
                End If

                dtempstr = "-" & dtempstr
            End If

            ' For j = 1 to 5 the qualifier words come from the t-prefixed module words. In a
            ' translated report whose ReportLanguage_ differs from CurrentLanguage_, rptWord_
            ' entries 277 to 281 are used instead. They are added after the era marks, so they
            ' come first, as in tBefore_, tBC_, date.
            If j = 1 Then
                If TranslatedReport_ Then
                    If ReportLanguage_ = CurrentLanguage_ Then
                        rdt = tAbout_ & " " & rdt
                    Else
                        rdt = rptWord_(277) & " " & rdt 'about
                    End If

                Else
                    rdt = tAbout_ & " " & rdt
                End If
            End If

            If j = 2 Then
                If TranslatedReport_ Then
                    If ReportLanguage_ = CurrentLanguage_ Then
                        rdt = tCirca_ & " " & rdt
                    Else
                        rdt = rptWord_(278) & " " & rdt 'circa
                    End If


                Else
                    rdt = tCirca_ & " " & rdt
                End If
            End If

            If j = 3 Then
                If TranslatedReport_ Then
                    If ReportLanguage_ = CurrentLanguage_ Then
                        rdt = tBefore_ & " " & rdt
                    Else
                        rdt = rptWord_(279) & " " & rdt
                    End If

                Else
                    rdt = tBefore_ & " " & rdt
                End If
            End If

            If j = 4 Then
                If TranslatedReport_ Then
                    If ReportLanguage_ = CurrentLanguage_ Then
                        rdt = tAfter_ & " " & rdt
                    Else
                        rdt = rptWord_(280) & " " & rdt
                    End If

                Else
                    rdt = tAfter_ & " " & rdt
                End If
            End If

            If j = 5 Then
                If TranslatedReport_ Then
                    If ReportLanguage_ = CurrentLanguage_ Then
                        rdt = tBetween_ & " " & rdt
                    Else
                        rdt = rptWord_(281) & " " & rdt
                    End If

                Else
                    rdt = tBetween_ & " " & rdt
                End If
            End If

            ' j = 8 gets a fixed prefix that has no translated form.
            If j = 8 Then
                rdt = "WFT Est " & rdt
            End If

            ' On a longer code, the first characters g, h, s and t each add a leading word. For h,
            ' the untranslated word is tCal_.
            If Left(stdt, 1) = "g" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(275) & " " & rdt
                Else
                    rdt = Proper(GetMsg(4363)) & " " & rdt
                End If

            End If

            If Left(stdt, 1) = "h" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(276) & " " & rdt
                Else
                    rdt = tCal_ & " " & rdt
                End If
            End If

            If Left(stdt, 1) = "s" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(271) & " " & rdt
                Else
                    rdt = GetMsg(1702) & " " & rdt
                End If
            End If

            If Left(stdt, 1) = "t" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(272) & " " & rdt
                Else
                    rdt = GetMsg(6154) & " " & rdt
                End If
            End If

            ' F adds a From word and then swaps the " @@ " placeholder for the trimmed tDash.
            ' Left(rdt, pos) keeps the space before the placeholder and Mid(rdt, pos + 3) starts
            ' at the space after it. So "From 1900 @@ 1950" becomes "From 1900 to 1950".
            If Left(stdt, 1) = "F" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(282) & " " & rdt
                Else
                    If EnglishDates_ Then
                        rdt = "From " & rdt
                    Else
                        rdt = Proper(GetMsg(4823)) & " " & rdt
                    End If

                End If
                pos = InStr(rdt, " @@ ")
                If (pos) Then
                    rdt = Left(rdt, pos) & Trim(tDash) & Mid(rdt, pos + 3)
                End If
            End If

            ' The | code replaces its " ^^ " placeholder the same way, with the OR word in msg1,
            ' keeping one space on each side.
            If Left(stdt, 1) = "|" Then
                If TranslatedReport_ Then
                    msg1 = rptWord_(315)
                Else
                    msg1 = GetMsg(3033) 'OR
                End If
                pos = InStr(rdt, " ^^ ")
                If (pos) Then
                    rdt = Left(rdt, pos) & msg1 & Mid(rdt, pos + 3)
                End If
            End If


            If Left(stdt, 1) = "T" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(283) & " " & rdt
                Else
                    If EnglishDates_ Then
                        rdt = "To " & rdt
                    Else
                        rdt = Proper(GetMsg(10447)) & " " & rdt
                    End If

                End If
            End If

            If Left(stdt, 1) = "I" Then
                If TranslatedReport_ Then
                    rdt = rptWord_(325) & " " & rdt
                Else
                    If EnglishDates_ Then
                        rdt = "Int " & rdt
                    Else
                        rdt = Proper(GetMsg(5746)) & " " & rdt
                    End If

                End If
            End If

            ' The < and [ codes wrap the finished text, including any words added above.
            If Left(stdt, 1) = "<" Then
                rdt = "<" & rdt & ">"
            End If

            If Left(stdt, 1) = "[" Then
                rdt = "[[" & rdt & "]]"
            End If


            ' A longer code starting with "?" keeps its parsed date and gets " ?" appended.
            If Left(stdt, 1) = "?" And Len(stdt) > 1 Then
                rdt = rdt & " ?"
            End If

            ' ldt is set from the key only on this parsed path. KeepBackslash then replaces the
            ' display text but keeps this key.
            ldt = lVal(dtempstr)
            If KeepBackslash Then
                rdt = Mid(stdt, 20)
            End If
        End If
L2:

        ' Clearing UseUnderlines_ here limits underline mode to one call, so a caller must set it
        ' again before each call that wants blanks.
        UseUnderlines_ = 0

L3:
        Exit Sub
' When Welvavel_ is set, the error is shown, execution stops, and Resume retries the failing
' statement. Otherwise the sub leaves through L3, which is past the UseUnderlines_ reset. rdt and
' ldt keep whatever they held when the error happened.
ErrHandler:
        If Welvavel_ Then
            MsgBox(Err.Description)
            Stop
            Resume 'Use this with limited distribution only
        End If

        Resume L3


    End Sub

End Module
