''' <summary>
''' Converts free-form date text into a short coded string. ParseDate first maps whole-word status
''' entries to one-character codes. It then strips era, calendar, bracket and question-mark markers
''' and a leading modifier word, turns every separator into a dot, and splits the text into at most
''' eleven parts, each read as a number or a month name. The part count, the part sizes (over 31
''' means a year), ToPos (where a range marker fell) and DateInput_ decide which day, month and year
''' fields of up to two dates are filled; DateAdjust then checks the days and writes a modifier
''' character, an era character and both dates. Every routine works on module-level fields rather
''' than parameters, so helpers such as CollapseParts, InflateDate and XMax read and change
''' ParseDate's state directly, while failures go through ErrorExit, which tries ParseDateWeird and
''' then ErrorExitFinal.
''' </summary>
Module modParseDate
    ''' <summary>
    ''' Set to True when the text held exactly one hyphen, which was turned into the range marker;
    ''' when a range marker is found while this is still 0, the range came from a word, so
    ''' to_midword is set and the output gets the M code instead of the plain one.
    ''' </summary>
    Dim ToWordIsDash As Integer
    ''' <summary>
    ''' ToPos stays 100 until a part ending in the range marker is found, and then holds the index
    ''' of the part after it, which equals the number of parts in the first date. FLD holds the
    ''' literal conjunction being tried in the removal loop.
    ''' </summary>
    Dim ToPos As Integer, FLD As String, QuestionMarkFlag As Integer
    Dim xi As Integer
    ''' <summary>
    ''' SquishDate tells ParseDate to restart after InflateDate rewrote idt; c receives the
    ''' character after a matched month name in InflateDate and is also compared in ErrorExitFinal.
    ''' </summary>
    Dim s1 As String, s2 As String, s3 As String, SquishDate As Integer, c As String
    ''' <summary>
    ''' DoneSomething is cleared only on entry to ParseDate, not on each restart, so after one
    ''' successful split InflateDate is not run again in the same call; FoundSomething records that
    ''' InflateDate found something to split around, and datelen is the length of the matched month
    ''' name.
    ''' </summary>
    Dim datelen As Integer, DoneSomething As Integer, FoundSomething As Integer
    ''' <summary>
    ''' ADFlag is set when an era-after marker was cut from the text; it gives the era character 2
    ''' only when BCFlag_ is not also set.
    ''' </summary>
    Dim ADFlag As Integer, ansr
    ''' <summary>
    ''' The modifier flags are 0 or 1. The first-word lookup sets at most one of them because every
    ''' match jumps straight to FindEndOfParts, their sum decides whether that first word is cut
    ''' off, and DateAdjust turns the first set flag, in a fixed order, into the leading code
    ''' character.
    ''' </summary>
    Dim bef As Integer
    Dim aft As Integer
    Dim abt As Integer
    Dim cir As Integer
    Dim bet As Integer
    Dim wft As Integer
    Dim banns As Integer
    Dim license As Integer
    Dim bc As Integer
    Dim ad As Integer
    Dim est As Integer
    Dim cal As Integer
    Dim from_word As Integer
    Dim to_word As Integer
    ''' <summary>
    ''' to_midword marks a range written with a word rather than a lone hyphen, and or_word marks an
    ''' alternative word removed in place; unlike the first-word flags these can be set alongside
    ''' one of them, and they lose to any of them in DateAdjust.
    ''' </summary>
    Dim to_midword As Integer, or_word As Integer
    Dim int_word As Integer
    ''' <summary>
    ''' s is the position of the blank ending the first word, used at FindEndOfParts to cut that
    ''' word off; xx and xxx are scan positions and loop counters reused by nearly every step.
    ''' </summary>
    Dim s As Integer, xx As Integer, xxx As Integer
    ''' <summary>
    ''' i and j are shared with helpers: CollapseParts takes i as the index to remove and uses j as
    ''' its loop variable, and CheckPart and InflateDate overwrite them too. partcount is the number
    ''' of filled entries in part.
    ''' </summary>
    Dim i As Integer, j As Integer, Z As Integer, pp As Integer, partcount As Integer
    ''' <summary>
    ''' DDMsg becomes True when the double-date step in DateAdjust folds a second year into the
    ''' first.
    ''' </summary>
    Dim DDMsg As Integer
    Dim dt As String, s8 As String
    Dim a As String
    ''' <summary>
    ''' X1 to X6 hold the numeric values of part(0) to part(5) while a pattern is chosen. A 0 means
    ''' the part is a word and is tried as a month name, a value over 31 can only be a year, and
    ''' XMax turns anything over 6000 into 9999. xt holds the month number NumOfMMM returns.
    ''' </summary>
    Dim X1 As Single, x2 As Single, X3 As Single, X4 As Single, X5 As Single
    Dim X6 As Single, xt As Single
    ''' <summary>
    ''' dday, dmonth and dyear are the first date and the fields ending in 2 are the second; a field
    ''' left at 0 is unknown and is written out as such.
    ''' </summary>
    Dim dday As Long, dday2 As Long, dmonth As Long, dmonth2 As Long, dyear As Long
    ''' <summary>
    ''' posdash becomes 1 when a slash is seen during separator conversion and is one of the
    ''' conditions for folding a double-dated year in DateAdjust.
    ''' </summary>
    Dim dyear2 As Long, done As Integer, posdash As Integer
    Dim d As String ' date
    Dim m As String ' month
    Dim sx As String ' text
    Dim SavesTmp As String
    Dim SavesTmp3 As String
    Dim SaveiTmp As Integer
    Dim SkipCheck As Integer 'True if we should not validate the date
    Dim Originalidt As String ' Original date when pascal date is given

    ''' <summary>
    ''' AngleBrackets, QuestionDate and PrivateDate each overwrite the first output character at
    ''' DoneCheck; ss is the working copy InflateDate splits.
    ''' </summary>
    Dim msg As String, AngleBrackets As Integer, QuestionDate As Integer, PrivateDate As Integer, ss As String
    ''' <summary>
    ''' Set when any part had to be trimmed or stripped of stray characters; the date is still
    ''' built, but its first character becomes ':' and the original text is appended.
    ''' </summary>
    Dim UnrecognizedDate As Integer 'Original 10 Jan, 2008.

    ''' <summary>
    ''' idt is the module copy of the input: InflateDate may replace it, and ErrorExit and
    ''' ErrorExitFinal read it. What selects the failure behaviour in ErrorExitFinal, and lng is the
    ''' month-list index in InflateDate.
    ''' </summary>
    Dim lng As Long, SaveIt As String, idt As String, What As Integer
    ''' <summary>
    ''' part has eleven slots, 0 to 10, matching the 0 To 10 split loop; only the first partcount
    ''' entries are meaningful.
    ''' </summary>
    Dim DateKind As Integer, part(10) As String
    ' idt = ByVal Input full string; real input field
    ' stdt = ByRef final translation;
    ' What = What to return;
    ' -1 = number, F or T;
    ' DateKind = 0; Output 2 digit
    ' DateKind = 1; Output european form
    '
    ' sdt = parsed/standard date; to split "aug 10, 1922 - aug 12, 1931"
    ' ToPos = location of "to" word or "-"
    ' ToWordIsDash = True only if the separator is a dash
    Sub ParseDate(ByVal xIdt As String, ByRef stdt As String, ByVal What2 As Integer, ByVal DateKind2 As Integer)
        ' Works in stages on the copy dt: whole-word status codes, marker stripping, modifier
        ' word, separator cleanup, splitting into part, and then a pattern match keyed on
        ' partcount. Each pattern ends by jumping to DateAdjust with the date fields set, to
        ' BadDate, or to ErrorExit. Any run-time error goes to ErrorHandler.
        On Error GoTo ErrorHandler
        ' Cleared only here, before the LetsTryAgain label, so once InflateDate has rewritten idt
        ' and set it, a restart does not try to split the text a second time.
        DoneSomething = 0
        ' What is kept in a module field because ErrorExitFinal and the unrecognized-date path
        ' read it without parameters: -1 empties stdt and may show a message box, and -2 only
        ' raises BadDateFlag_.
        What = What2
        DateKind = DateKind2
        ' idt, not xIdt, is the text every later step starts from: InflateDate may replace it with
        ' a spaced-out version before a restart, and ErrorExit, ErrorExitFinal and the
        ' unrecognized-date output copy the original text from it.
        idt = xIdt

