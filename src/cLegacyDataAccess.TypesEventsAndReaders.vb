' Maps source and event type names to row IDs in the Legacy tables tblST and tblET, adding rows
' when asked. It also writes individual vital events and general events with their person links,
' and opens readers over the marriage and child tables. Lookups return an existing ID or a
' fallback, and each Add method inserts a row and then returns the value LegacyIdentityGet
' reports. Events follow one of two layouts chosen by mDBMajorVersion: below 8, a tblER row
' carries the person, order and exclude flag; at 8 and above, tblER holds the event and one tblEX
' row per person carries the order, role and privacy. Every query runs on the shared conMain
' connection, and failures set mbExportError and write to logfilename.
Imports System.Data.OleDb
Imports Clooz.CustomEventsData

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

#Region "Source Type"

    ''' <summary>
    ''' Looks up a source type by name and falls back to a guessed type, returning 1 when nothing
    ''' fits. For example, sType "Certificate" with title "Birth record" finds no "Certificate" row,
    ''' so it takes the first type whose name contains VITAL.
    ''' </summary>
    Private Function GetSourceTypeIndex(ByVal sType As String, ByVal sTitle As String) As Integer
        Dim iSrcType As Integer = 1
        Dim sSQL As String
        Dim dbComm As OleDbCommand

        ' Trimming and cutting to 30 characters matches the length AddSourceType stores, so a name
        ' added there can be found again here.
        sType = sType.Trim()
        If sType.Length > 30 Then
            sType = sType.Substring(0, 30)
        End If

        sSQL = "SELECT tblST.IDST FROM tblST WHERE UCASE(tblST.SrcType) = UCASE(?)"

        dbComm = New OleDbCommand(sSQL, conMain)
        dbComm.CommandText = sSQL
        dbComm.Parameters.AddWithValue("?", sType.Trim())

        Try
            ' When no row matches, ExecuteScalar returns Nothing, which becomes 0 in the Integer
            ' and selects the fallback branches below.
            iSrcType = dbComm.ExecuteScalar()

            ' The "Census" test on the title is case-sensitive, while the search of tblST for
            ' CENSUS ignores case.
            If iSrcType = 0 AndAlso sTitle IsNot Nothing AndAlso sTitle.Contains("Census") Then
                sSQL = "SELECT tblST.IDST FROM tblST WHERE UCASE(tblST.SrcType) LIKE ""%CENSUS%"""
                dbComm = New OleDbCommand(sSQL, conMain)
                iSrcType = dbComm.ExecuteScalar()
                If IsDBNull(iSrcType) Then iSrcType = 1
            ElseIf iSrcType = 0 AndAlso sTitle IsNot Nothing AndAlso sType = "Certificate" Then
                'If there are no Certificate source types, they added it, so try to find a better matching type
                If sTitle.ToLower.Contains("birth") Or sTitle.ToLower.Contains("death") Or sTitle.ToLower.Contains("marriage") Then
                    'Look for "Vital" source type
                    sSQL = "SELECT tblST.IDST FROM tblST WHERE UCASE(tblST.SrcType) LIKE ""%VITAL%"""
                    dbComm = New OleDbCommand(sSQL, conMain)
                    iSrcType = dbComm.ExecuteScalar()
                    If IsDBNull(iSrcType) Then iSrcType = 1
                ElseIf sTitle.ToLower.Contains("baptism") Or sTitle.ToLower.Contains("confirmation") Then
                    'Look for "Church" source type
                    sSQL = "SELECT tblST.IDST FROM tblST WHERE UCASE(tblST.SrcType) LIKE ""%CHURCH%"""
                    dbComm = New OleDbCommand(sSQL, conMain)
                    iSrcType = dbComm.ExecuteScalar()
                    If IsDBNull(iSrcType) Then iSrcType = 1
                End If
            End If

            ' 1 is the catch-all result, so callers always get a nonzero ID back.
            If IsDBNull(iSrcType) OrElse iSrcType = 0 Then
                iSrcType = 1
            End If

        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("GetSourceTypeIndex, SQL String: {0}", sSQL), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            ' The exception is rethrown after logging, so the caller's export still stops on this
            ' failure.
            Throw ex
        End Try

        Return iSrcType
    End Function

    ''' <summary>
    ''' Add a new source type to the Legacy data and return the index of the new row
    ''' </summary>
    Private Function AddSourceType(ByVal sType As String) As Integer
        ' Returns 0 for a null or empty name without touching the database.
        Dim iNewSrcType As Integer
        Dim sSql As String
        Dim dbSTInsert As OleDbCommand

        If String.IsNullOrEmpty(sType) Then
            Return 0
        End If

        sType = sType.Trim()
        ' Names are stored trimmed and limited to 30 characters, the same form GetSourceTypeIndex
        ' searches for.
        If sType.Length > 30 Then sType = sType.Substring(0, 30)

        sSql = "INSERT INTO tblST(SrcType) VALUES(? )"
        dbSTInsert = New OleDbCommand(sSql, conMain)
        dbSTInsert.Parameters.AddWithValue("?", sType)

        Try
            dbSTInsert.ExecuteNonQuery()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("AddSourceType, SQL String: {0}", sSql), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try

        ' Additions are logged as information only while a document export is running.
        If mbDocumentExportInProgress Then
            MCommon.OutputToLog(String.Format("Source type added: {0}", sType), "", _
                MCommon.eTypeLogMessage.Information, logfilename)
        End If

        ' The ID is read straight after the insert, so no other insert may run on conMain in
        ' between.
        iNewSrcType = LegacyIdentityGet()

        Return iNewSrcType

    End Function

    ''' <summary>
    ''' Retrieve the list of source types from the Legacy data.
    ''' </summary>
    ''' <param name="idList">List of the ID values for the source types</param>
    Private Function GetSrcTypeList(ByRef idList As List(Of Integer)) As List(Of String)
        ' Builds two parallel lists with no ORDER BY; position i in the returned names and in
        ' idList refers to the same tblST row.
        Dim sTypeList As New List(Of String)
        Dim dbComm As OleDbCommand
        Dim dbReader As OleDbDataReader

        ' idList is filled in place, so any entries the caller had in it are discarded.
        idList.Clear()

        dbComm = conMain.CreateCommand
        dbComm.CommandText = "SELECT * FROM tblST"
        dbReader = dbComm.ExecuteReader
        While dbReader.Read
            sTypeList.Add(CStr(dbReader("SrcType")))
            idList.Add(CInt(dbReader("IDST")))
        End While
        dbReader.Close()

        Return sTypeList

    End Function

