' Converts an older Jet database into a newer one table by table, following the fixed order in
' TablesArray. Start opens both databases through the shared gclsDAClooz and gclsDACloozOld
' objects, resets the log file and caches the old event list. It then walks TablesArray and sends
' each entry either to AutoConvertDB, which is a plain column-by-column copy, or to a
' table-specific routine chosen by its input and output names. Progress is reported through events
' at the conversion, table and row level. A failing table is logged and reported, and the loop
' carries on with the next entry. After the loop, Start stamps the system info with the current
' date and closes both connections.
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading

Namespace Conversion
    Partial Public Class clsConversion
        ''' <summary>
        ''' Path of the source database, set by the constructor; Start appends it to the Jet
        ''' provider string to build OldCloozConnectionString.
        ''' </summary>
        Private OldCloozDBName As String
        Private OldCloozConnectionString As String

        ''' <summary>
        ''' Path of the target database; Start builds NewCloozConnectionString from it the same way.
        ''' </summary>
        Private NewCloozDBName As String
        Private NewCloozConnectionString As String

        ''' <summary>
        ''' In the code shown, BeginConversion fires once before the table loop, and EndConvertion
        ''' fires only after the whole run ends without an outer exception. ErrorConvertion fires
        ''' once for each failed table and once for an outer failure other than a thread abort.
        ''' </summary>
        Public Event BeginConversion As BeginConversionEventHandler
        Public Event EndConvertion As EndConvertionEventHandler
        Public Event ErrorConvertion As ErrorConvertionEventHandler
        Public Event LogMessage As LogMessageEventHandler
        Public Event BeginTableConvertion As BeginTableConvertionEventHandler
        Public Event EndTableConvertion As EndTableConvertionEventHandler
        ''' <summary>
        ''' AutoConvertDB raises the row events for every copied row, with a 1-based running count.
        ''' </summary>
        Public Event BeginRowConvertion As BeginRowConvertionEventHandler
        Public Event EndRowConvertion As EndRowConvertionEventHandler
        Public Event ImageFileError As ImageFileErrorEventHandler

        ''' <summary>
        ''' These are the same connection objects held by the shared data-access objects, so closing
        ''' them in Start also closes the shared ones.
        ''' </summary>
        Private oOldCloozConnect As OleDb.OleDbConnection
        Private oNewCloozConnect As OleDb.OleDbConnection

        Private transET As New Generic.Dictionary(Of Integer, Integer)
        Private transAR As New Generic.Dictionary(Of Integer, Integer)
        Private transLR As New Generic.Dictionary(Of Integer, Integer)

        Dim mintRepositoryOffset As Integer = 0
        Dim mintEventOffset As Integer = 0
        Dim mintLocationOffset As Integer = 0
        Dim mintSourceOffset As Integer = 0
        ''' <summary>
        ''' Filled once in Start with EventID and Event from the old tblEvent, before any table is
        ''' converted, so the data is available throughout the loop.
        ''' </summary>
        Dim mdsEvent As DataSet = New DataSet
        Dim mintDistrictIncreament As Integer
        ''' <summary>
        ''' Entries are processed strictly in array order. The input name "PeopleFileLink" appears
        ''' nine times, and only the output name tells these entries apart. Output tblDistrict is
        ''' filled by two entries, tblPlace1 and tblPlace3, which go to different routines. A Custom
        ''' entry needs a matching Case in Start; without one nothing is converted, and the log line
        ''' repeats the previous count.
        ''' </summary>
        Private TablesArray() As stTablesArray = {
                                                New stTablesArray("tblLocation", "tblLR", eTypeOperation.Custom),
                                                New stTablesArray("tblRepository", "tblAR", eTypeOperation.Custom),
                                                New stTablesArray("tblEvent", "tblET", eTypeOperation.Custom),
                                                New stTablesArray("tblTitle", "tblSource", eTypeOperation.Custom),
                                                New stTablesArray("PhotoFiles", "tblPhotoFiles", eTypeOperation.Custom),
                                                New stTablesArray("People", "tblPeople", eTypeOperation.Automatic),
                                                New stTablesArray("tblCountry", "tblCountry", eTypeOperation.Custom),
                                                New stTablesArray("tblCities", "tblCities", eTypeOperation.Automatic),
                                                New stTablesArray("tblGiven", "tblGiven", eTypeOperation.Automatic),
                                                New stTablesArray("tblPlace1", "tblDistrict", eTypeOperation.Custom),
                                                New stTablesArray("tblPlace2", "tblVillage", eTypeOperation.Custom),
                                                New stTablesArray("tblPlace3", "tblDistrict", eTypeOperation.Custom),
                                                New stTablesArray("tblPlace4", "tblParish", eTypeOperation.Custom),
                                                New stTablesArray("tblPlace5", "tblRole", eTypeOperation.Custom),
                                                New stTablesArray("tblOccupation", "tblOccupation", eTypeOperation.Automatic),
                                                New stTablesArray("tblReligion", "tblReligion", eTypeOperation.Automatic),
                                                New stTablesArray("tblState", "tblState", eTypeOperation.Custom),
                                                New stTablesArray("tblCounty", "tblCounty", eTypeOperation.Automatic),
                                                New stTablesArray("tblSurname", "tblSurname", eTypeOperation.Custom),
                                                New stTablesArray("tblTownship", "tblTownship", eTypeOperation.Automatic),
                                                New stTablesArray("tblStreet", "tblStreet", eTypeOperation.Custom),
                                                New stTablesArray("Document", "tblDocuments", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkDocument", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkCensusSubst", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkCANCensus", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkFORCensus", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkUKCensus", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkUSCensus", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkUSCensus_A", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkUSCensus_B", eTypeOperation.Custom),
                                                New stTablesArray("PeopleFileLink", "tblPeopleFileLinkUSCensus_C", eTypeOperation.Custom)
                                                    }
        Private CountriesList As Hashtable = New Hashtable

        Private mblnPFLReference As Boolean
        Private mblnPFLDescription As Boolean
        Private mblnPFLColor As Boolean
        Private mblnPFLEntered As Boolean

        ''' <summary>
        ''' Only stores the two paths; no connection is opened until Start runs.
        ''' </summary>
        Public Sub New(ByVal _OldCloozDBName As String, ByVal _NewCloozDBName As String)
            Me.OldCloozDBName = _OldCloozDBName
            Me.NewCloozDBName = _NewCloozDBName
        End Sub

        Public ReadOnly Property pInputDBName() As String
            Get
                Return Me.OldCloozDBName
            End Get
        End Property

        Public ReadOnly Property pCloozDBName() As String
            Get
                Return Me.NewCloozDBName
            End Get
        End Property

        Public ReadOnly Property pTablesArray() As stTablesArray()
            Get
                Return TablesArray
            End Get
        End Property

        ''' <summary>
        ''' Returns the upper bound, not the length: with the 31 entries above it returns 30, the
        ''' same last index that Start's loop uses.
        ''' </summary>
        Public ReadOnly Property pCountTables() As Integer
            Get
                Return (TablesArray.GetUpperBound(0))
            End Get
        End Property

        ''' <summary>
        ''' Runs the whole conversion synchronously. Each table has its own Try, so one failed table
        ''' does not stop the rest. The outer Try covers opening the databases, loading the events
        ''' and the steps after the loop.
        ''' </summary>
        Public Sub Start()
            Dim st As stTablesArray
            Dim CU As Integer

            ' OLE DB Services = -2 turns off OLE DB resource pooling, so closing a connection
            ' releases the database file.
            OldCloozConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;OLE DB Services = -2;Data Source=" & pInputDBName
            NewCloozConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;OLE DB Services = -2;Data Source=" & pCloozDBName
            Try
                ' Both shared objects are closed before they are reopened, so they end up bound to
                ' the two chosen files even if they were open on others.
                gclsDAClooz.ConnectionClose()
                gclsDACloozOld.ConnectionClose()
                gclsDAClooz.ConnectionOpen(NewCloozConnectionString)
                gclsDACloozOld.ConnectionOpen(OldCloozConnectionString)

                Me.oOldCloozConnect = gclsDACloozOld.Connection
                Me.oNewCloozConnect = gclsDAClooz.Connection
                ' Removes the previous run's Conversion.txt before the first log line of this run
                ' is written.
                If System.IO.File.Exists(MSettings.User_App_Data_Path + "\Conversion.txt") Then
                    System.IO.File.Delete(MSettings.User_App_Data_Path + "\Conversion.txt")
                End If
                WriteToLog("---------------- START " & Date.Now & " ---------------------")
                WriteToLog("Converting from '" & pInputDBName & "' to '" & pCloozDBName & "'")
                ' Lets pending window messages be handled between the long database steps, which
                ' keeps the caller's window responsive.
                System.Windows.Forms.Application.DoEvents()
                ' The events are read only once, from the old database, before any table is
                ' converted.
                Dim oEventAdapter As New Data.OleDb.OleDbDataAdapter(New Data.OleDb.OleDbCommand("Select EventID, Event from tblEvent", oOldCloozConnect))
                oEventAdapter.Fill(mdsEvent)
                RaiseEvent BeginConversion()
                ' st and CU are reused on each pass. CU keeps the previous value if no routine is
                ' called for the current entry.
                For i As Integer = 0 To TablesArray.GetUpperBound(0)
                    Try
                        st = TablesArray(i)
                        System.Windows.Forms.Application.DoEvents()
                        If st.TypeOperation = eTypeOperation.Automatic Then
                            ' The row count that GetRows reads from the old table is passed to
                            ' listeners before the copy begins.
                            RaiseEvent BeginTableConvertion(st.InputTableName, st.OutputTableName, GetRows(st.InputTableName, Me.oOldCloozConnect))
                            CU = AutoConvertDB(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                        ElseIf st.TypeOperation = eTypeOperation.Custom Then
                            RaiseEvent BeginTableConvertion(st.InputTableName, st.OutputTableName, GetRows(st.InputTableName, Me.oOldCloozConnect))
                            ' Dispatch goes by input table name. The routine names do not always
                            ' match the output table, for example tblPlace1 and tblPlace3 both go
                            ' to district routines.
                            Select Case st.InputTableName
                                Case "tblCountry"
                                    CU = tblCountry(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblState"
                                    CU = tblState(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblStreet"
                                    CU = tblStreet(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblSurname"
                                    CU = tblSurname(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblPlace1"
                                    CU = tblDistrict1(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblPlace3"
                                    CU = tblDistrict2(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblPlace2"
                                    CU = tblVillage(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblPlace4"
                                    CU = tblParish(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblPlace5"
                                    CU = tblRole(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblLocation" ' Constans.cTableLocation
                                    CU = tblLocation(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblEvent" ' Constans.cTableEvent
                                    CU = tblEvent(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblRepository" ' Constans.cTableRepository
                                    CU = tblRepository(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "tblTitle" ' Constans.cTableTitle
                                    CU = tblTitle(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "Document" ' Constans.cTableDocuments
                                    CU = tblDocuments(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                Case "PhotoFiles" ' Constans.cTablePhoto
                                    CU = tblPhotoFiles(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                ' One source table feeds nine targets, so a second Select picks
                                ' the routine by output table name.
                                Case "PeopleFileLink"
                                    Select Case st.OutputTableName
                                        Case "tblPeopleFileLinkDocument"
                                            CU = tblPeopleFileLinkDocument(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkCensusSubst"
                                            CU = tblPeopleFileLinkCensusSubst(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkCANCensus"
                                            CU = tblPeopleFileLinkCANCensus(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkFORCensus"
                                            CU = tblPeopleFileLinkFORCensus(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkUKCensus"
                                            CU = tblPeopleFileLinkUKCensus(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkUSCensus"
                                            CU = tblPeopleFileLinkUSCensus(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkUSCensus_A"
                                            CU = tblPeopleFileLinkUSCensus_A(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkUSCensus_B"
                                            CU = tblPeopleFileLinkUSCensus_B(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                        Case "tblPeopleFileLinkUSCensus_C"
                                            CU = tblPeopleFileLinkUSCensus_C(st, Me.oOldCloozConnect, Me.oNewCloozConnect)
                                    End Select
                            End Select

                        End If

                        ' Written only when the routine returned without throwing. CU is the count
                        ' that routine reports.
                        WriteToLog("Converted successful InputTableName=" & st.InputTableName & "; OutputTableName=" & st.OutputTableName & "; CountRows=" & CU)
                        System.Windows.Forms.Application.DoEvents()
                    Catch ex As Exception
                        ' The error is logged with both table names, and ErrorConvertion is
                        ' raised. The loop then moves to the next entry.
                        WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName, String.Format("({0}) {1}", st.InputTableName, ex.Message), MCommon.eTypeLogMessage.Error)
                        System.Windows.Forms.Application.DoEvents()
                        RaiseEvent ErrorConvertion(ex.Message)
                    End Try
                Next
                ' SystemDBInfoGet reads into y and x. y is then written back with today's date as
                ' the second value.
                Dim x, y As String
                SystemDBInfoGet(y, x)
                SystemDBInfoSet(y, Now.Date.ToString)

                ' Both connections are closed and cleared only on the success path; the Catch
                ' blocks close them without clearing.
                Me.oOldCloozConnect.Close()
                Me.oOldCloozConnect = Nothing
                Me.oNewCloozConnect.Close()
                Me.oNewCloozConnect = Nothing

                WriteToLog("---------------- END " & Date.Now & " ---------------------")
                System.Windows.Forms.Application.DoEvents()
                RaiseEvent EndConvertion()
            Catch exThread As ThreadAbortException
                WriteToLog("Error converting InputTableName=" & st.InputTableName & "; OutputTableName=" & st.OutputTableName, exThread.Message, MCommon.eTypeLogMessage.Error)
                System.Windows.Forms.Application.DoEvents()
                If Me.oOldCloozConnect IsNot Nothing Then Me.oOldCloozConnect.Close()
                If Me.oNewCloozConnect IsNot Nothing Then Me.oNewCloozConnect.Close()
            Catch ex As Exception
                WriteToLog("Error converting InputTableName=" & st.InputTableName & "; OutputTableName=" & st.OutputTableName, ex.Message, MCommon.eTypeLogMessage.Error)
                System.Windows.Forms.Application.DoEvents()
                If Me.oOldCloozConnect IsNot Nothing Then Me.oOldCloozConnect.Close()
                If Me.oNewCloozConnect IsNot Nothing Then Me.oNewCloozConnect.Close()
                RaiseEvent ErrorConvertion("Error converting InputTableName=" & st.InputTableName & "; OutputTableName=" & st.OutputTableName & Chr(13) & " ERROR -> " & ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Copies every row of the input table into the emptied output table, matching fields by
        ''' column name. It returns the number of rows copied: a 120-row source returns 120, and an
        ''' empty source returns 0.
        ''' </summary>
        Private Function AutoConvertDB(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As Integer
            Dim oNew As New OleDbDataAdapter
            Dim oDataCommandBuilder As OleDbCommandBuilder

            Dim odsNew As New DataSet
            Dim strNew As String
            Dim odaNewCommand As New OleDb.OleDbCommand

            Dim odaOldCommand As New OleDb.OleDbCommand
            Dim odaOld As New OleDbDataAdapter
            Dim odsOld As New DataSet
            Dim strOld As String
            Dim CountRows As Integer
            ' Input and output table names are put straight into the SQL text, so they must be
            ' valid Jet table names.
            strOld = "select * from " & st.InputTableName & ""
            strNew = "select * from " & st.OutputTableName & ""
            odaNewCommand.CommandText = strNew
            odaNewCommand.Connection = oNewCloozConnect
            oNew.SelectCommand = odaNewCommand

            odaOldCommand.CommandText = strOld
            odaOldCommand.Connection = oOldCloozConnect
            odaOld.SelectCommand = odaOldCommand

            ' The builder is bound to oNew, so the later Update can build its INSERT command from
            ' the select * query on the output table.
            oDataCommandBuilder = New OleDbCommandBuilder(oNew)

            ' The target table is emptied before oNew is filled. odsNew therefore starts with no
            ' rows, and the Update inserts only the copied rows.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            odaOld.Fill(odsOld, st.InputTableName)
            ' Filling the empty target mainly gives odsNew the output table's columns and types,
            ' which NewRow needs.
            oNew.Fill(odsNew, st.OutputTableName)
            Dim orwNew As DataRow
            Dim coll As DataColumn
            For Each orwLOld As DataRow In odsOld.Tables(st.InputTableName).Rows
                CountRows += 1
                RaiseEvent BeginRowConvertion(orwLOld, CountRows)
                orwNew = odsNew.Tables(st.OutputTableName).NewRow
                ' The loop runs over the source columns. A target column missing from the source
                ' keeps its default, and a source column missing from the target throws. That
                ' exception reaches Start's per-table Catch after the target has already been
                ' cleared.
                For Each coll In odsOld.Tables(st.InputTableName).Columns
                    orwNew(coll.ColumnName) = orwLOld(coll.ColumnName)
                Next
                ' Rows are only added in memory here. The row events fire before anything reaches
                ' the database.
                odsNew.Tables(st.OutputTableName).Rows.Add(orwNew)
                RaiseEvent EndRowConvertion(CountRows)
            Next
            ' All added rows are sent to the target in one Update after the loop. A failure here
            ' leaves the target cleared, and Start logs the error for this table.
            oNew.Update(odsNew, st.OutputTableName)
            odsNew.AcceptChanges()

            Return CountRows
        End Function
    End Class

End Namespace
