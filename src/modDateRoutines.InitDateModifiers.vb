' Date-handling helpers for the program's date parser and reports. InitDateModifiers fills the
' shared array mdfr with date-qualifier words such as about, before, between, estimated, from and
' to, in consecutive runs, and stores the last index of each run in dt1 to dt14; it also sets
' DateInitDone_, and mdfr holds nothing until it has run. NoPunc normalises each localized message
' before it enters the table, and LowercaseDate reuses the same message numbers to rewrite a
' date's leading qualifier. The remaining routines clean number text, split three date parts into
' day, month and year, or do calendar arithmetic: DayOfYear builds on LastDayOfMonth,
' SortDatePlusSpecifiedDays works on YYYYMMDD sort dates, and FigureDays gives a month and day
' difference.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modDateRoutines
    ''' <summary>
    ''' Entries are written in fixed group order, and each dtN records the highest index used so
    ''' far, so group N spans dt(N-1)+1 through dtN, with group 1 starting at index 0. Reordering,
    ''' inserting or removing an entry moves every later boundary, so any code that maps an index to
    ''' a group depends on this exact layout. Some words appear in more than one group (for example
    ''' "a" in the about and to groups, "noin" and "ung" in about and estimated), so the group a
    ''' caller reports depends on the order in which it searches.
    ''' </summary>
    Public Sub InitDateModifiers()
        Dim c As Integer
        ' The flag is raised before the table is filled, so it is already true while the entries
        ' are still being written.
        DateInitDone_ = True

        ' c always points at the next free slot; each assignment is followed by c = c + 1.
        c = 0

        ' Localized forms go through NoPunc, so a message such as "Abt." is stored without its
        ' trailing punctuation and in lower case, matching the hand-written entries.
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(867)) ' about_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(854)) ' apx_
        c = c + 1
        mdfr(c) = "a"
        c = c + 1
        mdfr(c) = "a."
        c = c + 1
        mdfr(c) = "ab"
        c = c + 1
        mdfr(c) = "ab."
        c = c + 1
        mdfr(c) = "abt"
        c = c + 1
        mdfr(c) = "abt."
        c = c + 1
        mdfr(c) = "about"
        c = c + 1
        mdfr(c) = "around"
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(6375)) ' approx_
        c = c + 1
        mdfr(c) = "o"
        c = c + 1
        mdfr(c) = "omkr"
        c = c + 1
        mdfr(c) = "omstr"
        c = c + 1
        mdfr(c) = "env"
        c = c + 1
        mdfr(c) = "n"
        c = c + 1
        mdfr(c) = "hca"
        c = c + 1
        mdfr(c) = "ung"
        c = c + 1
        mdfr(c) = "xxx" ' About
        c = c + 1
        mdfr(c) = "omstreeks" ' About
        c = c + 1
        mdfr(c) = "omkring" ' About
        c = c + 1
        mdfr(c) = "omstreeks" ' About
        c = c + 1
        mdfr(c) = "xxx" ' About
        c = c + 1
        mdfr(c) = "environ en" ' About
        c = c + 1
        mdfr(c) = "noin" ' About
        c = c + 1
        mdfr(c) = "um" ' About
        c = c + 1
        mdfr(c) = "circa" ' About
        c = c + 1
        mdfr(c) = "omkring" ' About
        c = c + 1
        mdfr(c) = "omkring" ' About
        c = c + 1
        mdfr(c) = "xxx" ' About
        c = c + 1
        mdfr(c) = "hacia" ' About
        c = c + 1
        mdfr(c) = "ungefär" ' About
        c = c + 1
        ' c is one past the last filled slot, so c - 1 is the end of the about group. The 32
        ' entries above occupy indices 0 to 31, which makes dt1 = 31.
        dt1 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(2403)) ' circa_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(2405)) ' cir_
        c = c + 1
        mdfr(c) = "c"
        c = c + 1
        mdfr(c) = "c."
        c = c + 1
        mdfr(c) = "ca"
        c = c + 1
        mdfr(c) = "ca."
        c = c + 1
        mdfr(c) = "cir"
        c = c + 1
        mdfr(c) = "cir."
        c = c + 1
        mdfr(c) = "circa"
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(6334)) ' circa_
        c = c + 1
        ' The circa group adds 10 entries at indices 32 to 41, so dt2 = 41 and the before group
        ' begins at 42.
        dt2 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1779)) ' bef_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1781)) ' Before
        c = c + 1
        mdfr(c) = "b"
        c = c + 1
        mdfr(c) = "b."
        c = c + 1
        mdfr(c) = "be"
        c = c + 1
        mdfr(c) = "be."
        c = c + 1
        mdfr(c) = "bf"
        c = c + 1
        mdfr(c) = "bf."
        c = c + 1
        mdfr(c) = "bef"
        c = c + 1
        mdfr(c) = "bef."
        c = c + 1
        mdfr(c) = "before"
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(6333)) ' before
        c = c + 1
        mdfr(c) = "f"
        c = c + 1
        mdfr(c) = "voor"
        c = c + 1
        mdfr(c) = "av"
        c = c + 1
        mdfr(c) = "e"
        c = c + 1
        mdfr(c) = "ant"
        c = c + 1
        mdfr(c) = "xxx" ' Before
        c = c + 1
        mdfr(c) = "<"
        c = c + 1
        mdfr(c) = "før"
        c = c + 1
        mdfr(c) = "vóór"
        c = c + 1
        mdfr(c) = "xxx" ' Before
        c = c + 1
        mdfr(c) = "avant"
        c = c + 1
        mdfr(c) = "ennen"
        c = c + 1
        mdfr(c) = "vor" ' before
        c = c + 1
        mdfr(c) = "prima" ' before
        c = c + 1
        mdfr(c) = "før"
        c = c + 1
        mdfr(c) = "før"
        c = c + 1
        mdfr(c) = "antes" ' before
        c = c + 1
        mdfr(c) = "antes" ' prior to
        c = c + 1
        mdfr(c) = "före"
        c = c + 1
        dt3 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1128)) ' afr_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1129)) ' Af_
        c = c + 1
        mdfr(c) = "af"
        c = c + 1
        mdfr(c) = "af."
        c = c + 1
        mdfr(c) = "aft"
        c = c + 1
        mdfr(c) = "aft."
        c = c + 1
        mdfr(c) = "after"
        c = c + 1
        mdfr(c) = "eft" ' после
        c = c + 1
        mdfr(c) = "na" ' Na
        c = c + 1
        mdfr(c) = "jälk" ' After
        c = c + 1
        mdfr(c) = "nach" ' After
        c = c + 1
        mdfr(c) = "ett" ' After
        c = c + 1
        mdfr(c) = "etr" ' After
        c = c + 1
        mdfr(c) = "eft" ' after
        c = c + 1
        mdfr(c) = ">"
        c = c + 1
        mdfr(c) = "efter" ' After
        c = c + 1
        mdfr(c) = "na" ' na
        c = c + 1
        mdfr(c) = "xxx" ' HERE
        c = c + 1
        mdfr(c) = "après" ' La_
        c = c + 1
        mdfr(c) = "jälkeen" ' Jälkeen_
        c = c + 1
        mdfr(c) = "nach" ' Nach_
        c = c + 1
        mdfr(c) = "dopo" ' Dopo_
        c = c + 1
        mdfr(c) = "etter" ' Etter.
        c = c + 1
        mdfr(c) = "etter" ' Etter_
        c = c + 1
        mdfr(c) = "depois" ' Depois de
        c = c + 1
        mdfr(c) = "después" ' Después de
        c = c + 1
        mdfr(c) = "efter"
        c = c + 1
        dt4 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1809)) ' btw_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(1814)) ' Between_
        c = c + 1
        mdfr(c) = "bet"
        c = c + 1
        mdfr(c) = "bet."
        c = c + 1
        mdfr(c) = "between"
        c = c + 1
        mdfr(c) = "mel" ' között, MEL
        c = c + 1
        mdfr(c) = "tussen" ' between
        c = c + 1
        mdfr(c) = "ent" ' Between
        c = c + 1
        mdfr(c) = "zwi" ' Zwischen
        c = c + 1
        mdfr(c) = "väl" ' Between
        c = c + 1
        mdfr(c) = "tussen" ' Between
        c = c + 1
        mdfr(c) = "mellem" ' Between
        c = c + 1
        mdfr(c) = "tussen" ' between (Afrikaans)
        c = c + 1
        mdfr(c) = "xxx" ' HERE
        c = c + 1
        mdfr(c) = "entre" ' Entre_
        c = c + 1
        mdfr(c) = "xxx" ' HERE
        c = c + 1
        mdfr(c) = "zwischen" ' Zwischen_
        c = c + 1
        mdfr(c) = "tra" ' Tra_
        c = c + 1
        mdfr(c) = "mellom" ' Mellom_
        c = c + 1
        mdfr(c) = "mellom" ' Mellom_
        c = c + 1
        mdfr(c) = "xxx" ' HERE
        c = c + 1
        mdfr(c) = "entre" ' Entre_
        c = c + 1
        mdfr(c) = "mellan" ' Mellan_
        c = c + 1
        dt5 = c - 1

        mdfr(c) = "bc"
        c = c + 1
        mdfr(c) = "bc."
        c = c + 1
        mdfr(c) = "VC" ' BC
        c = c + 1
        mdfr(c) = "Av JC" ' BC
        c = c + 1
        mdfr(c) = "xxx" ' HERE
        c = c + 1
        mdfr(c) = "v.Chr" ' BC
        c = c + 1
        mdfr(c) = "FK" ' BC
        c = c + 1
        mdfr(c) = "f.Kr." ' BC
        c = c + 1
        mdfr(c) = "A.de C" ' BC
        c = c + 1
        mdfr(c) = "xxx" ' BC
        c = c + 1
        dt6 = c - 1

        mdfr(c) = "ad"
        c = c + 1
        mdfr(c) = "ad." ' AD
        c = c + 1
        dt7 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(4363)) ' est_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(4369)) ' Estimated_
        c = c + 1
        mdfr(c) = "est"
        c = c + 1
        mdfr(c) = "est."
        c = c + 1
        mdfr(c) = "estimated"
        c = c + 1
        mdfr(c) = "say" ' SAY
        c = c + 1
        mdfr(c) = "gesk" ' gesk
        c = c + 1
        mdfr(c) = "ansl" ' anslået
        c = c + 1
        mdfr(c) = "gesch" ' geschätzt
        c = c + 1
        mdfr(c) = "xxx" ' Estimated
        c = c + 1
        mdfr(c) = "noin" ' Estimated
        c = c + 1
        mdfr(c) = "noin" ' Estimated
        c = c + 1
        mdfr(c) = "ung" ' ungefär
        c = c + 1
        mdfr(c) = "st" ' Stimata
        c = c + 1
        mdfr(c) = "ansl" ' Anslått
        c = c + 1
        mdfr(c) = "oversl" ' Overslag
        c = c + 1
        mdfr(c) = "est" ' (Afrikaans)
        c = c + 1
        mdfr(c) = "est" ' estimado
        c = c + 1
        mdfr(c) = "uppsk" ' uppskattat
        c = c + 1
        mdfr(c) = "beraamde" ' Estimated
        c = c + 1
        mdfr(c) = "anslået" ' Estimated
        c = c + 1
        mdfr(c) = "geschat" ' Geschat
        c = c + 1
        mdfr(c) = "xxx" ' Estimated
        c = c + 1
        mdfr(c) = "estimé" ' Estimé_
        c = c + 1
        mdfr(c) = "xxx" ' Estimated
        c = c + 1
        mdfr(c) = "geschätzt" ' Geschätzt_
        c = c + 1
        mdfr(c) = "stimata" ' Stimata_
        c = c + 1
        mdfr(c) = "anslått" ' Anslått
        c = c + 1
        mdfr(c) = "overslag" ' Overslag.
        c = c + 1
        mdfr(c) = "estimado" ' Estimado_
        c = c + 1
        mdfr(c) = "estimada" ' Estimada_
        c = c + 1
        mdfr(c) = "estimado" ' (Estimado?)
        c = c + 1
        mdfr(c) = "uppskattat" ' Estimated
        c = c + 1
        dt8 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(2082)) ' calc_
        c = c + 1
        mdfr(c) = modDateRoutines.NoPunc(GetMsg(2089)) ' Calculated_
        c = c + 1
        mdfr(c) = "cal"
        c = c + 1
        mdfr(c) = "cal."
        c = c + 1
        mdfr(c) = "calculated"
        c = c + 1
        dt9 = c - 1

        mdfr(c) = "ban" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "bann" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "banns" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "gebooie" ' gebooie (Afrikaans)
        c = c + 1
        mdfr(c) = "lyst i kirken" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "ondertrouw" ' Ondertrouw (Flemish)
        c = c + 1
        mdfr(c) = "xxx" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "bans" ' Banns
        c = c + 1
        mdfr(c) = "xxx" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "Aufgebot" ' Aufgebot_
        c = c + 1
        mdfr(c) = "pubblicazioni" ' Pubblicazioni (Italian)
        c = c + 1
        mdfr(c) = "lysning" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "lysing" ' Proclamation of wedding
        c = c + 1
        mdfr(c) = "proclamas de casamento" ' Proclamas de casamento (Portuguese)
        c = c + 1
        mdfr(c) = "amonestaciones" ' Amonestaciones (Spanish)
        c = c + 1
        mdfr(c) = "lysingar" ' Proclamation of wedding
        c = c + 1
        dt10 = c - 1

        mdfr(c) = "lic"
        c = c + 1
        mdfr(c) = "lic."
        c = c + 1
        mdfr(c) = "license"
        c = c + 1
        dt11 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(4823)) ' fm_
        c = c + 1
        mdfr(c) = "from" ' from
        c = c + 1
        mdfr(c) = "fra" ' fra
        c = c + 1
        mdfr(c) = "vanaf"
        c = c + 1
        mdfr(c) = "xxx" ' From
        c = c + 1
        mdfr(c) = "de" ' De
        c = c + 1
        mdfr(c) = "lähde" ' From
        c = c + 1
        mdfr(c) = "von" ' From
        c = c + 1
        mdfr(c) = "dal" ' From
        c = c + 1
        mdfr(c) = "frå" ' From
        c = c + 1
        mdfr(c) = "desde" ' From
        c = c + 1
        mdfr(c) = "från" ' From
        c = c + 1
        dt12 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(10447)) ' to_
        c = c + 1
        mdfr(c) = "to" ' to
        c = c + 1
        mdfr(c) = "til" ' til
        c = c + 1
        mdfr(c) = "tot" ' TOT
        c = c + 1
        mdfr(c) = "jusqu'à" ' to
        c = c + 1
        mdfr(c) = "asti" ' to
        c = c + 1
        mdfr(c) = "bis" ' bis
        c = c + 1
        ' This "a" repeats the one at the start of the about group, so the word falls in both
        ' index ranges.
        mdfr(c) = "a" ' to
        c = c + 1
        mdfr(c) = "till"
        c = c + 1
        mdfr(c) = "xxx" ' to
        c = c + 1
        dt13 = c - 1

        mdfr(c) = modDateRoutines.NoPunc(GetMsg(5746)) ' interval_
        c = c + 1
        ' The final entry is not followed by an increment, so dt14 = c is the index of "int"
        ' itself. mdfr must therefore have room for at least dt14 + 1 elements.
        mdfr(c) = "int" ' interval_
        dt14 = c

    End Sub

    Public Function ParseDateWeird(ByVal idt As String, ByVal stdt As String) As Integer
        '   for dates in "April 18, 1952" format
        ' returns True if success
        ' returns False if failure

        Dim mdid() As String = New String(10) {}


        ParseDateWeird = 0                  ' date does not parse - assume failure

    End Function

    ''' <summary>
    ''' Removes every character whose code is outside 48 to 57, the ASCII digits, and writes the
    ''' result back into s. For example "12-a3" becomes "123". Letters from any alphabet and
    ''' punctuation are removed alike.
    ''' </summary>
    Public Sub StripNonNumbers(ByRef s As String)
        Dim alpha As Integer
        Dim i As Integer
        If VB.Len(s) = 0 Then Exit Sub
        i = 1
        ' i moves forward only when the current character is kept. After a deletion the next
        ' character slides into position i, and the loop length is re-read each pass because s
        ' shrinks.
        Do While i <= VB.Len(s)
            alpha = VB.Asc(VB.Mid(s, i, 1))
            If alpha < 48 Or alpha > 57 Then
                s = VB.Left(s, i - 1) & VB.Mid(s, i + 1)
            Else
                i = i + 1
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Adds the full length of each month before iMM to iDD. For 2000, 3, 1 this gives 31 + 29 + 1
    ''' = 61. When iMM is 1 the loop does not run and the result is just iDD. None of the inputs are
    ''' range-checked.
    ''' </summary>
    Public Function DayOfYear(ByVal iYYYY As Integer, ByVal iMM As Integer, ByVal iDD As Integer) As Integer
        Dim i As Integer
        Dim tempDDD As Integer

        tempDDD = iDD
        For i = 1 To iMM - 1
            tempDDD = tempDDD + modDateRoutines.LastDayOfMonth(iYYYY, i)
        Next i

        DayOfYear = tempDDD

    End Function

    ''' <summary>
    ''' Any month other than 2, 4, 6, 9 or 11, including out-of-range values such as 0 or 13, yields
    ''' 31.
    ''' </summary>
    Public Function LastDayOfMonth(ByVal yr As Long, ByVal mth As Long) As Integer
        If mth = 4 Or mth = 6 Or mth = 9 Or mth = 11 Then
            LastDayOfMonth = 30
        Else
            If mth = 2 Then
                ' A year divisible by 4 gets 29 days unless it is exactly 1700, 1800 or 1900.
                ' Other century years, such as 1600 or 2000, get 29. This differs from the 100/400
                ' test used in FigureDays.
                If yr Mod 4 <> 0 Then
                    LastDayOfMonth = 28
                ElseIf yr = 1700 Or yr = 1800 Or yr = 1900 Then
                    LastDayOfMonth = 28
                Else
                    LastDayOfMonth = 29
                End If
            Else
                LastDayOfMonth = 31
            End If
        End If
    End Function

    Public Function GetMonthName(ByVal mth As Long) As String
        If mth = 0 Then
            GetMonthName = ""
        ElseIf TranslatedReport_ Then
            ' Report words for months start at rptWord_ index 233, so month 1 reads 233 and month
            ' 12 reads 244.
            GetMonthName = rptWord_(mth + 232) ' first month is stored as 233
        Else
            GetMonthName = MonthName2(mth, 1)
        End If
    End Function

    ''' <summary>
    ''' Turns each upper-case letter O into the digit 0 and leaves lower-case o alone, so "1O5O"
    ''' becomes "1050". The Mid statement replaces one character at a time, so the length is
    ''' unchanged.
    ''' </summary>
    Public Function OhToZero(ByVal s As String) As String
        Dim t As Integer
        Dim tempS As String
        tempS = s
        For t = 1 To VB.Len(tempS)
            If VB.Mid(tempS, t, 1) = "O" Then
                Mid(tempS, t, 1) = "0"
            End If
        Next t
        OhToZero = tempS
    End Function

    ''' <summary>
    ''' Trims a numeric string. "007.500" becomes "7.5" and "0100" becomes "100", because trailing
    ''' zeros are removed only when a decimal point is present. "0.5" becomes ".5", and "000" or
    ''' "0.0" end up as "".
    ''' </summary>
    Public Function TrimNumber(ByVal ss As String) As String
        Dim i As Integer
        Dim j As String
        If VB.Len(ss) = 0 Then
            TrimNumber = ""
            Exit Function
        End If
        j = ss
        i = 0
        ' Stops on an empty string as well, because Left of "" is "" and never equals "0".
        Do
            If VB.Left(j, 1) <> "0" Then Exit Do
            j = VB.Mid(j, 2)
        Loop
        i = InStr(j, ".")
        If i Then
            Do
                If VB.Right(j, 1) <> "0" Then Exit Do
                j = VB.Left(j, VB.Len(j) - 1)
            Loop
        End If
        ' A point left with no digits after it is dropped, so "12.00" becomes "12".
        If VB.Right(j, 1) = "." Then j = VB.Left(j, VB.Len(j) - 1)
        TrimNumber = j
    End Function

    ''' <summary>
    ''' Each check compares the start of the date case-insensitively with a localized qualifier and,
    ''' on a match, overwrites that prefix with the qualifier's NoPunc form. The Mid statement
    ''' replaces exactly that many characters, so the length of the date never changes. For a
    ''' qualifier whose NoPunc form is "abt", "ABT 1900" becomes "abt 1900". The checks run one
    ''' after another on the already-rewritten text.
    ''' </summary>
    Public Function LowercaseDate(ByVal TheDate As String) As String
        Dim j As String
        j = TheDate
        If UCase(VB.Left(j, Len(modDateRoutines.NoPunc(GetMsg(867))))) = UCase(NoPunc(GetMsg(867))) Then  ' About_ 3-28-00
            Mid(j, 1, VB.Len(modDateRoutines.NoPunc(GetMsg(867)))) = NoPunc(GetMsg(867))
        End If
        If UCase(VB.Left(j, Len(modDateRoutines.NoPunc(GetMsg(2403))))) = UCase(NoPunc(GetMsg(2403))) Then  ' Circa_ 3-22-02
            Mid(j, 1, VB.Len(modDateRoutines.NoPunc(GetMsg(2403)))) = NoPunc(GetMsg(2403))
        End If
        If UCase(VB.Left(j, Len(modDateRoutines.NoPunc(GetMsg(1779))))) = UCase(NoPunc(GetMsg(1779))) Then  ' bef_
            Mid(j, 1, VB.Len(modDateRoutines.NoPunc(GetMsg(1779)))) = NoPunc(GetMsg(1779))
        End If
        If UCase(VB.Left(j, Len(modDateRoutines.NoPunc(GetMsg(1128))))) = UCase(NoPunc(GetMsg(1128))) Then  ' Af_
            Mid(j, 1, VB.Len(modDateRoutines.NoPunc(GetMsg(1128)))) = NoPunc(GetMsg(1128))
        End If
        If UCase(VB.Left(j, Len(modDateRoutines.NoPunc(GetMsg(1809))))) = UCase(NoPunc(GetMsg(1809))) Then  ' Btw_
            Mid(j, 1, VB.Len(modDateRoutines.NoPunc(GetMsg(1809)))) = NoPunc(GetMsg(1809))
        End If
        ' Unlike the checks above, this one uses the raw message without NoPunc and needs a space
        ' right after it, so a longer word that merely starts with the same letters is not
        ' rewritten.
        If UCase(VB.Left(j, Len(GetMsg(4823)) + 1)) = UCase(GetMsg(4823)) & " " Then  ' fm_
            Mid(j, 1, VB.Len(GetMsg(4823))) = GetMsg(4823)
        End If
        ' Only the first occurrence of the word surrounded by spaces is rewritten. The replacement
        ' text " word " has the same length as the span it overwrites.
        If InStr(UCase(j), " " & UCase(GetMsg(10447)) & " ") Then  ' to_
            Mid(j, InStr(UCase(j), " " & UCase(GetMsg(10447)) & " "), VB.Len(GetMsg(10447)) + 2) = " " & GetMsg(10447) & " "
        End If
        LowercaseDate = j
    End Function

    ''' <summary>
    ''' Adds lNumDays to a YYYYMMDD sort date, treating every year as 365 days and every month as
    ''' 30. A negative sort date keeps its year negative. For example, 19970115 plus 400 days splits
    ''' into 1 year, 1 month and 5 days, which gives 19980220.
    ''' </summary>
    Public Function SortDatePlusSpecifiedDays(ByVal lSD As Long, ByVal lNumDays As Long) As Long
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Long
        Dim n As Integer
        Dim o As Integer
        Dim lNumDaysabs As Long
        Dim s As String
        Dim neg As Integer

        lNumDaysabs = System.Math.Abs(lNumDays)
        ' A zero sort date stays zero, and adding zero days returns the date unchanged.
        If lSD = 0 Then
            SortDatePlusSpecifiedDays = 0
            Exit Function
        ElseIf lNumDaysabs = 0 Then
            SortDatePlusSpecifiedDays = lSD
            Exit Function
        End If

        If lNumDays < 0 Then
            neg = -1
        Else
            neg = 0
        End If

        ' Assumes that every month has 30 days

        s = VB.Right("00000000" & System.Math.Abs(lSD), 8)
        m = iVal(VB.Left(s, 4))
        j = iVal(VB.Mid(s, 5, 2))
        i = iVal(VB.Mid(s, 7, 2))
        If lSD < 0 Then m = -m

        ' Only counts above 365 are split into whole years, so exactly 365 days becomes 12 months
        ' and 5 days. For example, 19970101 plus 365 days gives 19980106.
        If lNumDaysabs > 365 Then
            If neg Then
                o = -(lNumDaysabs \ 365)
            Else
                o = (lNumDaysabs \ 365)
            End If
            If o Then lNumDaysabs = lNumDaysabs - System.Math.Abs(o) * 365
        End If
        ' n and o start at zero, so when a count is not large enough to split, that unit adds
        ' nothing.
        If lNumDaysabs > 30 Then
            If neg Then
                n = -(lNumDaysabs \ 30)
            Else
                n = (lNumDaysabs \ 30)
            End If
            If n Then lNumDaysabs = lNumDaysabs - System.Math.Abs(n) * 30
        End If
        If neg Then
            k = -lNumDaysabs
        Else
            k = lNumDaysabs
        End If

        i = i + k
        j = j + n
        m = m + o
        ' Brings the day back into 1 to 30, borrowing from or carrying into the month. For
        ' example, 19970310 minus 20 days gives day -10, which becomes day 20 of month 2, or
        ' 19970220. A day of 31 is therefore never produced.
        Do
            If i < 1 Then
                j = j - 1
                i = i + 30
            ElseIf i <= 30 Then
                Exit Do
            Else
                j = j + 1
                i = i - 30
            End If
        Loop
        ' The month is then folded into 1 to 12, moving the year by one for each 12 months.
        While j < 1
            m = m - 1
            j = j + 12
        End While
        While j > 12
            m = m + 1
            j = j - 12
        End While
        ' The digits are rebuilt from absolute values with zero padding, and a minus sign is added
        ' in front for a negative year before converting back to a number.
        s = VB.Right("0000" & System.Math.Abs(m), 4) & VB.Right("00" & System.Math.Abs(j), 2) & VB.Right("00" & System.Math.Abs(i), 2)
        If m < 0 Then
            s = "-" & s
        End If
        SortDatePlusSpecifiedDays = modParseDate.lVal(s)

    End Function

    ''' <summary>
    ''' Trims trailing spaces, then strips trailing ".", ",", ":", ";" and "-" one at a time. For
    ''' example "Abt." becomes "abt" and "ABT.-" becomes "abt". A string with none of these endings
    ''' keeps its original case, so "Abt" stays "Abt". An empty string comes back empty.
    ''' </summary>
    Public Function NoPunc(ByVal s As String) As String
        Dim temps As String
        temps = VB.RTrim(s)
        Do
            If VB.Right(temps, 1) = "." Then
            ElseIf VB.Right(temps, 1) = "," Then
            ElseIf VB.Right(temps, 1) = ":" Then
            ElseIf VB.Right(temps, 1) = ";" Then
            ElseIf VB.Right(temps, 1) = "-" Then
            Else
                Exit Do
            End If
            ' The lower-casing happens only here, so case changes only when at least one character
            ' was stripped. Spaces exposed by stripping are not trimmed again: "Abt. ." becomes
            ' "abt. ".
            temps = LCase(VB.Left(temps, VB.Len(temps) - 1))
        Loop
        NoPunc = temps
    End Function

    ''' <summary>
    ''' Each part's numeric value is tested. A value of 0 is treated as a month name looked up by
    ''' NumOfMMM, and a value above 31 is treated as the year. The branches are tried in order and
    ''' the first match wins. The function returns -1 only when a needed month-name lookup gives 0.
    ''' Otherwise it returns 1, even when no branch assigned anything and the ByRef outputs are left
    ''' as they came in.
    ''' </summary>
    Public Function SetDMY(ByRef TheDay As Long, ByRef TheMonth As Long, ByRef TheYear As Long, ByVal Part1 As String, ByVal Part2 As String, ByVal Part3 As String) As Integer
        Dim small1 As Single
        Dim small2 As Single
        Dim small3 As Single
        Dim tempv As Integer

        small1 = sVal(Part1)
        small2 = sVal(Part2)
        small3 = sVal(Part3)

        ' If the third part is also non-numeric, small3 is 0 and TheDay is set to 0.
        If small1 > 31 And small2 = 0 And small3 < 32 Then
            ' 1997 Dec 31
            TheYear = small1
            tempv = NumOfMMM(Part2)
            If tempv = 0 Then GoTo cantparse
            TheMonth = tempv
            TheDay = small3
        ElseIf small1 > 31 And small2 > 0 And small3 > 0 And small3 < 32 Then
            ' 1997 12 31
            TheYear = small1
            TheMonth = small2
            TheDay = small3
        ElseIf small1 = 0 And small2 > 0 And small3 > 31 Then
            ' '31 Dec 1997', 'Dec 31 1997'
            tempv = NumOfMMM(Part1)
            If tempv = 0 Then GoTo cantparse
            TheMonth = tempv
            TheDay = small2
            TheYear = small3
        ElseIf small1 >= 32 And small2 > 0 And small2 < 32 And small3 = 0 Then
            ' 1997 31 Dec
            tempv = NumOfMMM(Part3)
            If tempv = 0 Then GoTo cantparse
            TheMonth = tempv
            TheDay = small2
            TheYear = small1
        ElseIf small1 > 0 And small2 = 0 And small3 > 0 Then
            tempv = NumOfMMM(Part2)
            If tempv = 0 Then GoTo cantparse
            TheMonth = tempv
            TheDay = small1
            TheYear = small3
        Else
            ' All three parts are numeric and none identifies the year by position. DateInput_ 0
            ' tries month first, so "03 04 1997" gives 4 March. Any other setting tries day first,
            ' giving 3 April. When the preferred order does not fit, the other is tried, so "13 04
            ' 1997" gives 13 April either way.
            If modDateRoutines.DateInput_ = 0 Then
                ' USA
                If small1 > 0 And small1 < 13 And small2 > 0 And small2 < 32 And small3 > 0 Then
                    TheDay = small2
                    TheMonth = small1
                    TheYear = small3
                ElseIf small1 > 0 And small1 < 32 And small2 > 0 And small2 < 13 And small3 > 0 Then
                    TheDay = small1
                    TheMonth = small2
                    TheYear = small3
                End If
            Else
                If small1 > 0 And small1 < 32 And small2 > 0 And small2 < 13 And small3 > 0 Then
                    TheDay = small1
                    TheMonth = small2
                    TheYear = small3
                ElseIf small1 > 0 And small1 < 13 And small2 > 0 And small2 < 32 And small3 > 0 Then
                    TheDay = small2
                    TheMonth = small1
                    TheYear = small3
                End If
            End If
        End If
        SetDMY = 1
        Exit Function
