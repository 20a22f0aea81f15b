' Turns a free-text age from a document, plus the document's date, into an estimated birth event
' whose date is a "Bet ... and ..." range. The function first puts spaces between digits and
' letters, splits the text into tokens, and reads them as number-then-unit pairs to build up years
' and months. It then subtracts these from the document date, adjusts for two census document
' types and for rounded ages, and formats the range. The years it finds are also returned to the
' caller through iAgeYr.
Imports System.Data.SqlClient
Imports Devart.Data.SQLite
Imports System.Text
Partial Public Class CSyncExport



#Region "Persons"
#Region "Up"

#Region "Import"
    Public Function StartBirthEventFromAge(ByVal age As String, ByVal iDate As Integer, ByVal etypename As String, ByRef iAgeYr As Integer, ByRef adocument As CBLDoc.Document, Optional ByVal rounded As Boolean = False) As DocumentEvent

        Dim revent As New DocumentEvent
        Dim ages() As String
        Dim ageunits() As String

        revent.EventPersons = New List(Of EventPerson)

        revent.EventTypeName = etypename
        ' The last two digits of iDate go into iDay and are used as the month, and the rest go
        ' into iMonth and are used as the year: 185103 gives iDay 3 and iMonth 1851.
        Dim iDay As Integer = iDate - ((iDate \ 100) * 100)
        Dim iMonth As Integer = (iDate - iDay) \ 100
        Dim iEventDate As Integer
        iAgeYr = 0
        Dim iAgeMonths As Integer = 0
        Dim iAgeUnits As Integer = 0
        Dim biglnch As Boolean = False
        Dim eventmonth As Integer = 0
        Dim eventyear As Integer = 0
        Dim needsunit As Boolean = False

        ' So these checks reject a zero or implausibly large year part, not a month.
        If iMonth = 0 Then Return Nothing 'we need a month
        If iMonth > 2200 Then Return Nothing ' and a sensible date
        If age.Trim = "" Then Return Nothing

        Dim sagestring As New StringBuilder
        Dim bnum As Boolean = False
        Dim bletter As Boolean = False
        ' Puts a space wherever digits and letters meet, so "4y3m" becomes "4 y 3 m"; any other
        ' character is copied as it is and resets both flags.
        For i As Integer = 0 To age.Length - 1
            If Char.IsNumber(age.Chars(i)) Then 'ensure spaces before and after numbers
                bnum = True
                If bletter Then
                    sagestring.Append(" " & age.Substring(i, 1))
                    bletter = False
                Else
                    sagestring.Append(age.Substring(i, 1))
                End If
            Else
                If Char.IsLetter(age.Chars(i)) Then
                    bletter = True
                    If bnum Then
                        sagestring.Append(" " & age.Substring(i, 1))
                        bnum = False
                    Else
                        sagestring.Append(age.Substring(i, 1))
                    End If

                Else
                    sagestring.Append(age.Substring(i, 1))
                    bnum = False
                    bletter = False
                End If
            End If
        Next
        age = sagestring.ToString
        'usually we will have values divided by spaces, commas and semi-colons
        ages = age.Split(New String() {" ", ",", ";", "+", "-", "&"}, StringSplitOptions.RemoveEmptyEntries) 'get a string for each bit

        'age can be im some strange formats like
        '4/12 months (a fraction of a year, counted as months)
        'units can be Y Yr Yrs J M Mo Ms W Wk D Dy T day days

        Dim sAg As String
        Dim iNumerator As Integer
        Dim iDenominator As Integer
        ' A number sets iAgeUnits and needsunit, and the unit word after it moves that value into
        ' years or months. Only the first letter of a unit is checked, so "Mo" and "months" both
        ' count as months, and a unit with no number before it changes nothing.
        For Each sAg In ages 'run through the pieces
            ' A fraction is a share of a year: 4/12 gives 4 months and 1/2 gives 6; a zero
            ' denominator or a part that won't parse leaves the months unchanged.
            If sAg.Contains("/") Then 'look for 4/12 1/2 etc
                ageunits = sAg.Split(New String() {"/"}, StringSplitOptions.None)
                iNumerator = 0
                iDenominator = 1
                If Integer.TryParse(ageunits(0), iNumerator) AndAlso Integer.TryParse(ageunits(1), iDenominator) AndAlso iDenominator <> 0 Then
                    iAgeMonths = (iNumerator * 12) \ iDenominator
                End If
                needsunit = False
            ElseIf sAg.ToUpper.StartsWith("W") Then
                If needsunit And iAgeUnits > 0 Then
                    ' Weeks become whole months by integer division by four, so 10 weeks gives 2
                    ' months.
                    iAgeMonths = iAgeUnits \ 4
                    iAgeUnits = 0
                End If
                needsunit = False
            ElseIf sAg.ToUpper.StartsWith("M") Then
                If needsunit And iAgeUnits > 0 Then
                    iAgeMonths = iAgeUnits
                    iAgeUnits = 0
                End If
                needsunit = False
            ElseIf sAg.ToUpper.StartsWith("Y") Or sAg.ToUpper.StartsWith("J") 'Jahre
                If needsunit And iAgeUnits > 0 Then
                    iAgeYr = iAgeUnits
                    iAgeUnits = 0
                End If
                needsunit = False
            ElseIf sAg.ToUpper.StartsWith("D") Or sAg.ToUpper.StartsWith("T") 'Tage
                ' More than 15 days rounds up by one month; going past 12 months wraps to 1 and
                ' adds a year after the loop.
                If needsunit And iAgeUnits > 15 Then 'should be more than 2 weeks
                    iAgeMonths += 1
                    If iAgeMonths > 12 Then
                        iAgeMonths = 1
                        biglnch = True ' then infer a change in age
                    End If
                    iAgeUnits = 0
                End If
                If needsunit Then iAgeUnits = 0
                needsunit = False
            ElseIf Integer.TryParse(sAg, iAgeUnits) Then
                If needsunit Then
                    revent.ErrorString = "Age contained unrecognized data."
                End If
                needsunit = True
            Else
                ' Linking words such as "and" are removed so they raise no error.
                sAg = sAg.ToUpper.Replace("AND", "")
                If sAg.Trim > "" Then
                    revent.ErrorString = "Age contained unrecognized data." & vbCrLf & "(" & age & ")"
                End If
                needsunit = False
            End If
        Next

        ' A number left without a unit, as in "45", is taken as years.
        If iAgeYr = 0 And iAgeUnits > 0 Then ' just a number - probably means years
            iAgeYr = iAgeUnits
        End If

        If biglnch Then iAgeYr += 1

        If iAgeYr > 0 Or iAgeMonths > 0 Then 'we have something we can use

            ' Example: date 185103 with age "4 y 5 m" gives year 1847 and month 3 - 5 = -2, which
            ' wraps to month 10 of 1846.
            eventyear = iMonth - iAgeYr
            If iDay > 0 Then
                eventmonth = iDay - iAgeMonths 'and eventyear is the year with the month = or less than the admon (assure that it is between 1 and 12)
                Do While eventmonth <= 0
                    eventmonth += 12
                    eventyear -= 1
                Loop
            Else
                eventmonth = 0
            End If

            ' A month part above 12 in iDate is capped here.
            If eventmonth > 12 Then eventmonth = 12

            revent.EventDay = 0
            revent.EventMonth = _months(eventmonth)
            revent.EventYear = eventyear.ToString
            ' For these two census types the year moves forward by one but stays no later than the
            ' document's year; eventyear is moved too, so the lower bound of the range follows.
            If adocument.DocumentTypeID = CBLDoc.DocTypeEnum.dtCAN1851Census Or adocument.DocumentTypeID = CBLDoc.DocTypeEnum.dtCAN1861Census Then ' the 51 Census was taken in the first month of the year
                revent.EventYear += 1
                eventyear += 1
                If revent.EventYear > adocument.Year Then
                    revent.EventYear = adocument.Year 'should never happen, but just in case
                End If
            End If


            ' With no month, the range reaches back one year from the computed year, or two when
            ' both years and months were given. Example: age 40 in 1851 gives "Bet 1810 and 1811".
            ' With rounded set it gives 1806 as the start, because an age of 15 or more that is a
            ' multiple of 5 widens the range by four years.
            If revent.EventMonth = "" Then
                If iAgeMonths > 0 And iAgeYr > 0 Then
                    eventyear = eventyear - 2 'previous year as well as previous month
                Else
                    eventyear = eventyear - 1
                End If
                If rounded = True Then
                    If iAgeYr >= 15 And (iAgeYr \ 5) * 5 = iAgeYr Then
                        eventyear -= 4 'adust for likely approximation
                    End If
                End If
                revent.EventDate = String.Format("Bet {0} and {1}", eventyear.ToString, revent.EventYear)
            Else
                ' The range ends at the computed month and starts one month earlier, wrapping
                ' across the year: month 1 of 1847 gives a lower bound of month 12 of 1846.
                If iAgeMonths > 0 Then
                    eventmonth -= 1
                    If eventmonth = 0 Then
                        eventmonth = 12
                        eventyear -= 1
                    End If
                    If rounded Then
                        If iAgeYr >= 15 And (iAgeYr \ 5) * 5 = iAgeYr Then
                            eventyear -= 4
                        End If
                    End If
                    revent.EventDate = String.Format("Bet {0} {1} and {2} {3}", _months(eventmonth), eventyear.ToString,
                                                     revent.EventMonth, revent.EventYear)
                Else
                    ' With whole years only, both ends use the same month name a year apart, for
                    ' example month 3 from 1846 to 1847.
                    eventyear -= 1
                    If rounded Then
                        If iAgeYr >= 15 And (iAgeYr \ 5) * 5 = iAgeYr Then
                            eventyear -= 4
                        End If
                    End If
                    revent.EventDate = String.Format("Bet {0} {1} and {0} {2}", revent.EventMonth,
                                                 eventyear.ToString, revent.EventYear)
                End If
            End If
        End If
        ' If no years or months were found, the event is returned without a date, carrying any
        ' ErrorString set above.
        Return revent

    End Function

#End Region
#End Region
#End Region

End Class
