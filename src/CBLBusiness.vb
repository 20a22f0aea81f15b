''' <summary>
''' Reads and writes business records through named stored procedures on the shared gclsDAClooz
''' data-access object, using the table, column and parameter names held in the constants. Each data
''' method clears the parameters left on the shared mcomCommand, builds an ArrayList of OleDb
''' parameters, and passes it to SPExecute in query, non-query or scalar mode. BusinessGet maps the
''' first returned row into the Business structure, replacing database nulls with defaults, while
''' BusinessAdd and BusinessUpdate send a Business back out and return the affected row count.
''' BusinessDelete removes related base records before deleting the business row, and MaxIDGet reads
''' the largest stored ID.
''' </summary>
Public Class CBLBusiness
    Public Const MODULE_NAME As String = "CBLBusiness."
#Region "table"
    Public Const BUSINESS_TABLE_NAME As String = "tblBusiness"
#End Region
#Region "stored procedures"
    Public Const BUSINESS_SP_INSERT As String = "qryBusinessInsert"
    Public Const BUSINESS_SP_UPDATE As String = "qryBusinessUpdate"
    Public Const BUSINESS_SP_DELETE As String = "qryBusinessDeleteByID"
    Public Const BUSINESS_SP_GET_ALL As String = "qryBusinessGetAll"
    Public Const BUSINESS_SP_GET_BY_ID As String = "qryBusinessGetByID"
    Public Const BUSINESS_SP_GET_MAX_ID As String = "qryBusinessGetMaxID"
