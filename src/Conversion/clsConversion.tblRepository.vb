' Copies each row of an old repository table into the new database's address table, inserting the
' rows one at a time so each generated key can be captured. The output table is loaded into a
' DataSet through an adapter with a command builder, and the input rows are streamed with a data
' reader. After each row is added, Update writes it and SELECT @@IDENTITY reads its new key. The
' old repository IDs are mapped to those keys in the shared transAR collection. The old connection
' must already be open, since ExecuteReader does not open it.
Imports System.Data.OleDb

Namespace Conversion
Partial Public Class clsConversion

#Region " Members "

#End Region

#Region " Conversion Methods "

    Private Function tblRepository(ByVal st As stTablesArray, ByVal OldCloozConnect As OleDbConnection, ByVal NewCloozConnect As OleDbConnection) As String
        Try

            ''' Create variables
            Dim OldCloozAdapter As New OleDbDataAdapter
            Dim OldCloozSelectCommand As New OleDbCommand
            Dim NewCloozAdapter As New OleDbDataAdapter
            Dim NewCloozInsertCommand As New OleDbCommand
            Dim stInsert As OleDbCommandBuilder
            Dim InputDataSet As New DataSet
            Dim OutputDataSet As New DataSet

            Dim RowCount As Integer = 0
            Dim idCategory As Integer
            Dim LastID As Integer
            Dim commID As OleDbCommand

            ''' Select all values from corresponding old Clooz table
            Dim selCountQuery = "Select Count(*) from " & st.OutputTableName & ""
            Dim selQuery = "select * from " & st.InputTableName & ""
            Dim insQuery = "select * from " & st.OutputTableName & ""

            ''' Load the corresponding new Clooz table
            NewCloozInsertCommand.Connection = NewCloozConnect
            NewCloozInsertCommand.CommandText = insQuery
            NewCloozAdapter.SelectCommand = NewCloozInsertCommand
            ' The command builder builds the INSERT command from the select on the output table,
            ' so Update can write added rows back.
            stInsert = New OleDbCommandBuilder(NewCloozAdapter)
            ' Filling first gives the table its schema, which NewRow needs in order to create rows
            ' with the output columns.
            NewCloozAdapter.Fill(OutputDataSet, st.OutputTableName)

            ''' select 
            OldCloozSelectCommand.CommandText = selQuery
            OldCloozSelectCommand.Connection = OldCloozConnect
            OldCloozAdapter.SelectCommand = OldCloozSelectCommand

            commID = New OleDbCommand("SELECT @@IDENTITY", oNewCloozConnect)

            ''' Create datareader
            Using drAge As OleDbDataReader = OldCloozSelectCommand.ExecuteReader()

            ''' Declare variables
            Dim bfi As Boolean = True
            RowCount = 0

            ' Seeds key 0 so the mapping has an entry for 0. An old row with ID 0 later replaces
            ' this value instead of adding a duplicate key.
            transAR.Add(0, 0)
            ''' execute while loop to add each value from old table to new table
            While drAge.Read()
                ' A null RepositoryID becomes -1. That gives the new row a null AddrName and
                ' leaves the row out of the ID mapping.
                idCategory = IIf(IsDBNull(drAge.Item("RepositoryID")), -1, drAge.Item("RepositoryID"))
                Dim Category As String = IIf(IsDBNull(drAge.Item("Repository")), "", drAge.Item("Repository"))
                Dim Addr As DataRow = OutputDataSet.Tables(st.OutputTableName).NewRow()
                If idCategory >= 0 Then
                    Addr.Item("AddrName") = Category
                Else
                    Addr.Item("AddrName") = DBNull.Value

                End If
                ' The remaining address fields get empty strings rather than nulls.
                Addr.Item("Address1") = ""
                Addr.Item("Address2") = ""
                Addr.Item("City") = ""
                Addr.Item("State") = ""
                Addr.Item("ZipCode") = ""
                Addr.Item("Country") = ""
                Addr.Item("Phone1") = ""
                Addr.Item("Phone2") = ""
                Addr.Item("Email") = ""
                Addr.Item("HomePage") = ""

                Addr.Item("AddrNotes") = ""

                OutputDataSet.Tables(st.OutputTableName).Rows.Add(Addr)

                ' Updating inside the loop sends only the row just added, so the identity read
                ' next belongs to that row. For example, old ID 7 inserted as new key 42 maps 7 to
                ' 42.
                NewCloozAdapter.Update(OutputDataSet.Tables(st.OutputTableName))
                LastID = commID.ExecuteScalar()

                If (idCategory > 0) Then
                    transAR.Add(idCategory, LastID)
                ElseIf idCategory = 0 Then
                    transAR.Item(0) = LastID
                End If

                RowCount += 1
                ' Raised after each row with the running count so listeners can follow progress.
                RaiseEvent EndRowConvertion(RowCount)
            End While
            End Using

            ''' Run updates of tables in new Clooz database
            NewCloozAdapter.Update(OutputDataSet, st.OutputTableName)

            ' The row count is converted to the String return type.
            tblRepository = RowCount

        Catch ex As Exception
            ' Logs both table names with the error message, then rethrows so the caller still sees
            ' the failure.
            WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName, ex.Message, eTypeLogMessage.Error)
            Throw ex
        End Try


    End Function

#End Region


End Class
End Namespace
