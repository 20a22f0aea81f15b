' Copies each row of tblBusiness into the business store under a newly assigned ID and records
' old-to-new ID pairs in transBusiness. Progress is reported through PeopleStart with the table
' count, PeopleRowConverted after each row, and PeopleEnd at the finish.
Imports System.Data.OleDb

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

    Private Sub MergeBusinesses()
        Dim cmdTest As OleDbCommand
        Dim foo As Integer
        Dim foo2 As Integer
        Dim lngMax As Object
        Dim drnTest As OleDbDataReader
        Dim lngRow As Integer
        Dim lngTable As Integer
        Dim rgoBus As CBLBusiness.Business

        ' A fresh dictionary each call, so mappings from any earlier run are discarded.
        transBusiness = New Dictionary(Of Integer, Integer)
        cmdTest = conMain.CreateCommand

        ' One Business object is reused for every row, so each field must be reassigned on every
        ' pass or the previous row's value carries over.
        rgoBus = New CBLBusiness.Business
        lngMax = GetTableCount("tblBusiness")
        lngTable = 0
        lngRow = 0

        RaiseEvent PeopleStart("Copying businesses...", lngMax)
        'get all records
        cmdTest.CommandText = "SELECT * FROM tblBusiness"
        drnTest = cmdTest.ExecuteReader
        Try

        'first insert fake null record:
        transBusiness.Add(0, 0)
        ' 0 and -1 map to themselves, which is also why rows with an ID of 0 or less must not be
        ' added: Add would throw on the duplicate key.
        transBusiness.Add(-1, -1)

        While drnTest.Read
            Try
                foo = drnTest.Item("BusinessID")
                ' The new ID is the current maximum plus one; a maximum of 41 gives 42.
                foo2 = CBLCommon.MaxIDGet("tblBusiness", "BusinessID") + 1
                rgoBus.BusinessID = CStr(foo2)

                'the rest is a flat copy
                rgoBus.AlternateBusinessID = IIf(IsDBNull(drnTest.Item("AlternateBusinessID")), "", drnTest.Item("AlternateBusinessID"))
                rgoBus.BusinessName = IIf(IsDBNull(drnTest.Item("Business/Organization Name")), "", drnTest.Item("Business/Organization Name"))
                rgoBus.OwnerName = IIf(IsDBNull(drnTest.Item("Owner Name")), "", drnTest.Item("Owner Name"))
                rgoBus.DateOpened = IIf(IsDBNull(drnTest.Item("Date Opened")), "", drnTest.Item("Date Opened"))
                rgoBus.DateClosed = IIf(IsDBNull(drnTest.Item("Date Closed")), "", drnTest.Item("Date Closed"))
                rgoBus.Remarks = IIf(IsDBNull(drnTest.Item("Remarks")), "", drnTest.Item("Remarks"))
                'update info
                rgoBus.UpdateDate = IIf(IsDBNull(drnTest.Item("UpdateDate")), MCommon.GetDefDate, drnTest.Item("UpdateDate"))
                rgoBus.UpdatedBy = IIf(IsDBNull(drnTest.Item("UpdatedBy")), "", drnTest.Item("UpdatedBy"))
                ' When UpdatedBy is missing, the current user and today's date replace whatever
                ' UpdateDate was read.
                If String.IsNullOrEmpty(rgoBus.UpdatedBy) = True Then
                    rgoBus.UpdatedBy = MCommon.gstrUserName
                    rgoBus.UpdateDate = Now.Date
                End If

                If foo > 0 Then
                    business.BusinessAdd(rgoBus)
                    lngTable += 1
                    transBusiness.Add(foo, foo2)
                End If

                lngRow += 1
                RaiseEvent PeopleRowConverted(lngRow)
            Catch ex As Exception
                Dim strID As String

                ' If reading BusinessID itself failed, foo still holds the previous row's ID.
                strID = foo.ToString
                WriteToLog(String.Format("Error processing business record: {0}; new ID attempted:'{1}'.", strID, foo2.ToString), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()

            End Try
        End While

        Finally
            drnTest.Close()
            cmdTest.Dispose()
        End Try
        ' lngTable counts only added rows, so it can be lower than lngRow.
        WriteToLog(String.Format("Business transfer completed. Records added: {0}", lngTable), "", MCommon.eTypeLogMessage.Information)
        RaiseEvent PeopleEnd(lngMax)
        Application.DoEvents()

    End Sub

End Class