' Restart point for a fresh parse of idt. The flags and date fields below are cleared on every
' pass, while DoneSomething, set only before this label, survives the restart.
LetsTryAgain:
        AngleBrackets = 0
        QuestionDate = 0
        PrivateDate = 0
        SkipCheck = 0
        to_midword = 0
        wft = 0
        abt = 0
        cir = 0
        bef = 0
        aft = 0
        bet = 0
        ad = 0
        est = 0
        cal = 0
        banns = 0
        license = 0
        from_word = 0
        to_word = 0
        int_word = 0
        or_word = 0
        ADFlag = 0
        UnrecognizedDate = 0
        ' dTmp_, BadDateFlag_ and BCFlag_ are globals that this routine both resets and raises:
        ' CheckForValidDay and ErrorExitFinal raise BadDateFlag_, and the unrecognized-date path
        ' sets dTmp_ to 1.
        dTmp_ = 0
        BadDateFlag_ = 0
        ' dt is the working copy that every cleanup step below rewrites, while idt stays as read
        ' so the fallbacks can quote it.
        dt = idt
        dyear = -1
        dyear2 = -1
        BCFlag_ = 0
        ADFlag = 0

        ' Clean up any leading 0s
        Do While Left(dt, 1) = "0"
            dt = Mid(dt, 2)
        Loop

        dt = LTrim(dt)

        '
        ' Handling date in angle bracket form
        '
        If Left(dt, 1) = "<" And Right(dt, 1) = ">" Then
            ' Both ends must be present. The brackets are dropped here, and AngleBrackets later
            ' replaces the first output character with '<'.
            AngleBrackets = True
            dt = Trim(Mid(dt, 2, Len(dt) - 2))
        End If

        '
        ' Handle [[ date form
        '
        If Left(dt, 2) = "[[" And Right(dt, 2) = "]]" Then
            PrivateDate = True
            ' '[[1900]]' keeps the four characters from position 3, giving '1900'. PrivateDate
            ' later puts '[' as the first output character, which wins over '<' and '?' because it
            ' is applied last.
            dt = Mid(dt, 3, Len(dt) - 4)
        End If

        '
        ' Handle remains of Greg text
        '

        If UCase(Left(dt, 13)) = "@#DGREGORIAN@" Then
            ' The 13-character prefix is removed with Mid from position 14 and no label is added,
            ' so such text parses as an ordinary date.
            dt = LTrim(Mid(dt, 14))
        End If
        If UCase(Left(dt, 10)) = "@#DJULIAN@" Then
            ' For these calendar prefixes a parenthesised label is appended after the remaining
            ' text, and it later becomes a part of its own because it contains no separator.
            dt = LTrim(Mid(dt, 10)) & " (Julian)"
        End If
        If UCase(Left(dt, 10)) = "@#DHEBREW@" Then
            dt = LTrim(Mid(dt, 10)) & " (Hebrew)"
        End If
        If UCase(Left(dt, 12)) = "@#DFRENCH R@" Then
            dt = LTrim(Mid(dt, 12)) & " (French)"
        End If
        '
        ' If we don't get a date, don't bother.
        '
        If Len(Trim(dt)) = 0 Then GoTo BadDate

        ' Whole-entry keywords, plus message strings from GetMsg, map to single-character status
        ' codes and return at once, skipping every marker and modifier step. Select Case takes the
        ' first Case that matches, so a word listed under two codes gets the earlier one. The test
        ' is against LCase(dt), after leading zeros, brackets and calendar prefixes have been
        ' removed.
        Select Case LCase(dt)

            '
            '  code "a" = person is dead
            '
            Case GetMsg(3114), GetMsg(10728), "dead", "died", "overleden", "décédé", "xxx", "tot", "død", "difunto", "difunta", "död"
                ' A status result is one character long, unlike the coded dates built at
                ' DateAdjust, and none of the bracket, question or private markers found above are
                ' applied to it.
                stdt = "a"
                Exit Sub

                '
                '  code "b" = pre-deceased spouse, partner, or child
                '
            Case GetMsg(3160), "deceased", "afdød", "overleden", "décédé", "xxx", "verstorben", "avdød", "difunto", "avliden"
                stdt = "b"
                Exit Sub

                '
                ' code "c" = adopted person to be considered a legitimate child
                '
                ' "Kind" is German
                ' "hijo" is Spanish
                '
            Case GetMsg(2301), GetMsg(2298), "child", "enfant", "xxx", "Kind", "hijo", "hija", "barn"
                stdt = "c"
                Exit Sub

                '
                '  code "d" = baby or small child that died shortly after birth
                '
            Case GetMsg(5713), GetMsg(5711), "infant", "spædbarn", "kleuter", "enfant", "xxx", "säugling", "spedbarn", "infante", "spädbarn"
                stdt = "d"
                Exit Sub

                '
                '  code "e" = child that was stillborn
                '
            Case GetMsg(9499), GetMsg(9494), GetMsg(9495), "stillborn", "dødfødt", "doodgeboren", "mort-né(e)", "xxx", "totgeburt", "dødfødt", "dødfødd", "mortinato", "dödfödd"
                stdt = "e"
                Exit Sub

                '
                '  code "f" = compare with other estimated
                '
                '
            Case GetMsg(11413), "young", "jong", "jeune", "xxx", "jung", "joven", "ung"
                stdt = "f"
                Exit Sub

                '
                '  code "g" = duplicate batches
                '
            Case GetMsg(9535), GetMsg(9519), GetMsg(9519) & ".", "submitted", GetMsg(9523), GetMsg(9523) & ".", "indsendt", "ingediend", "soumis", "xxx", "eingereicht", "innsendt", "enviado", "insända"
                stdt = "g"
                Exit Sub

                '
                '  code "h" = batches not cleared
                '
            Case GetMsg(2481), LCase(GetMsg(2438)), GetMsg(2450), GetMsg(2572), GetMsg(2573), LCase(GetMsg(2438)) & ".", "cleared", "klargjort", "vrijgegeven", "effacé", "xxx", "freigegeben", "klarert", "klargjort", "aprobado", "tömd"
                stdt = "h"
                Exit Sub

                '
                '  code "i" = batches not cleared
                '
            Case GetMsg(10677), GetMsg(10667), LCase(GetMsg(10675)), GetMsg(10668), LCase(GetMsg(10670)), "uncleared", "ikke klargjort", "niet vrijgegeven", "non-effacé", "xxx", "nicht freigegeben", "uklarert", "ikkje klargjort", "no aprobado", "inte tömd"
                stdt = "i"
                Exit Sub

                '
                '  code "j"  = completed
                '
            Case GetMsg(2693), GetMsg(2611), GetMsg(2612), GetMsg(2662), GetMsg(2663), "completed", "udført", "uitgevoerd", "complété.", "xxx", "abgeschlossen", "fullført", "terminado", "fullfört"
                stdt = "j"
                Exit Sub

                '
                '  code "k"  = cancelled by 10th/20th member
                '
            Case "cancelled", "canceled", "can", "can.", "annulleret", "geannuleerd", "annulé", "xxx", "abgebrochen", "avbrutt", "avbroten", "cancelado", "avbruten"
                stdt = "k"
                Exit Sub

                '
                '  code "l"  = cancelled by BIC
                '
            Case "bic", "ivg", "xxx", "ibg", "nec", "fip"
                stdt = "l"
                Exit Sub

                '
                '  code "m"  = reason not recorded
                '
            Case "dns", "ikke bsgl", "dch", "xxx", "ksieg", "ikke bsgl", "ns", "inte bsgl"
                stdt = "m"
                Exit Sub

                '
                '  code "n"  = reason not recorded
                '
            Case "dns/can", "ikke bsgl/ann", "dch/ann", "xxx", "ksieg/annul", "ikke bsgl/ann", "ns/can", "inte bsgl/ann"
                stdt = "n"
                Exit Sub

                '
                '  code "o" = see notes
                '
            Case GetMsg(8796), "see notes", "se notater", "zie notities", "voir notes", "xxx", "siehe Notizen", "se notater", "sjå notat", "vea las notas", "se noter"
                stdt = "o"
                Exit Sub

                '
                ' Pre-1970 from GED.  May NOT translate :p
                '
            Case "pre-1970", "av-1970", "xxx", "vor 1970", "før 1970", "innan 1970"
                stdt = "p"
                Exit Sub

                '
                ' Done from GED.  May NOT translate
                '
            Case LCase(GetMsg(3491)), "done", "færdig", "gereed", "fait", "xxx", "erledigt", "ferdig", "hecho", "färdig"
                stdt = "q"
                Exit Sub

            ' The lower-case word matches any capitalisation of the input because the Select
            ' compares LCase(dt).
            Case "private"
                stdt = "r"
                Exit Sub

            Case GetMsg(7175)
                stdt = "u"
                Exit Sub

            Case GetMsg(6996)
                stdt = "v"
                Exit Sub

            ' Only input made entirely of one to four question marks, or one of the two GetMsg
            ' strings, lands here. Question marks around a real date are stripped further down and
            ' set QuestionDate instead.
            Case "?", "??", "???", "????", GetMsg(10698), GetMsg(10695)
                stdt = "?"
                Exit Sub

        End Select

        ' stdt is ByRef, so this compares the value the caller passed in, before any parse result
        ' is written. BadDateButDontComplain_ makes ErrorExitFinal skip its message box, and
        ' ErrorExit then fills stdt with a fallback.
        If stdt = GetMsg(3754) Then
            BadDateButDontComplain_ = True

            ' ErrorExit will set stdt.
            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
            Exit Sub
        End If

        '
        ' Remove extraneous AD
        '
        i = InStr(UCase(dt), "AD")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 2))
            ADFlag = True
        End If

        ' The dotted forms are checked after the bare two-letter form, which cannot match them
        ' because the dots separate the letters; 4 and 5 are the lengths of these forms.
        i = InStr(UCase(dt), "A.D.")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 4))
            ADFlag = True
        End If

        i = InStr(UCase(dt), "A. D.")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 5))
            ADFlag = True
        End If

        ' The GetMsg era strings are removed using their own lengths, so any translation length
        ' works. Every BC-side match sets BCFlag_, which later makes the era character '1' even if
        ' ADFlag was set too.
        i = InStr(UCase(dt), UCase(GetMsg(62)))
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + Len(GetMsg(62))))
            BCFlag_ = True
        End If

        ' For '20-10 BC', i = 7 and dt becomes '20-10' with BCFlag_ set; the two-part range rule
        ' then accepts the descending pair as years 20 and 10.
        i = InStr(UCase(dt), "BC")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 2))
            BCFlag_ = True
        End If

        i = InStr(UCase(dt), UCase(GetMsg(1666)))
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + Len(GetMsg(1666))))
            BCFlag_ = True
        End If

        i = InStr(UCase(dt), "B.C.")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 4))
            BCFlag_ = True
        End If

        i = InStr(UCase(dt), "B. C.")
        If i Then
            dt = Trim(Left(dt, i - 1) & Mid(dt, i + 5))
            BCFlag_ = True
        End If


        ' Removal of question marks and put question date flag.

        If Left(dt, 1) = "?" Then
            If Left(dt, 4) = "????" Then
                QuestionDate = True
                dt = Mid(dt, 5)
            End If
            If Left(dt, 3) = "???" Then
                QuestionDate = True
                dt = Mid(dt, 4)
            End If
            If Left(dt, 2) = "??" Then
                QuestionDate = True
                dt = Mid(dt, 3)
            End If
            If Left(dt, 1) = "?" Then
                QuestionDate = True
                dt = Mid(dt, 2)
            End If
        End If
        ' removal of question marks at end
        If Right(dt, 1) = "?" Then
            If Right(dt, 4) = "????" Then
                QuestionDate = True
                dt = Left(dt, Len(dt) - 4)
            End If
            If Right(dt, 3) = "???" Then
                QuestionDate = True
                dt = Left(dt, Len(dt) - 3)
            End If
            If Right(dt, 2) = "??" Then
                QuestionDate = True
                dt = Left(dt, Len(dt) - 2)
            End If
            If Right(dt, 1) = "?" Then
                QuestionDate = True
                dt = Left(dt, Len(dt) - 1)
            End If
        End If

        '
        ' Make sure date ends with a blank for searching sake
        '
        dt = dt & " "

        '
        ' Only this subroutine populates the globals
        '
        If DateInitDone_ = 0 Then InitDateModifiers()

        '
        ' Find and remove wft est  from dt
        '
        If LCase(Left(dt, 7)) = "wft est" Then
            wft = 1
            part(0) = "wft est"
            s = 8
        ElseIf LCase(Left(dt, 3)) = "wft" Then
            wft = 1
            part(0) = "wft est"
            s = 4
        Else
            '
            ' Spell out an ampersand
            '
            i = InStr(dt, " & ")
            If i Then
                dt = Left(dt, i - 1) & " " & GetMsg(1438) & " " & Mid(dt, i + 3)
            End If

            ' s is the first blank, and part(0) is the first word, lower-cased and passed through
            ' NoPunc, for comparison with the modifier lists. part(0) is only a scratch value here
            ' and is overwritten when dt is split.
            s = InStr(dt, " ")
            part(0) = NoPunc(LCase(Left(dt, s - 1)))

            '
            ' Find and remove:
            ' about, before, after, between
            ' abt bef aft bet
            '
            If part(0) = GetMsg(2405) Or part(0) = GetMsg(2403) Or part(0) = GetMsg(6334) Then
                cir = 1
                GoTo FindEndOfParts
            End If
            ' The cir words occupy mdfr(dt1 + 1) to mdfr(dt2) and the abt words mdfr(0) to
            ' mdfr(dt1); InflateDate searches the same slices.
            For xx = dt1 + 1 To dt2
                If part(0) = mdfr(xx) Then
                    cir = 1
                    Exit For
                End If
            Next xx
            ' When the For loop runs out without Exit For, xx ends one past the upper bound, so xx
            ' <= dt2 is true only after a match. Each slice below uses the same test.
            If xx <= dt2 Then GoTo FindEndOfParts

            If part(0) = GetMsg(854) Or part(0) = GetMsg(867) Or part(0) = GetMsg(6375) Then
                abt = 1
                GoTo FindEndOfParts
            End If
            For xx = 0 To dt1
                If part(0) = mdfr(xx) Then
                    abt = 1
                    Exit For
                End If
            Next xx
            If xx <= dt1 Then GoTo FindEndOfParts

            If part(0) = GetMsg(1781) Or part(0) = GetMsg(1779) Or part(0) = GetMsg(6333) Then
                bef = 1
                GoTo FindEndOfParts
            End If
            For xx = dt2 + 1 To dt3
                If part(0) = mdfr(xx) Then
                    bef = 1
                    Exit For
                End If
            Next xx
            If xx <= dt3 Then GoTo FindEndOfParts

            If part(0) = GetMsg(1129) Or part(0) = GetMsg(1128) Then
                aft = 1
                GoTo FindEndOfParts
            End If
            For xx = dt3 + 1 To dt4
                If part(0) = mdfr(xx) Then
                    aft = 1
                    Exit For
                End If
            Next xx
            If xx <= dt4 Then GoTo FindEndOfParts

            If part(0) = GetMsg(1814) Or part(0) = GetMsg(1809) Then
                bet = 1
                GoTo FindEndOfParts
            End If
            For xx = dt4 + 1 To dt5
                If part(0) = mdfr(xx) Then
                    bet = 1
                    Exit For
                End If
            Next xx
            If xx <= dt5 Then GoTo FindEndOfParts

            ' A match in this slice sets both ad and BCFlag_, so DateAdjust writes '7' as the
            ' modifier character and '1' as the era character.
            For xx = dt6 + 1 To dt7
                If part(0) = mdfr(xx) Then
                    ad = 1
                    BCFlag_ = 1
                    Exit For
                End If
            Next xx
            If xx <= dt7 Then GoTo FindEndOfParts

            If part(0) = GetMsg(4369) Or part(0) = GetMsg(4363) Then
                est = 1
                GoTo FindEndOfParts
            End If
            For xx = dt7 + 1 To dt8
                If part(0) = mdfr(xx) Then
                    est = 1
                    Exit For
                End If
            Next xx
            If xx <= dt8 Then GoTo FindEndOfParts

            If part(0) = GetMsg(2089) Or part(0) = GetMsg(2082) Then
                cal = 1
                GoTo FindEndOfParts
            End If
            For xx = dt8 + 1 To dt9
                If part(0) = mdfr(xx) Then
                    cal = 1
                    Exit For
                End If
            Next xx
            If xx <= dt9 Then GoTo FindEndOfParts

            For xx = dt9 + 1 To dt10
                If part(0) = mdfr(xx) Then
                    banns = 1
                    Exit For
                End If
            Next xx
            If xx <= dt10 Then GoTo FindEndOfParts

            For xx = dt10 + 1 To dt11
                If part(0) = mdfr(xx) Then
                    license = 1
                    Exit For
                End If
            Next xx
            If xx <= dt11 Then GoTo FindEndOfParts

            For xx = dt11 + 1 To dt12
                If part(0) = mdfr(xx) Then
                    from_word = 1
                    Exit For
                End If
            Next xx
            If xx <= dt12 Then GoTo FindEndOfParts

            For xx = dt12 + 1 To dt13
                If part(0) = mdfr(xx) Then
                    to_word = 1
                    Exit For
                End If
            Next xx
            If xx <= dt13 Then GoTo FindEndOfParts

            For xx = dt13 + 1 To dt14
                If part(0) = mdfr(xx) Then
                    int_word = 1
                    Exit For
                End If
            Next xx
            If xx <= dt14 Then GoTo FindEndOfParts

            ' Reached only when no modifier word matched. The first GetMsg(3033) word with a blank
            ' on each side becomes a dot; the match covers Len(word) + 2 characters from i. For a
            ' two-letter word in '1900 w 1901 ', i = 5, Left(dt, 4) = '1900' and Mid(dt, 9) =
            ' '1901 ', giving '1900.1901 '.
            i = InStr(UCase(dt), " " & UCase(GetMsg(3033)) & " ")
            If i Then
                or_word = 1
                dt = Left(dt, i - 1) & "." & Mid(dt, i + Len(GetMsg(3033)) + 2)
            End If
        End If

