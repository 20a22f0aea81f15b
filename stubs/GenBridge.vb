' Stand-in for GenBridge (GBFUNC.Dll), the native Windows library through which MGenbridge opens and reads a
' The Master Genealogist project. Own code written from the callers (MGenbridge, cTMGDataAccess); only the
' entry points they call. It is the other part of module MGenbridge, so the names there bind to it; the
' DllImport lines in MGenbridge.vb are built only with GBFUNC_DLL defined (and this file left out).
'
' The project is one text file, the "X_.pjc" that was picked (GbOpen is given "X" and opens "X_.pjc").
' Each line is one record: its kind, then the record's fields exactly as the call returns them, all split
' by "|". Blank lines and lines starting with # are skipped; a record shorter than its kind is filled out
' with empty fields. Fields are numbered from 0 after the kind; * marks those cTMGDataAccess reads, the
' others hold the links this stand-in follows.
'   INDIV|id*|-|sex*|birth date*|death date*|-...-|reference*(19)|remarks*(20)            GbIndiv(id)
'   NAME|parts*|style*|name id|person id|-|-|-|primary Y/N*                               GbName walk
'        parts: Title=..~Prefix=..~GivenName=..~PreSurname=..~Surname=..~Suffix=..; style: the [Part]s shown
'   EVENT|tag type id*|principal 1 id*|event id|-|principal 2 id*|-|-|date*                 GbEvent walk
'   WITNESS|person id*|primary Y/N*|event id                                              GbWitness walk
'   TAGTYPE|tag type id|name*  (e.g. Marriage)                                            GbTagTypeDirect(id)
'   CITATION|cited kind (INDIV, NAME or EVENT)|cited id|source id*                        GbCitation walk
'   SOURCE|source id|repository id|label*|-|title*|document type*|-...-|note*(11)|author*(12)|-|bulk capture*(14)
'                                                                                         GbSource walk
'   REPOSITORY|short name*|name*|place id*|remark*|-|-|-|repository id*                   GbRepository walk
'   PLACE|parts* (Addressee=..~Detail=..~City=..~County=..~State=..~Country=..~Postal=..~Phone=..)|place id
'                                                                                         GbPlacesDirect(id)
' Dates are in the stored form the reader converts, e.g. 1850/03/12, 1890/00/00, Between:1890/00/00-1895/00/00.
' A walk starts with first = 1 and moves on with first = 0: GbName and GbEvent walk the current person's
' names and the events where that person is a principal or a witness; GbWitness walks the current event's
' witnesses; GbCitation the citations of the person, name or event made current last; GbSource the current
' citation's source; GbRepository the current source's repository. Every call returns 0 with the record
' in Dest, or non-zero with Dest empty and the reason in aMessage (1 when a walk is past its last record).
' GbIndiv(0) gives the number of people; GbIndiv(id) returns 1 for a number with no person below the
' highest one and -1 past it or with no project open.
Imports System.IO
Imports System.Linq
Imports System.Text

