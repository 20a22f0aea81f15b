Partial Module modDateRoutines

	'
	'   FUNCTION - INITCAPS
	'
	'   FOR EACH WORD OF A STRING BEGINNING WITH A LETTER, CHANGES THE FIRST
	'       CHARACTER TO A CAPITAL LETTER
	'       If ForceInit_, makes all other characters lc first.
	'       IF ALREADY MIXED CASE, ASSUMES PERSON'S NAME WAS IN CORRECT CASE and leaves as is.
	'           Does look for Mc names and handle differently.
	'
	Public Function InitCaps(ByVal ss As String, ByVal DoingLocation As Integer, ByVal FromApply As Integer) As String
		Dim s As String
		Dim sUC As String
		Dim lLen As Integer
		Dim cc As Integer
		Dim i As Integer, sWD As String
		Dim lFirst As Integer
		Dim DelimChars As String

		lLen = Len(ss)
		If lLen = 0 Then
			s = ""
			GoTo ExitPoint
		End If

		'GROUP 3 - conditionally lc the string or not
		s = ss

		' After this lowercasing, the mixed-case check below finds no capitals, so ForceInit_
		' overrides text that was already cased.
		If ForceInit_ Then
			' Is the flag we use to convert the string to lc.
			s = LCase(s)
		End If

		' Check if it is already in mixed case and bail out.
		If FromApply = 0 Then
			'GROUP 2 - Only change case first time
			lFirst = 0
			' Any capital letter returns the caller's original text untouched, on the view that it
			' is already correctly cased.
			For cc = 1 To lLen
				sWD = Mid(s, cc, 1)
				i = Asc(sWD)
				If UpperCaseLetter(i) Then ' is uc, bail.
					InitCaps = ss
					Exit Function
				ElseIf LowerCaseLetter(i) Then
					If lFirst > 0 Then ' is not first lc so bail.
						InitCaps = ss
						Exit Function
					Else
						lFirst = -1
					End If
				End If
			Next
		End If

		'GROUP 4 - a string made only of roman numeral letters is returned in uc
		sUC = UCase(s)
		' The loop runs to the end only when every character is I, V or X, which leaves cc = lLen
		' + 1. "xiv" comes back as "XIV".
		For cc = 1 To lLen
			sWD = Mid(sUC, cc, 1)
			If sWD <> "I" And sWD <> "X" And sWD <> "V" Then Exit For
		Next
		If cc > lLen Then
			InitCaps = sUC
			Exit Function
		End If

		'Find letters at beginning and after delimiters
		sWD = Left(s, 1)
		DelimChars = " .,()[]<>{}!@#$%^&*:;/\-=+*" & QUOTE
		If InStr(DelimChars, sWD) Then
			cc = 1
		Else
			cc = 2
			' The first character is capitalised here, so the word scan starts at 2.
			Mid(s, 1, 1) = UCase(sWD)
		End If

		' cc is changed inside the loop. After a delimiter, the inner scan capitalises the next
		' letter and sets cc so that Next resumes just after it. Any other capital is lowercased.
		' "mary-ann smith" becomes "Mary-Ann Smith", but "o'neil" becomes "O'neil".
		For cc = cc To lLen
			sWD = Mid(s, cc, 1) 'Find first ltr
			If InStr(DelimChars, sWD) Then 'did not find a letter
				cc = cc + 1
				For i = cc To Len(s)
					sWD = Mid(s, i, 1)
					lFirst = Asc(sWD)
					If UpperCaseLetter(lFirst) Then
						i = i + 1
						Exit For
					ElseIf LowerCaseLetter(lFirst) Then
						'Change letter to uc
						sWD = UCase(Chr(lFirst))
						Mid(s, i, 1) = sWD
						i = i + 1
						Exit For
					End If
				Next
				' If no letter follows, i ends at Len(s) + 1 and the outer loop finishes.
				cc = i - 1
			Else
				'decide whether to lc it or not
				i = Asc(sWD)
				If UpperCaseLetter(i) Then
					'Change letter to lc
					sWD = LCase(Chr(i))
					Mid(s, cc, 1) = sWD
				End If
			End If
		Next

		'GROUP 5 special cases
		If (Left(s, 2) = "Mc" And Len(s) > 2) Then
			Mid(s, 3, 1) = UCase(Mid(s, 3, 1))
			If InStr(s, " ") = 0 Then
				'Then last name only. Could probably also Assume there is not tradename here.
				s = Left(s, 3) & LCase(Mid(s, 4))
			End If
		End If

		'GROUP 6 - deal with Roman Numerals
		cc = InStr(s, "I")
		If cc Then
			If Right(s, 2) = "Ii" Then s = Left(s, Len(s) - 1) & "I"
			If Right(s, 3) = "Iii" Then s = Left(s, Len(s) - 2) & "II"
			If Right(s, 2) = "Iv" Then s = Left(s, Len(s) - 1) & "V"
			If Right(s, 2) = "Ix" Then s = Left(s, Len(s) - 1) & "X"

			cc = InStr(s, " Ii ")
			' cc is the leading space, so the letters to change start at cc + 2.
			If cc Then Mid(s, cc + 2, 1) = "I"
			cc = InStr(s, " Iii ")
			If cc Then Mid(s, cc + 2, 2) = "II"
			cc = InStr(s, " Iv ")
			If cc Then Mid(s, cc + 2, 1) = "V"
			cc = InStr(s, " Ix ")
			If cc Then Mid(s, cc + 2, 1) = "X"
		End If

		cc = InStr(s, "V")
		If cc Then
			If Right(s, 2) = "Vi" Then s = Left(s, Len(s) - 1) & "I"
			If Right(s, 3) = "Vii" Then s = Left(s, Len(s) - 2) & "II"
			If Right(s, 4) = "Viii" Then s = Left(s, Len(s) - 3) & "III"

			cc = InStr(s, " Vi ")
			If cc Then Mid(s, cc + 2, 1) = "I"
			cc = InStr(s, " Vii ")
			If cc Then Mid(s, cc + 2, 2) = "II"
			cc = InStr(s, " Viii ")
			If cc Then Mid(s, cc + 2, 3) = "III"
		End If

		cc = InStr(s, "X")
		If cc Then
			If Right(s, 2) = "Xi" Then s = Left(s, Len(s) - 1) & "I"
			If Right(s, 3) = "Xii" Then s = Left(s, Len(s) - 2) & "II"
			If Right(s, 4) = "Xiii" Then s = Left(s, Len(s) - 3) & "III"

			cc = InStr(s, " Xi ")
			If cc Then Mid(s, cc + 2, 1) = "I"
			cc = InStr(s, " Xii ")
			If cc Then Mid(s, cc + 2, 2) = "II"
			cc = InStr(s, " Xiii ")
			If cc Then Mid(s, cc + 2, 3) = "III"
		End If

		' -1 is the integer value of True.
		If DoingLocation = -1 Then InitCapLocation(s)

		InitCaps = s
		Exit Function