#End Region

#Region "Event Type"
    ''' <summary>
    ''' Returns the tblET ID for an event type name, 0 when none matches, or 99999 for the built-in
    ''' vital names. When bForceUser is set, those names are looked up in tblET like any other name.
    ''' </summary>
    Private Function GetEventTypeIndex(ByVal sType As String, Optional ByVal bForceUser As Boolean = False) As Integer
        Dim iEventType As Integer = 0
        Dim sSQL As String
        Dim dbComm As OleDbCommand

        ' The name is cut to 100 characters before trimming, while AddEventType trims first and
        ' then cuts.
        If sType.Length > 100 Then
            sType = sType.Substring(0, 100)
        End If

        ' The "XXX" prefix keeps a forced name from matching any Case below, so "Birth" with
        ' bForceUser goes on to the tblET lookup.
        If bForceUser Then
            'Append a bogus string to the front which will force Clooz to add this as a user event
            sType = ("XXX" & sType)
        End If

        Select Case sType
            ' These matches are exact and case-sensitive, so "birth" or " Birth" falls through to
            ' the table lookup.
            Case "Birth", "Death", "Christening", "Baptism", "Burial", "Buried"
                Return 99999
            Case "Marriage"
                Return 99999
        End Select

        ' Replace removes every "XXX" in the name, not only the prefix added above.
        If bForceUser Then
            'Remove the bogus string 
            sType = sType.Replace("XXX", "")
        End If

        sSQL = "SELECT tblET.IDET FROM tblET WHERE tblET.EventType = ?"
        dbComm = New OleDbCommand(sSQL, conMain)
        dbComm.CommandText = sSQL
        dbComm.Parameters.AddWithValue("?", sType.Trim())
        Try
            ' A missing row yields Nothing, which becomes 0 in the Integer.
            iEventType = dbComm.ExecuteScalar()
            If IsDBNull(iEventType) Then iEventType = 0
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("GetEventTypeIndex, SQL String: {0}", sSQL), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try

        Return iEventType

    End Function

    ''' <summary>
    ''' Same pattern as AddSourceType but for tblET with a 100-character limit; an empty name
    ''' returns 0 and inserts nothing.
    ''' </summary>
    Private Function AddEventType(ByVal sType As String) As Integer
        Dim iNewType As Integer
        Dim sSql As String
        Dim dbETInsert As OleDbCommand

        If String.IsNullOrEmpty(sType) Then
            Return 0
        End If

        sType = sType.Trim()
        If sType.Length > 100 Then sType = sType.Substring(0, 100)

        sSql = "INSERT INTO tblET(EventType) VALUES(? )"
        dbETInsert = New OleDbCommand(sSql, conMain)
        dbETInsert.Parameters.AddWithValue("?", sType)
        Try
            dbETInsert.ExecuteNonQuery()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("Adding event type.  SQL String: {0}", sSql), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try

        If mbDocumentExportInProgress Then
            MCommon.OutputToLog(String.Format("Event Type added: {0}", sType), "", _
                MCommon.eTypeLogMessage.Information, logfilename)
        End If

        ' Read immediately after the insert, so no other insert may run on conMain before this
        ' call.
        iNewType = LegacyIdentityGet()

        Return iNewType

    End Function

    ''' <summary>
    ''' The returned names and idList run in parallel in reader order; idList is cleared first.
    ''' </summary>
    Private Function GetEvtTypeList(ByRef idList As List(Of Integer)) As List(Of String)
        Dim listEvtType As New List(Of String)
        Dim dbComm As OleDbCommand
        Dim dbReader As OleDbDataReader

        idList.Clear()

        dbComm = conMain.CreateCommand
        dbComm.CommandText = "SELECT * FROM tblET"
        dbReader = dbComm.ExecuteReader
        While dbReader.Read
            listEvtType.Add(CStr(dbReader("EventType")))
            idList.Add(CInt(dbReader("IDET")))
        End While
        dbReader.Close()

        Return listEvtType

    End Function
#End Region

#Region "Indiv Events"

    ''' <summary>
    ''' Reports whether the person already holds any data for one vital event. Column names come
    ''' from iderType, which must be 1 to 4: 1 Birth, 2 Chris, 3 Death, 4 Buried.
    ''' </summary>
    Private Function IndivEventSet(ByVal idir As Integer, ByVal iderType As Byte) As Boolean
        Dim iTemp As Integer
        Dim bEventSet As Boolean = False
        Dim dbComm As OleDbCommand = conMain.CreateCommand()
        Dim strEventBaseName As String
        Dim strEventSortDate As String
        Dim strEventStoredDate As String
        Dim dbReader As OleDbDataReader
        Dim strIDLR As String
        Dim strEventNote As String
        Dim strEventLocation As String

        Select Case iderType
            Case 1
                strEventBaseName = "Birth"
            Case 2
                strEventBaseName = "Chris"
            Case 3
                strEventBaseName = "Death"
            Case 4
                strEventBaseName = "Buried"
        End Select

        strEventSortDate = strEventBaseName & "SD"
        strEventStoredDate = strEventBaseName & "D"
        strIDLR = "IDLR" & strEventBaseName
        strEventNote = strEventBaseName & "Note"

        ' For iderType 3 this reads DeathSD, DeathD, IDLRDeath and DeathNote; idir is formatted
        ' into the SQL as an integer.
        dbComm.CommandText = String.Format("SELECT {0}SD, {0}D, IDLR{0}, {0}Note FROM tblIR WHERE IDIR = {1}", strEventBaseName, idir)
        dbReader = dbComm.ExecuteReader
        bEventSet = False

        While dbReader.Read()
            ' -99999999 stands for no sort date, so only a real date counts as set.
            iTemp = CInt(IIf(IsDBNull(dbReader(strEventSortDate)), -99999999, dbReader(strEventSortDate)))
            If iTemp > -99999999 Then bEventSet = True

            ' The variable holds the stored date text here. A lone ":" is treated as empty.
            strEventLocation = CStr(IIf(IsDBNull(dbReader(strEventStoredDate)), "", dbReader(strEventStoredDate)))
            If strEventLocation = ":" Then strEventLocation = ""
            If strEventLocation.Length > 0 Then bEventSet = True

            ' A location ID of 0 or 1 does not count as set; only IDs above 1 do.
            iTemp = CInt(IIf(IsDBNull(dbReader(strIDLR)), "0", dbReader(strIDLR)))
            If iTemp > 1 Then bEventSet = True

            strEventLocation = CStr(IIf(IsDBNull(dbReader(strEventNote)), "", dbReader(strEventNote)))
            If strEventLocation.Length > 0 Then
                bEventSet = True
            End If

        End While
        dbReader.Close()

        Return bEventSet

    End Function

    ''' <summary>
    ''' Returns the ID column of the tblIR row for idir, or 0 when there is no such row.
    ''' </summary>
    Private Function GetIndivID(ByVal idir As Integer) As Integer
        Dim dbComm As OleDbCommand
        Dim iPersonID As Integer = 0

        dbComm = conMain.CreateCommand
        dbComm.CommandText = String.Format("SELECT ID FROM tblIR WHERE IDIR = {0}", idir)

        iPersonID = dbComm.ExecuteScalar
        If IsDBNull(iPersonID) OrElse iPersonID = 0 Then
            iPersonID = 0
        End If

        Return iPersonID

    End Function

    ''' <summary>
    ''' Writes one vital event (iderType 1 to 4, as in IndivEventSet) into the person's tblIR
    ''' columns, overwriting whatever the row held before.
    ''' </summary>
    Private Sub UpdateIndivEvent(ByRef evt As DocumentEvent, ByRef eperson As EventPerson, ByVal idir As Integer, ByVal iderType As Byte)
        Dim evtStoredDate As String
        Dim evtSortDate As Integer
        Dim evtNote As String
        Dim evtLocation As Integer
        Dim evtMainName As String
        Dim strSQL As String
        Dim dbComm As OleDbCommand
        Dim iliv As Integer = 0
        Dim evtPlacePrefix As String = ""

        'Set values for this type of event 
        Select Case iderType
            Case 1
                evtMainName = "Birth"
                evtPlacePrefix = "Place of birth: "
            Case 2
                evtMainName = "Chris"
                evtPlacePrefix = "Place of event: "
            Case 3
                evtMainName = "Death"
                evtPlacePrefix = "Place of death: "
            Case 4
                evtMainName = "Buried"
                evtPlacePrefix = "Place of burial: "
        End Select

        evtStoredDate = evt.EventStoredDate
        evtSortDate = evt.EventSortDate
        ' The stored date is passed to LimitStringLength with a limit of 100 characters.
        LimitStringLength(evtStoredDate, 100)

        ' AddLocation turns the location text into the ID written to IDLR<name>.
        evtLocation = AddLocation(evt.EventLocation, 0)

        'Prefix event note if needed
        'Must combine event description and person remarks to form note
        If Not String.IsNullOrEmpty(evt.EventDesc) Then
            ' For example, a death with EventDesc "Boston" and Remarks "Per obit" gives the note
            ' "Place of death: Boston", a CRLF, then "Per obit". Without a description, the note
            ' is the remarks alone.
            evtNote = String.Format("{0}{1}{2}", evtPlacePrefix, evt.EventDesc, Microsoft.VisualBasic.vbCrLf)
        Else
            evtNote = ""
        End If

        evtNote = evtNote & eperson.Remarks

        'Burial and Death dates set member variables
        If (iderType = 3 Or iderType = 4) Then
            If Not String.IsNullOrEmpty(evtStoredDate) Then
                iliv = 1
            End If
        End If

        If iliv = 1 Then
            ' The sort date, location, Living flag and idir are numbers formatted into the SQL.
            ' The two text values go through "?" parameters.
            strSQL = String.Format("UPDATE tblIR SET {0}SD = {1}, {0}D = ?, IDLR{0} = {2}, {0}Note = ?, Living = {3} WHERE IDIR = {4}", _
                evtMainName, evtSortDate, evtLocation, iliv, idir)
        Else
            strSQL = String.Format("UPDATE tblIR SET {0}SD = {1}, {0}D = ?, IDLR{0} = {2}, {0}Note = ? WHERE IDIR = {3}", _
            evtMainName, evtSortDate, evtLocation, idir)
        End If

        dbComm = New OleDbCommand(strSQL, conMain)
        ' OleDb binds "?" by position, so the stored date must be added before the note to match
        ' the SQL order.
        dbComm.Parameters.AddWithValue("?", If(evtStoredDate, ""))
        dbComm.Parameters.AddWithValue("?", evtNote)
        Try
            dbComm.ExecuteNonQuery()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("Updating Indiv Vital event, SQL: {0}", strSQL), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try
    End Sub