Partial Module MGenbridge

	' Fields per record kind.
	Private ReadOnly gbWidths As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
		{"INDIV", 21}, {"NAME", 8}, {"EVENT", 8}, {"WITNESS", 3}, {"TAGTYPE", 2},
		{"CITATION", 3}, {"SOURCE", 15}, {"REPOSITORY", 8}, {"PLACE", 2}}

	' The open project's records by kind, in file order; Nothing while no project is open.
	Private gbProject As Dictionary(Of String, List(Of String()))
	Private gbWalks As New Dictionary(Of String, List(Of String()))
	Private gbWalkPos As New Dictionary(Of String, Integer)
	Private gbCurPerson As String()
	Private gbCurEvent As String()
	Private gbCurCitation As String()
	Private gbCurSource As String()
	' Kind and id of the record whose citations GbCitation walks.
	Private gbCitedKind As String
	Private gbCitedID As String

	Public Function GbInit(ByVal datatype As Integer, ByVal buffer_size As Integer, _
			ByVal Dest As StringBuilder, _
			ByVal aMessage As StringBuilder) As Integer
		gbProject = Nothing
		Return 0
	End Function

	Public Function GbOpen(ByVal filename As String, _
		ByVal aMessage As StringBuilder) As Integer
		aMessage.Length = 0
		Dim sPath As String = filename & "_.pjc"
		If Not File.Exists(sPath) Then
			aMessage.Append(sPath & " does not exist.")
			Return 1
		End If
		Dim project As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
		For Each sKind As String In gbWidths.Keys
			project(sKind) = New List(Of String())
		Next
		Dim lines() As String = File.ReadAllLines(sPath)
		For i As Integer = 0 To lines.Length - 1
			If lines(i).Trim = "" OrElse lines(i).StartsWith("#") Then Continue For
			Dim fields() As String = lines(i).Split("|"c)
			If Not gbWidths.ContainsKey(fields(0)) Then
				aMessage.Append(String.Format("{0} line {1}: unknown record kind {2}.", sPath, i + 1, fields(0)))
				Return 2
			End If
			Dim record(Math.Max(gbWidths(fields(0)), fields.Length - 1) - 1) As String
			For f As Integer = 0 To record.Length - 1
				record(f) = If(f + 1 < fields.Length, fields(f + 1), "")
			Next
			project(fields(0)).Add(record)
		Next
		gbProject = project
		gbCurPerson = Nothing
		gbCurEvent = Nothing
		gbCurCitation = Nothing
		gbCurSource = Nothing
		gbCitedKind = Nothing
		gbCitedID = Nothing
		gbWalks.Clear()
		Return 0
	End Function

	Public Function GbIndiv(ByVal RecNo As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dest.Length = 0
		aMessage.Length = 0
		If gbProject Is Nothing Then
			aMessage.Append("No project is open.")
			Return -1
		End If
		Dim people As List(Of String()) = gbProject("INDIV")
		If RecNo = 0 Then
			Dest.Append(people.Count)
			Return 0
		End If
		Dim person() As String = people.FirstOrDefault(Function(p) p(0) = RecNo.ToString)
		If person IsNot Nothing Then
			gbCurPerson = person
			gbCitedKind = "INDIV"
			gbCitedID = person(0)
			Dest.Append(String.Join("|", person))
			Return 0
		End If
		Dim iLast As Integer = 0
		For Each p As String() In people
			Dim iID As Integer
			If Integer.TryParse(p(0), iID) AndAlso iID > iLast Then iLast = iID
		Next
		If RecNo > 0 And RecNo < iLast Then
			aMessage.Append(String.Format("No individual number {0}.", RecNo))
			Return 1
		End If
		aMessage.Append(String.Format("Individual number {0} is past the last one.", RecNo))
		Return -1
	End Function

	Public Function GbName(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim pid As String = If(gbCurPerson Is Nothing, "", gbCurPerson(0))
		Dim r() As String = GbWalk("NAME", first, pid, Function(n) n(3) = pid, Dest, aMessage)
		If r Is Nothing Then Return 1
		gbCitedKind = "NAME"
		gbCitedID = r(2)
		Return 0
	End Function

	Public Function GbEvent(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim pid As String = If(gbCurPerson Is Nothing, "", gbCurPerson(0))
		Dim r() As String = GbWalk("EVENT", first, pid, Function(e) e(1) = pid OrElse e(4) = pid OrElse
			gbProject("WITNESS").Any(Function(w) w(0) = pid AndAlso w(2) = e(2)), Dest, aMessage)
		If r Is Nothing Then Return 1
		gbCurEvent = r
		gbCitedKind = "EVENT"
		gbCitedID = r(2)
		Return 0
	End Function

	Public Function GbWitness(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim eid As String = If(gbCurEvent Is Nothing, "", gbCurEvent(2))
		Return If(GbWalk("WITNESS", first, eid, Function(w) w(2) = eid, Dest, aMessage) Is Nothing, 1, 0)
	End Function

	Public Function GbCitation(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim r() As String = GbWalk("CITATION", first, gbCitedID, Function(c) String.Equals(c(0), gbCitedKind, StringComparison.OrdinalIgnoreCase) AndAlso c(1) = gbCitedID, Dest, aMessage)
		If r Is Nothing Then Return 1
		gbCurCitation = r
		Return 0
	End Function

	Public Function GbSource(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim sid As String = If(gbCurCitation Is Nothing, "", gbCurCitation(2))
		Dim r() As String = GbWalk("SOURCE", first, sid, Function(s) s(0) = sid, Dest, aMessage)
		If r Is Nothing Then Return 1
		gbCurSource = r
		Return 0
	End Function

	Public Function GbRepository(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Dim rid As String = If(gbCurSource Is Nothing, "", gbCurSource(1))
		Return If(GbWalk("REPOSITORY", first, rid, Function(r) r(7) = rid, Dest, aMessage) Is Nothing, 1, 0)
	End Function

	Public Function GbTagTypeDirect(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Return If(GbWalk("TAGTYPE", 1, first.ToString, Function(t) t(0) = first.ToString, Dest, aMessage) Is Nothing, 1, 0)
	End Function

	Public Function GbPlacesDirect(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
		Return If(GbWalk("PLACE", 1, first.ToString, Function(p) p(1) = first.ToString, Dest, aMessage) Is Nothing, 1, 0)
	End Function

	'Closes the project
	Public Function GbClose(ByVal aMessage As StringBuilder) As Integer
		aMessage.Length = 0
		If gbProject Is Nothing Then
			aMessage.Append("No project is open.")
			Return 1
		End If
		gbProject = Nothing
		Return 0
	End Function

	''' <summary>
	''' Steps through the records of one kind that match the record they belong to (key): first = 1
	''' starts at the first of them, first = 0 moves to the next. Puts the record into Dest and
	''' returns it, or returns Nothing (Dest empty, the reason in aMessage) when there is none, no
	''' project is open or the key is empty.
	''' </summary>
	Private Function GbWalk(ByVal kind As String, ByVal first As Integer, ByVal key As String, ByVal match As Func(Of String(), Boolean), _
			ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As String()
		Dest.Length = 0
		aMessage.Length = 0
		If gbProject Is Nothing Then
			aMessage.Append("No project is open.")
			Return Nothing
		End If
		If first <> 0 Then
			gbWalks(kind) = If(String.IsNullOrEmpty(key), New List(Of String()), gbProject(kind).Where(match).ToList())
			gbWalkPos(kind) = 0
		ElseIf gbWalks.ContainsKey(kind) Then
			gbWalkPos(kind) += 1
		End If
		If Not gbWalks.ContainsKey(kind) OrElse gbWalkPos(kind) >= gbWalks(kind).Count Then
			aMessage.Append(String.Format("No {0} record.", kind))
			Return Nothing
		End If
		Dim record() As String = gbWalks(kind)(gbWalkPos(kind))
		Dest.Append(String.Join("|", record))
		Return record
	End Function

End Module
