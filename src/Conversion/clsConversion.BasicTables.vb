' Copies lookup lists from the old database on oOldCloozConnect into matching tables on the new
' connection. Most methods follow the same steps: fill the input table into one DataSet and the
' output table into another, call ClearNewCloozTable on the output, map each old row's columns
' onto a new row, then write the added rows with the adapter's Update. BeginRowConvertion and
' EndRowConvertion fire per row for progress. mintDistrictIncreament is written by tblDistrict1
' and read by tblDistrict2, so that order matters. tblLocation and tblEvent also fill the transLR
' and transET ID maps for later lookups.
Option Explicit On

Imports Clooz.CBLConnection
Imports Clooz.CBLDictionary
Imports System.Data

Namespace Conversion
    Partial Public Class clsConversion

#Region "Basic Convertion"
        ''' <summary>
        ''' Streets are written with a parameterized INSERT per row rather than through the adapter,
        ''' and ExecuteNonQuery needs oNewCloozConnect to be open already. daLS and dsLS are still
        ''' loaded and updated, but nothing is added to dsLS, so the final Update has no pending
        ''' rows to send. Returns the count of source rows as the String result.
        ''' </summary>
        Private Function tblStreet(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            ' The command builder gives daLS an insert command derived from its SELECT. Without
            ' it, an Update with added rows would fail for lack of an InsertCommand.
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            ' The clear runs after Fill, so dsLS still holds the rows it loaded. They are in the
            ' Unchanged state, and Update only sends Added, Modified or Deleted rows, so they are
            ' never written back.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            ' i is the 1-based position of the source row. Both events receive it, so a listener
            ' can match each Begin with its End.
            For Each row As DataRow In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(row, i)

                ' OleDb binds ? markers by position, not by name. The two parameters must be added
                ' in the same order as the column list; the @ names are labels only.
                Dim strQ As String = "insert into tblStreet (StreetID,Street) " & _
                " values(?,?)"

                Dim Xcommand As New OleDb.OleDbCommand(strQ, oNewCloozConnect)
                Xcommand.Parameters.AddWithValue("@StreetID", row.Item("StreetID"))
                Xcommand.Parameters.AddWithValue("@Street", row.Item("Street"))
                Xcommand.ExecuteNonQuery()
                RaiseEvent EndRowConvertion(i)
            Next

            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()

            Return i

        End Function

        ''' <summary>
        ''' Copies surnames, keeping SurnameID. The text comes from the old column named "Alternate
        ''' Surname", not from a column called Surname.
        ''' </summary>
        Private Function tblSurname(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            Dim myRowLS As System.Data.DataRow

            Dim oleDbEnumerator4 As System.Collections.IEnumerator

            For Each rowOS As DataRow In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                myRowLS.Item("SurnameID") = rowOS.Item("SurnameID")
                ' Concatenating with "" turns a DBNull source value into an empty string, so the
                ' Surname column is given text rather than DBNull.
                myRowLS.Item("Surname") = rowOS.Item("Alternate Surname") & ""
                ' Rows.Add only marks the row Added. Nothing reaches the database until the Update
                ' after the loop, which inserts all the collected rows in one pass.
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next
            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Copies states, keeping StateID. A null or empty state name is stored as a single space,
        ''' and each converted pair is echoed to the console.
        ''' </summary>
        Private Function tblState(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            ' Here the clear runs before either Fill.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)
            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            ' Rows.Clear removes the loaded rows outright instead of marking them Deleted, so the
            ' later Update sends no DELETE for them. Tables(0) is the output table because it is
            ' the only table filled into dsLS.
            dsLS.Tables(0).Rows.Clear()
            Dim rowLS, rowOS As System.Data.DataRow
            Dim enumerator2 As System.Collections.IEnumerator
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                rowLS = dsLS.Tables(st.OutputTableName).NewRow()
                enumerator2 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                rowLS.Item("StateID") = rowOS.Item("StateID")
                ' IIf evaluates both branches. That is harmless here because reading a DBNull item
                ' does not throw, and only the chosen value is stored, so a null state becomes "
                ' ".
                rowLS.Item("State") = IIf(IsDBNull(rowOS.Item("State")), " ", rowOS.Item("State"))
                ' Catches the case the null test misses: an empty string "" is also stored as " ".
                ' CStr never meets DBNull here because the line above already replaced it.
                If String.IsNullOrEmpty(CStr(rowLS.Item("State"))) Then
                    rowLS.Item("State") = " "
                End If
                dsLS.Tables(st.OutputTableName).Rows.Add(rowLS)
                ' Trace output only. For StateID 3 with an empty name it prints ID: 3 followed by
                ' ' ', and it has no effect on the data.
                System.Console.WriteLine(String.Format("ID: {0},  '{1}'", rowLS.Item("StateID"), rowLS.Item("State")))
                RaiseEvent EndRowConvertion(i)
            Next
            ' No AcceptChanges follows, unlike the other lists. dsLS is local and is dropped on
            ' return.
            daLS.Update(dsLS, st.OutputTableName)
            Return i
        End Function

        ''' <summary>
        ''' The template's country rows are removed first, as for the other lists. The adapter is
        ''' built from the query text and the new connection.
        ''' </summary>
        Private Function tblCountry(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2

            daOS.Fill(dsOS, st.InputTableName)

            ' This constructor sets SelectCommand from the query text and connection, which the
            ' builder on the next line needs before it can derive the insert.
            daLS = New System.Data.OleDb.OleDbDataAdapter(str4, oNewCloozConnect)
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)
            daLS.Fill(dsLS, st.OutputTableName)

            ' The rows are deleted from the database table and dropped from memory.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)
            dsLS.Tables(st.OutputTableName).Rows.Clear()

            ' After Rows.Clear nothing is pending, so the only rows Update sees as Added are those
            ' created in the loop below.
            dsLS.AcceptChanges()
            Dim myRowLS, rowOS As System.Data.DataRow
            Dim oleDbEnumerator4 As System.Collections.IEnumerator


            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                myRowLS.Item("CountryID") = rowOS.Item("CountryID")
                ' A DBNull country name becomes an empty string through the concatenation.
                myRowLS.Item("Country") = rowOS.Item("Country") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next

            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Copies old Place4 rows into the parish list, with Place4ID becoming ParishID and Place4
        ''' becoming Parish. A null name is stored as an empty string.
        ''' </summary>
        Private Function tblParish(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            ' The clear follows both Fills. The loaded rows stay Unchanged in dsLS, so Update
            ' inserts only the rows added below.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            Dim myRowLS, rowOS As System.Data.DataRow
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow
                Dim temp As System.Collections.IEnumerator = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                myRowLS.Item("ParishID") = rowOS.Item("Place4ID")
                myRowLS.Item("Parish") = rowOS.Item("Place4") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next
            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Copies old Place2 rows into the village list, with Place2ID becoming VillageID. Null
        ''' names become empty strings through the concatenation.
        ''' </summary>
        Private Function tblVillage(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            Dim myRowLS, rowOS As System.Data.DataRow
            Dim oleDbEnumerator4 As System.Collections.IEnumerator
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                myRowLS.Item("VillageID") = rowOS.Item("Place2ID")
                myRowLS.Item("Village") = rowOS.Item("Place2") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next
            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Old Place1 rows become districts, keeping their IDs. It also records the highest Place1ID,
        ''' which tblDistrict2 uses as its offset.
        ''' </summary>
        Private Function tblDistrict1(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)
            ' Unlike most of the lists, the clear runs before either Fill, so the output table is
            ' loaded after the call.
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)
            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            Dim myRowLS As System.Data.DataRow, rowOS As System.Data.DataRow
            Dim oleDbEnumerator4 As System.Collections.IEnumerator
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                ' Place1IDs are kept unchanged. tblDistrict2 depends on this when it shifts the
                ' Place3 IDs above them.
                myRowLS.Item("DistrictID") = rowOS.Item("Place1ID")
                myRowLS.Item("District") = rowOS.Item("Place1") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next

            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            ' The offset is the highest Place1ID, not the number of rows copied here.
            mintDistrictIncreament = MCommon.MaxIDGet(dsOS)
            Return i
        End Function

        ''' <summary>
        ''' Appends old Place3 rows to the same district table. It does not call ClearNewCloozTable,
        ''' so the rows tblDistrict1 wrote remain. It must run after tblDistrict1 in the same
        ''' conversion, because the ID offset comes from mintDistrictIncreament, which tblDistrict1
        ''' sets.
        ''' </summary>
        Private Function tblDistrict2(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)

            Dim myRowLS As System.Data.DataRow, rowOS As System.Data.DataRow
            Dim oleDbEnumerator4 As System.Collections.IEnumerator
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                ' With 12 as the highest Place1ID, Place3ID 5 becomes DistrictID 17, so the two ID
                ' ranges stay apart.
                myRowLS.Item("DistrictID") = rowOS.Item("Place3ID") + mintDistrictIncreament
                ' Place3 names go into the same District column as the Place1 names, with null
                ' names stored as empty strings.
                myRowLS.Item("District") = rowOS.Item("Place3") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next
            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Copies old Place5 rows into the role list, with Place5ID becoming RoleID and Place5
        ''' becoming Role. Null names become empty strings.
        ''' </summary>
        Private Function tblRole(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = oNewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = oOldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)

            daOS.Fill(dsOS, st.InputTableName)
            daLS.Fill(dsLS, st.OutputTableName)
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            Dim myRowLS, rowOS As System.Data.DataRow
            Dim oleDbEnumerator4 As System.Collections.IEnumerator
            For Each rowOS In dsOS.Tables(st.InputTableName).Rows
                i = i + 1
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                oleDbEnumerator4 = dsOS.Tables(st.InputTableName).Columns.GetEnumerator
                myRowLS.Item("RoleID") = rowOS.Item("Place5ID")
                myRowLS.Item("Role") = rowOS.Item("Place5") & ""
                dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                RaiseEvent EndRowConvertion(i)
            Next
            daLS.Update(dsLS, st.OutputTableName)
            dsLS.AcceptChanges()
            Return i
        End Function

        ''' <summary>
        ''' Copies locations into a table whose IDLR key the database assigns, and records each old
        ''' LocationID against its new IDLR in transLR. Rows are visited by ID from 1 up to maxID
        ''' rather than in table order, so new IDLRs are handed out in ascending LocationID order.
        ''' This method does not call ClearNewCloozTable. The result is maxID, which counts gaps in
        ''' the ID range, not the number of rows copied.
        ''' </summary>
        Private Function tblLocation(ByVal st As stTablesArray, ByVal OldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal NewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            Dim i As Integer
            Dim daLS As New System.Data.OleDb.OleDbDataAdapter
            Dim dbCommandbuilderLS As System.Data.OleDb.OleDbCommandBuilder
            Dim dsLS As System.Data.DataSet
            Dim str4 As String
            Dim oleSelectCommand4 As New System.Data.OleDb.OleDbCommand
            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand

            dsLS = New DataSet
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            str4 = "select * from " & st.OutputTableName & ""

            oleSelectCommand4.CommandText = str4
            oleSelectCommand4.Connection = NewCloozConnect
            daLS.SelectCommand = oleSelectCommand4

            dbCommandbuilderLS = New System.Data.OleDb.OleDbCommandBuilder(daLS)
            ' With the key, IDLR is an auto-increment column, so a new row holds an IDLR.
            daLS.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daLS.Fill(dsLS, st.OutputTableName)

            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = OldCloozConnect
            daOS.SelectCommand = oleSelectCommand2
            daOS.Fill(dsOS, st.InputTableName)
            ' maxID bounds the loop below. LocationIDs above it are never visited.
            Dim maxID As Integer = MCommon.MaxIDGet(dsOS)
            ' Making LocationID the primary key of the in-memory input table is what lets
            ' Rows.Find look up a row by its ID value.
            Dim pk(0) As DataColumn
            pk(0) = dsOS.Tables(st.InputTableName).Columns("LocationID")
            dsOS.Tables(st.InputTableName).PrimaryKey() = pk
            ' Seeds the map so an old LocationID of 0 translates to 0.
            transLR.Add(0, 0)
            Dim myRowLS, rowOS As System.Data.DataRow
            ' Example: with LocationIDs 1, 2 and 4 and maxID 4, Find returns Nothing for 3. That
            ' pass still raises BeginRowConvertion with Nothing and creates a new row, but it
            ' never adds the row, writes nothing and raises no EndRowConvertion.
            For i = 1 To maxID
                rowOS = dsOS.Tables(st.InputTableName).Rows.Find(i)
                RaiseEvent BeginRowConvertion(rowOS, i)
                myRowLS = dsLS.Tables(st.OutputTableName).NewRow()
                If Not rowOS Is Nothing Then
                    ' Only the Location text is set. IDLR is left to the database.
                    myRowLS.Item("Location") = rowOS.Item("Location")

                    dsLS.Tables(st.OutputTableName).Rows.Add(myRowLS)
                    ' Update runs per row, so the insert just made is the latest one on this
                    ' connection when @@IDENTITY is read on the next line. ExecuteScalar there
                    ' needs NewCloozConnect to be open.
                    daLS.Update(dsLS, st.OutputTableName)
                    RaiseEvent EndRowConvertion(i)
                    ' Records the IDLR the database assigned to the row, not the one it held in memory.
                    transLR.Add(rowOS("LocationID"), New OleDb.OleDbCommand("SELECT @@IDENTITY", NewCloozConnect).ExecuteScalar())
                End If
            Next
            ' Every added row was already written inside the loop, so this call finds no pending
            ' rows.
            daLS.Update(dsLS, st.OutputTableName)
            Return maxID
        End Function

        ''' <summary>
        ''' Maps old events into the event dictionary through GetDictID instead of copying rows into
        ''' a table, and stores old EventID to dictionary ID in transET. Rows are read with a data
        ''' reader, so OldCloozConnect must be open. Returns nID, the dictionary ID of the last
        ''' event mapped, or 0 when no row had an EventID.
        ''' </summary>
        Private Function tblEvent(ByVal st As stTablesArray, ByVal OldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal NewCloozConnect As System.Data.OleDb.OleDbConnection) As String
            'To DictionaryEvent

            Dim daOS As New System.Data.OleDb.OleDbDataAdapter
            Dim dsOS As System.Data.DataSet
            Dim str2 As String
            Dim oleSelectCommand2 As New System.Data.OleDb.OleDbCommand
            dsOS = New DataSet
            str2 = "select * from " & st.InputTableName & ""
            oleSelectCommand2.CommandText = str2
            oleSelectCommand2.Connection = OldCloozConnect
            daOS.SelectCommand = oleSelectCommand2

            ' The reader streams rows one at a time from the old connection, and daOS is never
            ' filled.
            Dim rowOS As OleDb.OleDbDataReader = oleSelectCommand2.ExecuteReader
            Dim i, index, nID As Integer

            i = 0
            ' Seeds the map so an old EventID of 0 translates to 0.
            transET.Add(0, 0)
            Dim eventName As String
            While rowOS.Read
                ' A null EventID becomes -1, and the check below skips that row. A null event name
                ' is passed on as "".
                index = IIf(IsDBNull(rowOS("EventID")), -1, rowOS("EventID"))
                eventName = IIf(IsDBNull(rowOS("Event")), "", rowOS("Event"))
                If index >= 0 Then
                    ' The dictionary ID comes from GetDictID in event mode for this name, so two
                    ' old events with the same name are both mapped to whatever ID GetDictID
                    ' returns for it.
                    nID = GetDictID(CBLDictionary.DictionaryModesEnum.dmEvent, eventName)
                    transET.Add(index, nID)
                    i = i + 1
                    ' Only EndRowConvertion is raised in this method, and i counts only the rows
                    ' that had an EventID.
                    RaiseEvent EndRowConvertion(i)
                End If

            End While
            ' Closing the reader frees the old connection for other commands, since an OleDb
            ' connection allows only one open reader at a time.
            rowOS.Close()

            Return nID

        End Function
#End Region
    End Class
End Namespace