#End Region

#Region "Events"
    'The following functions handle events for both legacy 2k/3 and former versions.

    Friend Function AddEventRole(ByVal evtName As String, ByVal roleStr As String) As Integer
        ' Finds or creates a tblRO role row for an event name and role, returning its IDRO. It
        ' returns 0 below version 8, for an empty role, or on any error.
        Dim strSQL As String
        Dim dbComm As OleDbCommand
        Dim iRoleID As Integer = 0

        'Applies to Legacy 2k/3 only
        If mDBMajorVersion < 8 Then
            Return 0
        End If

        dbComm = conMain.CreateCommand

        If String.IsNullOrEmpty(roleStr) Then
            Return 0
        End If

        Try
            strSQL = "SELECT IDRO FROM tblRO WHERE EventName=? AND Role=?"
            dbComm.CommandText = strSQL
            dbComm.Parameters.AddWithValue("?", If(evtName, ""))
            dbComm.Parameters.AddWithValue("?", roleStr)
            iRoleID = dbComm.ExecuteScalar
            If IsDBNull(iRoleID) OrElse iRoleID = 0 Then iRoleID = 0

            ' The insert reuses the two parameters already bound for the SELECT, so the new row
            ' gets the same event name and role.
            If iRoleID = 0 Then
                strSQL = "INSERT INTO tblRO (EventName, Role) VALUES(?,?)"
                dbComm.CommandText = strSQL
                dbComm.ExecuteNonQuery()
                iRoleID = LegacyIdentityGet()
            End If
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog("Error adding role to Legacy.", ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
            ' Unlike the other methods, a failure here is logged and returns 0 instead of
            ' rethrowing, so the link is still written with role 0.
            Return 0
        End Try

        Return iRoleID

    End Function
    ''' <summary>
    ''' Counts a person's event rows of one IDType, in tblER below version 8 or tblEX from 8. Errors
    ''' are logged and give 0.
    ''' </summary>
    Friend Function GetEventCount(ByVal idir As Integer, ByVal idtype As Integer) As Integer
        Dim strSQL As String
        Dim dbComm As OleDbCommand
        Dim iExistingEventLinks As Integer = 0

        dbComm = conMain.CreateCommand
        Try
            If mDBMajorVersion < 8 Then
                strSQL = String.Format("SELECT COUNT(*) FROM tblER WHERE IDIR={0} AND IDType={1}", idir, idtype)
            Else
                strSQL = String.Format("SELECT COUNT(*) FROM tblEX WHERE IDIR={0} AND IDType={1}", idir, idtype)
            End If
            dbComm.CommandText = strSQL
            iExistingEventLinks = dbComm.ExecuteScalar
            If IsDBNull(iExistingEventLinks) Then iExistingEventLinks = 0
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog("Error checking Event Link count in Legacy.", ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
            Return 0
        End Try

        Return iExistingEventLinks

    End Function

    ''' <summary>
    ''' Finds the Order slot for a new event by sort date and shifts later events up to make room.
    ''' For example, with rows ordered 0, 1, 2 and sort dates 100, 200, 300, a new date of 150
    ''' returns 1 and renumbers the rows dated 200 and 300 to 2 and 3. A date of 400 shifts nothing
    ''' and returns the count, 3.
    ''' </summary>
    Private Function GetEventOrder(ByRef evt As DocumentEvent, ByVal iderType As Integer, ByVal idir As Integer, ByVal evtSortDate As Integer) As Integer
        Dim bOrderIncluded As Boolean
        Dim dbComm As OleDbCommand = conMain.CreateCommand
        Dim dbCommOrder As OleDbCommand = conMain.CreateCommand
        Dim dbReaderEvts As OleDbDataReader
        Dim iStartOrder As Integer
        Dim iNewOrder As Integer
        Dim iTempID As Integer
        Dim iEventCount As Integer

        ' Any type other than 20 is treated as type 0, so all non-20 events share one ordering.
        If iderType <> 20 Then
            iderType = 0
        End If

        If mDBMajorVersion < 8 Then
            dbComm.CommandText = String.Format("SELECT * FROM tblER WHERE IDIR={0} AND IDType={1} ORDER BY [Order]", idir, iderType)
        Else
            dbComm.CommandText = String.Format("SELECT * FROM tblEX INNER JOIN tblER On tblEX.IDER=tblER.IDER WHERE tblEX.IDIR={0} AND tblEX.IDType={1} ORDER BY [tblEX].[Order]", idir, iderType)
        End If

        iStartOrder = -1
        iNewOrder = 0
        bOrderIncluded = False
        iEventCount = 0
        Try
            dbReaderEvts = dbComm.ExecuteReader()
            ' Updates run on a second command while this reader is still open on conMain.
            While dbReaderEvts.Read()
                iEventCount += 1
                If mDBMajorVersion < 8 Then
                    ' A strictly later date opens the gap, so a new event dated the same as an
                    ' existing one goes after it.
                    If evtSortDate < CInt(dbReaderEvts("EventSD")) And Not bOrderIncluded Then
                        bOrderIncluded = True
                        iStartOrder = CInt(dbReaderEvts("Order"))
                        iNewOrder = (iStartOrder + 1)
                    End If

                    If bOrderIncluded Then
                        iTempID = CInt(dbReaderEvts("IDER"))
                        dbCommOrder.CommandText = String.Format("UPDATE tblER SET [Order] = {0} WHERE IDER = {1}", iNewOrder, iTempID)
                        dbCommOrder.ExecuteNonQuery()
                        iNewOrder += 1
                    End If
                Else
                    If evtSortDate < CInt(dbReaderEvts("EventSD")) And Not bOrderIncluded Then
                        bOrderIncluded = True
                        iStartOrder = CInt(dbReaderEvts("Order"))
                        iNewOrder = (iStartOrder + 1)
                    End If

                    If bOrderIncluded Then
                        iTempID = CInt(dbReaderEvts("IDEX"))
                        dbCommOrder.CommandText = String.Format("UPDATE tblEX SET [Order] = {0} WHERE IDEX = {1}", iNewOrder, iTempID)
                        dbCommOrder.ExecuteNonQuery()
                        iNewOrder += 1
                    End If
                End If
            End While

            ' No later event found, so the new event goes at the end, at position iEventCount.
            If iStartOrder = -1 Then iStartOrder = iEventCount

            dbReaderEvts.Close()
        Catch ex As Exception
            mbExportError = True
            ' The message text decides which command's SQL gets logged, the renumbering UPDATE or
            ' the SELECT.
            If ex.Message.Contains("UPDATE") Then
                MCommon.OutputToLog(String.Format("Error updating event order, SQL: {0}", dbCommOrder.CommandText), ex.Message, _
                    MCommon.eTypeLogMessage.Error, logfilename)
            Else
                MCommon.OutputToLog(String.Format("Error getting event order, SQL: {0}", dbComm.CommandText), ex.Message, _
                    MCommon.eTypeLogMessage.Error, logfilename)
            End If
            If dbReaderEvts IsNot Nothing AndAlso Not dbReaderEvts.IsClosed Then
                dbReaderEvts.Close()
            End If
            Throw ex
        End Try

        Return iStartOrder

    End Function

    ''' <summary>
    ''' Inserts the tblER event row and returns the value LegacyIdentityGet reports, which callers
    ''' use as the new IDER. Below version 8 the row also carries the person, order and exclude
    ''' flag; from 8 those go into the link row.
    ''' </summary>
    Private Function AddEventRecord(ByRef evt As DocumentEvent, ByVal idertype As Integer, ByRef Remarks As String, _
        ByVal idet As Integer, ByVal idX As Integer) As Integer
        Dim strSQL As String
        Dim dbComm As OleDbCommand
        Dim evtDate As Integer = 0
        Dim evtStoredDate As String = ""
        Dim evtPrivate As Byte = 0
        Dim iSortDate As Integer
        Dim evtOrder As Integer = 0
        Dim iLocation As Integer = 0
        Dim iderTypeZero As Integer = 0

        If evt.EPrivate Then evtPrivate = 1

        iSortDate = -99999999
        iSortDate = evt.EventSortDate
        evtStoredDate = evt.EventStoredDate

        evtOrder = 0


        If mDBMajorVersion < 8 Then
            ' Only the older layout keeps order on the event row; from version 8,
            ' AddEventLinkRecord computes the order for tblEX instead.
            evtOrder = GetEventOrder(evt, idertype, idX, iSortDate)
        End If

        iLocation = AddLocation(evt.EventLocation, 0)
        ' A location ID of 0 is stored as 1.
        If iLocation = 0 Then iLocation = 1

        iderTypeZero = 0
        If idertype = 20 Then iderTypeZero = 20
        If mDBMajorVersion < 8 Then
            ' Values are formatted into the SQL text, with each string wrapped in double quotes
            ' and passed through QuoteDoubler so embedded double quotes are doubled.
            strSQL = "INSERT INTO tblER (IDIR, IDType, IDET, [Order], EventSD, EventD, IDLREvent, [Desc], [Description], " & _
                "EventExclude) VALUES(" & _
                    idX.ToString & ", " & iderTypeZero.ToString & ", " & _
                    idet.ToString & ", " & evtOrder.ToString & ", " & _
                    iSortDate.ToString & ",""" & MCommon.QuoteDoubler(evtStoredDate) & """, " & _
                    iLocation.ToString & _
                    ",""" & MCommon.QuoteDoubler(Remarks) & """,""" & MCommon.QuoteDoubler(evt.EventDesc) & """, " & _
                    evtPrivate.ToString & " )"
        Else
            ' Add fields for Legacy 8 and later
            strSQL = "INSERT INTO tblER (IDIDOwner, IDType, IDET, EventSD, EventD, IDLREvent, [Desc], [Description]) VALUES(" & _
                    idX.ToString & ", " & iderTypeZero.ToString & ", " & idet.ToString & ", " & iSortDate.ToString & _
                    ",""" & MCommon.QuoteDoubler(evtStoredDate) & """, " & _
                    iLocation.ToString & _
                    ",""" & MCommon.QuoteDoubler(Remarks) & """,""" & MCommon.QuoteDoubler(evt.EventDesc) & """ )"
        End If

        dbComm = New OleDbCommand(strSQL, conMain)
        Try
            dbComm.ExecuteNonQuery()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("Error adding event record.  SQL String: {0}", strSQL), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try

        Return LegacyIdentityGet()

    End Function

    ''' <summary>
    ''' Writes the tblEX row that links a person to an event created by AddEventRecord, but only for
    ''' version 8 and later.
    ''' </summary>
    Private Sub AddEventLinkRecord(ByRef evt As DocumentEvent, ByVal iderType As Integer, ByRef eperson As EventPerson, ByVal ider As Integer, ByVal idir As Integer, ByVal idtype As Integer)
        Dim strSQL As String
        Dim dbComm As OleDbCommand
        Dim evtPrivate As Byte = 0
        Dim iSortDate As Integer
        Dim evtOrder As Integer = 0
        Dim iiderRole As Integer
        Dim evtName As String = ""

        'Applies to Legacy 2k/3 only
        If mDBMajorVersion < 8 Then
            Exit Sub
        End If

        If evt.EPrivate Then evtPrivate = 1

        iSortDate = -99999999
        iSortDate = evt.EventSortDate
        ' IDERTYPE_INDIV_EVENTS is stored as 0 in IDERType.
        If iderType = IDERTYPE_INDIV_EVENTS Then iderType = 0

        'Get the Order field value
        evtOrder = GetEventOrder(evt, idtype, idir, iSortDate)

        ' The primary person gets role 0. Other people get a tblRO role looked up by event name
        ' and their own role text.
        If eperson.Primary Then
            iiderRole = 0
        Else
            ' This comparison ignores case, so any casing of "baptism" is renamed when
            ' mbLegacyUseBaptism is on.
            If evt.EventTypeName.ToLower() = "baptism" And mbLegacyUseBaptism = True Then
                'If user set Baptism for christening role mapping, use the event name "Christening - no Baptism
                evtName = "Christening"
            Else
                evtName = evt.EventTypeName
            End If
            iiderRole = AddEventRole(evtName, eperson.Role)
        End If

        ' Type 20 links store empty notes. Other links carry the person's remarks.
        If iderType = 20 Then
            strSQL = String.Format("INSERT INTO tblEX (IDIR, IDType, IDERType, IDER, [Order], [Notes], IDRO, [Private]) VALUES({0}, {1}, {2}, {3}, {4}, """",{5}, {6} )", idir, idtype, iderType, ider, evtOrder, iiderRole, evtPrivate)
        Else
            strSQL = String.Format("INSERT INTO tblEX (IDIR, IDType, IDERType, IDER, [Order], [Notes], IDRO, [Private]) VALUES({0}, {1}, {2}, {3}, {4}, ""{5}"",{6}, {7} )", idir, idtype, iderType, ider, evtOrder, MCommon.QuoteDoubler(eperson.Remarks), iiderRole, evtPrivate)
        End If
        dbComm = New OleDbCommand(strSQL, conMain)

        Try
            dbComm.ExecuteNonQuery()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("Error adding event link.  SQL String: {0}", strSQL), ex.Message, _
                MCommon.eTypeLogMessage.Error, logfilename)
            Throw ex
        End Try

    End Sub

#End Region

#Region "Readers"

    ''' <summary>
    ''' Opens a reader over tblMR rows where the person is husband or wife. Returns Nothing for an
    ''' empty id, and CInt throws on non-numeric text.
    ''' </summary>
    Public Function GetReaderForMarriages(ByVal idir As String) As IDataReader

        Dim dbComm As OleDbCommand
        Dim dbReader As OleDbDataReader

        If String.IsNullOrEmpty(idir) Then Return Nothing

        Try
            dbComm = conMain.CreateCommand
            dbComm.CommandText = "SELECT ID, IDMR, IDIRHusb, HusbOrder, HusbSurname, HusbGivenName, IDIRWife, WifeOrder, WifeSurname, WifeGivenName FROM tblMR " & _
                "WHERE tblMR.IDIRHusb=? OR tblMR.IDIRWife=?"
            ' The same ID is bound twice because OleDb "?" parameters are positional, one per
            ' placeholder.
            dbComm.Parameters.AddWithValue("?", CInt(idir))
            dbComm.Parameters.AddWithValue("?", CInt(idir))

            ' The reader stays open on conMain and is returned to the caller, who must close it
            ' before other readers run on that connection.
            dbReader = dbComm.ExecuteReader

        Catch ex As Exception
            Throw ex
        End Try

        Return dbReader

    End Function

    ''' <summary>
    ''' Opens a reader over the tblCR child rows of one family (IDMR). An empty mrin returns
    ''' Nothing, and the caller closes the reader.
    ''' </summary>
    Public Function GetReaderForChildren(ByVal mrin As String) As IDataReader

        Dim dbComm As OleDbCommand
        Dim dbReader As OleDbDataReader

        If String.IsNullOrEmpty(mrin) Then Return Nothing

        Try
            dbComm = conMain.CreateCommand
            dbComm.CommandText = "SELECT IDCR, IDMR, IDIR FROM tblCR WHERE IDMR=?"
            dbComm.Parameters.AddWithValue("?", CInt(mrin))

            dbReader = dbComm.ExecuteReader

        Catch ex As Exception
            Throw ex
        End Try

        Return dbReader

    End Function

    ''' <summary>
    ''' Opens a reader over the tblCR rows where this person is the child; their IDMR values
    ''' identify the parents' families. The caller closes the reader.
    ''' </summary>
    Public Function GetReaderForParents(ByVal idir As String) As IDataReader

        Dim dbComm As OleDbCommand
        Dim dbReader As OleDbDataReader

        If String.IsNullOrEmpty(idir) Then Return Nothing

        Try
            dbComm = conMain.CreateCommand
            dbComm.CommandText = "SELECT IDCR, IDMR, IDIR FROM tblCR WHERE IDIR=?"
            dbComm.Parameters.AddWithValue("?", CInt(idir))

            dbReader = dbComm.ExecuteReader

        Catch ex As Exception
            Throw ex
        End Try

        Return dbReader

    End Function

#End Region

End Class
