' Converts between month names or numbers and text in several languages, builds sortable date keys
' and small display pieces such as padded days, years and a day period. Most functions read
' module-level flags (TranslatedReport_, EnglishDates_, DateFormat_, DayPeriod_, TwoDigitDate_,
' FourDigitYear_, USDatesFirst_), so the same input can give different output depending on those
' settings. Month lookups flow through MonthName and the per-language tables, and NumOfMMM walks
' all of them in a fixed order to turn a typed token into a month number. ConvertToToCaret and
' ConvertCaretToTo are paired, so a range joined by "^^^" can be searched and then shown with the
' range word again.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module modDateRoutines


	''' <summary>
	''' Only the first range word is replaced, and the space on each side of it is removed with it.
	''' For example, "1 jan 1900 to 5 feb 1900" has " to " at position 11, so Left takes 10
	''' characters and Mid starts at 11+2+2=15, giving "1 jan 1900^^^5 feb 1900".
	''' </summary>
	Private Function ConvertToToCaret(ByVal InDate As String) As String
		'Convert date strings from x to y to x toward y to facilitate searches
		Dim TempDate As String
		Dim FoundAt As Integer
		
		TempDate = InDate
		If TranslatedReport_ Then
			FoundAt = InStr(TempDate, " " & LCase(rptWord_(283)) & " ", CompareMethod.Binary) ' TO
			If FoundAt Then
				If FoundAt > 1 Then
					' The skip length is the word length plus 2, covering the space on each side
					' of the word.
					TempDate = Left(TempDate, FoundAt - 1) & "^^^" & Mid(TempDate, FoundAt + Len(rptWord_(283)) + 2)
				Else
					TempDate = "^^^" & Mid(TempDate, FoundAt + Len(rptWord_(283)) + 2)
				End If
			End If
		ElseIf EnglishDates_ Then 
            FoundAt = InStr(TempDate, " to ", CompareMethod.Binary)
            If FoundAt Then
                If FoundAt > 1 Then
                    TempDate = Left(TempDate, FoundAt - 1) & "^^^" & Mid(TempDate, FoundAt + 4)
                Else
                    TempDate = "^^^" & Mid(TempDate, FoundAt + 4)
                End If
            End If
        Else
			FoundAt = InStr(TempDate, " " & LCase(GetMsg(10447)) & " ", CompareMethod.Binary) ' TO
			If FoundAt Then
				If FoundAt > 1 Then
					TempDate = Left(TempDate, FoundAt - 1) & "^^^" & Mid(TempDate, FoundAt + Len(GetMsg(10447)) + 2)
				Else
					TempDate = "^^^" & Mid(TempDate, FoundAt + Len(GetMsg(10447)) + 2)
				End If
			End If
		End If
		
		ConvertToToCaret = TempDate
	End Function
	
	''' <summary>
	''' Reverses ConvertToToCaret for the first "^^^" only, taking the word from rptWord_ on
	''' translated reports and from GetMsg otherwise.
	''' </summary>
	Private Function ConvertCaretToTo(ByVal InDate As String) As String
		'Convert date strings from x^^^y to x to y as needed when displaying date strings
		Dim TempDate As String
		Dim FoundAt As Integer
		
		TempDate = InDate
		FoundAt = InStr(TempDate, "^^^", CompareMethod.Binary)
		If FoundAt Then
			If TranslatedReport_ Then
				If FoundAt > 1 Then
					TempDate = Left(TempDate, FoundAt - 1) & " " & LCase(rptWord_(283)) & " " & Mid(TempDate, FoundAt + 3) ' TO
				Else
					' A marker at the very start has no left part, so no space is placed before
					' the word.
					TempDate = LCase(rptWord_(283)) & " " & Mid(TempDate, FoundAt + 3) 'TO
				End If
			Else
				If FoundAt > 1 Then
					TempDate = Left(TempDate, FoundAt - 1) & " " & LCase(GetMsg(10447)) & " " & Mid(TempDate, FoundAt + 3) ' TO
				Else
					TempDate = LCase(GetMsg(10447)) & " " & Mid(TempDate, FoundAt + 3) 'TO
				End If
			End If
		End If
		ConvertCaretToTo = TempDate
	End Function
	
	
	''' <summary>
	''' Turns a before or after modifier into the key of the neighbouring day, so it sorts just
	''' outside the given date, and any other modifier keeps the date itself.
	''' </summary>
	Public Function MakeSortDate(ByVal Modifier As Integer, ByVal dyear As Long, ByVal dmonth As Long, ByVal dday As Long) As String
		If Modifier = DateModifier.BeforeModifier Then
			If dday > 1 Then
				MakeSortDate = d4(1, dyear) & d2(dmonth) & d2(dday - 1)
			ElseIf dmonth > 1 Then 
				' With day 1 of a month after January, it steps back to the last day of the
				' previous month. For example, before 1 March moves to month 2 and the day that
				' LastDayOfMonth gives for February of that year.
				MakeSortDate = d4(1, dyear) & d2(dmonth - 1) & LastDayOfMonth(dyear, dmonth - 1)
			Else
				' Before 1 January rolls back to 31 December of the prior year.
				MakeSortDate = d4(1, dyear - 1) & "1231"
			End If
		ElseIf Modifier = DateModifier.AfterModifier Then 
			' Compares against the real month length, so on the last day of a month the branch
			' below is taken instead.
			If dday < LastDayOfMonth(dyear, dmonth) Then
				MakeSortDate = d4(1, dyear) & d2(dmonth) & d2(dday + 1)
			ElseIf dmonth < 12 Then 
				MakeSortDate = d4(1, dyear) & d2(dmonth + 1) & "01"
			Else
				' After 31 December rolls forward to 1 January of the next year.
				MakeSortDate = d4(1, dyear + 1) & "0101"
			End If
		Else
			MakeSortDate = d4(1, dyear) & d2(dmonth) & d2(dday)
		End If
	End Function
	
	Public Function DayPeriod() As String
		' The period is added only for day-month-year order (the format that calls this) with DayPeriod_ = 1.
		If DateFormat_ = FORMAT_DDMMMYYYY And DayPeriod_ = 1 Then
			DayPeriod = "."
		Else
			DayPeriod = ""
		End If
	End Function
	
	''' <summary>
	''' Trims the text and, when TwoDigitDate_ is set, keeps its last two characters after a leading
	''' zero is added, so "5" becomes "05" and " 12 " becomes "12".
	''' </summary>
	Public Function OneOrTwoDigit(ByVal s As String) As String
		If TwoDigitDate_ Then
			OneOrTwoDigit = VB.Right("0" & VB.Trim(s), 2)
		Else
			OneOrTwoDigit = VB.Trim(s)
		End If
	End Function
	
	''' <summary>
	''' With FourDigitYear_ set, "99" becomes "0099" because Right keeps the last four characters of
	''' "00099".
	''' </summary>
	Public Function FourDigitYear(ByVal s As String) As String
		If FourDigitYear_ Then
			FourDigitYear = VB.Right("000" & VB.Trim(s), 4)
		Else
			FourDigitYear = VB.Trim(s)
		End If
	End Function
	
	
	''' <summary>
	''' Parses text into the internal form with ParseDate and formats it again with FormatDate, so
	''' the result follows the current display settings.
	''' </summary>
	Public Function FormatNewDate(ByVal txtDate As String, ByVal What As Integer, ByVal DateKind As Integer) As String
		Dim TempDate, sDate As String
		Dim FormattedDate As String
		
		TempDate = txtDate
		Dim svEnglishDates_ As Integer
		svEnglishDates_ = EnglishDates_
		' EnglishDates_ is cleared only for the ParseDate call and restored before FormatDate, so
		' parsing does not use the English path while formatting still does when it is set.
		EnglishDates_ = False
		Call ParseDate(TempDate, sDate, What, DateKind)
		EnglishDates_ = svEnglishDates_
		FormatDate(sDate, FormattedDate, 0)
		FormatNewDate = FormattedDate
	End Function
	
	Public Function Today(ByVal txtDate As String) As String
		'Get today's date as a formatted text string
		
		If DateInput_ = INPUT_MDY Then
			' Parts are joined without zero padding, in month-day-year or day-month-year order
			' according to DateInput_.
			Today = CStr(SysMonth()) & "-" & CStr(SysDay()) & "-" & CStr(SysYear())
		Else
			Today = CStr(SysDay()) & "-" & CStr(SysMonth()) & "-" & CStr(SysYear())
		End If
	End Function
	
	
	Public Function TodayLong() As String
		'Get today's date as a formatted text string
		Dim MonthTxt As String
		
		' The text from GetMsg(5864) is read as twelve 6-character slots; month m starts at
		' (m-1)*6+1, so month 3 takes characters 13 to 18, and trailing padding is trimmed.
		MonthTxt = RTrim(Mid(GetMsg(5864), (SysMonth() - 1) * 6 + 1, 6))
        TodayLong = MonthTxt & " " & CStr(SysDay()) & " " & CStr(SysYear())
    End Function

    ''' <summary>
    ''' Out-of-range months give an empty string, and any n other than 0 gives the long name.
    ''' </summary>
    Public Function MonthNameUS(ByVal m As Long, ByVal n As Integer) As String
        'n = 0 - abbreviation
        'n = 1 - long name

        If m < 1 Or m > 12 Then
            MonthNameUS = ""
        ElseIf n = 0 Then
            MonthNameUS = Mid("janfebmaraprmayjunjulaugsepoctnovdec", (m - 1) * 3 + 1, 3)
        Else
            ' Long names sit in 9-character slots; month 9 starts at 73, and "september" fills its
            ' slot exactly.
            MonthNameUS = RTrim(Mid("january  february march    april    may      june     july     august   septemberoctober  november december ", (m - 1) * 9 + 1, 9))
        End If
    End Function
	''' <summary>
	''' Returns -1 on the first exact match among the eight language tables and 0 if none match. The
	''' tables give lowercase text, so mth must already be lowercase to match, as NumOfMMM supplies.
	''' </summary>
	Public Function IsThisAMonthName(ByVal m As Long, ByVal n As Integer, ByVal mth As String) As Integer
		Dim s As String
		
		s = MonthNameNorwegian(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameFrench(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameDutch(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameSpanish(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameGerman(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameDanish(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameFinnish(m, n)
		If s = mth Then GoTo ItIs
		
		s = MonthNameSwedish(m, n)
		If s = mth Then GoTo ItIs
		
		IsThisAMonthName = 0
		Exit Function
		
ItIs: 
		IsThisAMonthName = -1
	End Function
	
	
	''' <summary>
	''' A Language value outside the eight listed leaves s unassigned, so the result is an empty
	''' string.
	''' </summary>
	Public Function MonthNameInternational(ByVal m As Long, ByVal n As Integer, ByVal Language As Integer) As String
		Dim s As String
		
		If Language = Languages.Norwegian Then
			s = MonthNameNorwegian(m, n)
		ElseIf Language = Languages.French Then 
			s = MonthNameFrench(m, n)
		ElseIf Language = Languages.Dutch Then 
			s = MonthNameDutch(m, n)
		ElseIf Language = Languages.Spanish Then 
			s = MonthNameSpanish(m, n)
		ElseIf Language = Languages.German Then 
			s = MonthNameGerman(m, n)
		ElseIf Language = Languages.Danish Then 
			s = MonthNameDanish(m, n)
		ElseIf Language = Languages.Finnish Then 
			s = MonthNameFinnish(m, n)
		ElseIf Language = Languages.Swedish Then 
			s = MonthNameSwedish(m, n)
		End If
		
		MonthNameInternational = s
	End Function
	
	''' <summary>
	''' Each language table stores abbreviations in 6-character slots and long names in 12-character
	''' slots, trimmed and lowercased on the way out. For example, in the German long table March
	''' starts at (3-1)*12+1=25.
	''' </summary>
	Public Function MonthNameNorwegian(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameNorwegian = ""
		ElseIf n = 0 Then 
			MonthNameNorwegian = LCase(RTrim(Mid("jan   feb   mar   apr   mai   jun   jul   aug   sep   okt   nov   des   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameNorwegian = LCase(RTrim(Mid("januar      februar     mars        april       mai         juni        juli        august      september   oktober     november    desember    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameFrench(ByVal m As Long, ByVal n As Integer) As String
		If m < 1 Or m > 12 Then
			MonthNameFrench = ""
		ElseIf n = 0 Then 
			MonthNameFrench = LCase(RTrim(Mid("Janv  Fév   Mars  Avr   Mai   Juin  Juil  Août  Sept  Oct   Nov   Déc   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameFrench = LCase(RTrim(Mid("Janvier     Février     Mars        Avril       Mai         Juin        Juillet     Août        Septembre   Octobre     Novembre    Décembre    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameDutch(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameDutch = ""
		ElseIf n = 0 Then 
			MonthNameDutch = LCase(RTrim(Mid("Jan   Feb   Mrt   Apr   Mei   Jun   Jul   Aug   Sep   Okt   Nov   Dec   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameDutch = LCase(RTrim(Mid("Januari     Februari    Maart       April       Mei         Juni        Juli        Augustus    September   Oktober     November    December    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameSpanish(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameSpanish = ""
		ElseIf n = 0 Then 
			MonthNameSpanish = LCase(RTrim(Mid("Ene   Feb   Mar   Abr   May   Jun   Jul   Ago   Sep   Oct   Nov   Dic   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameSpanish = LCase(RTrim(Mid("Enero       Febrero     Marzo       Abril       Mayo        Junio       Julio       Agosto      Septiembre  Octubre     Noviembre   Diciembre   ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameGerman(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameGerman = ""
		ElseIf n = 0 Then 
			MonthNameGerman = LCase(RTrim(Mid("Jan   Feb   Mär   Apr   Mai   Jun   Jul   Aug   Sep   Okt   Nov   Dez   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameGerman = LCase(RTrim(Mid("Januar      Februar     März        April       Mai         Juni        Juli        August      September   Oktober     November    Dezember    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameDanish(ByVal m As Long, ByVal n As Integer) As String
		If m < 1 Or m > 12 Then
			MonthNameDanish = ""
		ElseIf n = 0 Then 
			MonthNameDanish = LCase(RTrim(Mid("jan   feb   mar   apr   maj   jun   jul   aug   sep   okt   nov   dec   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameDanish = LCase(RTrim(Mid("Januar      Februar     Marts       April       Maj         Juni        Juli        August      September   Oktober     November    December    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameFinnish(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameFinnish = ""
		ElseIf n = 0 Then 
			MonthNameFinnish = LCase(RTrim(Mid("Tam   Hel   Maa   Huh   Tou   Kes   Hei   Elo   Syy   Lok   Mar   Jou   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameFinnish = LCase(RTrim(Mid("Tammikuu    Helmikuu    Maaliskuu   Huhtikuu    Toukokuu    Kesäkuu     Heinäkuu    Elokuu      Syyskuu     Lokakuu     Marraskuu   Joulukuu    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	Public Function MonthNameSwedish(ByVal m As Long, ByVal n As Integer) As String
		
		If m < 1 Or m > 12 Then
			MonthNameSwedish = ""
		ElseIf n = 0 Then 
			MonthNameSwedish = LCase(RTrim(Mid("jan   feb   mar   apr   maj   jun   jul   aug   sep   okt   nov   dec   ", (m - 1) * 6 + 1, 6)))
		Else
			MonthNameSwedish = LCase(RTrim(Mid("Januari     Februari    Mars        April       Maj         Juni        Juli        Augusti     September   Oktober     November    December    ", (m - 1) * 12 + 1, 12)))
		End If
	End Function
	
	''' <summary>
	''' English dates always use the US tables. Otherwise abbreviations come from the report words
	''' when translating, or from the GetMsg(5864) slots, and long names come from GetMonthName. All
	''' three are lowercased.
	''' </summary>
	Public Function MonthName(ByVal m As Long, ByVal n As Integer) As String
		If EnglishDates_ Then
			MonthName = MonthNameUS(m, n)
		ElseIf m < 1 Or m > 12 Then 
			MonthName = ""
		ElseIf n = 0 Then 
			If TranslatedReport_ Then
				' Month abbreviations are stored in rptWord_ at 354 through 365, so month 1 reads
				' index 354.
				MonthName = LCase(rptWord_(353 + m))
			Else
				MonthName = RTrim(Mid(LCase(GetMsg(5864)), (m - 1) * 6 + 1, 6))
			End If
		Else
			MonthName = LCase(GetMonthName(m))
		End If
	End Function
	
	''' <summary>
	''' Reads the same GetMsg tables as the non-translated path of MonthName, with long names in
	''' 12-character slots of GetMsg(5863), but keeps their case and ignores EnglishDates_ and
	''' TranslatedReport_.
	''' </summary>
	Public Function MonthName2(ByVal m As Long, ByVal n As Integer) As String
		If m < 1 Or m > 12 Then
			MonthName2 = ""
		ElseIf n = 0 Then 
			MonthName2 = RTrim(Mid(GetMsg(5864), (m - 1) * 6 + 1, 6))
		Else
			MonthName2 = RTrim(Mid(GetMsg(5863), (m - 1) * 12 + 1, 12))
		End If
	End Function
	
	''' <summary>
	''' Maps a month token to 1 to 12, with "q" giving 13, by trying exact matches in a fixed order.
	''' On a hit, the token length is kept in MonthLen_, which is not set for "q".
	''' </summary>
	Public Function NumOfMMM(ByVal m As String) As Integer
		Dim i As Long
		Dim s As String
		
		s = LCase(m)
		
		If s = "q" Then
			NumOfMMM = 13
			GoTo ItIs
		End If
		
		' With USDatesFirst_, the US three-letter abbreviations are tried before the current
		' language, so a token found in both tables resolves through the US table.
		If USDatesFirst_ Then
			For i = 1 To 12
				If s = LCase(VB.Left(MonthNameUS(i, 0), 3)) Then Exit For
			Next i
			' A For loop that finds nothing leaves i at 13, so i < 13 means the loop exited on a
			' match.
			If i < 13 Then
				NumOfMMM = i
				MonthLen_ = Len(s)
				GoTo ItIs
			End If
		End If
		
		For i = 1 To 12
			If s = LCase(MonthName(i, 0)) Then Exit For
		Next 
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
		For i = 1 To 12
			If s = LCase(MonthName(i, 1)) Then Exit For
		Next 
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
		For i = 1 To 12
			If s = LCase(VB.Left(MonthNameUS(i, 0), 3)) Then Exit For
		Next i
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
		' Abbreviations from the other languages come after the US ones. For example, "mrt" can
		' only match here, through the Dutch table, giving 3.
		For i = 1 To 12
			If IsThisAMonthName(i, 0, s) Then Exit For
		Next 
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
		For i = 1 To 12
			If s = LCase(MonthNameUS(i, 1)) Then Exit For
		Next i
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
		' Long names in the other languages are tried last, after the US long names.
		For i = 1 To 12
			If IsThisAMonthName(i, 1, s) Then Exit For
		Next 
		If i < 13 Then
			NumOfMMM = i
			MonthLen_ = Len(s)
			GoTo ItIs
		End If
		
ItIs: 
		' Both the found and not-found paths end here, and the number is kept only when
		' CheckPart(m) returns true. Otherwise the result becomes 0.
		If CheckPart(m) Then Exit Function
		NumOfMMM = 0
	End Function
	
End Module