' Reached only for empty input, which returns an empty string.
ExitPoint:
		InitCaps = s
		Exit Function

	End Function

	''' <summary>
	''' This works on an uppercased copy, so every letter tests as uppercase. The first loop
	''' therefore finds the first two-letter word, skipping longer letter runs, and jumps to
	''' ExitPoint with cc on its first letter.
	''' </summary>
	Public Sub InitCapLocation(ByRef s As String)
		Dim lLen As Integer
		Dim cc, c0, c3 As Long
		Dim c2 As Integer
		Dim i, j, k As Long
		Dim sws As Integer
		Dim sUC, sWD1, sWDX, sWD As String

		lLen = Len(s)
		If Len(s) = 0 Then Exit Sub
		sUC = UCase(s)

		' handle case where adjacent letters are both uc, or non-ltr, or lc
		For cc = 1 To lLen - 1
			If UpperCaseLetter(Asc(Mid(sUC, cc, 1))) Then 'char is uc
				If UpperCaseLetter(Asc(Mid(sUC, cc + 1, 1))) Then ' second ltr is also uc, a special case
					If cc + 2 <= lLen Then
						If UpperCaseLetter(Asc(Mid(sUC, cc + 2, 1))) Then
							For j = cc + 3 To lLen - 2
								c2 = Asc(Mid(sUC, j, 1))
								If Not (UpperCaseLetter(c2)) Then Exit For
							Next

							' A letter run reaching the last two characters ends the search
							' without a pair.
							If j > lLen - 2 Then Exit For
							cc = j
						Else
							GoTo ExitPoint
						End If
					Else
						GoTo ExitPoint
					End If
				Else
					cc = cc + 1
				End If
			End If
		Next

		' Set the case of the misc abbreviations where they are not part of a longer word.
		For cc = 0 To 5
			' Each abbreviation is written with the spelling stored in MiscAbrv_, and only where
			' no letter touches it on either side.
			sws = Len(MiscAbrv_(cc))
			i = 1
			Do
				j = InStr(Mid(sUC, i), MiscAbrv_(cc))
				If j <= 0 Then Exit Do
				k = -1
				' Converts the match position in the substring into a position in the whole
				' string: i = 5 and j = 3 give 7.
				c3 = i + j - 1
				If j > 1 Then
					c2 = Asc(Mid(sUC, c3 - 1, 1))
					If UpperCaseLetter(c2) Then k = 0
				End If

				If k = -1 Then
					c0 = c3 + sws

					If c0 <= lLen Then
						c2 = Asc(Mid(sUC, c0, 1))
						If UpperCaseLetter(c2) Then k = 0
					End If
					If k = -1 Then Mid(s, c3, sws) = MiscAbrv_(cc)
				End If
				c0 = c3 + sws
				' Stops once two or fewer characters remain after the match.
				If c0 > lLen - 2 Then Exit Do
				i = c0
			Loop
		Next
		Exit Sub
ExitPoint:

		sWD = Mid(sUC, cc, 2)
		If (sWD = "MT" AndAlso cc + 2 <= Len(sUC) AndAlso Mid(sUC, cc + 2, 1) = ".") Then
			Exit Sub 'Not an address abbreviation, just the same as Montana but with a period like a middle initial.
		End If

		' These pairs are also common words, so they count as locations only between commas or the
		' string ends. "Denver, co" qualifies; "co Denver" does not.
		If sWD = "CO" Or sWD = "IN" Or sWD = "OR" Or sWD = "ON" Or sWD = "LA" Then
			If cc > 1 Then
				For i = cc - 1 To 1 Step -1
					sWD1 = Mid(sUC, i, 1)
					If sWD1 <> " " Then
						If sWD1 = "," Then 'Previous word is followed by punctuation.
							Exit For
						Else
							Exit Sub ' not a state or following punctation so must be a word before it, not a locale abbreviation.
						End If
					End If
				Next
			End If
			' look for a ',' or the end of the string after the two letters
			For i = cc + 2 To lLen
				sWDX = Mid(sUC, i, 1)
				If sWDX <> " " Then
					If sWDX = "," Then 'Next character is punctation.
						Exit For
					Else
						Exit Sub 'The next letter is not blank or a punctation. ignore the abbreviation (e.g. "or") - not a state.
					End If
				End If
			Next
		End If

		'GROUP 7 - a double letter combo like 'or' or 'co' could be a state abbreviation.
		j = InStr(StateAbrv_, sWD)
		If j > 0 Then Mid(s, cc, 2) = Mid(StateAbrv_, j, 2)
	End Sub


	''' <summary>
	''' 65-90 is A-Z, and 192-222 are the Latin-1 capitals without 215, the multiplication sign. 138
	''' and 159 are the Windows-1252 capitals for S-caron and Y-diaeresis. The result is True (-1)
	''' or False as an Integer.
	''' </summary>
	Public Function UpperCaseLetter(ByVal k As Integer) As Integer
		Dim b As Integer
		If (k >= 65 And k <= 90) Or _
			k = 138 Or k = 159 Or (k >= 192 And k <= 214) Or (k >= 216 And k <= 222) Then
			b = True
		Else
			b = False
		End If

		' returns TRUE if the ascii code represents an uppercase letter
		UpperCaseLetter = b

	End Function

	''' <summary>
	''' 97-122 is a-z, 154 is the Windows-1252 s-caron, and 224-255 are the Latin-1 lowercase
	''' letters without 247, the division sign.
	''' </summary>
	Public Function LowerCaseLetter(ByVal k As Integer) As Integer
		Dim b As Integer
		If (k >= 97 And k <= 122) Or k = 154 Or (k >= 224 And k <= 246) Or (k >= 248 And k <= 255) Then
			b = True
		Else
			b = False
		End If

		' returns TRUE if the ascii code represents an lowercase letter
		LowerCaseLetter = b

	End Function
	'
	'   FUNCTION - NUMBERSUFFIX
	'
	'   RETURNS A NUMBER, FOLLOWED BY NUMERIC TEXT APPENDED ("1ST", "2ND", ETC.)
	'
	Public Function NumberSuffix(ByVal num As Integer) As String
		Dim i As Integer
		Dim s, ss As String
		Dim Temp(21) As String

		s = CStr(num)
		ss = Right(s, 2)

		i = Val(ss)
		If i > 20 Then
			NumberSuffix = s & NumOrd_(Val(Right(ss, 1)))
		Else
			NumberSuffix = s & NumOrd_(Val(ss))
		End If
		Exit Function
	End Function

	Private Structure SYSTEMTIME
		Dim wYear As Integer
		Dim wMonth As Integer
		Dim wDayOfWeek As Integer
		Dim wDay As Integer
		Dim wHour As Integer
		Dim wMinute As Integer
		Dim wSecond As Integer
		Dim wMilliseconds As Integer
	End Structure

	Private Structure TIME_ZONE_INFORMATION
		Dim Bias As Long
		Dim StandardName() As Integer
		Dim StandardDate As SYSTEMTIME
		Dim StandardBias As Long
		Dim DaylightName() As Integer
		Dim DaylightDate As SYSTEMTIME
		Dim DaylightBias As Long
	End Structure
End Module
