' Builds the child rows for one node of a tree. Each routine runs one named query through
' gclsDAClooz.SPExecute, keyed by the parent record's ID. It sorts the first returned table
' through its default view and appends one cTreeRecords per row to ChildIDs, one level below tr.
' Each new record carries its rank in the sorted order, the row's key value and the key column's
' name, a record type, and a count from GetChildCount over Tbl. It then gets four display strings
' built from nullable columns, with nulls read as empty strings or 0. ChildIDs is only appended
' to, so entries already in it stay in place.
Partial Module MTreeLogic

#Region "Child Records"
    ''' <summary>
    ''' Find documents for a parent person
    ''' </summary>
    Private Sub GetChildBuildingsbyPerson(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Children sit one level below tr, and that level goes into each new record. GetChildCount
        ' below is given tr.Level itself.
        Dim lThisLevel As Int32 = tr.Level
        Dim lNextLevel As Int32 = lThisLevel + 1
        Dim ThisType As eTypeRecord

        Dim des As DataSet
        Dim dcv As DataView
        Dim lParams As ArrayList
        Dim dps(0) As OleDb.OleDbParameter
        Dim DocTypeID As Int32
        Dim doucmentCount As Integer = 0
        Dim dvRow As DataRowView
        Dim lIdx As Integer
        Dim ChildID As Integer
        Dim cTR As cTreeRecords
        Dim sSearchText As String
        Dim sDate As String
        Dim sStreet As String
        Dim sb As Text.StringBuilder
        Dim iSelected As Integer

        lParams = New ArrayList

        ' The query takes a single parameter, the parent's ID bound as @PersonID, and the list
        ' holds only this one parameter.
        dps(0) = New OleDb.OleDbParameter("@PersonID", tr.ID)

        DocTypeID = 0

        lParams.Add(dps(0))
        'Now get the documents
        des =  _
            CType( _
            gclsDAClooz.SPExecute( _
            "qryAllBuildingsForPersonID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
            lParams), DataSet)

        ' The first table is renamed before use. Unlike the business routines, this one does not
        ' pass the set through FillwithEvents.
        des.Tables(0).TableName = "tblBuildings"
        dcv = des.Tables(0).DefaultView

        iSelected = 0

        ThisType = eTypeRecord.Document
        'for each document, create a child treerecord and add to the list

        dcv.Sort = "[DocumentID]"
        ' The loop counts table rows but reads through the sorted view. So lIdx is a row's rank by
        ' DocumentID, and it becomes the child's first constructor argument.
        For lIdx = 0 To des.Tables(0).Rows.Count - 1
            dvRow = dcv.Item(lIdx)
            ' DocTypeID stays 0 for every row when the query returns no DocumentTypeID column.
            ' When that column exists, each row sets it afresh and a null reads as 0.
            If des.Tables(0).Columns.Contains("DocumentTypeID") Then
                DocTypeID = CType(IIf(IsDBNull(dvRow.Item("DocumentTypeID")), 0, dvRow.Item("DocumentTypeID")), Int32)
            End If
            doucmentCount = GetChildCount(Tbl, dvRow("DocumentID"), tr.Level)
            ' ArrayList.Add returns the new item's index, so ChildID finds this record even when
            ' ChildIDs already held entries.
            ChildID = ChildIDs.Add(New cTreeRecords(lIdx, dvRow("DocumentID"), lNextLevel, DocTypeID, "DocumentID", ThisType, doucmentCount))
            cTR = CType(ChildIDs.Item(ChildID), cTreeRecords)
            cTR.Column1 = CType(IIf(IsDBNull(dvRow.Item("DocumentID")), "", dvRow.Item("DocumentID")), String)
            cTR.Column2 = CType(IIf(IsDBNull(dvRow.Item("PersonalFileID")), "", dvRow.Item("PersonalFileID")), String)
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("Type")), "", dvRow.Item("Type")), String)
            sb = New Text.StringBuilder
            sb.Append(sSearchText)
            sStreet = CType(IIf(IsDBNull(dvRow.Item("Street")), "", dvRow.Item("Street")), String)
            ' Type and street are joined only when both are present. Type "Barn" with street
            ' "Main" gives "Barn,  (Main)", street alone gives "(Main)", and type alone gives
            ' "Barn".
            If sSearchText.Length > 0 And sStreet.Length > 0 Then sb.Append(",  ")
            If sStreet.Length > 0 Then sb.Append(String.Format("({0})", sStreet))
            cTR.Column3 = sb.ToString()
            cTR.Column4 = GetStdLocation(dvRow)
        Next

    End Sub
    ''' <summary>
    ''' Return documents for a parent type
    ''' </summary>
    Private Sub GetChildDocumentsbyBusiness(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        Dim lThisLevel As Int32 = tr.Level
        Dim lNextLevel As Int32 = lThisLevel + 1
        Dim ThisType As eTypeRecord

        Dim des As DataSet
        Dim dcv As DataView
        Dim lParams As ArrayList
        Dim dps(0) As OleDb.OleDbParameter
        Dim DocTypeID As Int32
        Dim doucmentCount As Integer = 0
        Dim dvRow As DataRowView
        Dim lIdx As Integer
        Dim ChildID As Integer
        Dim cTR As cTreeRecords
        Dim sSearchText As String
        Dim sDate As String
        Dim sBusName As String
        Dim sStreet As String
        Dim sSurname As String
        Dim sAltGiven As String
        Dim sb As Text.StringBuilder
        Dim iSelected As Integer

        lParams = New ArrayList

        ' Same single-parameter pattern as the person lookup, with the parent's ID bound as
        ' @BusinessID.
        dps(0) = New OleDb.OleDbParameter("@BusinessID", tr.ID)


        DocTypeID = 0

        lParams.Add(dps(0))
        'Now get the documents
        des =  _
            CType( _
            gclsDAClooz.SPExecute( _
            "qryAllDocsForBusinessID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
            lParams), DataSet)

        des.Tables(0).TableName = "tblDocuments"
        ' FillwithEvents gets the whole DataSet after the rename and before the view is taken. So
        ' anything it changes in table 0 is seen by the sort and the loop.
        FillwithEvents(des)
        dcv = des.Tables(0).DefaultView

        iSelected = 0

        ThisType = eTypeRecord.Document
        'for each document, create a child treerecord and add to the list

        dcv.Sort = "[Year]"
        ' Rows are visited in [Year] order, and lIdx is each row's rank in that order.
        For lIdx = 0 To des.Tables(0).Rows.Count - 1
            dvRow = dcv.Item(lIdx)
            If des.Tables(0).Columns.Contains("DocumentTypeID") Then
                DocTypeID = CType(IIf(IsDBNull(dvRow.Item("DocumentTypeID")), 0, dvRow.Item("DocumentTypeID")), Int32)
            End If
            doucmentCount = GetChildCount(Tbl, dvRow("DocumentID"), tr.Level)
            ChildID = ChildIDs.Add(New cTreeRecords(lIdx, dvRow("DocumentID"), lNextLevel, DocTypeID, "DocumentID", ThisType, doucmentCount))
            cTR = CType(ChildIDs.Item(ChildID), cTreeRecords)
            sb = New Text.StringBuilder()
            ' Column1 is the DocumentID followed by the PersonalFileID in parentheses when one
            ' exists. For example, 512 and P7 give "512 (P7)", and 512 alone gives "512".
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("DocumentID")), "", dvRow.Item("DocumentID")), String)
            sb.Append(sSearchText)
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("PersonalFileID")), "", dvRow.Item("PersonalFileID")), String)
            If Not String.IsNullOrEmpty(sSearchText) Then
                sb.Append(String.Format(" ({0})", sSearchText))
            End If
            cTR.Column1 = sb.ToString()
            cTR.Column2 = GetDocumentTypeName(dvRow)
            'compose the Person/Business column.
            sb = New Text.StringBuilder()
            ' The company name opens Column3 when present, and sBusName is then reused for the
            ' person's name.
            sBusName = CType(IIf(IsDBNull(dvRow.Item("Company")), "", dvRow.Item("Company")), String)
            If sBusName = "" Then
                sb.Append("")
            Else
                sb.Append(sBusname)
            End If
            sSurname = CType(IIf(IsDBNull(dvRow.Item("Surname")), "", dvRow.Item("Surname")), String)
            sAltGiven = CType(IIf(IsDBNull(dvRow.Item("AlternateGiven")), "", dvRow.Item("AlternateGiven")), String)
            ' A missing half of the name is shown as a run of underscores so the comma layout
            ' stays fixed. Surname only gives "Surname, ______", given name only gives "______,
            ' Given", and neither gives an empty string.
            If sSurname = "" And sAltGiven = "" Then
                sBusName = ""
            ElseIf sSurname = "" Then
                sBusName = "______, " & sAltGiven
            ElseIf sAltGiven = "" Then
                sBusName = sSurname & ", ______"
            Else
                sBusName = sSurname & ", " & sAltGiven
            End If
            If Not String.IsNullOrEmpty(sBusName) Then
                ' The slash is added only when a company name was already written, so a lone
                ' person or lone company shows without it. Both together give "Company / Surname,
                ' Given".
                If sb.Length > 0 Then sb.Append(" / ")
                sb.Append(sBusName)
            End If
            cTR.Column3 = sb.ToString()
            cTR.Column4 = GetStdLocation(dvRow)
        Next
    End Sub
    ''' <summary>
    ''' Get photos for a parent Business
    ''' </summary>
    Private Sub GetChildImagesbyBusiness(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        Dim lThisLevel As Int32 = tr.Level
        Dim lNextLevel As Int32 = lThisLevel + 1
        Dim ThisType As eTypeRecord

        Dim des As DataSet
        Dim dcv As DataView
        Dim lParams As ArrayList
        Dim dps(0) As OleDb.OleDbParameter
        Dim DocTypeID As Int32
        Dim doucmentCount As Integer = 0
        Dim dvRow As DataRowView
        Dim lIdx As Integer
        Dim ChildID As Integer
        Dim cTR As cTreeRecords
        Dim sSearchText As String
        Dim iSelected As Integer

        lParams = New ArrayList

        dps(0) = New OleDb.OleDbParameter("@BusinessID", tr.ID)

        DocTypeID = 0

        lParams.Add(dps(0))
        'Now get the photos
        des =  _
            CType( _
            gclsDAClooz.SPExecute( _
            "qryAllImagesForBusinessID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
            lParams), DataSet)

        ' The table is named tblPhotoFiles here before FillwithEvents. Rows are then keyed by
        ' PhotoFileID rather than DocumentID.
        des.Tables(0).TableName = "tblPhotoFiles"
        FillwithEvents(des)
        dcv = des.Tables(0).DefaultView
        iSelected = 0

        ThisType = eTypeRecord.Image
        'for each photo, create a child treerecord and add to the list

        dcv.Sort = "[PhotoFileID]"
        ' lIdx is each row's rank by PhotoFileID. The same ID becomes the record's key and the
        ' value passed to GetChildCount.
        For lIdx = 0 To des.Tables(0).Rows.Count - 1
            dvRow = dcv.Item(lIdx)
            If des.Tables(0).Columns.Contains("DocumentTypeID") Then
                DocTypeID = CType(IIf(IsDBNull(dvRow.Item("DocumentTypeID")), 0, dvRow.Item("DocumentTypeID")), Int32)
            End If
            doucmentCount = GetChildCount(Tbl, dvRow("PhotoFileID"), tr.Level)
            ChildID = ChildIDs.Add(New cTreeRecords(lIdx, dvRow("PhotoFileID"), lNextLevel, DocTypeID, "PhotoFileID", ThisType, doucmentCount))
            cTR = CType(ChildIDs.Item(ChildID), cTreeRecords)
            ' Column1 is the ID, a space, then the file name in parentheses. With no PhotoFile the
            ' chosen branch is an empty string, so the result keeps a trailing space, for example
            ' "41 ".
            cTR.Column1 = String.Format("{0} {1}", IIf(IsDBNull(dvRow.Item("PhotoFileID")), "", dvRow.Item("PhotoFileID")).ToString, IIf(IsDBNull(dvRow.Item("PhotoFile")), "", "(" & dvRow.Item("PhotoFile") & ")"))
            'add photo or map to the description. Don't add sequence number
            If DocTypeID = 129 Or DocTypeID = 130 Then
                'documenttypeid = maps
                cTR.Column2 = "(Map) "
            Else
                ' Any other type falls here, including 0 when the query has no DocumentTypeID
                ' column, and is labelled as a photo.
                cTR.Column2 = "(Photo) "
            End If
            ' Event and Subject follow the label, joined by "- " only when both are non-null:
            ' "(Photo) Opening- Front". With only one present, that one follows the label
            ' directly.
            cTR.Column2 &= IIf(IsDBNull(dvRow.Item("Event")), "", dvRow.Item("Event"))
            If Not IsDBNull(dvRow.Item("Event")) And Not IsDBNull(dvRow.Item("Subject")) Then
                cTR.Column2 &= "- "
            End If
            cTR.Column2 &= IIf(IsDBNull(dvRow.Item("Subject")), "", dvRow.Item("Subject"))
            ' Column3 and Column4 are copied straight from Description and File, with nulls as
            ' empty strings.
            cTR.Column3 = CType(IIf(IsDBNull(dvRow.Item("Description")), "", dvRow.Item("Description")), String)
            cTR.Column4 = CType(IIf(IsDBNull(dvRow.Item("File")), "", dvRow.Item("File")), String)
        Next
    End Sub
    ''' <summary>
    ''' Research children are keyed by DocumentID but typed Research. Their table is named
    ''' tblDocuments, like the document lists.
    ''' </summary>
    Private Sub GetChildResearchbyBusiness(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)
        '-------------------------------------------------------------------------
        ' inputs:   tr is the parent record
        '           ChildIDs receives the child records
        '-------------------------------------------------------------------------
        Dim lThisLevel As Int32 = tr.Level
        Dim lNextLevel As Int32 = lThisLevel + 1
        Dim ThisType As eTypeRecord

        Dim des As DataSet
        Dim dcv As DataView
        Dim lParams As ArrayList
        Dim dps(0) As OleDb.OleDbParameter
        Dim DocTypeID As Int32
        Dim doucmentCount As Integer = 0
        Dim dvRow As DataRowView
        Dim lIdx As Integer
        Dim ChildID As Integer
        Dim cTR As cTreeRecords
        Dim sSearchText As String
        Dim sDate As String
        Dim sBusName As String
        Dim sStreet As String
        Dim sSurname As String
        Dim sAltGiven As String
        Dim sb As Text.StringBuilder
        Dim iSelected As Integer

        lParams = New ArrayList

        dps(0) = New OleDb.OleDbParameter("@BusinessID", tr.ID)

        DocTypeID = 0

        lParams.Add(dps(0))
        'Now get the documents
        des =  _
            CType( _
            gclsDAClooz.SPExecute( _
            "qryAllResearchForBusinessID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
            lParams), DataSet)

        des.Tables(0).TableName = "tblDocuments"
        FillwithEvents(des)
        dcv = des.Tables(0).DefaultView


        iSelected = 0

        ThisType = eTypeRecord.Research
        'for each research, create a child treerecord and add to the list

        dcv.Sort = "[SD]"
        ' Rows are visited in [SD] order. SD also opens Column1, so the first displayed column
        ' follows the sort.
        For lIdx = 0 To des.Tables(0).Rows.Count - 1
            dvRow = dcv.Item(lIdx)
            If des.Tables(0).Columns.Contains("DocumentTypeID") Then
                DocTypeID = CType(IIf(IsDBNull(dvRow.Item("DocumentTypeID")), 0, dvRow.Item("DocumentTypeID")), Int32)
            End If
            doucmentCount = GetChildCount(Tbl, dvRow("DocumentID"), tr.Level)
            ChildID = ChildIDs.Add(New cTreeRecords(lIdx, dvRow("DocumentID"), lNextLevel, DocTypeID, "DocumentID", ThisType, doucmentCount))
            cTR = CType(ChildIDs.Item(ChildID), cTreeRecords)
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("SD")), "", dvRow.Item("SD")), String)
            sb = New System.Text.StringBuilder
            sb.Append(sSearchText)
            ' Roll# is appended in parentheses only when present. For example, SD "A" and roll
            ' "12" give "A (12)", and a missing roll leaves just "A".
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("Roll#")), "", dvRow.Item("Roll#")), String)
            If Not String.IsNullOrEmpty(sSearchText) Then sb.Append(String.Format(" ({0})", sSearchText))
            cTR.Column1 = sb.ToString()
            ' A null objective leaves only the "(Research) " label, trailing space included.
            cTR.Column2 = "(Research) " & IIf(IsDBNull(dvRow.Item("Search Objective")), "", dvRow.Item("Search Objective"))
            cTR.Column3 = CType(IIf(IsDBNull(dvRow.Item("ED")), "", dvRow.Item("ED")), String)

            ' Description is read with null as an empty string before the length cap below, so a
            ' null gives an empty Column4.
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("Description")), "", dvRow.Item("Description")), String)
            ' Text of 254 characters or more is cut to its first 253; a text of exactly 253
            ' characters is kept whole.
            If sSearchText.Length > 253 Then sSearchText = sSearchText.Substring(0, 253)
            cTR.Column4 = sSearchText
        Next
    End Sub
    Private Sub GetChildBuildingsbyBusiness(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        Dim lThisLevel As Int32 = tr.Level
        Dim lNextLevel As Int32 = lThisLevel + 1
        Dim ThisType As eTypeRecord

        Dim des As DataSet
        Dim dcv As DataView
        Dim lParams As ArrayList
        Dim dps(0) As OleDb.OleDbParameter
        Dim DocTypeID As Int32
        Dim doucmentCount As Integer = 0
        Dim dvRow As DataRowView
        Dim lIdx As Integer
        Dim ChildID As Integer
        Dim cTR As cTreeRecords
        Dim sSearchText As String
        Dim sDate As String
        Dim sStreet As String
        Dim sb As Text.StringBuilder
        Dim iSelected As Integer

        lParams = New ArrayList

        dps(0) = New OleDb.OleDbParameter("@BusinessID", tr.ID)

        DocTypeID = 0

        lParams.Add(dps(0))
        'Now get the documents
        des =  _
            CType( _
            gclsDAClooz.SPExecute( _
            "qryAllBuildingsForBusinessID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, _
            lParams), DataSet)

        des.Tables(0).TableName = "tblDocuments"
        FillwithEvents(des)
        dcv = des.Tables(0).DefaultView


        iSelected = 0

        ThisType = eTypeRecord.Document
        'for each document, create a child treerecord and add to the list

        dcv.Sort = "[DocumentID]"
        For lIdx = 0 To des.Tables(0).Rows.Count - 1
            dvRow = dcv.Item(lIdx)
            If des.Tables(0).Columns.Contains("DocumentTypeID") Then
                DocTypeID = CType(IIf(IsDBNull(dvRow.Item("DocumentTypeID")), 0, dvRow.Item("DocumentTypeID")), Int32)
            End If
            ' As in the other routines, the count is looked up with the parent's level, while the
            ' record itself gets lNextLevel.
            doucmentCount = GetChildCount(Tbl, dvRow("DocumentID"), tr.Level)
            ChildID = ChildIDs.Add(New cTreeRecords(lIdx, dvRow("DocumentID"), lNextLevel, DocTypeID, "DocumentID", ThisType, doucmentCount))
            cTR = CType(ChildIDs.Item(ChildID), cTreeRecords)
            cTR.Column1 = CType(IIf(IsDBNull(dvRow.Item("DocumentID")), "", dvRow.Item("DocumentID")), String)
            cTR.Column2 = CType(IIf(IsDBNull(dvRow.Item("PersonalFileID")), "", dvRow.Item("PersonalFileID")), String)
            sSearchText = CType(IIf(IsDBNull(dvRow.Item("Type")), "", dvRow.Item("Type")), String)
            sb = New Text.StringBuilder
            sb.Append(sSearchText)
            sStreet = CType(IIf(IsDBNull(dvRow.Item("Street")), "", dvRow.Item("Street")), String)
            ' Same joining rule as for a person: a blank type or street drops the ",  " separator,
            ' and a street is always wrapped in parentheses.
            If sSearchText.Length > 0 And sStreet.Length > 0 Then sb.Append(",  ")
            If sStreet.Length > 0 Then sb.Append(String.Format("({0})", sStreet))
            cTR.Column3 = sb.ToString()
            cTR.Column4 = GetStdLocation(dvRow)
        Next
    End Sub

#End Region
End Module