cantparse:
        SetDMY = -1
    End Function

    ''' <summary>
    ''' Computes the month and day difference from (dday, dmonth) to (dday2, dmonth2) and writes the
    ''' result back into dday and dmonth. For example, from 20 Jan to 5 Mar with byear 2000, dday2
    ''' is smaller, so the result is one month and 29 - 20 + 5 = 14 days. dmonth can come out
    ''' negative when dmonth2 is the earlier month.
    ''' </summary>
    Public Sub FigureDays(ByRef dday As Long, ByRef dmonth As Long, ByVal dyear As Long, ByVal dday2 As Long, ByVal dmonth2 As Long, ByVal dyear2 As Long, ByVal byear As Long)
        Dim ledmonth As Integer

        If dday2 >= dday Then
            dmonth = dmonth2 - dmonth
            dday = dday2 - dday
        Else
            ' When the day of the later date is smaller, one month is borrowed. The days are
            ' counted to the end of the month before dmonth2, and January wraps back to December
            ' with 31 days.
            dmonth = dmonth2 - dmonth - 1
            ledmonth = dmonth2 - 1 ' this could be 0
            If ledmonth = 0 Then ledmonth = 12
            If ledmonth = 1 Or ledmonth = 3 Or ledmonth = 5 Or ledmonth = 7 Or ledmonth = 8 Or ledmonth = 10 Or ledmonth = 12 Then
                dday = 31 - dday + dday2
            ElseIf ledmonth = 2 Then
                ' February's length comes from byear using the 100/400 rule, so 2000 gives 29 and
                ' 1900 gives 28.
                If (byear Mod 100 = 0 And byear Mod 400 = 0) Or (byear Mod 100 <> 0 And byear Mod 4 = 0) Then
                    dday = 29 - dday + dday2
                Else
                    dday = 28 - dday + dday2
                End If
            Else
                dday = 30 - dday + dday2
            End If
        End If
    End Sub


End Module
