' Writes marriage, alternate-name, source-detail and location rows into the Legacy database
' through the shared OleDb connection conMain, as one part of the partial class cLegacyDataAccess.
' For a marriage, AddMarriageEvent picks the two partners from the event's included primary
' persons and maps them to IDIR values with mtransPersIDtoIDIR. It then calls AddMRRec and updates
' each partner's preferred marriage and the sync export. Lookup helpers run before their matching
' Add functions, so a matching row is reused or the insert is skipped. Each new row's id is read
' with LegacyIdentityGet right after its INSERT. Failures set mbExportError and go to the log;
' some are rethrown, others return 0 or 1.
Option Strict Off
Option Explicit On

Imports Devart.Data.SQLite
Imports LegacyRefInt

Imports ClearShared
Imports ClearShared.MCommon

Partial Public Class cLegacyDataAccess
	Implements IExtDataAccess

#Region "Local variables"

#End Region

	''' <summary>
	''' Points the individual's IDMRParents at mrin. If getIRdetails reports prefMarriedNames &gt; 0
	''' and bForce is False, it leaves the existing preference alone.
	''' </summary>
	Private Sub UpdateIRPrefParents(ByVal mrin As Integer, ByVal idir As Integer, Optional ByVal bForce As Boolean = False)
		Dim dtAdded As DateTime = DateTime.Now
		' The date is packed as a yyyymmdd integer: year*10000 + month*100 + day, so month 3, day
		' 7 adds 307. The time is "HH:mm" with zero padding, so 9:05 gives "09:05".
		Dim DateAdded As Integer = dtAdded.Year * 10000 + dtAdded.Month * 100 + dtAdded.Day
		Dim TimeAdded As String = dtAdded.Hour.ToString("D2") & ":" & dtAdded.Minute.ToString("D2")

		'Update any PrefNames or UserRefs
		Dim surname As String
		Dim givenname As String
		Dim SBD As Integer
		Dim occupation As String = ""
		Dim prefSpouse As Integer = 0

		Dim prefMarriedNames As Integer = 0
		' getIRdetails fills all the ByRef outputs, but this method only tests prefMarriedNames.
		getIRdetails(idir, surname, givenname, SBD, occupation, prefSpouse, prefMarriedNames)
		'If they have specified prefFATHER or prefMOTHER (ie prefMarriedNames > 0) then don't override it
		If prefMarriedNames > 0 And Not bForce Then Exit Sub

		'Only update pref if specified
		Dim SQLString As String = String.Format("UPDATE tblIR SET IDMRParents = {0} WHERE IDIR = {1}", mrin.ToString, idir.ToString)
		' Both ids are integers placed directly into the SQL text, so no parameters are bound.
		Dim oleCommand As New OleDb.OleDbCommand(SQLString, conMain)
		Try
			oleCommand.ExecuteNonQuery()
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Updating Indiv Parents Preference, SQL: {0}", SQLString), ex.Message, eTypeLogMessage.[Error], logfilename)
			' The error is rethrown after logging, so the caller's export stops at this step.
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' ptype is spliced into the column names, so it must be a column prefix. For example, "Wife"
	''' gives IDIRWife, WifeSurname, WifeGivenName and WifeBirthSD. The two names are bound to the
	''' positional ? markers, and OleDb binds by order, so the Surname parameter must stay before
	''' GivenName.
	''' </summary>
	Private Sub UpdateMRRec(ByVal mrin As Integer, ByVal idir As Integer, ByVal ptype As String)

		Dim dtAdded As DateTime = DateTime.Now
		Dim DateAdded As Integer = dtAdded.Year * 10000 + dtAdded.Month * 100 + dtAdded.Day
		Dim TimeAdded As String = dtAdded.Hour.ToString("D2") & ":" & dtAdded.Minute.ToString("D2")

		'Get details of the individual {Husband/Wife}
		Dim surname As String
		Dim givenname As String
		Dim SBD As Integer
		Dim occupation As String = ""
		Dim prefSpouse As Integer = 0
		Dim prefMarriedNames As Integer = 0
		getIRdetails(idir, surname, givenname, SBD, occupation, prefSpouse, prefMarriedNames)

		'Update MR surname/givenname fields 
		Dim sql As String = String.Format("UPDATE tblMR SET IDIR{0} = {1}, {0}Surname = ?, {0}GivenName = ?, {0}BirthSD = {4} WHERE IDMR = {5}", ptype, idir.ToString, surname, givenname, SBD.ToString, mrin.ToString)
		Dim oleCommand As New OleDb.OleDbCommand(sql, conMain)
		' A Nothing name is stored as an empty string rather than NULL.
		oleCommand.Parameters.AddWithValue("@Surname", If(surname, ""))
		oleCommand.Parameters.AddWithValue("@GivenName", If(givenname, ""))
		Try
			oleCommand.ExecuteNonQuery()
			OutputToLog(String.Format("Marriage record updated for MRIN {0}  ({1}/{2}).", mrin, ptype, idir), "", eTypeLogMessage.Information, logfilename)
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Updating Indiv Vital event, SQL: {0}", sql), ex.Message, eTypeLogMessage.[Error], logfilename)
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Reads the husband and wife ids and names of marriage mrin. It returns True when at least one
	''' partner has an IDIR above 0. A partner with IDIR ≤ 0 gets surname "Unknown" and an empty
	''' given name. If no row matches, it returns False and leaves every ByRef output as it was.
	''' </summary>
	Private Function getMRdetails(ByVal mrin As Integer, ByRef idirHusb As Integer, ByRef snameHusb As String, ByRef gnameHusb As String, ByRef idirWife As Integer, ByRef snameWife As String, ByRef gnameWife As String) As Boolean
		Dim sqlComm As OleDb.OleDbCommand = conMain.CreateCommand()
		sqlComm.CommandText = String.Format("SELECT IDIRHusb, HusbSurname, HusbGivenName, IDIRWife, WifeSurname, WifeGivenName FROM tblMR WHERE IDMR={0}", mrin)
		Dim reader As OleDb.OleDbDataReader = sqlComm.ExecuteReader()
		getMRdetails = False
		' If several rows matched, the values of the last row read would remain.
		While reader.Read()
			idirHusb = CInt(reader.Item("IDIRHusb"))
			If idirHusb > 0 Then
				snameHusb = reader.Item("HusbSurname")
				gnameHusb = reader.Item("HusbGivenName")
				getMRdetails = True
			Else
				snameHusb = "Unknown"
				gnameHusb = ""
			End If
			idirWife = CInt(reader.Item("IDIRWife"))
			If idirWife > 0 Then
				snameWife = reader.Item("WifeSurname")
				gnameWife = reader.Item("WifeGivenName")
				getMRdetails = True
			Else
				snameWife = "Unknown"
				gnameWife = ""
			End If
		End While
		reader.Close()
		Return getMRdetails
	End Function

	''' <summary>
	''' Returns the IDMR of the first tblMR row for this exact husband/wife pair and puts that row's
	''' ID column into id. With no match it returns -1 and leaves id untouched. Swapping the two
	''' arguments finds a different pair.
	''' </summary>
	Private Function GetMarriageEvent(ByVal idirHusb As Integer, ByVal idirWife As Integer, ByRef id As Integer) As Integer
		Dim sqlComm As OleDb.OleDbCommand = conMain.CreateCommand
		sqlComm.CommandText = String.Format("SELECT * FROM tblMR WHERE tblMR.IDIRHusb={0} AND tblMR.IDIRWife={1}", idirHusb, idirWife)
		Dim reader As OleDb.OleDbDataReader = sqlComm.ExecuteReader()
		Dim idmr As Integer = -1
		While reader.Read
			id = reader.Item("ID")
			idmr = reader.Item("IDMR")
			' The reader is closed before the early return so conMain is free for the next
			' command.
			reader.Close()
			Return idmr
		End While
		reader.Close()
		Return idmr
	End Function

	''' <summary>
	''' Resolves the two partners in two passes over the included primary persons. The first pass
	''' handles sex "M" and "F". The second pass handles everyone else. A person whose id maps to 0
	''' fills no slot. For example, two males A then B give husband A and wife B. A later person can
	''' overwrite a slot that is already filled.
	''' </summary>
	Private Function AddMarriageEvent(ByRef SyncExport As CSyncExport, ByRef mevent As DocumentEvent, ByVal idsr As Integer) As Integer
		Dim evper As EventPerson
		Dim idmr As Integer
		Dim IDIRHusb As Integer = -1
		Dim IDIRWife As Integer = -1
		Dim MRNote As String = ""
		Dim MRSTR As Integer = -1
		Dim OName As Integer = 0

		'Parse the MR event to get the two partners!
		For Each evper In mevent.EventPersons
			If Not evper.Include Then Continue For
			If evper.Primary Then	'if the person is being added as a primary event person.
				If evper.Sex = "M" Then
					If IDIRHusb = -1 Then
						' mtransPersIDtoIDIR maps a Clooz person id to an IDIR; 0 means no
						' mapping, so the slot stays at -1.
						If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
							IDIRHusb = mtransPersIDtoIDIR(evper.CloozPersonID)
						End If
					Else
						If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
							IDIRWife = mtransPersIDtoIDIR(evper.CloozPersonID)
						End If
					End If
				ElseIf evper.Sex = "F" Then
					If IDIRWife = -1 Then
						If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
							IDIRWife = mtransPersIDtoIDIR(evper.CloozPersonID)
						End If
					Else
						If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
							IDIRHusb = mtransPersIDtoIDIR(evper.CloozPersonID)
						End If
					End If
				End If
			End If
		Next
		For Each evper In mevent.EventPersons
			If Not evper.Include Then Continue For

			If evper.Primary Then	'if the person is being added as a primary event person.
				' Persons with a known sex were placed by the first pass. Only unknown-sex
				' primaries are handled here.
				If evper.Sex = "M" Or evper.Sex = "F" Then Continue For  ' already handled above.

				'And Not role specifies which partner...
				If IDIRHusb = -1 Then
					If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
						IDIRHusb = mtransPersIDtoIDIR(evper.CloozPersonID)
					End If
				Else
					If mtransPersIDtoIDIR(evper.CloozPersonID) <> 0 Then
						IDIRWife = mtransPersIDtoIDIR(evper.CloozPersonID)
					End If
				End If
			End If
		Next

		'If we've correctly identified the partners, we can add the MR event.
		If IDIRHusb = -1 Or IDIRWife = -1 Then
			' Both slots must be resolved. A return of 0 tells the caller that no marriage record
			' was added.
			mbExportError = True
			OutputToLog("Could not determine the two partners for the marriage/union." & vbCrLf & _
				   "(Need role: husband/wife, groom/bride, partner1/partner2, principal1/principal2)", "Marriage event aborted.", eTypeLogMessage.Error, logfilename)
			Return 0
		Else
			idmr = AddMRRec(IDIRHusb, IDIRWife, idsr, mevent, OName, True)

			'update any individual's preferred spouse... 
			If IDIRHusb > 0 Then UpdateIRPrefMR(idmr, IDIRHusb, False)
			' Only positive IDIRs get their preferred marriage updated, and the sync export is
			' only told about a positive idmr.
			If IDIRWife > 0 Then UpdateIRPrefMR(idmr, IDIRWife, False)
			'and update the SyncOutput file
			If idmr > 0 Then SyncExport.UpdateMRIN(CStr(IDIRHusb), CStr(IDIRWife), CStr(idmr))
			' idmr is returned exactly as AddMRRec produced it, even when it is not positive.
			Return idmr
		End If
	End Function

	Public Sub SyncRefresh(ByVal reRead As Boolean) Implements IExtDataAccess.SyncRefresh
		reRead = True
	End Sub

	''' <summary>
	''' Cuts the surname to 120 characters, trims it and looks for an exact match in tblNR. It
	''' returns the first IDNR found, or 0. The cut happens before the trim, so leading spaces count
	''' toward the 120 characters.
	''' </summary>
	Private Function GetSurnameID(ByVal surname As String) As Integer
		Dim sql As String
		Dim id As Integer = 0
		If surname.Length > 120 Then
			surname = surname.Substring(0, 120)
		End If
		Dim reader As OleDb.OleDbDataReader
		Dim sqlComm As OleDb.OleDbCommand

		sql = "SELECT * FROM tblNR WHERE tblNR.Surname = ?"
		sqlComm = New OleDb.OleDbCommand(sql, conMain)
		sqlComm.CommandText = sql
		sqlComm.Parameters.AddWithValue("@Surname", surname.Trim)
		' ExecuteReader runs outside the Try, so a failure here goes straight to the caller
		' instead of being logged.
		reader = sqlComm.ExecuteReader()
		Try
			While reader.Read()
				id = reader.Item("IDNR")
				reader.Close()
				Return id
			End While
			reader.Close()
			Return id
		Catch ex As Exception
			If mbDocumentExportInProgress Then
				mbExportError = True
				OutputToLog(String.Format("Error getting surname ID.  SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			End If
		End Try
		Return 0
	End Function

	''' <summary>
	''' Returns the existing IDNR for the surname, or inserts a new tblNR row with used = 1 and Tag1
	''' = 0 and returns its identity. Errors are logged only during a document export, and are
	''' always rethrown.
	''' </summary>
	Private Function AddSurnameNR(ByVal surname As String) As Integer
		Dim i As Integer = 0
		i = GetSurnameID(surname)
		Dim sql As String = ""
		Try
			If i = 0 Then
				sql = "INSERT INTO tblNR(Surname,used,Tag1) VALUES(?,1,0)"
				Dim ole As New OleDb.OleDbCommand(sql, conMain)
				ole.Parameters.AddWithValue("@Surname", If(surname, ""))
				ole.ExecuteNonQuery()
				i = LegacyIdentityGet()
			End If
			Return i
		Catch ex As Exception
			If mbDocumentExportInProgress Then
				mbExportError = True
				OutputToLog(String.Format("Error adding surname.  SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			End If
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Scans every tblNX row for the individual. It returns the IDNX of the last row whose given
	''' name, surname, prefix and title equal the person's Actual values, and sets idnr from that
	''' row. The title is compared with ActualSuffix. count gets the number of rows with Order &gt;
	''' 0.
	''' </summary>
	Private Function GetAltNameID(ByVal idir As Integer, ByRef ePerson As EventPerson, ByRef count As Integer, ByRef idnr As Integer) As Integer
		Dim sql As String
		Dim c As Integer
		Dim reader As OleDb.OleDbDataReader
		Dim sqlComm As OleDb.OleDbCommand
		Dim id As Integer = 0

		' count is reset before the early exit, so an idir of 0 gives the caller 0 names and id 0.
		count = 0
		If idir = 0 Then Return id

		sql = String.Format("SELECT * FROM tblNX WHERE IDIR = {0}", idir)
		sqlComm = New OleDb.OleDbCommand(sql, conMain)
		reader = sqlComm.ExecuteReader()

		Dim givenname As String = ""
		Dim surname As String = ""
		Dim prefix As String = ""
		Dim title As String = ""

		Try
			While reader.Read()
				c = reader.Item("Order")
				If c > 0 Then count += 1 'May as well get a count of primary AKAs
				' DBNull columns become "". The VB = operator treats Nothing as "", so an empty
				' database field matches an empty or Nothing event-person field.
				givenname = IIf(IsDBNull(reader.Item("GivenName")), "", reader.Item("GivenName"))
				surname = IIf(IsDBNull(reader.Item("Surname")), "", reader.Item("Surname"))
				prefix = IIf(IsDBNull(reader.Item("Prefix")), "", reader.Item("Prefix"))
				title = IIf(IsDBNull(reader.Item("Title")), "", reader.Item("Title"))
				' All four fields must be equal; a difference in any one of them means a new
				' alternate name.
				If givenname = ePerson.ActualGiven And surname = ePerson.ActualSurname And
				   prefix = ePerson.ActualPrefix And title = ePerson.ActualSuffix Then
					id = reader.Item("IDNX")
					idnr = reader.Item("IDNR")
				End If
			End While
			reader.Close()
			Return id
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Error getting alt name ID.  SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			id = 0
		End Try
		Return id
	End Function

	''' <summary>
	''' Returns tblIR.BirthSD as an Object, which callers convert with CInt. An idir below 1 or a
	''' NULL BirthSD gives -99999999. If no row exists, ExecuteScalar returns Nothing; that is not
	''' DBNull, so it converts to 0.
	''' </summary>
	Private Function GetBirthSD(ByVal idir As Integer) As Object
		'| Function returns the individual's BirthSD (for the IR and NX database records) 
		' so we don't have to use an mSQL subquery (which confuses Access 95 when attempting to create a query)
		Dim sqlComm As OleDb.OleDbCommand = conMain.CreateCommand()
		Dim BirthSD As Integer
		If idir < 1 Then Return -99999999
		sqlComm.CommandText = "SELECT tblIR.BirthSD FROM tblIR WHERE tblIR.IDIR = " & idir.ToString
		BirthSD = -99999999
		Dim result As Object = sqlComm.ExecuteScalar
		If Not IsDBNull(result) Then BirthSD = result
		Return BirthSD
	End Function

	''' <summary>
	''' Returns the IDNX of an identical existing alternate name. Otherwise it inserts a new tblNX
	''' row and returns its identity, or 0 on any error. A normal alternate name is placed after the
	''' existing ones with Order &gt; 0. A married name (idmr &gt; 0) gets Order -1.
	''' </summary>
	Private Function AddAltName(ByRef ePerson As EventPerson, ByVal idir As Integer, ByVal userref As String, ByVal idmr As Integer) As Integer
		Dim i As Integer = 0
		Dim istr As Integer = 0
		Dim idnr As Integer = 0
		Dim sql As String
		Dim PrefAKA As Byte = 0
		Dim SBD As Integer
		Dim AKANote As String

		Try
			i = GetAltNameID(idir, ePerson, istr, idnr)
			If i > 0 Then
				OutputToLog(String.Format("Alternate Name {1} {2} already existed: {0}", i, ePerson.ActualGiven, ePerson.ActualSurname), "", eTypeLogMessage.Information, logfilename)
				Return i
			End If
			' Example: existing names with Order 1 and 2 give istr = 2, so iOrder = 3. With no
			' existing names, iOrder = 1.
			Dim iOrder As Integer = istr + 1
			Dim mcfi As Byte = 0 ' MarriedNameCreatedFromIDIR
			If idmr > 0 Then
				iOrder = -1  ' married name is always displayed last.
			End If
			SBD = CInt(GetBirthSD(idir))
			AKANote = ePerson.AKANote

			' Only the first non-married alternate name, which has order 1, is marked as the
			' preferred AKA.
			If iOrder = 1 Then
				PrefAKA = 1
				'And insert it in the NX record, so Clooz will sort the names in the IR properly.
			End If
			' idnr is set only when GetAltNameID finds a match, and a match returns above, so here
			' the surname row is normally looked up or created.
			If idnr = 0 Then
				idnr = AddSurnameNR(ePerson.ActualSurname)
			End If

			' mcfi flags a married name. Any idmr that is not positive is stored as 0.
			If idmr > 0 Then mcfi = 1 Else idmr = 0
			' Versions are compared as strings, character by character, so "7a" < "7b" < "8a".
			' Older schemas get only the first eight columns. Newer ones also get the married-name
			' link, BirthSD, PreferredAKA and AKANote.
			If mDBVersion <= "7b" Then
				sql = String.Format("INSERT INTO tblNX(IDNR,IDIR,Prefix,Title,Surname,GivenName,UserRef,[Order]) VALUES({0},{1},?,?,?,?,?,{7})", idnr.ToString, idir.ToString, ePerson.ActualPrefix, ePerson.ActualSuffix, ePerson.ActualSurname, ePerson.ActualGiven, userref, iOrder, mcfi, SBD, PrefAKA, AKANote, idmr)
			Else
				sql = String.Format("INSERT INTO tblNX(IDNR,IDIR,Prefix,Title,Surname,GivenName,UserRef,[Order],MarriedNameCreatedBy,BirthSD,PreferredAKA,AKANote,MarriedNameMarIDID) VALUES({0},{1},?,?,?,?,?,{7},{8},{9},{10},?,{12})", idnr.ToString, idir.ToString, ePerson.ActualPrefix, ePerson.ActualSuffix, ePerson.ActualSurname, ePerson.ActualGiven, userref, iOrder, mcfi, SBD, PrefAKA, AKANote, idmr)
			End If

			' The parameters must be added in the same order as the ? markers: Prefix, Title,
			' Surname, GivenName, UserRef, then AKANote.
			Dim ole As New OleDb.OleDbCommand(sql, conMain)
			ole.Parameters.AddWithValue("@Prefix", If(ePerson.ActualPrefix, ""))
			ole.Parameters.AddWithValue("@Title", If(ePerson.ActualSuffix, ""))
			ole.Parameters.AddWithValue("@Surname", If(ePerson.ActualSurname, ""))
			ole.Parameters.AddWithValue("@GivenName", If(ePerson.ActualGiven, ""))
			ole.Parameters.AddWithValue("@UserRef", If(userref, ""))
			' This test must stay the exact opposite of the one above, because the AKANote ?
			' exists only in the newer INSERT.
			If mDBVersion > "7b" Then ole.Parameters.AddWithValue("@AKANote", If(AKANote, ""))
			ole.ExecuteNonQuery()
			' The identity is read right after the insert on the same connection, before any other
			' insert can change it.
			i = LegacyIdentityGet()
			OutputToLog(String.Format("Added Alt Name: {0} - {1} {2}", i, ePerson.ActualGiven, ePerson.ActualSurname), "", eTypeLogMessage.Information, logfilename)

			Return i
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Error adding Alternate Name.  SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			Return 0
		End Try
	End Function

	''' <summary>
	''' Counts the tblSX rows for a note id and type. AddSourceDetail uses the count as the 0-based
	''' [Order] of the new detail, so two existing details give Order 2.
	''' </summary>
	Private Function GetDetailCount(ByVal idime As Integer, ByVal rtype As Byte) As Integer
		Dim sqlComm As OleDb.OleDbCommand = conMain.CreateCommand()
		Dim i As Integer
		sqlComm.CommandText = String.Format("SELECT COUNT(*) FROM tblSX WHERE IDIME={0} and [Type]={1}", idime.ToString, rtype.ToString)
		i = sqlComm.ExecuteScalar()
		If IsDBNull(i) Then i = 0
		Return i

	End Function

	''' <summary>
	''' Counts the details already linking this source, note id and type. AddSourceDetail uses a
	''' count above 0 to skip a duplicate.
	''' </summary>
	Private Function GetSrcDetailCount(ByVal idsr As Integer, ByVal idime As Integer, ByVal SXType As Byte) As Integer
		Dim sqlComm As OleDb.OleDbCommand = conMain.CreateCommand()
		Dim i As Integer
		sqlComm.CommandText = String.Format("SELECT COUNT(*) FROM tblSX WHERE IDSR={0} and IDIME={1} and [Type]={2}", idsr.ToString, idime.ToString, SXType.ToString)
		i = sqlComm.ExecuteScalar()
		If IsDBNull(i) Then i = 0
		Return i
	End Function

	''' <summary>
	''' Adds a Source Details record and associated media to Legacy
	''' </summary>
	''' <param name="idsr"></param>
	''' <param name="idime">Id of the corresponding NOTES record</param>
	''' <param name="SXType">Type of record. Usually 2! see MCommon.TagType</param>
	''' <param name="eperson">Event person holding the source detail</param>
	''' <returns>Id of SX record created</returns>
	Private Function AddSourceDetail(ByVal idsr As Integer, ByVal idime As Integer, ByVal SXType As Byte, ByRef eperson As EventPerson) As Integer
		' Without a positive source id, no detail is created and 0 is returned.
		If idsr <= 0 Then Return 0
		Dim idsx As Integer = 0
		Dim sf As String = ""
		Dim scitation As String = ""
		Dim i As Integer

		'get a citation
		i = GetSrcDetailCount(idsr, idime, SXType)
		' An existing detail for the same source, note and type gives 0, not the existing IDSX.
		If i > 0 Then Return 0

		Dim Order As Integer = GetDetailCount(idime, SXType)
		Dim sxContext As String = ""

		' SXType 10 and 0 change only the label used in the log messages.
		If SXType = 10 Then sxContext = "(Alt Name) "
		If SXType = 0 Then sxContext = "(Unspecified) "

		Dim sSourceDetail As String = ""
		Dim sSourceDetailComment As String = ""
		' Without IncSrcDetail, nothing is inserted and 0 is returned. The text is cut to 255
		' characters, and its quotes are doubled because it is placed inside a double-quoted SQL
		' literal, so a"b becomes a""b.
		If eperson.SrcDetail.IncSrcDetail Then
			''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
			'|| We have two columns; SourceDetailText holds the actual TEXT of the 
			'   document details; and SourceDetailComment holds a COMMENT about the 
			'   source in Clooz. In Legacy we combine these to fit this.
			sSourceDetail = IIf(IsDBNull(eperson.SrcDetail.SourceDetail), "", eperson.SrcDetail.SourceDetail)
			LimitStringLength(sSourceDetail, 255)
			sSourceDetail = QuoteDoubler(sSourceDetail)
		Else
			Return 0
		End If
		' The comment is only quote-doubled; no length limit is applied to it.
		If eperson.SrcDetail.IncSrcComment Then
			''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
			'|| We have two columns; SourceDetailText holds the actual TEXT of the 
			'   document details; and SourceDetailComment holds a COMMENT about the 
			'   source in Clooz. In Legacy we combine these to fit this.
			sSourceDetailComment = IIf(IsDBNull(eperson.SrcDetail.SourceDetailComment), "", eperson.SrcDetail.SourceDetailComment)
			sSourceDetailComment = QuoteDoubler(sSourceDetailComment)
		End If
		' The filing reference is limited to 50 characters and quote-doubled in the same way.
		If eperson.IncFilingRef Then
			sf = IIf(IsDBNull(eperson.FilingRef), "", eperson.FilingRef)
			LimitStringLength(sf, 50)
			sf = QuoteDoubler(sf)
		End If
		' The full citation comes from GetFullCitation. A marker suffix is appended when
		' SourceDetailText is non-empty, and another when SourceDetailComment is non-empty.
		Dim sSXText As New Text.StringBuilder(GetFullCitation(idsr, eperson))
		If Not String.IsNullOrEmpty(eperson.SrcDetail.SourceDetailText) Then
			sSXText.Append(" ~%7.")
		End If
		If Not String.IsNullOrEmpty(eperson.SrcDetail.SourceDetailComment) Then
			sSXText.Append(" ~%8.")
		End If
		scitation = sSXText.ToString()

		Dim sql As String
		' Schemas before "8g" have no FullCitation column. For newer ones the citation is bound as
		' the single ? parameter.
		If mDBVersion < "8g" Then
			sql = "INSERT INTO tblSX(IDSR, IDIME, [Type], SrcDetail, SrcDetNote, FilingRef, [Order]) VALUES(" & _
					idsr.ToString & "," & idime.ToString & "," & SXType.ToString & ",""" & _
					sSourceDetail & """,""" & sSourceDetailComment & """,""" & sf & """," & _
					Order.ToString & ")"
		Else
			sql = "INSERT INTO tblSX(IDSR, IDIME, [Type], SrcDetail, SrcDetNote, FilingRef, [Order], FullCitation) VALUES(" & _
					idsr.ToString & "," & idime.ToString & "," & SXType.ToString & ",""" & _
					sSourceDetail & """,""" & sSourceDetailComment & """,""" & sf & """," & _
					Order.ToString & ",?)"
		End If

		Dim ole As New OleDb.OleDbCommand(sql, conMain)
		' This condition must mirror the one above so that the parameter exists only when the ?
		' does.
		If Not (mDBVersion < "8g") Then ole.Parameters.AddWithValue("@FullCitation", scitation)
		Try
			ole.ExecuteNonQuery()
			idsx = LegacyIdentityGet()
			OutputToLog(String.Format("Added {1}source detail.  IDSX: {0}", idsx, sxContext), "", eTypeLogMessage.Information, logfilename)
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Error adding {1}source detail.  SQL String: {0}", sql, sxContext), ex.Message, eTypeLogMessage.Error, logfilename)
			' idsx stays 0 after a failure. The media step below runs either way.
			idsx = 0
		End Try

		If eperson.SrcDetail.IncSrcMedia Then
			For Each mr As MediaRec In eperson.SrcDetail.SourceDetailMedia
				If Not mr.Include Then Continue For
				' Only media marked Include are attached, and a success line is logged only when
				' AddFileToLegacy returns True.
				If AddFileToLegacy(mr.FilePath, idsx, 41, mr) Then
					OutputToLog(String.Format("Added {2}source detail media: {0}\{1}", mr.FilePath, mr.FileName, sxContext), "", eTypeLogMessage.Information, logfilename)
				End If
			Next
		End If
		Return idsx
	End Function

	''' <summary>
	''' Reorders the comma-separated parts of a location using the LocSortBy0..8 options, which
	''' default to parts 0..8 in order. Slot i takes part LocSortBy(i). A slot whose part index is
	''' beyond the number of parts keeps "^" and is left out. The remaining parts are joined with ",
	''' ".
	''' </summary>
	Private Function GetSortLocation(ByVal loc As String) As String
		Dim rtn As String
		Dim mSortLocDir As Integer = 0
		Dim mbLocSortByDef(8) As Integer
		Dim LocSortBy(8) As Integer
		Dim arrLoc() As String
		Dim i As Integer
		Dim bdefault As Object
		Dim bfirst As Boolean
		Dim sortcnt As Integer
		mbLocSortByDef(0) = 0
		mbLocSortByDef(1) = 1
		mbLocSortByDef(2) = 2
		mbLocSortByDef(3) = 3
		mbLocSortByDef(4) = 4
		mbLocSortByDef(5) = 5
		mbLocSortByDef(6) = 6
		mbLocSortByDef(7) = 7
		mbLocSortByDef(8) = 8

		For i = 0 To 8
			LocSortBy(i) = mbLocSortByDef(i)
		Next i

		Dim arrSort(8) As String
		For i = 0 To 8
			arrSort(i) = "^"
		Next
		' Integer.TryParse sets its target to 0 when parsing fails, so an unreadable option makes
		' that slot take part 0.
		If mLegacyHROptions.ContainsKey("LocSortDir") Then Integer.TryParse(mLegacyHROptions.Item("LocSortDir"), mSortLocDir)
		If mLegacyHROptions.ContainsKey("LocSortBy0") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy0"), LocSortBy(0))
		If mLegacyHROptions.ContainsKey("LocSortBy1") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy1"), LocSortBy(1))
		If mLegacyHROptions.ContainsKey("LocSortBy2") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy2"), LocSortBy(2))
		If mLegacyHROptions.ContainsKey("LocSortBy3") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy3"), LocSortBy(3))
		If mLegacyHROptions.ContainsKey("LocSortBy4") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy4"), LocSortBy(4))
		If mLegacyHROptions.ContainsKey("LocSortBy5") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy5"), LocSortBy(5))
		If mLegacyHROptions.ContainsKey("LocSortBy6") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy6"), LocSortBy(6))
		If mLegacyHROptions.ContainsKey("LocSortBy7") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy7"), LocSortBy(7))
		If mLegacyHROptions.ContainsKey("LocSortBy8") Then Integer.TryParse(mLegacyHROptions.Item("LocSortBy8"), LocSortBy(8))

		bdefault = True
		For i = 0 To 8
			If LocSortBy(i) <> i Then bdefault = False
		Next

		' Example: "Town, County, State" with LocSortBy0=2, LocSortBy1=1 and LocSortBy2=0 gives
		' slots "State", "County" and "Town". Slots 3 to 8 point past the three parts and stay
		' "^", so the result is "State, County, Town". An empty location gives one empty part in
		' slot 0.
		arrLoc = loc.Split(","c)
		For i = 0 To 8
			If LocSortBy(i) < arrLoc.Length Then
				arrSort(i) = arrLoc(LocSortBy(i)).Trim
			End If
		Next

		Dim sb As New System.Text.StringBuilder
		bfirst = False
		For i = 0 To 8
			If mSortLocDir = 1 Then
				sortcnt = Math.Abs(8 - i)
			Else
				sortcnt = i
			End If
			'modified from SortLocDir - no, we do this reversing on the reading side!
			If arrSort(i) = "^" Then Continue For
			If bfirst Then sb.Append(", ")
			bfirst = True
			sb.Append(arrSort(i))
		Next
		rtn = sb.ToString

		Return rtn
	End Function

	''' <summary>
	''' Cuts the location to 255 characters, trims it and returns the IDLR of the first exact match
	''' in tblLR, or 0. Errors are logged and also give 0.
	''' </summary>
	Private Function GetLocationID(ByVal location As String) As Integer
		Dim sqlComm As OleDb.OleDbCommand
		Dim sql As String
		Dim reader As OleDb.OleDbDataReader

		Dim id As Integer = 0
		If location.Length > 255 Then
			location = location.Substring(0, 255)
		End If

		sql = "SELECT * FROM tblLR WHERE [Location] = ?"
		sqlComm = New OleDb.OleDbCommand(sql, conMain)
		sqlComm.Parameters.AddWithValue("@Location", location.Trim)

		Try
			reader = sqlComm.ExecuteReader()
			If reader.Read() Then
				id = reader.Item("IDLR")
			End If
			reader.Close()
			Return id
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Get Location ID Error... SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			Return 0
		End Try
	End Function

	''' <summary>
	''' Adds the location to legacy
	''' </summary>
	''' <param name="location"></param>
	''' <param name="used">value for the Used field - 1 for files imported from /exported to Clooz</param>
	''' <returns>IDLR of the location</returns>
	Private Function AddLocation(ByVal location As String, ByVal used As Integer) As Integer
		Dim i As Integer = 0
		Dim sql As String
		Try
			LimitStringLength(location, 255)

			i = GetLocationID(location)
			Dim sortlocation As String = GetSortLocation(location)

			If i = 0 Then
				' Only {2}, the used value, is formatted into the SQL. The location and sorted
				' location are bound in that order to the two ? markers.
				sql = String.Format("INSERT INTO tblLR(Location,SortedLocation,Used) VALUES(?,?,{2})", location, sortlocation, used)
				Dim ole As New OleDb.OleDbCommand(sql, conMain)
				ole.CommandText = sql
				ole.Parameters.AddWithValue("@Location", If(location, ""))
				ole.Parameters.AddWithValue("@SortedLocation", If(sortlocation, ""))
				ole.ExecuteNonQuery()
				i = LegacyIdentityGet()  'arrived at as legacy tblRX:IDLR value (key) previously found in debug...
				If i = 0 Then i = 1  'Don't ever use Zero
			End If
			Return i
		Catch ex As Exception
			mbExportError = True
			OutputToLog(String.Format("Adding Location.  SQL String: {0}", sql), ex.Message, eTypeLogMessage.Error, logfilename)
			' An error also returns 1, so the caller always gets a nonzero id, though not
			' necessarily the row for this location.
			Return 1
		End Try

	End Function

End Class