#End Region
#Region "columns"
    Public Const BUSINESS_COL_BUSINESSID As String = "BusinessID"
    Public Const BUSINESS_COL_ALT_BUSINESSID As String = "AlternateBusinessID"
    ''' <summary>
    ''' Unlike the parameter names, these column names contain spaces and a slash. BusinessGet
    ''' indexes row items by these exact strings, and BusinessAdd derives its parameter names from
    ''' them through FieldNameToParamName.
    ''' </summary>
    Public Const BUSINESS_COL_BUSINESS_NAME As String = "Business/Organization Name"
    Public Const BUSINESS_COL_OWNER_NAME As String = "Owner Name"
    Public Const BUSINESS_COL_DATE_OPENED As String = "Date Opened"
    Public Const BUSINESS_COL_DATE_CLOSED As String = "Date Closed"
    Public Const BUSINESS_COL_REMARKS As String = "Remarks"
    Public Const BUSINESS_COL_UPDATE_DATE As String = "UpdateDate"
    Public Const BUSINESS_COL_UPDATED_BY As String = "UpdatedBy"
#End Region
#Region "parameters"
    Public Const BUSINESS_PARAM_BUSINESSID As String = "@BusinessID"
    Public Const BUSINESS_PARAM_ALT_BUSINESSID As String = "@AlternateBusinessID"
    Public Const BUSINESS_PARAM_BUSINESS_NAME As String = "@BusinessOrganizationName"
    Public Const BUSINESS_PARAM_OWNER_NAME As String = "@OwnerName"
    Public Const BUSINESS_PARAM_DATE_OPENED As String = "@DateOpened"
    Public Const BUSINESS_PARAM_DATE_CLOSED As String = "@DateClosed"
    Public Const BUSINESS_PARAM_REMARKS As String = "@Remarks "
    Public Const BUSINESS_PARAM_UPDATE_DATE As String = "@UpdateDate "
    Public Const BUSINESS_PARAM_UPDATED_BY As String = "@UpdatedBy "
#End Region

    ''' <summary>
    ''' Every field is a String except UpdateDate. The opened and closed dates travel as text, and
    ''' BusinessGet stores an empty string for any of these fields that is null.
    ''' </summary>
    Public Structure Business
        Dim BusinessID As String
        Dim AlternateBusinessID As String
        Dim BusinessName As String
        Dim OwnerName As String
        Dim DateOpened As String
        Dim DateClosed As String
        Dim Remarks As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure

    ''' <summary>
    ''' Runs the get-by-ID procedure in query mode and reads only row 0 of table 0. If an ID has no
    ''' match, indexing the empty row collection throws, and the Catch block rethrows that to the
    ''' caller.
    ''' </summary>
    Public Function BusinessGet(ByVal BusinessID As Integer) As Business
        Try
            Dim BusinessData As Business
            Dim objparam As OleDb.OleDbParameter
            Dim objArray As ArrayList
            Dim objDS As DataSet
            ' mcomCommand is shared by every method here, so parameters left from an earlier call
            ' are removed before this one is built.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            objArray = New ArrayList
            objparam = New OleDb.OleDbParameter(BUSINESS_PARAM_BUSINESSID, BusinessID)
            objArray.Add(objparam)

            objDS = New DataSet
            objDS = gclsDAClooz.SPExecute(BUSINESS_SP_GET_BY_ID, _
                                         COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
                                         objArray)
            BusinessData = New Business
            With objDS.Tables(0).Rows(0)
                ' IIf evaluates both branches, which is harmless here because reading the item
                ' twice has no side effect. A DBNull column becomes "", and other values are
                ' converted implicitly to the String field.
                BusinessData.BusinessID = IIf(IsDBNull(.Item(BUSINESS_COL_BUSINESSID)), "", .Item(BUSINESS_COL_BUSINESSID))
                BusinessData.AlternateBusinessID = IIf(IsDBNull(.Item(BUSINESS_COL_ALT_BUSINESSID)), "", .Item(BUSINESS_COL_ALT_BUSINESSID))
                BusinessData.BusinessName = IIf(IsDBNull(.Item(BUSINESS_COL_BUSINESS_NAME)), "", .Item(BUSINESS_COL_BUSINESS_NAME))
                BusinessData.OwnerName = IIf(IsDBNull(.Item(BUSINESS_COL_OWNER_NAME)), "", .Item(BUSINESS_COL_OWNER_NAME))
                BusinessData.DateOpened = IIf(IsDBNull(.Item(BUSINESS_COL_DATE_OPENED)), "", .Item(BUSINESS_COL_DATE_OPENED))
                BusinessData.DateClosed = IIf(IsDBNull(.Item(BUSINESS_COL_DATE_CLOSED)), "", .Item(BUSINESS_COL_DATE_CLOSED))
                BusinessData.Remarks = IIf(IsDBNull(.Item(BUSINESS_COL_REMARKS)), "", .Item(BUSINESS_COL_REMARKS))

                ' A null UpdateDate falls back to whatever GetDefDate returns, because a Date
                ' field cannot hold an empty string.
                BusinessData.UpdateDate = IIf(IsDBNull(.Item(BUSINESS_COL_UPDATE_DATE)), GetDefDate, .Item(BUSINESS_COL_UPDATE_DATE))
                BusinessData.UpdatedBy = IIf(IsDBNull(.Item(BUSINESS_COL_UPDATED_BY)), "", .Item(BUSINESS_COL_UPDATED_BY))
            End With
            Return BusinessData
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Requires an already open connection and throws otherwise; the method never opens one itself.
    ''' It returns the row count from SPExecute in non-query mode, for example 1 when the insert
    ''' succeeds.
    ''' </summary>
    Public Function BusinessAdd(ByVal NewBusiness As Business) As Integer
        Dim intRowAffected As Integer

        If gclsDAClooz.ConnectionStateGet() = ConnectionState.Open Then
            gclsDAClooz.mcomCommand.Parameters.Clear()
            Dim objArray As ArrayList
            Dim objparam As OleDb.OleDbParameter
            Try
                objArray = New ArrayList
                ' The parameters are added in the table's column order, starting with BusinessID,
                ' and OleDb matches stored-procedure parameters by position. Reordering these
                ' lines would therefore shift values into the wrong fields.
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_BUSINESSID), NewBusiness.BusinessID)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_ALT_BUSINESSID), NewBusiness.AlternateBusinessID)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_BUSINESS_NAME), NewBusiness.BusinessName)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_OWNER_NAME), NewBusiness.OwnerName)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_DATE_OPENED), NewBusiness.DateOpened)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_DATE_CLOSED), NewBusiness.DateClosed)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_REMARKS), NewBusiness.Remarks)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_UPDATE_DATE), NewBusiness.UpdateDate)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter(FieldNameToParamName(BUSINESS_COL_UPDATED_BY), NewBusiness.UpdatedBy)
                objArray.Add(objparam)

                intRowAffected = gclsDAClooz.SPExecute(BUSINESS_SP_INSERT, _
                                          COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, _
                                          objArray)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Throw New Exception("Connection to DB is not open")
        End If
        Return intRowAffected
    End Function
    ''' <summary>
    ''' The ID arrives as a String and is converted with CInt for the base-record cleanup. A
    ''' non-numeric value such as "abc" throws there, and that error is rethrown. Unlike Add and
    ''' Update, this method does not check the connection state first.
    ''' </summary>
    Public Function BusinessDelete(ByVal BusinessID As String) As Integer
        Dim objparam As OleDb.OleDbParameter

        Dim intRowAffected As Integer
        ' An empty string is rejected before any database work. A Nothing argument would fail on
        ' .Length with a NullReferenceException.
        If BusinessID.Length = 0 Then
            Throw New Exception("Project Name: CLOOZ." & vbNewLine & _
            "Module Name: " & MODULE_NAME & vbNewLine & _
            "Description: Stored procedure name is zero length.")
        Else
            Try
                ' Related base records are deleted before the business row, so if this call
                ' throws, the business row is left untouched. The -1 is passed cast as the
                ' document-type argument.
                DelectBaseRecords(BaseRecordsEnum.brBusiness, CInt(BusinessID), CType(-1, CBLDoc.DocTypeEnum))
                gclsDAClooz.mcomCommand.Parameters.Clear()
                Dim objArray As ArrayList
                objArray = New ArrayList
                ' The raw string ID is sent as the parameter value, not the CInt result.
                objparam = New OleDb.OleDbParameter(BUSINESS_PARAM_BUSINESSID, BusinessID)
                objArray.Add(objparam)
                intRowAffected = gclsDAClooz.SPExecute(BUSINESS_SP_DELETE, _
                                          COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, _
                                          objArray)
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return intRowAffected

    End Function

    ''' <summary>
    ''' Sends every field except BusinessID first and BusinessID last. Because OleDb binds by
    ''' position, the procedure is expected to take the row key as its final parameter, after the
    ''' values being set.
    ''' </summary>
    Public Function BusinessUpdate(ByVal Business As Business) As Integer
        Dim intRowAffected As Integer
        If gclsDAClooz.ConnectionStateGet() = ConnectionState.Open Then
            gclsDAClooz.mcomCommand.Parameters.Clear()
            Dim objparam As OleDb.OleDbParameter
            Try
                Dim objArray As New ArrayList
                objparam = New OleDb.OleDbParameter(BUSINESS_PARAM_ALT_BUSINESSID, Business.AlternateBusinessID)
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_BUSINESS_NAME
                objparam.Value = Business.BusinessName
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_OWNER_NAME
                objparam.Value = Business.OwnerName
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_DATE_OPENED
                objparam.Value = Business.DateOpened
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_DATE_CLOSED
                objparam.Value = Business.DateClosed
                objArray.Add(objparam)
                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_REMARKS
                objparam.Value = Business.Remarks
                objArray.Add(objparam)

                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_UPDATE_DATE
                ' Only the update date gets an explicit DbType. The other parameters take their
                ' type from the String value assigned to them.
                objparam.DbType = DbType.DateTime
                objparam.Value = Business.UpdateDate
                objArray.Add(objparam)

                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_UPDATED_BY
                objparam.Value = Business.UpdatedBy
                objArray.Add(objparam)

                objparam = New OleDb.OleDbParameter()
                objparam.ParameterName = BUSINESS_PARAM_BUSINESSID
                ' Adding the key last keeps the positional order described above. Moving this
                ' block earlier would bind the ID to a data field.
                objparam.Value = Business.BusinessID
                objArray.Add(objparam)
                intRowAffected = gclsDAClooz.SPExecute(BUSINESS_SP_UPDATE, _
                                       COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, _
                                       objArray)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Throw New Exception("Connection to DB is not open")
        End If
        Return intRowAffected
    End Function

    ''' <summary>
    ''' Runs the max-ID procedure in scalar mode with no parameter list. An empty table yields
    ''' DBNull, which becomes 0; with stored IDs 3 and 7 it returns 7.
    ''' </summary>
    Public Function MaxIDGet() As Integer
        Dim intMaxID As Integer
        Try
            Dim MaxID As Object
            MaxID = gclsDAClooz.SPExecute(BUSINESS_SP_GET_MAX_ID, _
                                   COLEDBDataAccess.CommandExecuteEnum.enmExecuteScalar, _
                                   Nothing)

            ' The Object result is converted implicitly to Integer on assignment, so a non-numeric
            ' scalar would throw and be rethrown by the Catch below.
            intMaxID = IIf(IsDBNull(MaxID), 0, MaxID)
            Return intMaxID
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
