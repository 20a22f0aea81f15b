''' <summary>
''' A genealogical date kept three ways: as component fields, as PackedDate and as FormatedDate.
''' The packed layout is type, modifier1, "+", yyyymmdd, ".", modifier2, "+", yyyymmdd, "..".
''' For example, 5 Sep 1935 with no modifiers packs to "D.+19350905..+00000000..".
''' </summary>
Public Class RMDate
	Private _month1 As Integer = 0
	Private _day1 As Integer = 0
	Private _year1 As Integer = 0
	Private _day2 As Integer = 0
	Private _month2 As Integer = 0
	Private _year2 As Integer = 0
	Private _datetype As String = ""
	Private _modifier1 As String = ""
	Private _modifier2 As String = ""
	Private _separator As String = ""
	Private _intervalseparator As String = ""
	Private _freetext As String = ""
	''' <summary>
	''' A month number is its index here plus one. TestForMonth compares lowercase prefixes, so
	''' "sep", "sept" and "september" all give 9.
	''' </summary>
	Private months() As String = New String() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
	Private fullMonths() As String = New String() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
	''' <summary>
	''' February allows 29 days in every year, because the year is never checked against it.
	''' </summary>
	Private DaysInMonth() As Integer = New Integer() {31, 29, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
	Private _PackedDate As String = ""
	Private _FormatedDate As String = ""

	Public Property PackedDate() As String
		Get
			Return _PackedDate
		End Get
		Set(ByVal Value As String)
			_PackedDate = Value
		End Set
	End Property

	Public Property FormatedDate() As String
		Get
			Return _FormatedDate
		End Get
		Set(ByVal Value As String)
			_FormatedDate = Value
		End Set
	End Property

	''' <summary>
	''' Only the type is set. PackedDate and FormatedDate stay empty.
	''' </summary>
	Public Sub New()
		' Creates an empty date.
		_datetype = "."

	End Sub

	''' <summary>
	''' With packed True the string is decoded; otherwise it is parsed as display text. In both
	''' cases FormatedDate is rebuilt from the resulting fields.
	''' </summary>
	Public Sub New(ByVal datestr As String, ByVal packed As Boolean)
		' creates a date from a "display" date - one that is a raw date, not a packed
		' one. Need to parse date, not decode.
		If packed Then
			PackedDate = datestr
			dateDecoder()
			FormatedDate = dateStrBuilder()
		Else
			dateParser(datestr)
			dateEncoder()
			FormatedDate = dateStrBuilder()
		End If

	End Sub

	''' <summary>
	''' Neither PackedDate nor FormatedDate is set here.
	''' </summary>
	Public Sub New(ByVal freetext As String)
		' creates a date of "free text" type
		_datetype = "T"
		_freetext = freetext
	End Sub

	''' <summary>
	''' The second date stays 0, so the packed second half is "00000000".
	''' </summary>
	Public Sub New(ByVal datetype As String, ByVal mod1 As String, ByVal mod2 As String, ByVal year1 As Integer, ByVal month1 As Integer, ByVal day1 As Integer)
		_datetype = datetype
		_modifier1 = mod1
		_modifier2 = mod2

		_year1 = year1
		_month1 = month1
		_day1 = day1

		dateEncoder()

		' creates a date type "to encode"
	End Sub

	Public Sub New(ByVal datetype As String, ByVal mod1 As String, ByVal mod2 As String, ByVal year1 As Integer, ByVal month1 As Integer, ByVal day1 As Integer, ByVal year2 As Integer, ByVal month2 As Integer, ByVal day2 As Integer)
		_datetype = datetype
		_modifier1 = mod1
		_modifier2 = mod2

		' Only "-", "O", "R" and "S" set an interval separator. With any other modifier1,
		' dateStrBuilder leaves the second date out.
		If mod1 = "-" Then
			_intervalseparator = " - "
		End If
		If mod1 = "O" Then
			_intervalseparator = " or "
		End If
		If mod1 = "R" Then
			_intervalseparator = " and "
		End If
		If mod1 = "S" Then
			_intervalseparator = " to "
		End If

		_year1 = year1
		_month1 = month1
		_day1 = day1
		_year2 = year2
		_month2 = month2
		_day2 = day2

		dateEncoder()

		' creates a date type "to encode"
	End Sub

	Private Sub dateEncoder()
		' Any out-of-range component exits before PackedDate is written, so PackedDate keeps
		' its previous value.
		Dim dateBuf As New System.Text.StringBuilder

		' takes the various integers and creates the packed date

		If _year1 < 0 Or _year1 > 9999 Then
			Exit Sub
		End If

		If _year2 < 0 Or _year2 > 9999 Then
			Exit Sub
		End If

		If _month1 < 0 Or _month1 > 12 Then
			Exit Sub
		End If

		If _month2 < 0 Or _month2 > 12 Then
			Exit Sub
		End If

		If _month1 > 0 Then
			' A day of 0 means the day is unknown. When the month is 0 the day is forced to 0,
			' so a day never appears without a month.
			If _day1 < 0 Or _day1 > DaysInMonth(_month1 - 1) Then
				Exit Sub
			End If
		Else
			_day1 = 0
		End If

		If _month2 > 0 Then
			If _day2 < 0 Or _day2 > DaysInMonth(_month2 - 1) Then
				Exit Sub
			End If
		Else
			_day2 = 0
		End If

		'a packed date always has a modifier1 and modifier2
		If String.IsNullOrEmpty(_modifier1) Then
			_modifier1 = "."
		End If
		If String.IsNullOrEmpty(_modifier2) Then
			_modifier2 = "."
		End If

		' Only the first character is kept, so each modifier fills exactly one position in the
		' fixed layout.
		_modifier1 = _modifier1.Substring(0, 1)
		_modifier2 = _modifier2.Substring(0, 1)


		' all values seem to be acceptable, so build the packed date

		If _datetype = "." Then
			PackedDate = "."
		ElseIf _datetype = "T" Then
			PackedDate = String.Format("T{0}", _freetext)
		Else
			' Any type other than ".", "T" or "D" leaves PackedDate empty.
			If _datetype = "D" Then
				dateBuf.Append("D")
				dateBuf.Append(_modifier1)
				dateBuf.Append("+")
				dateBuf.Append(String.Format("{0:0000}{1:00}{2:00}", _year1, _month1, _day1))
				dateBuf.Append(".")
				dateBuf.Append(_modifier2)
				dateBuf.Append("+")
				dateBuf.Append(String.Format("{0:0000}{1:00}{2:00}", _year2, _month2, _day2))
				dateBuf.Append("..")
			End If

			PackedDate = dateBuf.ToString
		End If
		Return
	End Sub
	Private Sub ResetDateComponents()
		_month1 = 0
		_day1 = 0
		_year1 = 0
		_day2 = 0
		_month2 = 0
		_year2 = 0
		_datetype = ""
		_modifier1 = ""
		_modifier2 = ""
		_separator = ""
		_intervalseparator = ""
		_freetext = ""
	End Sub



	Private Sub dateDecoder()
		' Resetting first stops fields from an earlier date surviving a "." or "T" packed
		' date, which return early.
		ResetDateComponents()

		Try

			' An empty PackedDate throws here. The error is written to the console and thrown
			' again.
			_datetype = PackedDate.Substring(0, 1)


			If _datetype = "." Then
				Exit Sub
			End If
			If _datetype = "T" Then
				_freetext = Me.PackedDate.Substring(1, Me.PackedDate.Length - 1)
				Exit Sub
			End If

			' These offsets follow the encoder's layout. A string shorter than 22 characters,
			' or one with non-digits in the number fields, throws.
			_modifier1 = PackedDate.Substring(1, 1)
			_modifier2 = PackedDate.Substring(12, 1)

			_year1 = Convert.ToInt32(PackedDate.Substring(3, 4))
			_month1 = Convert.ToInt32(PackedDate.Substring(7, 2))
			_day1 = Convert.ToInt32(PackedDate.Substring(9, 2))
			_year2 = Convert.ToInt32(PackedDate.Substring(14, 4))
			_month2 = Convert.ToInt32(PackedDate.Substring(18, 2))
			_day2 = Convert.ToInt32(PackedDate.Substring(20, 2))

			If _modifier1 = "-" Then
				_intervalseparator = " - "
			End If
			If _modifier1 = "O" Then
				_intervalseparator = " or "
			End If
			If _modifier1 = "R" Then
				_intervalseparator = " and "
			End If
			If _modifier1 = "S" Then
				_intervalseparator = " to "
			End If

		Catch ex As Exception
			System.Console.WriteLine("Error decoding date " & Me.PackedDate)
			Throw ex
		End Try
	End Sub

	'only used by duplicate function to generate summary text
	Public Function GetYear() As String
		' The year is read straight from offsets 3 to 6 of PackedDate. A year of 0, meaning
		' unknown, returns an empty string.
		If _datetype = "D" Then 'only try for simple dates
			Dim year As Integer = Convert.ToInt32(PackedDate.Substring(3, 4))
			If year > 0 Then
				Return year.ToString
				'does not cap for year > 20000; leaves errors in database.


			End If
		End If
		Return String.Empty

	End Function

	Private Function ParseStr(ByVal inStr As String) As String()
		' receives a string input, returns an array of string words (trimmed)
		Dim retArray As String()
		Dim sep() As Char = New Char(1) {}
		' Splits on space and "/", so "9/5/1935" becomes three words.
		sep(0) = ChrW(&H20)
		sep(1) = ChrW(&H2F)

		retArray = inStr.Split(sep)
		Return retArray
	End Function

	Private Function TestForNumber(ByVal inStr As String, ByRef Num As Integer) As Boolean
		' tests an input string to see if it represents an integer.
		' returns boolean, sets Num to actual value if if is an Integer
		Dim words As String = inStr.Trim
		' When parsing fails, TryParse sets Num to 0.
		Return Integer.TryParse(words, Num)
	End Function

	Private Function TestForMonth(ByVal inStr As String) As Integer
		' tests an input string to see if it represents a month 
		' returns Integer; 0 if it is not a month; number if a month

		Dim i As Integer = 1
		For Each sz As String In months
			Dim currMonth As String = sz.ToLower
			If inStr.StartsWith(currMonth) Then
				Return i
			End If
			i += 1
		Next
		Return 0
	End Function

	Private Function TestForModifier(ByVal inStr As String) As String
		' tests an input string to see if it represents a  modifer, modifier 1
		' returns String, empty string of not a modifier, one character if it is a modifier
		If inStr.Equals("before") = True Then
			Return "B"
		ElseIf inStr.Equals("by") = True Then
			Return "Y"
		ElseIf inStr.Equals("to") = True Then
			Return "T"
		ElseIf inStr.Equals("until") = True Then
			Return "U"
		ElseIf inStr.Equals("from") = True Then
			Return "F"
		ElseIf inStr.Equals("since") = True Then
			Return "I"
		ElseIf inStr.Equals("after") = True Then
			Return "A"
		ElseIf inStr.Equals("between") = True Then
			Return "R"
		Else : Return String.Empty
		End If
	End Function

	Private Function TestForModifier2(ByVal inStr As String) As String
		' tests an input string to see if it represents a  modifer, modifier 1
		' returns String, empty string of not a modifier, one character if it is a modifier
		If (inStr.Equals("abt") = True Or inStr.Equals("about") = True) Then
			Return "A"
		ElseIf (inStr.Equals("est") = True Or inStr.Equals("estimated") = True) Then
			Return "E"
		ElseIf (inStr.Equals("calc") = True Or inStr.Equals("calculated") = True) Then
			Return "L"
		ElseIf (inStr.Equals("ca") = True Or inStr.Equals("circa") = True) Then
			Return "C"
		ElseIf (inStr.Equals("say") = True) Then
			Return "S"
		ElseIf (inStr.Equals("cert") = True Or inStr.Equals("certainly") = True) Then
			Return "6"
		ElseIf (inStr.Equals("prob") = True Or inStr.Equals("probably") = True) Then
			Return "5"
		ElseIf (inStr.Equals("poss") = True Or inStr.Equals("possibly") = True) Then
			Return "4"
		ElseIf inStr.Equals("likely") = True Then
			Return "3"
		ElseIf (inStr.Equals("appar") = True Or inStr.Equals("apparently") = True) Then
			Return "2"
		ElseIf (inStr.Equals("prhps") = True Or inStr.Equals("perhaps") = True) Then
			Return "1"
		ElseIf inStr.Equals("maybe") = True Then
			Return "?"
		Else : Return String.Empty
		End If
	End Function

	Private Function TestForSeparator(ByVal words() As String) As Integer
		' tests the words for the presence of an interval operator (or, and, to, -)
		' returns Integer, -1 for none, position of operator if present.
		Dim i As Integer = 0
		' The first separator found wins. Words before it make the first date and words after
		' it the second.
		For Each sz As String In words
			If sz.Equals("-") Then
				Return i
			End If
			If sz.Equals("or") Then
				Return i
			End If
			If sz.Equals("and") Then
				Return i
			End If
			If sz.Equals("to") Then
				Return i
			End If
			i += 1
		Next

		Return -1
	End Function

	Private Function ExtractDate(ByVal words() As String, ByVal start As Integer, ByVal iend As Integer, ByRef day As Integer, ByRef month As Integer, ByRef year As Integer)
		' gather up elements and find which bit '[]' corresponds to. Returns True if
		' successful, False otherwise
		'         5 Sep 1935			[D xxxxx]  returns 5, 9 and 1935 true
		'Sep 1935			[xxxxx ]  returns 0, 9 and 1935 true
		'Sep 5			[xxxxx x]    returns 5, 9 and 0 true
		'Sep 5 1935		[xx xxxx ]      returns 5, 9 and 1935 true
		'1935 Sep 5 1935      [ xxxxx x]      returns false? 
		' what about 'Sep 5 Sep 1935' ?            returns false
		' other caveats: words after January 1, 1735, for instance.

		Dim ddd As Integer
		Dim mmm As Integer
		Dim yyyy As Integer

		Dim result As Integer = 0
		ddd = 0 : mmm = 0 : yyyy = 0

		' test for too many words. There should never be more than 3
		If iend > start + 2 Then
			Return False
		End If

		If start > iend Then
			Return False
		End If

		If TestForNumber(words(start), ddd) = True Then ' starts with number 
			If iend >= start + 1 Then ' at least two words remain
				result = TestForMonth(words(start + 1))
				If result = 0 Then ' second string should contain month (is not)
					' test for "DD-MM-1933"
					If TestForNumber(words(start + 1), result) = True Then ' test for (24 12 1532)
						If iend = start + 2 Then
							If TestForNumber(words(iend), yyyy) = True Then
								day = ddd
								month = result
								year = yyyy
								Return True
							Else
								Return False
							End If
						Else
							Return False    ' third string should contain year
						End If
					Else
						Return False
					End If
				Else                    ' if secvond string is a month, then format is "1 Jan 1951"
					day = ddd
					month = result
					' After a day and a month name, a third word must be the year. With only
					' two words the year is 0.
					If iend = start + 2 Then ' 3 words - third must be number for year
						If TestForNumber(words(iend), yyyy) = True Then
							year = yyyy
							Return True
						Else
							Return False
						End If
					End If
					year = 0
					Return True ' only two words - just date
				End If
			Else
				' A lone number is a year: "1935" gives year 1935, month 0, day 0.
				year = ddd   ' first is always a number, and must be a 
				day = 0       ' year if there are no more or words to parse
				month = 0
				Return True
			End If

		Else
			result = TestForMonth(words(start))
			If result > 0 Then
				' starts with a month - format is "Jan 1951, or January 1, 1935
				If iend >= (start + 1) Then
					' A number directly after a month name is taken as the day.
					If TestForNumber(words(start + 1), ddd) = True Then
						If iend = start + 2 Then    ' year must be third string if date has one
							If TestForNumber(words(iend), yyyy) = True Then
								month = result
								day = ddd
								year = yyyy
								Return True
							Else
								Return False
							End If
						Else
							month = result ' no more strings at all.
							day = ddd
							year = 0
							Return True
						End If
					Else
						Return False
					End If
				Else
					month = result
					day = 0
					year = 0
					Return True
				End If
			End If
		End If

		' A first word that is neither a number nor a month fails, and the caller then stores
		' the text as free text.
		Return False
	End Function

	Private Sub dateParser(ByVal dateStr As String)
		' parses a date string into atomic bits and, if successful, sets internal
		' integers (day, month, year, etc) and sets the packed date (to be parsed with the
		' dateEncoder).
		ResetDateComponents()


		' Blank or whitespace-only input gives an empty date of type ".".
		If String.IsNullOrEmpty(dateStr.Trim) Then
			_datetype = "."
			_freetext = String.Empty
			Return
		End If
		' insert blanks between date separators
		Dim datestring As String = dateStr.ToLower
		' Separators are padded with spaces so they split into words of their own. The loop
		' below then collapses doubled spaces, so splitting makes no empty words from them.
		datestring = datestring.Replace("-", " - ")
		datestring = System.Text.RegularExpressions.Regex.Replace(datestring, "(?<![a-z])and(?![a-z])", " and ")
		datestring = System.Text.RegularExpressions.Regex.Replace(datestring, "(?<![a-z])to(?![a-z])", " to ")
		datestring = System.Text.RegularExpressions.Regex.Replace(datestring, "(?<![a-z])or(?![a-z])", " or ")
		datestring = datestring.Replace(",", " ")
		While datestring.Contains("  ")
			datestring = datestring.Replace("  ", " ")
		End While

		'remove leading and trailing blanks
		datestring = datestring.Trim

		Dim Words() As String
		Words = ParseStr(datestring)

		Dim seppos As Integer = TestForSeparator(Words)
		' A leading "to" is the modifier, not a separator.
		If seppos = 0 Then seppos = -1
		Dim startpos As Integer = 0
		If Not seppos = -1 Then
			_separator = Words(seppos)
			_intervalseparator = " " & _separator & " "
		End If

		_modifier1 = TestForModifier(Words(0))
		' "or" forces "O" whatever the first word is. "between" without "and" drops the
		' modifier, and "from ... to" becomes "S".
		If _separator.Equals("or") Then
			_modifier1 = "O"
		ElseIf _modifier1.Equals("R") And Not _separator.Equals("and") Then
			_modifier1 = String.Empty
			' we might have to deal here with formats like ' between 1954 to 1942, or between 1940 to 1960'
		ElseIf _modifier1.Equals("F") And _separator.Equals("to") Then
			_modifier1 = "S" ' change to standards-conformant "from X to Y" encoding	
		End If

		' Both modifiers are tested on the same first word. If either matches, the date itself
		' starts at the second word.
		_modifier2 = TestForModifier2(Words(0))
		If String.IsNullOrEmpty(TestForModifier(Words(0))) And String.IsNullOrEmpty(_modifier2) Then
			startpos = 0
		Else
			startpos += 1
		End If

		Dim iday As Integer = 0
		Dim imonth As Integer = 0
		Dim iyear As Integer = 0
		Dim iend As Integer
		Dim startpos2 As Integer

		iend = seppos - 1
		If iend < 0 Then
			iend = Words.Length - 1
		End If
		' A single word is first marked as free text. ExtractDate still runs next and may
		' change it to "D".
		If iend = 0 Then
			_freetext = dateStr
			_datetype = "T"
		End If


		' ExtractDate is declared without a return type, so it returns Object and needs CBool.
		If CBool(ExtractDate(Words, startpos, iend, iday, imonth, iyear)) Then
			_day1 = iday
			_month1 = imonth
			_year1 = iyear
			_datetype = "D"
		Else
			_freetext = dateStr
			_datetype = "T"
			Return
		End If

		' When there is no separator, seppos is -1, so there is no second date to extract.
		If seppos >= 0 And seppos < Words.Length Then
			startpos2 = seppos + 1
			iend = Words.Length - 1
		Else
			Return
		End If

		If CBool(ExtractDate(Words, startpos2, iend, iday, imonth, iyear)) Then
			_day2 = iday
			_month2 = imonth
			_year2 = iyear
			_datetype = "D"
		Else
			_freetext = dateStr
			_datetype = "T"
		End If

	End Sub

	''' <summary>
	''' The text is built from the component fields, not from PackedDate. For example, day 5,
	''' month 9, year 1935 and modifier2 "A" give "abt 5 Sep 1935".
	''' </summary>
	Private Function dateStrBuilder() As String
		' takes a packed date and builds a date string. Does not verify that the
		' date is a good date of any sort.
		' If the date is a free text date, then returns free text in date string.
		Dim dateStr As New System.Text.StringBuilder
		Dim dateStr2 As New System.Text.StringBuilder
		Dim finalStr As New System.Text.StringBuilder
		Try
			If _day1 > 0 Then
				dateStr.Append(String.Format("{0} ", _day1))
			End If
			If _month1 > 0 Then
				dateStr.Append(String.Format("{0}", months(_month1 - 1)))
			End If
			' The year gets a leading space only when a day or month comes before it, so a
			' year alone is written as "1935".
			If _year1 > 0 Then
				If dateStr.Length > 0 Then
					dateStr.Append(" ")
				End If
				dateStr.Append(String.Format("{0}", _year1))
			End If
			If Not String.IsNullOrEmpty(_intervalseparator) Then
				If _day2 > 0 Then
					dateStr2.Append(String.Format("{0} ", _day2))
				End If
				If _month2 > 0 Then
					dateStr2.Append(String.Format("{0}", months(_month2 - 1)))
				End If
				If _year2 > 0 Then
					If dateStr2.Length > 0 Then
						dateStr2.Append(" ")
					End If
					dateStr2.Append(String.Format("{0}", _year2))
				End If
			End If

			Dim modifier As String = String.Empty

			If String.IsNullOrEmpty(_modifier1) Then
				_modifier1 = "."
			End If
			Select Case _modifier1.Substring(0, 1)
				Case "B"
					modifier = "before "
				Case "Y"
					modifier = "by "
				Case "T"
					modifier = "to "
				Case "U"
					modifier = "until "
				Case "F"
					modifier = "from "
				Case "I"
					modifier = "since "
				Case "A"
					modifier = "after "
				Case "R"
					modifier = "between "
				' "S" shows the same word as "F". It differs only by carrying " to " as the
				' interval separator.
				Case "S"
					modifier = "from "
				Case Else
					' invalid, do nothing with it
			End Select
			If String.IsNullOrEmpty(_modifier2) Then
				_modifier2 = "."
			End If
			' Both modifiers write to the same variable, so when both are set the modifier2
			' text replaces the modifier1 text.
			Select Case _modifier2.Substring(0, 1)
				Case "A"
					modifier = "abt "
				Case "E"
					modifier = "est "
				Case "L"
					modifier = "calc "
				Case "C"
					modifier = "ca "
				Case "S"
					modifier = "say "
				Case "6"
					modifier = "cert "
				Case "5"
					modifier = "prob "
				Case "4"
					modifier = "poss "
				Case "3"
					modifier = "likely "
				Case "2"
					modifier = "appar "
				Case "1"
					modifier = "prhps "
				Case "?"
					modifier = "maybe "
			End Select

			finalStr.Append(modifier)
			finalStr.Append(dateStr.ToString)
			finalStr.Append(_intervalseparator)
			finalStr.Append(dateStr2.ToString)

		Catch ex As Exception
			System.Console.WriteLine("Error building date string")
			Throw ex
		End Try

		Return finalStr.ToString
	End Function
End Class