FindEndOfParts:
        '
        ' find end of each part
        '
        If abt + cir + bef + aft + bet + ad + wft + est + cal + banns + license + from_word + to_word + int_word Then
            dt = Mid(dt, s + 1)
        End If

        '
        ' Wipe out leading blanks
        '
        dt = Trim(dt)
        ' A modifier word with nothing after it leaves an empty string, which ends at BadDate with
        ' an empty stdt.
        If Len(dt) = 0 Then GoTo BadDate

        '
        ' Look for format above in brackets
        '
        ToWordIsDash = 0
        ' Exactly one hyphen is taken as a range separator and becomes '^.': '^' marks the end of
        ' the first date and the dot splits parts. With two hyphens, as in 1-2-1900, both stay and
        ' later become plain dots. '1900 - 1910' becomes '1900 ^. 1910', which the steps below
        ' reduce to '1900^.1910..'.
        xx = InStr(dt, "-")
        If xx Then
            xxx = InStr(xx + 1, dt, "-")
            If xxx = 0 Then
                'back to short days and months h4  3/1/50
                ToWordIsDash = True
                dt = Left(dt, xx - 1) + "^" + "." + Mid(dt, xx + 1)
            End If
        End If

        '
        ' replace all underlines with blanks
        '
        Do
            ' Mid used as a statement overwrites one character in place, so the length of dt does
            ' not change; the loop ends when InStr finds no underscore.
            xx = InStr(dt, "_")
            If xx Then
                Mid(dt, xx, 1) = " "
            Else
                Exit Do
            End If
        Loop

        '
        ' Remove double blanks
        '
        Do
            ' Each pass drops one blank of the first pair, so a run of n blanks shrinks to one
            ' after n - 1 passes.
            xx = InStr(dt, "  ")
            If xx = 0 Then Exit Do
            dt = Left(dt, xx - 1) + Mid(dt, xx + 1)
        Loop

        '
        ' convert blanks, slashes, commas, hyphens, backslashes to periods
        '

        For xx = 1 To Len(dt)
            a = Mid(dt, xx, 1)

            ' posdash is set by a slash, not a dash, and it is one of the conditions DateAdjust
            ' needs before it folds a double-dated year.
            If a = "/" Then
                posdash = 1
            End If
            If InStr(" ,/-\", a) Then Mid(dt, xx, 1) = "."
        Next xx

        '
        ' replace period hyphen period with hyphen for after month name so
        ' the dash is used as a ToWord
        '
        'h5 Jan 1-2, 1900
        '
        xx = InStr(dt, ".^")
        If xx Then
            dt = Left(dt, xx - 1) + "^" + Mid(dt, xx + 2)
        End If

        '
        ' replace (period)TO(period) with hyphen such as for abt. 1893 To 1896
        '
        Do
            ' Each range word between dots becomes '^.'. For '1893.TO.1896.', xx = 5, Left(dt, 4)
            ' = '1893' and Mid(dt, 9) = '1896.', giving '1893^.1896.'. Without a lone hyphen,
            ' ToWordIsDash stays 0, so the split sets to_midword. The GetMsg(10447) word is tried
            ' first and the literal TO only when that word is absent.
            xx = InStr(UCase(dt), "." + UCase(GetMsg(10447)) + ".")
            If xx Then
                dt = Left(dt, xx - 1) + "^" + "." + Mid(dt, xx + 2 + Len(GetMsg(10447)))
            Else
                If xx = 0 Then xx = InStr(UCase(dt), ".TO.")
                If xx Then
                    dt = Left(dt, xx - 1) + "^" + "." + Mid(dt, xx + 4)
                Else
                    Exit Do
                End If
            End If
        Loop

        '
        ' replace (period)or(period) with period
        '
        Do
            ' Alternatives joined by the GetMsg(3033) word or a literal OR become plain part
            ' separators, so '1900.OR.1901.' becomes '1900.1901.' and both years become parts.
            xx = InStr(UCase(dt), "." + UCase(GetMsg(3033)) + ".")
            If xx Then
                dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(GetMsg(3033)))
            Else
                If xx = 0 Then xx = InStr(UCase(dt), ".OR.")
                If xx Then
                    dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 4)
                Else
                    Exit Do
                End If
            End If
        Loop

        '
        ' replace (period)and(period) with period
        '
        Do
            ' One occurrence is removed per pass, trying the GetMsg(1438) word first and then each
            ' literal in order. After any removal the loop starts again from the top, and it exits
            ' only when none of the forms is left between dots. A one-letter entry such as Y means
            ' a lone 'y' part is dropped as well.
            xx = InStr(UCase(dt), "." & UCase(GetMsg(1438)) & ".")
            If xx Then
                dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(GetMsg(1438)))
            Else
                FLD = "AND"
                xx = InStr(UCase(dt), "." + FLD + ".")
                If xx Then
                    dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                Else
                    FLD = "OG"
                    xx = InStr(UCase(dt), "." + FLD + ".")
                    If xx Then
                        dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                    Else
                        FLD = "EN"
                        xx = InStr(UCase(dt), "." + FLD + ".")
                        If xx Then
                            dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                        Else
                            FLD = "ET"
                            xx = InStr(UCase(dt), "." + FLD + ".")
                            If xx Then
                                dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                            Else
                                FLD = "JA"
                                xx = InStr(UCase(dt), "." + FLD + ".")
                                If xx Then
                                    dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                                Else
                                    FLD = "UND"
                                    xx = InStr(UCase(dt), "." + FLD + ".")
                                    If xx Then
                                        dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                                    Else
                                        FLD = "Y"
                                        xx = InStr(UCase(dt), "." + FLD + ".")
                                        If xx Then
                                            dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                                        Else
                                            FLD = "OCH"
                                            xx = InStr(UCase(dt), "." + FLD + ".")
                                            If xx Then
                                                dt = Left(dt, xx - 1) + "." + Mid(dt, xx + 2 + Len(FLD))
                                            Else
                                                Exit Do
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Loop

        '
        ' remove all the double dots like month.. day
        '
        Do
            ' Keeps the first dot of each pair and drops the second, repeating until none remain,
            ' so the empty parts that a comma and blank create disappear: '12.May..1900' becomes
            ' '12.May.1900'.
            xx = InStr(dt, "..")
            If xx = 0 Then
                Exit Do
            End If
            dt = Left(dt, xx) + Mid(dt, xx + 2)
        Loop

        '
        ' put the one dot at the end so all words have a dot after them
        '
        dt = dt & ".."

        ' A leading dot, left by input that began with a separator, would make the first InStr
        ' return 1 and stop the split with no parts.
        If Left(dt, 1) = "." Then
            dt = Mid(dt, 2)
        End If

        '
        ' break out the parts separated by .
        '
        ToPos = 100
        ' Each pass cuts the text before the next dot into part(xx). When the remainder starts
        ' with a dot, which is the extra one appended above, the loop stops with xx equal to the
        ' number of parts. With more than eleven words the loop ends after part(10) and the rest
        ' is ignored. '1900^.1910..' gives part(0) = '1900^', part(1) = '1910' and xx = 2.
        For xx = 0 To 10
            pp = InStr(dt, ".")
            If pp = 1 Then Exit For ' empty dot
            If pp Then
                part(xx) = Left(dt, pp - 1)
                dt = Mid(dt, pp + 1)
            End If
        Next xx

        '
        ' to is a part that ends with a hyphen.. space be the dot
        '
        partcount = xx
        ' Only parts before the last are checked, so a trailing marker never starts a range. ToPos
        ' becomes the index of the part after the marker, and the '^' is removed, so '1900^',
        ' '1910' gives ToPos = 1 and part(0) = '1900'. Only the first marker counts.
        For xx = 0 To partcount - 2
            If Right(part(xx), 1) = "^" Then
                ToPos = xx + 1
                If ToWordIsDash = 0 Then
                    to_midword = 1
                End If
                part(xx) = Left(part(xx), Len(part(xx)) - 1)
                Exit For
            End If
        Next xx

        '
        ' A year followed by a non-number as the fourth part: take the next year
        '
        If partcount = 4 And iVal(part(3)) = 0 And iVal(part(2)) >= 1582 And iVal(part(2)) <= DblDateCutoff_ Then
            part(2) = Val(part(2)) + 1
            part(3) = ""
            partcount = 3
        End If

        '
        ' drop any zeros
        '
        If partcount = 0 Then GoTo BadDate

        ' Parts that are exactly 0 to 0000 are deleted, and later parts shift left. The walk goes
        ' from the end so a shift never skips a part still to be visited: 'Jan', '0', '1900'
        ' becomes 'Jan', '1900' with partcount 2.
        For xx = partcount To 1 Step -1
            If part(xx - 1) = "0" Or part(xx - 1) = "00" Or part(xx - 1) = "000" Or part(xx - 1) = "0000" Then
                part(xx - 1) = ""
                For xxx = xx - 1 To partcount - 2
                    part(xxx) = part(xxx + 1)
                Next xxx
                partcount = partcount - 1
            End If
        Next xx

        '
        ' Throw away improper punctuation and strange characters in the numbers
        '
        If partcount >= 6 Then
            X6 = iVal(part(5))
            If X6 <> 0 And CStr(X6) <> TrimNumber(part(5)) Then
                UnrecognizedDate = True
                part(5) = X6
            End If
            If X6 = 0 Then
                If NumOfMMM(part(5)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(5))
                    If Len(part(5)) = 0 Then
                        ' i must hold the index before CollapseParts is called, because that
                        ' routine reads its position from the shared field rather than a
                        ' parameter.
                        i = 5
                        CollapseParts()
                    End If
                End If
            End If
        End If
        If partcount >= 5 Then
            X5 = iVal(part(4))
            If X5 <> 0 And CStr(X5) <> TrimNumber(part(4)) Then
                UnrecognizedDate = True
                part(4) = X5
            End If
            If X5 = 0 Then
                If NumOfMMM(part(4)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(4))
                    If Len(part(4)) = 0 Then
                        i = 4
                        CollapseParts()
                    End If
                End If
            End If
        End If

        If partcount >= 4 Then
            X4 = iVal(part(3))
            If X4 <> 0 And CStr(X4) <> TrimNumber(part(3)) Then
                UnrecognizedDate = True
                part(3) = X4
            End If
            If X4 = 0 Then
                If NumOfMMM(part(3)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(3))
                    If Len(part(3)) = 0 Then
                        i = 3
                        CollapseParts()
                    End If
                End If
            End If
        End If

        If partcount >= 3 Then
            X3 = iVal(part(2))
            If X3 <> 0 And CStr(X3) <> TrimNumber(part(2)) Then
                UnrecognizedDate = True
                part(2) = X3
            End If
            If X3 = 0 Then
                If NumOfMMM(part(2)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(2))
                    If Len(part(2)) = 0 Then
                        i = 2
                        CollapseParts()
                    End If
                End If
            End If
        End If

        If partcount >= 2 Then
            x2 = iVal(part(1))
            If x2 <> 0 And CStr(x2) <> TrimNumber(part(1)) Then
                UnrecognizedDate = True
                part(1) = x2
            End If
            If x2 = 0 Then
                If NumOfMMM(part(1)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(1))
                    If Len(part(1)) = 0 Then
                        i = 1
                        CollapseParts()
                    End If
                End If
            End If
        End If

        ' part(0) is cleaned last; if it is removed as well, partcount can reach 0, which is
        ' handled just below.
        If partcount >= 1 Then
            X1 = iVal(part(0))
            If X1 <> 0 And CStr(X1) <> TrimNumber(part(0)) Then
                UnrecognizedDate = True
                part(0) = X1
            End If
            If X1 = 0 Then
                If NumOfMMM(part(0)) = 0 Then
                    UnrecognizedDate = True
                    StripNonNumbers(part(0))
                    If Len(part(0)) = 0 Then
                        i = 0
                        CollapseParts()
                    End If
                End If
            End If
        End If

        '
        ' Date has been completely junked
        '  code "?" = unknown or lost date
        '
        If partcount = 0 Then
            If ErrorExit(stdt) = 100 Then 'May change BadDateFlag_
                GoTo LetsTryAgain
            End If
            Exit Sub

        End If

        '
        ' four-digit numbers with a leading zero are marked as 5000-based years
        '
        For xx = 0 To partcount
            If Len(part(xx)) = 4 And Left(part(xx), 1) = "0" Then
                Mid(part(xx), 1, 1) = "5"
            End If
        Next xx

        '
        ' Init variables (dyear, dmonth, dyear) to 1st date
        '
        dday = 0
        dmonth = 0
        dyear = 0
        dday2 = 0
        dmonth2 = 0
        dyear2 = 0

        '
        ' Assign numbers to date fields based on number of parts in date
        '     number is 1 for day or year depending on size
        '     number is 2 for month or year depending on size
        '     number is 3 for year
        '        if this is the 4th of 4 parts, then #3 and the 4th are to be
        '           checked to avoid Jan 31, 99 (invalid; 99 is not a year)
        '
        '     One date - two numbers (3,2), (2,3), (2,1), (1,1), (1,2)
        '
        '     Two dates - three numbers (3,2,2), (2,2,3), (2,1,3), (2,1,2)
        '                        (1,1,1), (1,1,2), (1,2,2), (0,0,0,), (0,0,1)
        '                        (1,0,0), (0,1,0), (0,0,1)
        '
        '     Two dates - four numbers (1,1,1,1), (1,1,2,3), (3,2,1,1), (3,2,1,0)
        '                        (2,1,2,2), (2,2,1,1), (2,1,1,2), (1,1,2,2)
        '                       (1,2,2,1)
        '     Two dates - five numbers (1,2,2,2,3), (0,1,2,2,2)
        If partcount = 1 Then
            '
            ' Only day of month (or year), but make sure the input stuff is relatively long.
            '
            If Len(idt) > 3 And DoneSomething = 0 Then
                ' A single part from input longer than three characters may be run-together text
                ' such as a month name glued to digits. InflateDate inserts blanks into idt, and
                ' SquishDate restarts the whole parse on the spaced version.
                InflateDate()
                If SquishDate Then GoTo LetsTryAgain
            End If
            X1 = iVal(part(0))
            ' XMax runs before and after OhToZero, so both the plain value and the value of the
            ' converted text are capped: anything over 6000 becomes 9999, which the output check
            ' later rejects.
            XMax()
            If X1 > 0 Then X1 = Val(OhToZero(part(0)))
            XMax()
            ' A lone month name fills only dmonth; there is no day or year.
            If X1 = 0 Then
                X1 = NumOfMMM(part(0))
                If X1 = 0 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                dmonth = X1
                GoTo DateAdjust
            End If
            ' Out-of-range numbers end at BadDate, which leaves stdt empty rather than producing a
            ' fallback.
            If X1 < 0 Or X1 > 9999 Then GoTo BadDate
            ' Each numeric path through these lines sets dyear = X1, so a lone number such as 5 or
            ' 1900 becomes a year with no day or month.
            If X1 <= 12 Then
                If BCFlag_ Then
                    dyear = X1
                Else
                    If ADFlag Then
                        dyear = X1 : GoTo DateAdjust
                    End If
                End If
            End If
            dyear = X1
            GoTo DateAdjust

        ElseIf partcount = 2 Then
            '
            ' (1,1)
            ' Day of Month Year,
            ' Day Month of Year,
            ' Month of Year
            '      - Year Month
            '
            If Len(idt) > 8 And DoneSomething = 0 Then
                ' Two parts from input longer than eight characters may hide glued text in one of
                ' them, so InflateDate gets one try before the pair is classified.
                InflateDate()
                If SquishDate Then GoTo LetsTryAgain
            End If

            X1 = sVal(part(0))
            x2 = sVal(part(1))
            XMax()
            If X1 > 0 Then X1 = Val(OhToZero(part(0)))
            If x2 > 0 Then x2 = Val(OhToZero(part(1)))
            XMax()

            ' A two-part range such as '1900-1910' with a first value over 31 makes both values
            ' years: dyear 1900 and dyear2 1910. Otherwise, BCFlag_ lets a descending pair such as
            ' 20-10 become years, and two month names fill dmonth and dmonth2. Anything else falls
            ' through to the general two-part rules.
            If ToPos = 1 Then
                '
                If X1 > 31 Then
                    dyear = X1
                    dyear2 = x2
                    GoTo DateAdjust
                End If
                If BCFlag_ Then
                    If X1 > x2 Then
                        dyear = X1
                        dyear2 = x2
                        GoTo DateAdjust
                    End If
                End If

                If X1 = 0 Then
                    xt = NumOfMMM(part(0))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth2 = xt
                    GoTo DateAdjust
                End If
            End If

            ' Two month names without a range marker still fill both month fields.
            If X1 = 0 And x2 = 0 Then
                xt = NumOfMMM(part(0))
                If xt = 0 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                dmonth = xt
                xt = NumOfMMM(part(1))
                If xt = 0 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                dmonth2 = xt
                GoTo DateAdjust
            End If


            ' A month name followed by a number. A value over 31 is a year, one or two digits is a
            ' day, and three or more characters worth at most 31 (such as '031') is a year. So
            ' 'Jan 15' fills dday and 'Jan 1900' fills dyear.
            If X1 = 0 Then
                '
                ' Day of month or year
                '
                xt = NumOfMMM(part(0))
                If xt = 0 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                dmonth = xt
                x2 = sVal(part(1))
                If x2 = 0 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                ElseIf x2 > 31 Then
                    dyear = x2
                ElseIf Len(part(1)) <= 2 Then
                    dday = x2
                Else
                    dyear = x2
                End If
                GoTo DateAdjust
            End If

            '
            ' First part had a number
            ' Could be  "DayOfMonth DayOfMonth/Month"
            ' Could be  "Month DayOfMonth.  "Aug 1" or "8/1/  "
            ' Could be  "Day Month
            ' Could be  "DayOfMonth Month/Year
            '
            If X1 > 31 Then
                '
                ' Only one member of the pair can be a day
                '
                dyear = X1
                ' A year comes first, and the second part is a month name, a month number up to
                ' 12, or an abbreviated second year.
                If x2 = 0 Then
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                Else
                    If x2 <= 12 Then
                        dmonth = x2
                    Else
                        If X1 > 99 And x2 < 10 Then
                            If Val(Right(CStr(X1), 2)) > 90 Then
                                If x2 < Val(Right(CStr(X1), 1)) Then
                                    dyear2 = (Val(Left(X1, Len(CStr(X1)) - 2)) + 1) * 100 + x2
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                        ' A two-digit second value borrows the century from the first year:
                        ' '1736/37' gives Left('1736', 2) & '37' = 1737 as dyear2. A value of
                        ' three or four digits is kept as written.
                        If x2 < 100 And x2 > 9 Then
                            x2 = Val(Left(X1, Len(CStr(X1)) - 2) & Right("0" & CStr(x2), 2))
                        ElseIf x2 < 10 Then
                            x2 = Val(Left(X1, Len(CStr(X1)) - 1) & CStr(x2))
                        End If
                        dyear2 = x2
                    End If
                End If
                GoTo DateAdjust
            End If

            '
            ' Month or day of month but not zero
            '
            If (X1 > 0 And x2 = 0) Or X1 > 12 Then
                ' A nonzero first value followed by a month name, or a first value from 13 to 31,
                ' can only be a day. '15 5' gives dday 15 and dmonth 5, while a second number over
                ' 12 cannot be a month and goes to ErrorExit.
                dday = X1
                If x2 = 0 Then
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    GoTo DateAdjust
                End If
                If x2 > 12 Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                dmonth = x2
                GoTo DateAdjust
            End If

            '
            ' MM YYYY
            '
            If X1 <= 12 And x2 > 31 Then
                ' A month number followed by a year-sized number, as in '5 1900'.
                dmonth = X1
                dyear = x2
                GoTo DateAdjust
            End If

            '
            ' Ambiguous
            ' m-d       dd-mm     dd-mm
            '
            If DateInput_ = 0 Then
                ' Both values are at most 31 and the first is at most 12, so the order is
                ' ambiguous. DateInput_ = 0 reads month then day, so '3 4' gives dmonth 3 and dday
                ' 4. Any other value reads day then month, and a second value over 12 is rejected.
                dmonth = X1
                If x2 > 31 Then
                    dyear = x2
                    GoTo DateAdjust
                End If
                dday = x2
                GoTo DateAdjust
            End If
            dday = X1
            If x2 > 12 Then
                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                Exit Sub
            End If
            dmonth = x2
            GoTo DateAdjust
        End If

        ' The Do loop lets the four-part rule near its end rewrite the parts as a three-part date
        ' and use Continue Do to run the three-part rules again. Every other path leaves by GoTo
        ' or Exit Do.
        Do
            If partcount = 3 Then
                '
                ' Three-part date can be:
                ' (2,2,2), (1,1,2), (1,1,3),
                ' (2,2,3), (2,1,3), (2,1,2), (1,1,1)
                '
                ' or (0,0,0), (0,0,1), (1,0,0), (0,1,0), (0,0,1)
                X1 = sVal(part(0))
                ' Values are read with sVal here (the one-part case used iVal), capped, converted
                ' through OhToZero when nonzero, and capped again. A 0 afterwards means the part
                ' is a word, normally a month name for NumOfMMM.
                x2 = sVal(part(1))
                X3 = sVal(part(2))

                XMax()
                If X1 > 0 Then X1 = Val(OhToZero(part(0)))
                If x2 > 0 Then x2 = Val(OhToZero(part(1)))
                If X3 > 0 Then X3 = Val(OhToZero(part(2)))
                XMax()

                ' With a range marker in a three-part date, only the patterns below are tried. If
                ' none fits, the text goes to ErrorExit without reaching the non-range rules that
                ' follow.
                If ToPos < 100 Then
                    '
                    ' Handle to date gracefully
                    '
                    If ToPos = 1 Then
                        '
                        ' Day month year - day month year
                        '
                        If X1 > 31 Then
                            ' ToPos = 1 means the first part alone is the first date. In 'Jan-Mar
                            ' 1900', the first part gives dmonth and the other two give dmonth2
                            ' and dyear2 = 1900. The first part can be a year over 31, a month
                            ' number or a month name; a value from 13 to 31 sets nothing for the
                            ' first date.
                            dyear = X1
                        ElseIf X1 > 0 And X1 < 13 Then
                            dmonth = X1
                        ElseIf X1 = 0 Then
                            xt = NumOfMMM(part(0))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth = xt
                        End If

                        ' A year in second place means the second date is a year then a month,
                        ' written as a name or as a number under 13; a third value of 13 or more
                        ' cannot be a month and fails.
                        If x2 > 31 Then
                            dyear2 = x2
                            If X3 = 0 Then
                                xt = NumOfMMM(part(2))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth2 = xt
                            ElseIf X3 < 13 Then
                                dmonth2 = X3
                            Else
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            GoTo DateAdjust
                        End If

                        If x2 > 0 And x2 < 13 And X3 > 31 Then
                            dmonth2 = x2
                            dyear2 = X3
                            GoTo DateAdjust
                        End If

                        If x2 = 0 And X3 > 31 Then
                            xt = NumOfMMM(part(1))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth2 = xt
                            dyear2 = X3
                            GoTo DateAdjust
                        End If

                        ' With a month name second and a third value up to 31, the second date
                        ' gets only a month and day, and no year is filled on either side.
                        If x2 = 0 And X3 < 32 Then
                            xt = NumOfMMM(part(1))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth2 = xt
                            dday2 = X3
                            GoTo DateAdjust
                        End If

                        If x2 < 32 And X3 = 0 Then
                            xt = NumOfMMM(part(2))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth2 = xt
                            dday2 = x2
                            GoTo DateAdjust
                        End If

                    Else
                        '
                        ' Handle "English input" of things like Dec 12-1890
                        '
                        If X1 > 31 And x2 > 0 And x2 < 13 And X3 > 31 Then
                            ' ToPos = 2: the first two parts are the first date and the last part
                            ' is the second. '1900 5-1910' splits into '1900', '5^', '1910',
                            ' giving dyear 1900, dmonth 5 and dyear2 1910.
                            dyear = X1
                            If x2 < 32 And x2 > 0 Then
                                dmonth = x2
                            ElseIf x2 = 0 Then
                                xt = NumOfMMM(part(1))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth = xt
                            End If
                            If X3 > 32 Then
                                dyear2 = X3
                            ElseIf X3 < 32 And X3 > 0 Then
                                dmonth2 = x2
                            Else
                                xt = NumOfMMM(part(2))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth2 = xt
                            End If
                            GoTo DateAdjust
                        End If
                        ' A month number and then two years: '5 1900-1910' gives dmonth 5, dyear
                        ' 1900 and dyear2 1910.
                        If X1 < 32 And X1 > 0 And x2 > 31 And X3 > 31 Then
                            dmonth = X1
                            If x2 > 31 Then
                                dyear = x2
                                dyear2 = X3
                                GoTo DateAdjust
                            End If
                        End If
                        ' A day and then two month names, as in '3 Jan-Feb': dday 3, with dmonth
                        ' and dmonth2 from NumOfMMM and no year.
                        If X1 > 0 And X1 < 32 And x2 = 0 And X3 = 0 Then
                            'h (Jan-3-1820)
                            dday = X1
                            xt = NumOfMMM(part(1))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth = xt
                            xt = NumOfMMM(part(2))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth2 = xt
                            GoTo DateAdjust
                        End If
                        'g
                        If X1 = 0 And x2 > 31 And X3 > 31 Then
                            'monthtext-year-year - unambiguous
                            xt = NumOfMMM(part(0))
                            ' 'Jan 1900-1910' gives dmonth from the name, dyear 1900 and dyear2
                            ' 1910.
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth = xt
                            dyear = x2
                            dyear2 = X3
                            GoTo DateAdjust
                        End If
                        'i
                        If DateInput_ = 1 Then
                            ' With DateInput_ = 1, a single full date whose hyphen was taken as a
                            ' range, such as '12 5-1900', is read day-month-year: dday 12, dmonth
                            ' 5, dyear 1900.
                            If X1 > 0 And X1 < 32 And x2 > 0 And x2 < 13 And X3 > 32 Then
                                'day-month-year - unambiguous
                                dday = X1
                                dmonth = x2
                                dyear = X3
                                GoTo DateAdjust
                            End If
                        End If
                        If DateInput_ = 0 Then
                            'j
                            If X1 > 0 And X1 < 13 And x2 > 0 And x2 < 32 And X3 > 32 Then
                                'month-day-year - unambiguous
                                dday = x2
                                ' With DateInput_ = 0 the same shape is tried month-day-year
                                ' first, so '5 12-1900' gives dmonth 5 and dday 12; the
                                ' day-month-year test below applies only when the first value is
                                ' over 12.
                                dmonth = X1
                                dyear = X3
                                GoTo DateAdjust
                            End If

                            If X1 > 0 And X1 < 32 And x2 > 0 And x2 < 13 And X3 > 32 Then
                                'dd-mm-yyyy'
                                dday = X1
                                dmonth = x2
                                dyear = X3
                                GoTo DateAdjust
                            End If
                        End If
                        '
                        ' Nothing fit.
                        '
                    End If
                    ' Reached for either ToPos value when no range pattern matched.
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub

                End If

                'year month day
                If X1 > 31 And x2 > 0 And x2 < 13 And X3 > 0 And X3 < 32 Then
                    ' SetDMY receives the three date fields and the three raw part strings in
                    ' written order, and a True result is treated as failure and sent to
                    ' ErrorExit. This year-month-day shape covers input such as '1900 5 12'.
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                '
                ' Not in one of the hyphens before, so just calculate it
                '
                If X1 > 31 And x2 > 31 And X3 = 0 Then
                    dyear = X1
                    dyear2 = x2
                    xt = NumOfMMM(part(2))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth2 = xt
                    GoTo DateAdjust
                End If

                ' '1900 Jan 1910' gives dyear 1900, dyear2 1910, and the month from the name in
                ' dmonth2.
                If X1 > 31 And x2 = 0 And X3 > 31 Then
                    dyear = X1
                    dyear2 = X3
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth2 = xt
                    GoTo DateAdjust
                End If

                ' Two years and a number up to 12: the number is the second date's month, so '1900
                ' 1910 6' gives dmonth2 6.
                If X1 > 31 And x2 > 31 And X3 <= 12 Then
                    dyear = X1
                    dyear2 = x2
                    dmonth2 = X3
                    GoTo DateAdjust
                End If

                If X1 > 31 And x2 = 0 And X3 > 0 And X3 < 32 Then
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                If X1 > 31 And x2 > 0 And x2 < 32 And X3 = 0 Then
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                If X1 > 31 And x2 = 0 And X3 > 31 Then
                    dyear = X1
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    dyear2 = X3
                    GoTo DateAdjust
                End If
                ' Year, month number, year: '1900 5 1910' gives dyear 1900, dmonth 5 and dyear2
                ' 1910.
                If X1 > 31 And x2 > 0 And x2 < 13 And X3 > 31 Then
                    dyear = X1
                    dmonth = x2
                    dyear2 = X3
                    GoTo DateAdjust
                End If
                ' Two month names and a year: the year goes only to the second date, so the first
                ' date keeps a month with no year.
                If X1 = 0 And x2 = 0 And X3 > 31 Then
                    xt = NumOfMMM(part(0))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth2 = xt
                    dyear2 = X3
                    GoTo DateAdjust
                End If

                'mar xxxx 1921
                If X1 = 0 And x2 > 31 And X3 = iVal(Right(CStr(x2), 2)) + 1 Then
                    ' In 'Mar 1720 21', X3 = 21 equals Right('1720', 2) + 1. With a month from 1
                    ' to 3, dyear becomes 1721 and the short part is dropped; a later month falls
                    ' through to the rules below.
                    xt = NumOfMMM(part(0))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    If dmonth <= 3 Then
                        dyear = x2 + 1
                        GoTo DateAdjust
                    End If
                End If

                ' A month name and two years, as in 'Jan 1900 1910': dmonth from the name, dyear
                ' 1900, dyear2 1910.
                If X1 = 0 And x2 > 31 And X3 > 31 Then
                    xt = NumOfMMM(part(0))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    dyear = x2
                    dyear2 = X3
                    GoTo DateAdjust
                End If

                If X1 > 0 And X1 <= 12 And x2 > 32 And X3 > 32 Then

                    ' A month number, a year and a short second year: '5 1736 37' gives dmonth 5
                    ' and dyear 1736, and X3 = 37 becomes Left('1736', 2) & '37' = 1737 in dyear2.
                    ' A second year of 100 or more is kept as written.
                    dmonth = X1
                    dyear = x2
                    If x2 > 99 And X3 < 10 Then
                        If Val(Right(CStr(x2), 2)) > 90 Then
                            If X3 < Val(Right(CStr(x2), 1)) Then
                                dyear2 = (Val(Left(x2, Len(CStr(x2)) - 2)) + 1) * 100 + X3
                                GoTo DateAdjust
                            End If
                        End If
                    End If

                    If X3 < 100 And X3 > 9 Then
                        X3 = Val(Left(CStr(x2), Len(CStr(x2)) - 2) & Right("0" & CStr(X3), 2))
                    ElseIf X3 < 10 Then
                        X3 = Val(Left(CStr(x2), Len(CStr(x2)) - 1) & CStr(X3))
                    End If
                    dyear2 = X3
                    GoTo DateAdjust
                End If
                '
                'logic for "English input"
                '
                If X1 = 0 And x2 > 0 And x2 < 32 And X3 > 31 Then
                    ' Month name, day, year, as in 'Jan 12 1900'; SetDMY gets the three parts in
                    ' written order.
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                ' Day, month name, then any nonzero value, as in '12 Jan 1900'.
                If X1 > 0 And X1 < 32 And x2 = 0 And X3 > 0 Then
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                ' Day, year, month name: '12 1900 Jan' gives dday 12, dyear 1900 and dmonth from
                ' the last part.
                If X1 > 0 And X1 < 32 And x2 > 31 And X3 = 0 Then
                    dday = X1
                    dyear = x2
                    xt = NumOfMMM(part(2))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    GoTo DateAdjust
                End If

                ' All three parts are numeric with the year last. A value that fits both tests,
                ' such as '5 12 1900', takes this branch, but the next branch calls SetDMY with
                ' the same arguments, so the order of the two tests does not change the result.
                If X1 > 0 And X1 < 13 And x2 > 0 And x2 < 32 And X3 > 31 Then
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                If X1 > 0 And X1 < 32 And x2 > 0 And x2 < 13 And X3 > 31 Then
                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    GoTo DateAdjust
                End If

                ' A day and two month names with no year, as in '3 Jan Feb'.
                If X1 > 0 And X1 < 32 And x2 = 0 And X3 = 0 Then
                    dday = X1
                    xt = NumOfMMM(part(1))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth = xt
                    xt = NumOfMMM(part(2))
                    If xt = 0 Then
                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                        Exit Sub
                    End If
                    dmonth2 = xt
                    GoTo DateAdjust
                End If
            End If

            ' Four parts: the same read, cap, convert and cap sequence as for three parts gives X1
            ' to X4.
            If partcount = 4 Then
                '
                ' Four-part date can be:
                ' (1,1,1,1), (1,1,2,3), (3,2,1,1), (3,2,1,0), 2,2,1,1)
                ' (2,1,2,2), (1,1,2,2)
                X1 = sVal(part(0))
                x2 = sVal(part(1))
                X3 = sVal(part(2))
                X4 = sVal(part(3))

                XMax()

                If X1 > 0 Then X1 = Val(OhToZero(part(0)))
                If x2 > 0 Then x2 = Val(OhToZero(part(1)))
                If X3 > 0 Then X3 = Val(OhToZero(part(2)))
                If X4 > 0 Then X4 = Val(OhToZero(part(3)))

                XMax()

                If ToPos < 100 Then
                    If ToPos = 1 Then
                        '
                        ' day or month month day - day year
                        '                         day year - day month year
                        '
                        If X1 > 0 And X1 <= 31 Then
                            ' ToPos = 1 with a day first and a full second date. '12-15 Jan 1900'
                            ' splits into '12', '15', 'Jan', '1900', giving dday 12, with SetDMY
                            ' building the second date from the last three parts; the first date
                            ' has no month or year of its own.
                            If x2 > 0 And x2 < 32 Then
                                If X3 = 0 Then
                                    If X4 > 31 Then
                                        dday = X1
                                        If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If

                        '
                        ' Raritan, NJ
                        ' Marriage: Nov 30 (1807 Apr 8-Nov 30)
                        '
                        If X1 = 0 Then
                            ' A month name alone before the marker, and a day-month-year after it:
                            ' the first date gets only dmonth.
                            If x2 > 0 And x2 < 32 Then
                                If X3 = 0 Then
                                    If X4 > 31 Then
                                        xt = NumOfMMM(part(0))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If

                        ' Raritan, NJ:
                        '   Marriage: 1813 Aug 24-Dec 27
                        '
                        If X1 > 31 Then
                            ' A year alone before the marker and a day, month name and year after
                            ' it, as in '1813-24 Dec 1814'.
                            If x2 > 0 And x2 < 32 Then
                                If X3 = 0 Then
                                    If X4 > 31 Then
                                        dyear = X1
                                        If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                        ' For an all-numeric second date after a lone year, DateInput_ = 1 expects
                        ' day then month and any other value expects month then day; SetDMY
                        ' receives the parts in written order either way.
                        If DateInput_ = 1 Then
                            If X1 > 31 And x2 > 0 And x2 < 32 And X3 > 0 And X3 < 13 Then
                                If X4 > 31 Then
                                    dyear = X1
                                    If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    GoTo DateAdjust
                                End If
                            End If
                        Else
                            If X1 > 31 And x2 > 0 And x2 < 13 And X3 > 0 And X3 < 32 Then
                                If X4 > 31 Then
                                    dyear = X1
                                    If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                    ElseIf ToPos = 2 Then
                        '
                        ' month year - day month year
                        '
                        If X1 > 0 And X1 < 32 Then
                            ' ToPos = 2 with a day and month name on each side: '3 Jan-5 Feb'
                            ' gives dday 3, dmonth, dday2 5 and dmonth2, none with a year.
                            If x2 = 0 Then
                                If X3 > 0 And X3 < 32 Then
                                    If X4 = 0 Then
                                        dday = X1
                                        xt = NumOfMMM(part(1))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        dday2 = X3
                                        xt = NumOfMMM(part(3))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth2 = xt
                                        GoTo DateAdjust
                                    End If
                                End If
                                ' A day and month name, then a month name and year: in '3 Jan-Feb
                                ' 1900' only dyear2 is filled, so the year belongs to the second
                                ' date.
                                If X3 = 0 Then
                                    If X4 > 31 Then
                                        dday = X1
                                        xt = NumOfMMM(part(1))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        xt = NumOfMMM(part(2))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth2 = xt
                                        dyear2 = X4
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                        ' 'Jan 1900-Feb 1901' gives a month and a year for each side.
                        If X1 = 0 Then
                            If x2 > 31 Then
                                If X3 = 0 Then
                                    If X4 > 31 Then
                                        xt = NumOfMMM(part(0))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        dyear = x2
                                        xt = NumOfMMM(part(2))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth2 = xt
                                        dyear2 = X4
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' With the marker after the third part, the first three parts are a full
                        ' date and the fourth becomes dyear2 whatever its size. In '2/12/1736-7',
                        ' dyear2 is 7, which the double-date step in DateAdjust may fold later.
                        If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dyear2 = X4
                        GoTo DateAdjust
                    End If
                End If
                '
                ' month name, day, year and the following year's last digits:
                ' fold into a three-part date with the later year
                '
                If X1 = 0 Then
                    If x2 > 0 Then
                        If X3 > 0 Then
                            ' In 'Jan 5 1750 51', X4 = 51 equals Right('1750', 2) + 1, so part(2)
                            ' becomes '1751', partcount drops to 3, and Continue Do runs the
                            ' three-part rules on 'Jan 5 1751'. Range inputs whose ToPos = 1 or 2
                            ' branch did not match also reach this fold.
                            If X4 = iVal(Right(CStr(X3), 2)) + 1 Then
                                part(2) = Val(part(2)) + 1
                                partcount = 3
                                Continue Do
                            End If
                        End If
                    End If
                End If

                ' Leaves the loop for the four-part rules at next4, which run whether or not a
                ' range marker was found.
                Exit Do
            Else
                ' Three parts with no matching rule, and five or more parts, jump to Next5; only
                ' five and six are handled there, and any other count ends at ErrorExit.
                GoTo Next5
            End If
        Loop

