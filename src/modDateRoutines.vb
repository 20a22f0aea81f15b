' Shared date settings, localized qualifier words and date-text helpers used around
' modParseDate.ParseDate and FormatDate. InitPublics loads tblMessage into gtblMessage, keyed by
' ID, then fills the ordinal, abbreviation and qualifier globals and resets the date options.
' OnDate sets two globals for one ParseDate call, then reads the coded result by position to build
' a phrase, a preposition or a range sentence. D4d, d4 and d2 pad and trim year, month and day
' numbers, and DisplayDate wraps FormatDate. FromDateFlag_, FromDate_, ToDate_ and Gender_ carry
' state between callers and OnDate.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Partial Module modDateRoutines
   ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
   ' Common date handling
   ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

   Public UseSubmitted_ As Integer
   Public MonthName_ As Integer
   Public MonthCaps_ As Integer
   Public DateFormat_ As Integer
   Public DateSep_ As Integer
   Public TwoDigitDate_ As Integer
   ''' <summary>
   ''' Upper year limit for the dual-year form in D4d; InitPublics sets it to 1752.
   ''' </summary>
   Public DblDateCutoff_ As Integer
   ''' <summary>
   ''' D4d writes a dual year such as 1719/20 only when this is 1.
   ''' </summary>
   Public UseDblDates_ As Integer
   ''' <summary>
   ''' When nonzero, OnDate treats the next date as a range, fills FromDate_ and ToDate_, and clears
   ''' this flag so it applies to one call only.
   ''' </summary>
   Public FromDateFlag_ As Integer
   Public FromDate_ As String
   Public ToDate_ As String
   Public UseDatePrep_ As Integer
   ''' <summary>
   ''' OnDate sets this to -1 for its own ParseDate call and then restores the caller's value.
   ''' </summary>
   Public BadDateButDontComplain_ As Integer
   ''' <summary>
   ''' When 0, D4d strips leading zeros from years above 99.
   ''' </summary>
   Public FourDigitYear_ As Integer
   ''' <summary>
   ''' When nonzero, D4d never writes the dual-year form.
   ''' </summary>
   Public BCFlag_ As Integer
   Public CheckDateFormat_ As Integer
   ''' <summary>
   ''' OnDate passes this to Conditional for kind "c" dates and then resets it to 0.
   ''' </summary>
   Public Gender_ As Integer
   Public TranslatedReport_ As Integer
   Public UseUnderlines_ As Integer
   Public EnglishDates_ As Integer
   Public USDatesFirst_ As Integer
   Public EnglishDateGEDCOM_ As Integer
   Public DateInput_ As Integer
   Public BadDateFlag_ As Integer
   Public BadDateActive_ As Integer
   Public BadDateStr_ As String
   Public Welvavel_ As Boolean
   Public mc As Integer
   Public dt1 As Integer
   Public dt2 As Integer
   Public dt3 As Integer
   Public dt4 As Integer
   Public dt5 As Integer
   Public dt6 As Integer
   Public dt7 As Integer
   Public dt8 As Integer
   Public dt9 As Integer
   Public dt10 As Integer
   Public dt11 As Integer
   Public dt12 As Integer
   Public dt13 As Integer
   Public dt14 As Integer
   Public dt15 As Integer
   Public dt16 As Integer
   Public dt17 As Integer
   Public BCBefore_ As Integer
   Public dTmp_ As Integer
   Public IDM_ As Integer
   Public CurrentLanguage_ As String
   Public ReportLanguage_ As String
   Private i As Integer
   Private j As Integer
   Private Z As Integer
   Private dt As String
   Private s8 As String
   Private a As String
   Private X1 As Single
   Private x2 As Single
   Private X3 As Single
   Private X4 As Single
   Private X5 As Single
   Private X6 As Single
   Private xt As Single
   Private dday As Long
   Private dday2 As Long
   Private dmonth As Long
   Private dmonth2 As Long
   Private dyear As Long
   Private dyear2 As Long
   Public QUOTE As String
   Public Const MAXMISCABRV As Integer = 5
   Public StateAbrv_ As String
   Public ForceInit_ As Integer
   Public LDSDateNum_ As Integer
   Public tAbout_ As String
   Public tCirca_ As String
   Public tBefore_ As String
   Public tAfter_ As String
   Public tBetween_ As String
   Public tBC_ As String
   Public tAD_ As String
   Public tCal_ As String
   Public tCheckDateFormat_ As Integer
   Public CheckDateLevel_ As Integer
   Public DateInitDone_ As Integer
   Public DayPeriod_ As Integer
   Public MonthLen_ As Integer
   Public ForeignLanguage_ As String
   Public LanguageListCnt_ As Integer
   Public LanguageUseLongestMsg_ As Integer
   Public LanguageUseFirstLetter_ As Integer
   Public BadDateToNoteStr_ As String
   Public Const YES As Integer = 1
   Public Const NO As Integer = 0
   Public Const sNULL As String = ""
   Public Const Blank As String = " "
   Public Const sError As String = "Error"
   Public Const sWarning As String = "Warning"
   Public Const sMessage As String = "Message"
   Public Const vbMemoLen As Integer = 990000
   Public Const vbSpace As String = " "
   Public Const LIVING As Integer = 0
   Public Const Dead As Integer = 1
   Public Const MALE As Integer = 0
   Public Const FEMALE As Integer = 1
   Public Const UNKNOWN As Integer = 2
   Public Const FORMAT_MMMDDYYYY As Integer = 0
   Public Const FORMAT_DDMMMYYYY As Integer = 1
   Public Const FORMAT_MDY As Integer = 2
   Public Const FORMAT_DMY As Integer = 3
   Public Const FORMAT_YYYYMMMDD As Integer = 4
   Public Const FORMAT_YYYYMD As Integer = 5
   Public Const INPUT_MDY As Integer = 0
   Public Const INPUT_DMY As Integer = 1
   Public Const INPUT_YMD As Integer = 2
   ' The eight foreign month-name tables of MonthNameInternational, in the order ParseDate tries them.
   Public Enum Languages
      Norwegian = 1
      French = 2
      Dutch = 3
      Spanish = 4
      German = 5
      Danish = 6
      Finnish = 7
      Swedish = 8
   End Enum
   ' Qualifier codes in the first character of a parsed date that MakeSortDate shifts by one day.
   Public Enum DateModifier
      BeforeModifier = 3
      AfterModifier = 4
   End Enum
   ' ParseDate's What argument: -2 only checks the date, 1 returns the coded date.
   Public Enum ParseDateFormatting
      FourDigit = -2
      SimpleFormat = 1
   End Enum
   ' Values of EnglishDates_.
   Public Enum EnglishOutputEnum
      DefaultDisplay = 0
   End Enum
   Public Const MAXLENDates As Integer = 100
   Private Const TIME_ZONE_ID_INVALID As Long = -1
   Private Const TIME_ZONE_ID_STANDARD As Long = 1
   Private Const TIME_ZONE_ID_UNKNOWN As Long = 0
   Private Const TIME_ZONE_ID_DAYLIGHT As Long = 2

   Private Declare Function GetTimeZoneInformation Lib "kernel32" (ByVal lpTimeZoneInformation As TIME_ZONE_INFORMATION) As Long
   Private Declare Function InternetTimeToSystemTime Lib "wininet.dll" (ByRef lpszTime As String, ByRef pst As SYSTEMTIME, ByVal dwReserved As Long) As Long

   ''' <summary>
   ''' NumOrd_ has slots 0 to 21; InitPublics fills 0 to 20 from messages 12350 to 12370.
   ''' </summary>
   Public rptWord_(400) As String
   Public mdfr(215) As String
   Public NumOrd_(21) As String
   Private part(10) As String
   ''' <summary>
   ''' Bounded by MAXMISCABRV, so it has six slots, 0 to 5, all filled by InitPublics.
   ''' </summary>
   Public MiscAbrv_(MAXMISCABRV) As String
   Public LanguageListAry_(19) As String
   Public LanguageNameAry_(19) As String
   Public LanguageFirstLetter_(19) As String
   ''' <summary>
   ''' Filled once by InitPublics and keyed on ID.
   ''' </summary>
   Public gtblMessage As New DataTable

   ''' <summary>
   ''' Must run before the date routines, because it loads the message table, resets every date
   ''' option to its default and clears DateInitDone_.
   ''' </summary>
   Public Sub InitPublics()
      Dim keyColumns() As DataColumn
      ' Reads the native text and three English variants for every message ID, using the shared
      ' connection from MCommon.
      Dim adapter As New OleDbDataAdapter("Select ID,Skip,Native,EnglishUK,EnglishAU,EnglishCA from tblMessage Order by ID", MCommon.gclsDAClooz.Connection)
      adapter.Fill(gtblMessage)
      ' Setting a primary key on ID lets rows be found by key with DataTable.Rows.Find, which
      ' needs a primary key.
      keyColumns = New DataColumn() {gtblMessage.Columns("ID")}
      gtblMessage.PrimaryKey = keyColumns
      ' Matches the Native column name in the query above.
      ForeignLanguage_ = "Native"
      ' One double-quote character.
      QUOTE = """"
      CurrentLanguage_ = GetMsg(3695)
      ReportLanguage_ = CurrentLanguage_
      TranslatedReport_ = 0
      DayPeriod_ = 0
      NumOrd_(0) = GetMsg(12350)
      NumOrd_(1) = GetMsg(12351)
      NumOrd_(2) = GetMsg(12352)
      NumOrd_(3) = GetMsg(12353)
      NumOrd_(4) = GetMsg(12354)
      NumOrd_(5) = GetMsg(12355)
      NumOrd_(6) = GetMsg(12356)
      NumOrd_(7) = GetMsg(12357)
      NumOrd_(8) = GetMsg(12358)
      NumOrd_(9) = GetMsg(12359)
      NumOrd_(10) = GetMsg(12360)
      NumOrd_(11) = GetMsg(12361)
      NumOrd_(12) = GetMsg(12362)
      NumOrd_(13) = GetMsg(12363)
      NumOrd_(14) = GetMsg(12364)
      NumOrd_(15) = GetMsg(12365)
      NumOrd_(16) = GetMsg(12366)
      NumOrd_(17) = GetMsg(12367)
      NumOrd_(18) = GetMsg(12368)
      NumOrd_(19) = GetMsg(12369)
      NumOrd_(20) = GetMsg(12370)
      ' Comma-separated two-letter region codes that other code can search with InStr.
      StateAbrv_ = "AL,AK,AZ,AR,CA,CO,CT,DE,DC,FL,GA,HI,ID,IL,IN,IA,KS,KY,LA,ME,MD,MA,MI,MN,MS,MO,MT,NE,NV,NH,NJ,NM,NY,NC,ND,OH,OK,OR,PA,PR,RI,SC,SD,TN,TX,UT,VT,VA,WA,WV,WI,WY,AB,NS,SK,BC,NB,ON,PQ,YK,UK"
      MiscAbrv_(0) = "USA"
      MiscAbrv_(1) = "USSR"
      MiscAbrv_(2) = "MAN"
      MiscAbrv_(3) = "NFLD"
      MiscAbrv_(4) = "PEI"
      MiscAbrv_(5) = "NWT"
      UseSubmitted_ = -1
      MonthName_ = 0
      MonthCaps_ = 0
      ' The value 1 equals FORMAT_DDMMMYYYY.
      DateFormat_ = 1
      DateSep_ = 1
      TwoDigitDate_ = 0
      DblDateCutoff_ = 1752
      UseDblDates_ = 0
      ' The qualifier words pass through Proper, while the BC word is kept as stored and the AD
      ' word is empty.
      tAbout_ = Proper(GetMsg(867))
      tAfter_ = Proper(GetMsg(1129))
      tBefore_ = Proper(GetMsg(1779))
      tBetween_ = Proper(GetMsg(1814))
      tCal_ = Proper(GetMsg(2082))
      tCirca_ = Proper(GetMsg(2403))
      tBC_ = GetMsg(1666)
      tAD_ = ""
      CheckDateFormat_ = 0
      FourDigitYear_ = 0
      BCBefore_ = 0
      DateInitDone_ = 0
   End Sub

   ''' <summary>
   ''' Gives a two-digit day or month for values 0 to 99, so 7 gives "07" and 42 gives "42";
   ''' anything above 99 becomes "99".
   ''' </summary>
   Public Function d2(ByVal dd As Long) As String
      If dd > 99 Then
         d2 = "99"
      ElseIf dd > 9 Then
         d2 = CStr(dd)
      Else
         d2 = "0" & CStr(dd)
      End If
   End Function

   ''' <summary>
   ''' With Flg 0, the number is padded to four digits only below 100, so 5 gives "0005" and 250
   ''' stays "250". Any other Flg always pads to four digits: 45 gives "0045", above 9999 gives
   ''' "9999", and negatives give "0000".
   ''' </summary>
   Public Function d4(ByVal Flg As Integer, ByVal dd As Long) As String
      If Flg = 0 Then
         d4 = CStr(dd)
         If dd < 100 Then
            d4 = Right("000" & d4, 4)
         End If
      ElseIf dd > 9999 Then
         d4 = "9999"
      ElseIf dd > 999 Then
         d4 = CStr(dd)
      ElseIf dd > 99 Then
         d4 = "0" & CStr(dd)
      ElseIf dd > 9 Then
         d4 = "00" & CStr(dd)
      ElseIf dd >= 0 Then
         d4 = "000" & CStr(dd)
      Else
         d4 = "0000"
      End If
   End Function

   ''' <summary>
   ''' Builds the year text for a date. For January, February or March before the 25th in years 1583
   ''' up to DblDateCutoff_, it writes a dual year. For example dy=1720, dm=2 gives "1719/20" when
   ''' UseDblDates_ is 1 and BCFlag_ is 0. A month of 0 never gets the dual form.
   ''' </summary>
   Private Function D4d(ByVal Flg As Integer, ByVal dy As Long, ByVal dm As Long, ByVal dd As Long) As String
      Dim sYear As String = d4(Flg, dy)
      If dm = 0 Then
      ElseIf dy <= DblDateCutoff_ And UseDblDates_ = 1 And dy > 1582 And BCFlag_ = 0 AndAlso (dm = 3 And dd < 25 Or dm < 3) Then
         ' Four-digit text of dy, so Right takes its last two digits, for example "20" from
         ' "1720".
         sYear = d4(1, dy)
         sYear = d4(1, dy - 1) & "/" & Right(sYear, 2)
      End If
      ' With FourDigitYear_ 0 and dy above 99, leading zeros are removed one at a time, so "0850"
      ' becomes "850". Years up to 99 keep their padding, and an empty result becomes "0".
      Do
         If Len(sYear) = 0 Then
            sYear = "0"
            Exit Do
         End If
         If Not (Left(sYear, 1) = "0" And FourDigitYear_ = 0 And dy > 99) Then
            Exit Do
         End If
         sYear = Mid(sYear, 2)
      Loop
      D4d = sYear
   End Function

   ''' <summary>
   ''' Returns display text with a leading space, built from the coded form that ParseDate gives.
   ''' The first character is the kind, then day at positions 3-4, month at 5-6, year at 7-10, and a
   ''' second day, month and year at 11-12, 13-14 and 15-18.
   ''' </summary>
   Public Function OnDate(ByVal xDate As String, ByVal DateKind As Integer) As String
      Dim sFromDate As String = Nothing, sToDate As String = Nothing, sParsed As String = Nothing
      Dim sDay, sPrep, sMonth As String
      Dim sPrefix As String = " "
      Dim sKind As String
      Dim iSaveComplain, iSaveCheck As Integer
      Dim iMonthCaps As Integer = -1
      ' CheckDateFormat_ and BadDateButDontComplain_ are forced only for this ParseDate call and
      ' restored right after, so the caller's settings survive.
      iSaveComplain = BadDateButDontComplain_
      BadDateButDontComplain_ = -1
      iSaveCheck = CheckDateFormat_
      CheckDateFormat_ = 1
      modParseDate.ParseDate(xDate, sParsed, iMonthCaps, DateKind)
      BadDateButDontComplain_ = iSaveComplain
      CheckDateFormat_ = iSaveCheck
      sKind = Left(sParsed, 1)
      If FromDateFlag_ <> 0 Then
         FromDateFlag_ = 0
         FromDate_ = ""
         ToDate_ = ""
         ' A nonzero tail means a second date is present. Without one, the range branch is
         ' skipped, FromDate_ and ToDate_ stay empty, and normal formatting follows.
         If Right(sParsed, 8) <> "00000000" Then
            Dim sYear As String
            ' Rebuilds the first date as text and parses it again. For example day 15, month 03,
            ' year 1800 becomes "15 " & MonthName(3, 0) & " 1800", which DisplayDate then formats.
            modParseDate.ParseDate(Mid(sParsed, 3, 2) & " " & MonthName(CLng(Val(Mid(sParsed, 5, 2))), 0) & " " & Mid(sParsed, 7, 4), sFromDate, 1, DateKind)
            sFromDate = DisplayDate(sFromDate)
            FromDate_ = sFromDate
            ' Zero parts of the second date are dropped, so a month-and-year or year-only end date
            ' still parses.
            sDay = Mid(sParsed, 11, 2) & " "
            If Val(sDay) = 0 Then
               sDay = ""
            End If
            sMonth = MonthName(CLng(Val(Mid(sParsed, 13, 2))), 0) & " "
            If sMonth = " " Then
               sMonth = ""
            End If
            sYear = Mid(sParsed, 15, 4)
            If Val(sYear) = 0 Then
               sYear = ""
            End If
            modParseDate.ParseDate(sDay & sMonth & sYear, sToDate, 1, DateKind)
            sToDate = DisplayDate(sToDate)
            ToDate_ = sToDate
            ' Kinds "0" to "5" choose range messages 33 to 38 with both dates. Any other kind
            ' falls through to the single-date handling below.
            Select Case sKind
               Case "0"
                  OnDate = " " & GetMsg(33, sFromDate, sToDate)
                  Exit Function
               Case "1"
                  OnDate = " " & GetMsg(34, sFromDate, sToDate)
                  Exit Function
               Case "2"
                  OnDate = " " & GetMsg(35, sFromDate, sToDate)
                  Exit Function
               Case "3"
                  OnDate = " " & GetMsg(36, sFromDate, sToDate)
                  Exit Function
               Case "4"
                  OnDate = " " & GetMsg(37, sFromDate, sToDate)
                  Exit Function
               Case "5"
                  OnDate = " " & GetMsg(38, sFromDate, sToDate)
                  Exit Function
            End Select
         End If
      End If
      ' For a plain date, the preposition depends on which parts are present: the full date uses
      ' 7301, month and year use 5435, year only uses 9679, and month only uses 9680. A
      ' preposition containing "/" means none, so the prefix stays a single space. Day and year
      ' without a month keep the default space.
      If sKind = "0" Then
         If Val(Mid(sParsed, 3, 2)) > 0 And Val(Mid(sParsed, 5, 2)) > 0 And Val(Mid(sParsed, 7, 4)) > 0 Then
            sPrep = GetMsg(7301)
            ' The full-date preposition is also dropped when UseDatePrep_ is 0.
            If InStr(sPrep, "/") > 0 Or UseDatePrep_ = 0 Then
               sPrefix = " "
            Else
               sPrefix = " " & sPrep & " "
            End If
         ElseIf Val(Mid(sParsed, 5, 2)) > 0 And Val(Mid(sParsed, 7, 4)) > 0 Then
            sPrep = GetMsg(5435)
            If InStr(sPrep, "/") <> 0 Then
               sPrefix = " "
            Else
               sPrefix = " " & sPrep & " "
            End If
         ElseIf Val(Mid(sParsed, 7, 4)) > 0 Then
            sPrep = GetMsg(9679)
            If InStr(sPrep, "/") <> 0 Then
               sPrefix = " "
            Else
               sPrefix = " " & sPrep & " "
            End If
         ElseIf Val(Mid(sParsed, 5, 2)) > 0 Then
            sPrep = GetMsg(9680)
            If InStr(sPrep, "/") <> 0 Then
               sPrefix = " "
            Else
               sPrefix = " " & sPrep & " "
            End If
         End If
      ElseIf sKind > "0" And sKind < "6" Then
         ' Qualified kinds match the start of xDate case-insensitively against each qualifier
         ' word, and the first match wins. The matched word is replaced by its display form (867
         ' by 854, 1128 by 1129, 1779 by 1781, 1809 by 1814, 2403 by 2405), and the rest of xDate
         ' is kept. Some forms need a trailing space after the word. When nothing matches,
         ' formatting continues below.
         If UCase(Left(xDate, Len(GetMsg(867)) + 1)) = UCase(GetMsg(867)) & " " Then
            OnDate = " " & GetMsg(854) & Mid(xDate, Len(GetMsg(867)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(854)))) = UCase(GetMsg(854)) Then
            OnDate = " " & GetMsg(854) & Mid(xDate, Len(GetMsg(854)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1128)) + 1)) = UCase(GetMsg(1128)) & " " Then
            OnDate = " " & GetMsg(1129) & Mid(xDate, Len(GetMsg(1128)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1129)))) = UCase(GetMsg(1129)) Then
            OnDate = " " & GetMsg(1129) & Mid(xDate, Len(GetMsg(1129)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1779)) + 1)) = UCase(GetMsg(1779)) & " " Then
            OnDate = " " & GetMsg(1781) & Mid(xDate, Len(GetMsg(1779)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1781)))) = UCase(GetMsg(1781)) Then
            OnDate = " " & GetMsg(1781) & Mid(xDate, Len(GetMsg(1781)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1814)))) = UCase(GetMsg(1814)) Then
            OnDate = " " & GetMsg(1814) & Mid(xDate, Len(GetMsg(1814)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(1809)) + 1)) = UCase(GetMsg(1809)) & " " Then
            OnDate = " " & GetMsg(1814) & Mid(xDate, Len(GetMsg(1809)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(2405)))) = UCase(GetMsg(2405)) Then
            OnDate = " " & GetMsg(2405) & Mid(xDate, Len(GetMsg(2405)) + 1)
            Exit Function
         End If
         If UCase(Left(xDate, Len(GetMsg(2403)) + 1)) = UCase(GetMsg(2403)) & " " Then
            OnDate = " " & GetMsg(2405) & Mid(xDate, Len(GetMsg(2403)) + 1)
            Exit Function
         End If
      Else
         Select Case sKind
            ' Kinds "g" and "h" fall through to the plain formatting below. The other listed kinds
            ' return a fixed message, or an empty string for "a" and "b".
            Case "g", "h"
            Case "?"
               OnDate = " " & GetMsg(7308)
               Exit Function
            Case "a", "b"
               OnDate = ""
               Exit Function
            Case "c"
               OnDate = " " & Conditional(GetMsg(1558), 1, Gender_, 0)
               ' Gender_ applies to one call only.
               Gender_ = 0
               Exit Function
            Case "d"
               OnDate = " " & GetMsg(1564)
               Exit Function
            Case "e"
               OnDate = " " & GetMsg(170)
               Exit Function
            Case "f"
               OnDate = " " & GetMsg(11413)
               Exit Function
         End Select
      End If
      ' If the second character equals its upper case (a capital, digit, space, or an empty
      ' xDate), xDate is kept as written. Otherwise its first word, lower-cased with a trailing
      ' space, is looked up in list 5863 or 5864 depending on MonthName_. A match keeps the
      ' capital, and no match lowers the first letter. For example "March 1800" keeps "March" when
      ' "march " is in the list.
      sParsed = Mid(xDate, 2, 1)
      If sParsed = UCase(sParsed) Then
         OnDate = sPrefix & xDate
      Else
         sParsed = LCase(xDate) & " "
         If InStr(sParsed, " ") <> 0 Then
            sParsed = Left(sParsed, InStr(sParsed, " "))
         End If
         If MonthName_ <> 0 Then
            If InStr(LCase(GetMsg(5863)), sParsed) <> 0 Then
               OnDate = sPrefix & xDate
            Else
               OnDate = sPrefix & LCase(Left(xDate, 1)) & Mid(xDate, 2)
            End If
         ElseIf InStr(LCase(GetMsg(5864)), sParsed) <> 0 Then
            OnDate = sPrefix & xDate
         Else
            OnDate = sPrefix & LCase(Left(xDate, 1)) & Mid(xDate, 2)
         End If
      End If
   End Function

   ''' <summary>
   ''' Turns a field value into trimmed display text through FormatDate. The &amp; "" turns a
   ''' Nothing argument into an empty string before formatting.
   ''' </summary>
   Public Function DisplayDate(ByVal fldDate As Object) As String
      Dim sFormatted As String = Nothing
      Dim lFlag As Long
      Dim sDate As String = CStr(fldDate & "")
      FormatDate(sDate, sFormatted, lFlag)
      DisplayDate = Trim(sFormatted)
   End Function
End Module