next4:
        ' Four-part rules tried in order until one matches. Here a month name, a day, a year and a
        ' further year, as in 'Jan 5 1900 1910', give a full first date from SetDMY and dyear2
        ' 1910.
        If X1 = 0 Then
            If x2 > 0 And x2 < 32 Then
                If X3 > 0 Then
                    If X4 > 31 Then
                        dyear2 = X4
                        If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' Day, month name, year and a nonzero fourth value, which becomes dyear2 without a size
        ' check.
        If X1 > 0 And X1 < 32 Then
            If x2 = 0 Then
                If X3 > 31 Then
                    If X4 > 0 Then
                        If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dyear2 = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' The same shape with a month number: '5 6 1900 1910' gives the first date from SetDMY and
        ' dyear2 1910.
        If X1 > 0 And X1 < 32 Then
            If x2 > 0 And x2 < 13 Then
                If X3 > 31 Then
                    If X4 > 0 Then
                        If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dyear2 = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' '3 Jan Feb 1900': dday 3, both months, and the year only in dyear2.
        If X1 > 0 And X1 < 32 Then
            If x2 = 0 Then
                If X3 = 0 Then
                    If X4 > 31 Then
                        dday = X1
                        xt = NumOfMMM(part(1))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth = xt
                        xt = NumOfMMM(part(2))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth2 = xt
                        dyear2 = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' '3 Jan 5 Feb': two day-month pairs without any year.
        If X1 > 0 And X1 < 32 Then
            If x2 = 0 Then
                If X3 > 0 And X3 < 32 Then
                    If X4 = 0 Then
                        dday = X1
                        xt = NumOfMMM(part(1))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth = xt
                        dday2 = X3
                        xt = NumOfMMM(part(3))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth2 = xt
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' 'Jan 1900 Feb 1910': a month and a year for each date.
        If X1 = 0 Then
            If x2 > 0 Then
                If X3 = 0 Then
                    If X4 > 31 Then
                        xt = NumOfMMM(part(0))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth = xt
                        dyear = x2
                        xt = NumOfMMM(part(2))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth2 = xt
                        dyear2 = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' Two values up to 31, a month name and a year with no range marker: the second value
        ' becomes dday2, and SetDMY builds the first date from parts 0, 2 and 3. So '12 15 Jan
        ' 1900' means the 12th to the 15th of that month and year.
        If X1 <= 31 Then
            If x2 <= 31 Then
                If X3 = 0 Then
                    If X4 > 31 Then
                        dday2 = x2
                        If SetDMY(dday, dmonth, dyear, part(0), part(2), part(3)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' '1900 Jan 1910 Feb': a year and a month name for each date.
        If X1 > 31 Then
            If x2 = 0 Then
                If X3 > 31 Then
                    If X4 = 0 Then
                        dyear = X1
                        xt = NumOfMMM(part(1))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth = xt
                        dyear2 = X3
                        xt = NumOfMMM(part(3))
                        If xt = 0 Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        dmonth2 = xt
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' '1900 5 1910 6': a year and a month number for each date; a 0 in either month slot is
        ' copied as an unknown month.
        If X1 > 31 Then
            If x2 <= 12 Then
                If X3 > 31 Then
                    If X4 <= 12 Then
                        dyear = X1
                        dmonth = x2
                        dyear2 = X3
                        dmonth2 = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' Two years followed by a name and a day: the first year stands alone, and SetDMY builds
        ' the second date from the second year, the name and the day.
        If X1 > 31 Then
            If x2 > 31 Then
                If X3 = 0 Then
                    If X4 <= 31 Then
                        dyear = X1
                        If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                            Exit Sub
                        End If
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' '1900 15 Jan 1910': a lone year, then a day, month name and year for the second date.
        If X1 > 31 Then
            If x2 > 0 Then
                If x2 < 32 Then
                    If X3 = 0 Then
                        If X4 > 31 Then
                            dyear = X1
                            If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            GoTo DateAdjust
                        End If
                    End If
                End If
            End If
        End If
        ' Two years, then a number up to 12 and one up to 31, as in '1900 1910 5 12': the month
        ' and day are given to the first date.
        If X1 > 31 Then
            If x2 > 31 Then
                If X3 <= 12 Then
                    If X4 <= 31 Then
                        dyear = X1
                        dyear2 = x2
                        dmonth = X3
                        dday = X4
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If
        ' Month number, day, year and a nonzero fourth value: the first date comes from SetDMY,
        ' and the fourth value becomes dyear2 without a size check.
        If X1 > 0 Then
            If X1 < 13 Then
                If x2 > 0 Then
                    If x2 < 32 Then
                        If X3 > 31 Then
                            If X4 > 0 Then
                                dyear2 = X4
                                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' '5 1900 6 1910': a month and a year for each date.
        If X1 <= 12 And x2 > 31 And X3 <= 12 And X4 > 31 Then
            dmonth = X1
            dyear = x2
            dmonth2 = X3
            dyear2 = X4
            GoTo DateAdjust
        End If

        ' A year followed by a numeric date read day-month-year when DateInput_ = 1 and
        ' month-day-year otherwise; the lone year becomes the first date.
        If DateInput_ = 1 Then
            'k
            If X1 > 31 Then
                If x2 > 0 Then
                    If x2 < 32 And X3 > 0 And X3 < 13 Then
                        If X4 > 31 Then
                            dyear = X1
                            If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            GoTo DateAdjust
                        End If
                    End If
                End If
            End If
        Else
            'l
            If X1 > 31 Then
                If x2 > 0 Then
                    If x2 < 13 Then
                        If X3 > 0 Then
                            If X3 < 32 Then
                                If X4 > 31 Then
                                    dyear = X1
                                    If SetDMY(dday2, dmonth2, dyear2, part(1), part(2), part(3)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

        ' '1900 Jan Feb 5': the year is stored as dyear2, the first name as dmonth, and the second
        ' name and the day as dmonth2 and dday2, so the first date has only a month.
        If X1 > 31 Then
            If x2 = 0 Then
                If X3 = 0 Then
                    If X4 > 0 Then
                        If X4 < 32 Then
                            dyear2 = X1
                            xt = NumOfMMM(part(1))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth = xt
                            xt = NumOfMMM(part(2))
                            If xt = 0 Then
                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                Exit Sub
                            End If
                            dmonth2 = xt
                            dday2 = X4
                            GoTo DateAdjust
                        End If
                    End If
                End If
            End If
        End If

        '
        ' DO NOT MODIFY...
        ' see ParseDateWeird if you want to change this.
        '
        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
        Exit Sub

        '
        ' Five-part date can be:
        ' (1,2,2,2,3) (0,1,2,2,2)
        '
Next5:
        ' Five parts: the same read, cap, convert and cap sequence gives X1 to X5, and the range
        ' forms with ToPos = 2 are tried before the general ones.
        If partcount = 5 Then
            '
            ' day month month day - day year
            X1 = sVal(part(0))
            x2 = sVal(part(1))
            X3 = sVal(part(2))
            X4 = sVal(part(3))
            X5 = sVal(part(4))

            XMax()

            If X1 > 0 Then X1 = Val(OhToZero(part(0)))
            If x2 > 0 Then x2 = Val(OhToZero(part(1)))
            If X3 > 0 Then X3 = Val(OhToZero(part(2)))
            If X4 > 0 Then X4 = Val(OhToZero(part(3)))
            If X5 > 0 Then X5 = Val(OhToZero(part(4)))

            XMax()

            If ToPos < 100 Then
                If ToPos = 2 Then
                    ' '3 Jan-5 Feb 1900' splits into '3', 'Jan', '5', 'Feb', '1900' with ToPos 2:
                    ' dday 3 and dmonth form the first date, and SetDMY builds the second from the
                    ' last three parts.
                    If X1 > 0 And X1 < 32 Then
                        If x2 = 0 Then
                            If X3 > 0 And X3 < 32 Then
                                If X4 = 0 Then
                                    If X5 > 31 Then
                                        dday = X1
                                        xt = NumOfMMM(part(1))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' 'Jan 1900-5 Feb 1901': a month and a year, then a full second date.
                    If X1 = 0 Then
                        If x2 > 31 Then
                            If X3 > 0 Then
                                If X3 < 32 Then
                                    If X4 = 0 Then
                                        If X5 > 31 Then
                                            xt = NumOfMMM(part(0))
                                            If xt = 0 Then
                                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                Exit Sub
                                            End If
                                            dmonth = xt
                                            dyear = x2
                                            If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                Exit Sub
                                            End If
                                            GoTo DateAdjust
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' A month number and a year, then a numeric day, month and year for the second
                    ' date.
                    If X1 > 0 Then
                        If X1 < 13 Then
                            If x2 > 31 Then
                                If X3 > 0 Then
                                    If X3 < 32 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    dmonth = X1
                                                    dyear = x2
                                                    If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                        Exit Sub
                                                    End If
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' A month name and a day, then a numeric day, month and year for the second
                    ' date; the first date has no year.
                    If X1 = 0 Then
                        If x2 > 0 Then
                            If x2 < 32 Then
                                If X3 > 0 Then
                                    If X3 < 32 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    xt = NumOfMMM(part(0))
                                                    If xt = 0 Then
                                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                        Exit Sub
                                                    End If
                                                    dmonth = xt
                                                    dday = x2
                                                    If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                        Exit Sub
                                                    End If
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' A month name and a day, then a day, month name and year, as in 'Jan 5-12 Feb
                    ' 1900'.
                    If X1 = 0 Then
                        If x2 > 0 Then
                            If x2 < 32 Then
                                If X3 > 0 Then
                                    If X3 < 32 Then
                                        If X4 = 0 Then
                                            If X5 > 31 Then
                                                xt = NumOfMMM(part(0))
                                                If xt = 0 Then
                                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                    Exit Sub
                                                End If
                                                dmonth = xt
                                                dday = x2
                                                If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                    Exit Sub
                                                End If
                                                GoTo DateAdjust
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' A day and a month name, then a month name, day and year, as in '3 Jan-Feb 5
                    ' 1900'.
                    If x2 = 0 Then
                        If X1 > 0 Then
                            If X1 < 32 Then
                                If X4 > 0 Then
                                    If X4 < 32 Then
                                        If X3 = 0 Then
                                            If X5 > 31 Then
                                                dday = X1
                                                xt = NumOfMMM(part(1))
                                                If xt = 0 Then
                                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                    Exit Sub
                                                End If
                                                dmonth = xt
                                                If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                    Exit Sub
                                                End If
                                                GoTo DateAdjust
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    '<8 JUN 1785 at 19 SEP  1788>
                    If X1 > 0 Then
                        ' With ToPos other than 2, a full first date is followed by a month name
                        ' and a year, as in '8 Jun 1785 Sep 1788': SetDMY builds the first date,
                        ' and the last two parts fill dmonth2 and dyear2.
                        If X1 < 32 Then
                            If x2 = 0 Then
                                If X3 > 31 Then
                                    If X4 = 0 Then
                                        If X5 > 31 Then
                                            If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                Exit Sub
                                            End If

                                            xt = NumOfMMM(part(3))
                                            If xt = 0 Then
                                                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                Exit Sub
                                            End If
                                            dmonth2 = xt
                                            dyear2 = X5
                                            GoTo DateAdjust
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    '<8 JUN 1785 at 19 12 SEP  1788>'
                    If X1 > 0 Then
                        If X1 < 32 Then
                            If x2 = 0 Then
                                If X3 > 31 Then
                                    If X4 > 0 Then
                                        If X4 < 13 Then
                                            If X5 > 31 Then
                                                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                                    Exit Sub
                                                End If
                                                dmonth2 = X4
                                                dyear2 = X5
                                                GoTo DateAdjust
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' General five-part rules, tried whatever ToPos is. Here SetDMY gets the first three
            ' parts, the fourth part (a year) becomes dyear2, and the fifth must be a month name
            ' for dmonth2.
            If X1 > 0 Then
                If X1 < 32 Then
                    If x2 > 0 Then
                        If x2 < 32 Then
                            If X3 = 0 Then
                                If X4 > 31 Then
                                    If X5 > 0 Then
                                        dday = X1
                                        If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dyear2 = X4

                                        xt = NumOfMMM(part(4))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth2 = xt
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' '1900 Jan 5 1901 Feb': a full first date from SetDMY, then a year and a month name
            ' for the second.
            If X1 > 31 Then
                If x2 = 0 Then
                    If X3 <= 31 Then
                        If X4 > 31 Then
                            If X5 = 0 Then
                                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dyear2 = X4
                                xt = NumOfMMM(part(4))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth2 = xt
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            If X1 > 31 Then
                If x2 = 0 Then
                    If X3 > 31 Then
                        If X4 = 0 Then
                            'has 5 parts and is '1965 = 0 Jan = 0 1966 (rahway, nj)
                            If X5 <= 31 Then
                                ' '1965 Jan 1966 Feb 3': a year and a month name for the first
                                ' date, and SetDMY on the last three parts for the second.
                                dyear = X1
                                xt = NumOfMMM(part(1))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth = xt
                                If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            ' '1900 5 12 1901 6': year, month and day, then year and month, all numeric.
            If X1 > 31 Then
                If x2 <= 12 Then
                    If X3 <= 31 Then
                        If X4 > 31 Then
                            If X5 <= 12 Then
                                dyear = X1
                                dmonth = x2
                                dday = X3
                                dyear2 = X4
                                dmonth2 = X5
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            ' '1900 5 1901 6 12': year and month, then year, month and day.
            If X1 > 31 Then
                If x2 <= 12 Then
                    If X3 > 31 Then
                        If X4 <= 12 Then
                            If X5 <= 31 Then
                                dyear = X1
                                dmonth = x2
                                dyear2 = X3
                                dmonth2 = X4
                                dday2 = X5
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            If X1 > 31 Then
                If x2 = 0 Then
                    If X3 > 0 Then
                        If X3 < 32 Then
                            If X4 > 31 Then
                                If X5 = 0 Then
                                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    dyear2 = X4
                                    xt = NumOfMMM(part(4))
                                    If xt = 0 Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    dmonth2 = xt
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' 'Jan 5 1900 Feb 1901': a full first date, then a month name and a year.
            If X1 = 0 Then
                If x2 > 0 Then
                    If x2 < 32 Then
                        If X3 > 31 Then
                            If X4 = 0 Then
                                If X5 > 31 Then
                                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    xt = NumOfMMM(part(3))
                                    If xt = 0 Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    dmonth2 = xt
                                    dyear2 = X5
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' '1900 Jan 5 Feb 1901': a year-first full date, then a month name and a year.
            If X1 > 31 Then
                If x2 = 0 Then
                    If X3 > 0 Then
                        If X3 < 32 Then
                            If X4 = 0 Then
                                If X5 > 31 Then
                                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    xt = NumOfMMM(part(3))
                                    If xt = 0 Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    dmonth2 = xt
                                    dyear2 = X5
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The day, name, year plus name, year shape handled earlier for ToPos other than 2,
            ' applied here whatever ToPos is.
            If X1 > 0 Then
                If X1 < 32 Then
                    If x2 = 0 Then
                        If X3 > 31 Then
                            If X4 = 0 Then
                                If X5 > 31 Then
                                    If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    xt = NumOfMMM(part(3))
                                    If xt = 0 Then
                                        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                        Exit Sub
                                    End If
                                    dmonth2 = xt
                                    dyear2 = X5
                                    GoTo DateAdjust
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' '3 Jan 5 Feb 1900': the year goes only to the second date.
            If X1 > 0 Then
                If X1 < 32 Then
                    If x2 = 0 Then
                        If X3 > 0 Then
                            If X3 < 32 Then
                                If X4 = 0 Then
                                    If X5 > 31 Then
                                        dday = X1
                                        xt = NumOfMMM(part(1))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth = xt
                                        dday2 = X3
                                        xt = NumOfMMM(part(3))
                                        If xt = 0 Then
                                            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                            Exit Sub
                                        End If
                                        dmonth2 = xt
                                        dyear2 = X5
                                        GoTo DateAdjust
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' All five values are nonzero numbers. DateInput_ = 1 tries day-month-year before
            ' month-day-year for the first three, and any other value tries month-day-year first;
            ' the fourth and fifth values are always the second date's month and year.
            If x2 <> 0 And X1 <> 0 And X3 <> 0 And X5 <> 0 And X4 <> 0 Then
                If DateInput_ = 1 Then
                    If X1 > 0 Then
                        If X1 < 32 Then
                            If x2 > 0 Then
                                If x2 < 13 Then
                                    If X3 > 31 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    dday = X1
                                                    dmonth = x2
                                                    dyear = X3
                                                    dmonth2 = X4
                                                    dyear2 = X5
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If X1 > 0 Then
                        If X1 < 13 Then
                            If x2 > 0 Then
                                If x2 < 32 Then
                                    If X3 > 31 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    dmonth = X1
                                                    dday = x2
                                                    dyear = X3
                                                    dmonth2 = X4
                                                    dyear2 = X5
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    If X1 > 0 Then
                        If X1 < 13 Then
                            If x2 > 0 Then
                                If x2 < 32 Then
                                    If X3 > 31 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    dmonth = X1
                                                    dday = x2
                                                    dyear = X3
                                                    dmonth2 = X4
                                                    dyear2 = X5
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If X1 > 0 Then
                        If X1 < 32 Then
                            If x2 > 0 Then
                                If x2 < 13 Then
                                    If X3 > 31 Then
                                        If X4 > 0 Then
                                            If X4 < 13 Then
                                                If X5 > 31 Then
                                                    dday = X1
                                                    dmonth = x2
                                                    dyear = X3
                                                    dmonth2 = X4
                                                    dyear2 = X5
                                                    GoTo DateAdjust
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' A month name and a year, then a month name, day and year, as in 'Jan 1900 Feb 5
            ' 1901'.
            If X1 = 0 Then
                If x2 <> 0 Then
                    If X3 = 0 Then
                        If X4 <> 0 Then
                            If X5 <> 0 Then
                                xt = NumOfMMM(part(0))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth = xt
                                dyear = x2
                                If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            ' A month name and a year, then a day, month name and year, as in 'Jan 1900 5 Feb
            ' 1901'.
            If X1 = 0 Then
                If x2 <> 0 Then
                    If X3 <> 0 Then
                        If X4 = 0 Then
                            If X5 <> 0 Then
                                xt = NumOfMMM(part(0))
                                If xt = 0 Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                dmonth = xt
                                dyear = x2
                                If SetDMY(dday2, dmonth2, dyear2, part(2), part(3), part(4)) = True Then
                                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                                    Exit Sub
                                End If
                                GoTo DateAdjust
                            End If
                        End If
                    End If
                End If
            End If
            ' All numeric with a year second: the first date gets a month and a year, and the last
            ' three parts are read as day-month-year or month-day-year, with DateInput_ deciding
            ' which is tried first; the day goes only to dday2.
            If x2 <> 0 Then
                If X1 <> 0 Then
                    If X3 <> 0 Then
                        If X5 <> 0 Then
                            If X4 <> 0 Then
                                If DateInput_ = 1 Then
                                    If X1 > 0 Then
                                        If X1 < 13 Then
                                            If x2 > 31 Then
                                                If X3 > 0 Then
                                                    If X3 < 32 Then
                                                        If X4 > 0 Then
                                                            If X4 < 13 Then
                                                                If X5 > 31 Then
                                                                    dday2 = X3
                                                                    dmonth = X1
                                                                    dyear = x2
                                                                    dmonth2 = X4
                                                                    dyear2 = X5
                                                                    GoTo DateAdjust
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                    If X1 > 0 And X1 < 13 And x2 > 31 And X3 > 0 And X3 < 13 And X4 > 0 And X4 < 32 And X5 > 31 Then
                                        dmonth = X1
                                        dday2 = X4
                                        dyear = x2
                                        dmonth2 = X3
                                        dyear2 = X5
                                        GoTo DateAdjust
                                    End If
                                Else
                                    If X1 > 0 Then
                                        If X1 < 13 Then
                                            If x2 > 31 Then
                                                If X3 > 0 Then
                                                    If X3 < 13 Then
                                                        If X4 > 0 Then
                                                            If X4 < 32 Then
                                                                If X5 > 31 Then
                                                                    dmonth = X1
                                                                    dday2 = X4
                                                                    dyear = x2
                                                                    dmonth2 = X3
                                                                    dyear2 = X5
                                                                    GoTo DateAdjust
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                    If X1 > 0 Then
                                        If X1 < 13 Then
                                            If x2 > 31 Then
                                                If X3 > 0 Then
                                                    If X3 < 32 Then
                                                        If X4 > 0 Then
                                                            If X4 < 13 Then
                                                                If X5 > 31 Then
                                                                    dday2 = X3
                                                                    dmonth = X1
                                                                    dyear = x2
                                                                    dmonth2 = X4
                                                                    dyear2 = X5
                                                                    GoTo DateAdjust
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        '
        ' Six-part date: two full dates
        '
        If partcount = 6 Then
            ' Six parts are read as two complete dates of three parts each.
            X1 = sVal(part(0))
            x2 = sVal(part(1))
            X3 = sVal(part(2))
            X4 = sVal(part(3))
            X5 = sVal(part(4))
            X6 = sVal(part(5))

            XMax()

            If X1 > 0 Then X1 = Val(OhToZero(part(0)))
            If x2 > 0 Then x2 = Val(OhToZero(part(1)))
            If X3 > 0 Then X3 = Val(OhToZero(part(2)))
            If X4 > 0 Then X4 = Val(OhToZero(part(3)))
            If X5 > 0 Then X5 = Val(OhToZero(part(4)))
            If X6 > 0 Then X6 = Val(OhToZero(part(5)))

            XMax()

            ' '1900 Jan 5 1901 Feb 6': two year-first dates, each built by SetDMY.
            If X1 > 31 And x2 = 0 And X3 > 0 And X3 < 32 And X4 > 31 And X5 = 0 And X6 > 0 And X6 < 32 Then
                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                If SetDMY(dday2, dmonth2, dyear2, part(3), part(4), part(5)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                GoTo DateAdjust
            End If

            ' All numeric, year-month-day twice, as in '1900 5 12 1901 6 13', assigned directly
            ' without SetDMY.
            If X1 > 31 And x2 > 0 And X3 > 0 And X3 < 32 And X4 > 31 And X5 > 0 And X6 > 0 And X6 < 32 Then
                dyear = X1
                dyear2 = X4
                dmonth = x2
                dmonth2 = X5
                dday = X3
                dday2 = X6
                GoTo DateAdjust
            End If

            ' 'Jan 5 1900 Feb 6 1901': two dates that each start with a month name.
            If X1 = 0 And x2 > 0 And x2 < 32 And X3 > 31 And X4 = 0 And X5 > 0 And X5 < 32 And X6 > 32 Then
                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                If SetDMY(dday2, dmonth2, dyear2, part(3), part(4), part(5)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                GoTo DateAdjust
            End If

            ' '5 Jan 1900 6 Feb 1901': two day-first dates with month names.
            If X1 > 0 And X1 < 32 And x2 = 0 And X3 > 31 And X4 > 0 And X4 < 32 And X5 = 0 And X6 > 32 Then
                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                If SetDMY(dday2, dmonth2, dyear2, part(3), part(4), part(5)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                GoTo DateAdjust
            End If

            ' A day, month name and year, then a fully numeric day-month-year, with SetDMY
            ' building each half.
            If X1 > 0 And X1 < 32 And x2 = 0 And X3 > 31 And X4 > 0 And X4 < 32 And X5 > 0 And X5 < 13 And X6 > 32 Then
                If SetDMY(dday, dmonth, dyear, part(0), part(1), part(2)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                If SetDMY(dday2, dmonth2, dyear2, part(3), part(4), part(5)) = True Then
                    If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
                    Exit Sub
                End If
                GoTo DateAdjust
            End If

            ' Six nonzero numbers: DateInput_ = 1 reads each half as day-month-year, and any other
            ' value as month-day-year; the years are not size-checked here.
            If x2 <> 0 And X1 <> 0 And X3 <> 0 And X5 <> 0 And X4 <> 0 And X6 <> 0 Then
                If DateInput_ = 1 Then
                    If X1 <= 31 And x2 <= 12 And X4 <= 31 And X5 <= 12 Then
                        dday = X1
                        dmonth = x2
                        dyear = X3
                        dday2 = X4
                        dmonth2 = X5
                        dyear2 = X6
                        GoTo DateAdjust
                    End If
                Else
                    If x2 <= 31 And X1 <= 12 And X5 <= 31 And X4 <= 12 Then
                        dmonth = X1
                        dday = x2
                        dyear = X3
                        dmonth2 = X4
                        dday2 = X5
                        dyear2 = X6
                        GoTo DateAdjust
                    End If
                End If
            End If
        End If

        ' Any part count with no matching rule, including three and seven or more, ends here.
        If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
        Exit Sub

BadDate:
        ' An empty stdt means no usable date at all, which differs from the ':'-prefixed fallback
        ' that ErrorExitFinal writes.
        stdt = ""
        Exit Sub

DateAdjust:
        ' Checks the day counts of both dates before any output is built; a day too large for its
        ' month sends the text to ErrorExit.
        CheckForValidDay()
        If BadDateFlag_ Then
            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
            Exit Sub
        End If

        ' The first-word lookup sets at most one flag, but to_midword and or_word can be set as
        ' well, and the first flag in this order wins. 'abt 1893 to 1896' sets abt and to_midword
        ' and gets '1', while '1893 to 1896' alone gets 'M'. est and cal give 'g' and 'h', but
        ' here the era character and date fields follow.
        If abt Then
            stdt = "1"
        ElseIf cir Then
            stdt = "2"
        ElseIf bef Then
            stdt = "3"
        ElseIf aft Then
            stdt = "4"
        ElseIf bet Then
            stdt = "5"
        ElseIf ad Then
            stdt = "7"
        ElseIf wft Then
            stdt = "8"
        ElseIf est Then
            stdt = "g"
        ElseIf cal Then
            stdt = "h"
        ElseIf banns Then
            stdt = "s"
        ElseIf license Then
            stdt = "t"
        ElseIf from_word Then
            stdt = "F"
        ElseIf to_word Then
            stdt = "T"
        ElseIf to_midword Then
            stdt = "M"
        ElseIf int_word Then
            stdt = "I"
        ElseIf or_word Then
            stdt = "|"
        Else
            stdt = "0"
        End If

        '
        ' BC modifier
        '
        If BCFlag_ Then
            ' The second character records the era: '1' for BCFlag_ (which the ad slice also
            ' sets), '2' for ADFlag alone, and '0' otherwise.
            stdt = stdt + "1"
        ElseIf ADFlag Then
            stdt = stdt + "2"
        Else
            stdt = stdt + "0"
        End If

        '
        ' if there is a dash in the date and it is not between 2 dates ( bet. ), then
        ' if we have something like 1/12/1736-7  1736/7 is changed to 1737
        '
        If posdash = 1 And bet = 0 Then
            If dyear >= 1582 And dyear < DblDateCutoff_ Then
                If dmonth >= 1 And dmonth <= 3 Then
                    ' From 25 March on no folding is done, so the remaining checks are skipped,
                    ' but the markers and output below still run.
                    If dmonth = 3 And dday >= 25 Then GoTo DoneCheck
                    DDMsg = 0
                    ' The first year moves forward by one and dyear2 is cleared when dyear2 is the
                    ' next year as two digits, as four digits with no second day or month, or as
                    ' one digit. dyear 1736 with dyear2 37 matches Right('1736', 2) + 1 = 37, so
                    ' dyear becomes 1737.
                    If dyear2 < 100 And dyear2 = lVal(Right(CStr(dyear), 2)) + 1 Then
                        dyear = dyear + 1
                        dyear2 = 0
                        DDMsg = True
                    ElseIf (dyear2 = dyear + 1 And dday2 = 0) And dmonth2 = 0 Then
                        dyear = dyear + 1
                        dyear2 = 0
                        DDMsg = True
                    ElseIf dyear2 < 10 And dyear2 = lVal(Right(CStr(dyear), 1)) + 1 Then
                        dyear = dyear + 1
                        dyear2 = 0
                        DDMsg = True
                    ElseIf dyear2 = 0 Then
                        dyear = dyear
                        dyear2 = 0
                    End If
                End If
            End If
        End If

DoneCheck:
        ' Each marker overwrites the modifier character, so '<abt 1900>' loses the abt code; the
        ' order makes '[' win over '?' and '?' win over '<'.
        If AngleBrackets Then Mid(stdt, 1, 1) = "<"
        If QuestionDate Then Mid(stdt, 1, 1) = "?"
        If PrivateDate Then Mid(stdt, 1, 1) = "["

        ' Undoes the 5000 added to four-digit parts with a leading zero, so '0850' ends as 850.
        If dyear > 5000 Then dyear = dyear - 5000
        If dyear2 > 5000 Then dyear2 = dyear2 - 5000

        ' The result is the two code characters followed by the day, month and year of the first
        ' date and then of the second, with unknown fields written from 0. The check below reads
        ' the years at positions 7 and 15, where they fall when d2 yields two characters and d4
        ' four.
        stdt = stdt & d2(dday) & d2(dmonth) & d4(1, dyear) & d2(dday2) & d2(dmonth2) & d4(1, dyear2)

        ' A year of 9999, either typed or produced by XMax from a value over 6000, sends the text
        ' to ErrorExit instead of being returned.
        If Mid(stdt, 7, 4) = "9999" Or Mid(stdt, 15, 4) = "9999" Then
            If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
            Exit Sub
        End If

        '
        ' If the date is an unrecognized one treat it like there was an error in parsing.
        ' We need to return something, even if we've already passed an answer.
        '
        If UnrecognizedDate Then
            '
            ' Indicates we've error-ed
            ' Set the stdt
            '
            Mid(stdt, 1, 1) = ":"
            ' The first character becomes ':', and the original idt is appended after a backslash,
            ' cut to 100 characters, so the result carries both the parsed fields and the text
            ' that needed cleanup.
            stdt = Left(stdt & "\" & idt, 100)

            ' What = -2 only raises BadDateFlag_; the coded string is kept.
            If What = -2 Then
                BadDateFlag_ = -1
            End If

            ' When CheckDateLevel_ is 0, the text also goes to ErrorExit, where ParseDateWeird may
            ' replace this stdt; ErrorExitFinal keeps it because it already starts with ':'. dTmp_
            ' = 1 records that this path ran.
            If CheckDateLevel_ = 0 Then
                dTmp_ = 1
                If ErrorExit(stdt) = 100 Then GoTo LetsTryAgain
            End If
            Exit Sub

        End If

        '
        ' Parsing was just fine.  We're done here.
        ' dTmp_ - used a global for returning a "weird" date.
        '
ParseDateExit:
        Exit Sub


ErrorHandler:
        ' With IDM_ set, the error is shown and Resume re-runs the statement that failed, so a
        ' repeating error shows the box again; otherwise the routine returns through ParseDateExit
        ' with stdt as it stood when the error occurred.
        If IDM_ Then
            MsgBox("Error " & CStr(Err.Number) & ":" & Err.Description)
            Resume
        End If
        Resume ParseDateExit
    End Sub
    '
    ' Used in parsing dates
    ' Returns 0 if no error occurred
    ' Returns 100 if more serious error occurred
    '
    Function ErrorExit(ByRef stdt As String) As Integer

        ' ParseDateWeird gets the original idt, not the cleaned dt. A -1 result means it produced
        ' stdt itself, so ErrorExitFinal is skipped and 0 is returned; otherwise ErrorExitFinal
        ' chooses the fallback, and a result of 100 from it is passed up, which makes ParseDate
        ' restart at LetsTryAgain.
        If ParseDateWeird(idt, stdt) = -1 Then
            ErrorExit = 0
            Exit Function
        End If

        If ErrorExitFinal(stdt) = 100 Then
            ErrorExit = 100
            Exit Function
        End If

        ErrorExit = 0


    End Function

    ''' <summary>
    ''' Builds the failure result from idt and raises BadDateFlag_ on every call. stdt becomes ':'
    ''' plus up to 99 characters of idt for the listed GetMsg prefixes (only while LDSDateNum_ is 0
    ''' to 3) and for the GetMsg(7942) or ':PRESENT' entries. What = -1 empties stdt and, unless
    ''' BadDateButDontComplain_ is set, shows a message; What = -2 leaves stdt alone.
    ''' </summary>
    Function ErrorExitFinal(ByRef stdt As String) As Integer

        BadDateFlag_ = -1

        ErrorExitFinal = 0

        ' Each prefix test compares the first Len(GetMsg(n)) characters of idt case-insensitively,
        ' so longer text that starts with the message string also matches.
        If ((UCase(Left(idt, Len(GetMsg(9532))))) = UCase(GetMsg(9532)) Or (UCase(Left(idt, Len(GetMsg(9516))))) = UCase(GetMsg(9516)) Or (UCase(Left(idt, Len(GetMsg(2478))))) = UCase(GetMsg(2478)) Or (UCase(Left(idt, Len(GetMsg(2437))))) = UCase(GetMsg(2437))) And LDSDateNum_ >= 0 And LDSDateNum_ <= 3 Then
            stdt = ":" + Left(idt, 99)
        ElseIf UCase(idt) = UCase(GetMsg(7942)) Or UCase(idt) = ":PRESENT" Or UCase(idt) = UCase(GetMsg(7942)) Or UCase(idt) = ":" + UCase(GetMsg(7942)) Then
            stdt = ":" + Left(idt, 99)
        ElseIf What = -1 Then
            stdt = ""
            If BadDateButDontComplain_ = 0 Then
                MsgBox(GetMsg(10733) & ": " & idt, MsgBoxStyle.Exclamation, "Error")
                If Welvavel_ Then
                    ' Stop halts in the debugger when Welvavel_ is set.
                    Stop
                End If
            End If
        ElseIf What = -2 Then
            If UnrecognizedDate Then BadDateFlag_ = -1
        Else
            ' An existing ':' result, such as the unrecognized-date string with its parsed fields,
            ' is kept; otherwise the original text is returned behind ':', so the result never
            ' exceeds 100 characters. BadDateStr_ receives idt when any of the three conditions
            ' holds.
            If Left(stdt, 1) <> ":" Then stdt = ":" + Left(idt, 99)
            If BadDateButDontComplain_ = -1 Or CheckDateFormat_ = c Or SkipCheck = -1 Then
                BadDateStr_ = idt
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns 1 when the upper-cased code of every character of the module field s8 lies in 65 to
    ''' 90 or 192 to 223, and returns 0 at the first other character, using j = 1000 as the stop
    ''' marker. 'JAN' gives 74, 65 and 78 and returns 1, 'J4' stops at 52 and returns 0, and an
    ''' empty s8 returns 1. It overwrites the shared i and j.
    ''' </summary>
    Function CheckPart(ByVal ThePart As String) As Integer
        j = 0
        For i = 1 To Len(s8)
            j = Asc(UCase(Mid(s8, i, 1)))

            If j < 65 Or (j > 90 And j < 192) Or j > 223 Then
                j = 1000
                Exit For
            End If
        Next i

        If j <> 1000 Then
            CheckPart = 1 'Yes is alpha
        Else
            CheckPart = 0 'Not alpha
        End If
    End Function

    ''' <summary>
    ''' Raises BadDateFlag_ for a day number too large for its month in either date, and for 29
    ''' February in a year the checks below treat as common. It never clears the flag, and a day or
    ''' month of 0 passes every test.
    ''' </summary>
    Private Sub CheckForValidDay()

        '
        ' Face it; can't be more than 31 days in month.
        '
        If dday > 31 Then BadDateFlag_ = -1

        ' Months of 30 days, and February, reject day 31; February also rejects 30 just below.
        If dday > 30 And (dmonth = 2 Or dmonth = 4 Or dmonth = 6 Or dmonth = 9 Or dmonth = 11) Then
            BadDateFlag_ = -1
        End If

        If dday > 29 And (dmonth = 2) Then
            BadDateFlag_ = -1
        End If

        ' Leap checks run only when dyear is known. When dyear2 is the next year with no second
        ' day or month, the pair is a double-dated year that DateAdjust may fold later, so 29
        ' February is checked against dyear2: 1735 with 1736 passes, while 1736 with 1737 fails
        ' because 1737 Mod 4 = 1.
        If dyear > 0 Then
            If dyear2 = dyear + 1 And dday2 = 0 And dmonth2 = 0 Then
                If dday = 29 And dmonth = 2 Then
                    If dyear2 Mod 4 <> 0 Then
                        BadDateFlag_ = -1
                    Else
                        If dyear2 = 1800 Then BadDateFlag_ = -1
                        If dyear2 = 1900 Then BadDateFlag_ = -1
                    End If
                End If
            Else
                If dday = 29 And dmonth = 2 Then
                    If dyear Mod 4 <> 0 Then
                        BadDateFlag_ = -1
                    End If
                End If
            End If
            ' Of the century years, only 1800 and 1900 are rejected here, and only against dyear,
            ' whichever leap branch ran above.
            If dday = 29 And dmonth = 2 Then
                If dyear = 1900 Then BadDateFlag_ = -1
                If dyear = 1800 Then BadDateFlag_ = -1
            End If
        End If

        ' The second date gets only the day-count checks; 29 February is not tested against dyear2
        ' for a leap year here.
        If dday2 > 31 Then BadDateFlag_ = -1

        If dday2 > 30 And (dmonth2 = 2 Or dmonth2 = 4 Or dmonth2 = 6 Or dmonth2 = 9 Or dmonth2 = 11) Then
            BadDateFlag_ = -1
        End If

        If dday2 > 29 And dmonth2 = 2 Then BadDateFlag_ = -1


    End Sub

#Region "Sub to collapse parts if we have a zero where we shouldn't."
    'This sub removes the part indexed by "i" from the parts array
    'and subtracts one from the "partcount" variable
    Private Sub CollapseParts()
        ' Removes part(i) by shifting every later part one place left and lowering partcount: 'x',
        ' '5', '1900' with i = 0 becomes '5', '1900' with partcount 2. The last old slot keeps its
        ' text but lies past partcount. j is the shared module field, so its value changes for the
        ' caller.
        For j = i To partcount - 2
            part(j) = part(j + 1)
        Next j
        partcount = partcount - 1
    End Sub
#End Region

#Region "Split a run-together date such as 14jan1910 into 14 jan 1910"
    Private Sub InflateDate()
        '
        ' Takes a date written without blanks and puts blanks around
        ' the month name or date modifier found in it, so it can be
        ' parsed again.
        '
        FoundSomething = 0
        ' SquishDate and FoundSomething are cleared first, so a call that finds nothing does not
        ' restart ParseDate; only a successful split sets them at CheckFound.
        SquishDate = 0
        ' The trimmed, unbracketed copy is used only to test for blanks; the search below works on
        ' LCase(idt), brackets included.
        ss = Trim(idt)
        '* if there are angle brackets around the string, remove them *
        If Left(ss, 1) = "<" And Right(ss, 1) = ">" Then
            AngleBrackets = True
            ss = Mid(ss, 2, Len(ss) - 2)
        End If

        j = InStr(ss, " ")
        ' Text that already contains a blank is left alone, so only a single run-together word is
        ' split.
        If j Then Exit Sub
        ss = LCase(idt)

        lng = 1
        ' The month lists are searched in turn: MonthName, then MonthNameUS, then eight
        ' MonthNameInternational variants. The first month whose name occurs anywhere in ss wins,
        ' leaving j at its position and datelen at its length; if a list yields no match, lng ends
        ' at 13 and the next list is tried.
        Do
            j = InStr(ss, MonthName(lng, 0))
            If j Then
                datelen = Len(MonthName(lng, 0))
                Exit Do
            End If
            lng = lng + 1
        Loop While lng <= 12

        If lng <= 12 Then GoTo SplitAtMonth

        'Do American format da mn
        lng = 1

        Do
            j = InStr(ss, MonthNameUS(lng, 0))
            If j Then
                datelen = Len(MonthNameUS(lng, 0))
                Exit Do
            End If

            lng = lng + 1
        Loop While lng <= 12

        If lng <= 12 Then GoTo SplitAtMonth
        For lng = 1 To 12
            For xi = 1 To 8
                j = InStr(ss, MonthNameInternational(lng, 0, xi))
                If j Then
                    datelen = Len(MonthNameInternational(lng, 0, xi))
                    Exit For
                End If
            Next xi
            ' xi ends at 9 only when no variant matched, so xi <= 8 means the inner loop found
            ' one, and the outer loop stops too.
            If xi <= 8 Then Exit For
        Next lng
        If lng <= 12 Then GoTo SplitAtMonth

        ' Without a month name, the modifier slices of mdfr are searched, each from its last entry
        ' down, in the order abt, cir, bef, aft, bet, the slice after dt5, est and cal. The first
        ' match gets a blank on each side, and a loop that finds nothing leaves lng one below its
        ' slice, which the lng >= tests detect.
        For lng = dt1 To 0 Step -1
            j = InStr(ss, mdfr(lng))
            If j Then Exit For

        Next lng

        If lng >= 0 Then
            ' The text before j, the match and the rest are joined with blanks and trimmed, so a
            ' match at the very start leaves the modifier as a separate first word.
            ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
            ss = Trim(ss)
            FoundSomething = True
        Else
            For lng = dt2 To dt1 + 1 Step -1
                j = InStr(ss, mdfr(lng))
                If j Then Exit For
            Next lng
            If lng >= dt1 + 1 Then
                ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                ss = Trim(ss)
                FoundSomething = True
            Else
                For lng = dt3 To dt2 + 1 Step -1
                    j = InStr(ss, mdfr(lng))
                    If j Then Exit For
                Next lng

                If lng >= dt2 + 1 Then
                    ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                    ss = Trim(ss)
                    FoundSomething = True
                Else
                    For lng = dt4 To dt3 + 1 Step -1
                        j = InStr(ss, mdfr(lng))
                        If j Then Exit For
                    Next lng

                    If lng >= dt3 + 1 Then
                        ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                        ss = Trim(ss)
                        FoundSomething = True
                    Else
                        For lng = dt5 To dt4 + 1 Step -1
                            j = InStr(ss, mdfr(lng))
                            If j Then Exit For
                        Next lng

                        If lng >= dt4 + 1 Then
                            ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                            ss = Trim(ss)
                            FoundSomething = True
                        Else
                            For lng = dt6 To dt5 + 1 Step -1
                                j = InStr(ss, mdfr(lng))
                                If j Then Exit For
                            Next lng

                            If lng >= dt5 + 1 Then
                                ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                                ss = Trim(ss)
                                FoundSomething = True
                            Else
                                For lng = dt8 To dt7 + 1 Step -1
                                    j = InStr(ss, mdfr(lng))
                                    If j Then Exit For
                                Next lng

                                If lng >= dt7 + 1 Then
                                    ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                                    ss = Trim(ss)
                                    FoundSomething = True
                                Else
                                    For lng = dt9 To dt8 + 1 Step -1
                                        j = InStr(ss, mdfr(lng))
                                        If j Then Exit For
                                    Next lng
                                    If lng >= dt8 + 1 Then
                                        ss = Left(ss, j - 1) & " " & Mid(ss, j, Len(mdfr(lng))) & " " & Mid(ss, j + Len(mdfr(lng)))
                                        ss = Trim(ss)
                                        FoundSomething = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        GoTo CheckFound

' Reached with j and datelen from the month search. If the month name is not at the very end, the
' character after it must be a digit (codes 48 to 57); otherwise the routine returns without
' marking anything, and ParseDate continues with the unsplit text.
SplitAtMonth:
        'Has a date like "14jan1910"
        If j + datelen - 1 <> Len(ss) Then
            c = Mid(ss, j + datelen, 1)
            'split only when a digit follows the month, as in "jan1910"
            If Asc(c) < 48 Or Asc(c) > 57 Then Exit Sub
        End If
        ' '14jan1910' with a three-letter match at j = 3 gives Left(ss, 2) = '14', the name, and
        ' Mid(ss, 6) = '1910', joined as '14 jan 1910'.
        ss = Left(ss, j - 1) & " " & Mid(ss, j, datelen) & " " & Mid(ss, j + datelen)
        ss = Trim(ss)
        FoundSomething = True

CheckFound:
        ' The restart parses this replacement idt, which is lower case and keeps any angle
        ' brackets. DoneSomething blocks a second split in the same ParseDate call, and SquishDate
        ' triggers the restart.
        If FoundSomething Then
            idt = ss
            DoneSomething = True
            SquishDate = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Caps every X value over 6000 at 9999, so later size tests still treat it as a year and the
    ''' output check rejects it; values from 5000 to 6000, used for leading-zero years, pass
    ''' through.
    ''' </summary>
    Private Sub XMax()
        If X1 > 6000 Then X1 = 9999
        If x2 > 6000 Then x2 = 9999
        If X3 > 6000 Then X3 = 9999
        If X4 > 6000 Then X4 = 9999
        If X5 > 6000 Then X5 = 9999
        If X6 > 6000 Then X6 = 9999
    End Sub

    ''' <summary>
    ''' A Val error is caught and turned into 0; Resume to the next label clears the error state
    ''' before the assignment, so the caller sees no exception.
    ''' </summary>
    Public Function dVal(ByVal s As String) As Double
        On Error GoTo dvalbad
        dVal = Val(s)
        Exit Function
dvalbad:
        Resume dvalbad2
dvalbad2:
        dVal = 0
    End Function

    ''' <summary>
    ''' Same pattern for Long: Val returns a Double, and a value beyond the Long range, such as a
    ''' twenty-digit number, fails the conversion and yields 0 instead of raising.
    ''' </summary>
    Public Function lVal(ByVal s As String) As Long
        On Error GoTo lvalbad
        lVal = Val(s)
        Exit Function
lvalbad:
        Resume lvalbad2
lvalbad2:
        lVal = 0
    End Function

    ''' <summary>
    ''' Each of these reads Now separately and returns one part of the current local date.
    ''' </summary>
    Public Function SysDay() As Integer
        SysDay = Now.Day
    End Function

    Public Function SysMonth() As Integer
        SysMonth = Now.Month
    End Function

    Public Function SysYear() As Integer
        SysYear = Now.Year
    End Function


End Module
