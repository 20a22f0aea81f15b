' Builds the child rows shown under a repository or source node when a catalog page is drilled
' into. Each routine runs one stored query keyed on the parent record's ID through
' gclsDAClooz.SPExecute and reads the first result table through its DefaultView. It appends one
' cTreeRecords per row to the caller's ChildIDs list, one level below the parent, with a child
' count taken from GetChildCount against Tbl. It then fills the four display columns, turning
' DBNull into empty text. The document, image, research-by-source and building routines pass the
' renamed DataSet to FillwithEvents before reading the view. Every routine except the source one
' sorts the view first, so the index given to each new record is its sorted position.
Option Strict Off
Option Explicit On

Imports System.Text

Partial Friend Module MTreeLogic

#Region "Filling Child Arrays From Catalog Page Drilldown"

    ''' <summary>
    ''' Rows are added in the order the query returns them, because this view is never sorted.
    ''' ChildIDs grows by one entry per row and is not cleared first, so anything already in it
    ''' stays ahead of the new children.
    ''' </summary>
    Private Sub GetChildSourcesByRepository(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all sources in this repository.

        Dim MyLevel As Integer = tr.Level
        ' Children sit one level below the parent; GetChildCount further down is passed the
        ' parent's level, not this value.
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim intSyncFileID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim prSyncFileID As OleDb.OleDbParameter
        Dim prSyncType As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@IDAR", tr.ID)
        ' The sync file ID comes from the global gbPrimeSyncFileID, so the rows returned depend on
        ' that global's value at call time.
        intSyncFileID = gbPrimeSyncFileID
        iCount = 0

        alParams.Add(prDocID)
        prSyncFileID = New OleDb.OleDbParameter("FileID", intSyncFileID)
        alParams.Add(prSyncFileID)
        prSyncType = New OleDb.OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Source)
        alParams.Add(prSyncType)

        ' Only the first table of the returned DataSet is read; its rows are reached through
        ' dvCmnd, not through the table directly.
        Ds = gclsDAClooz.SPExecute("qryAllSourcesByRepos", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        Ds.Tables(0).TableName = "tblSources"
        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        ' Every child built here is a Source record, so the kind is set once outside the loop.
        tType = eTypeRecord.Source
        ' The view has no row filter, so its count matches Rows.Count and index i is valid for
        ' dvCmnd.Item.
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            ' When the query returns no DocumentTypeID column, the value stays 0 for every row.
            ' When the column exists, each row sets it afresh, so no value carries over from the
            ' previous row.
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            ' SourceID must be non-null here, since CInt of DBNull throws and aborts the whole
            ' fill partway through.
            iCount = GetChildCount(Tbl, CInt(drv.Item("SourceID")), _
                                   tr.Level)
            ' ArrayList.Add returns the new element's index, which the With block uses to reach
            ' the record just added. The key column name SourceID and the record kind travel with
            ' the record.
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("SourceID")), _
                                     ChildLevel, intDocumentTypeID, "SourceID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)

                ' Column1 = SourceID
                .Column1 = CStr(drv.Item("SourceID"))

                ' Column2 = Source Title
                Dim sb1 As StringBuilder
                sb1 = New StringBuilder
                ' Null titles become empty text, so Column2 is never Nothing.
                Dim Tmp As String = CStr(IIf(IsDBNull(drv.Item("Source Title")), _
                                             "", drv.Item("Source Title")))
                sb1.Append(Tmp)
                .Column2 = sb1.ToString

                ' Column3 = Source Author
                sb1 = New StringBuilder
                Tmp = CStr(IIf(IsDBNull(drv.Item("Source Author")), _
                               "", drv.Item("Source Author")))
                sb1.Append(Tmp)
                .Column3 = sb1.ToString

                ' Column4 = Source Label
                sb1 = New StringBuilder
                Tmp = CStr(IIf(IsDBNull(drv.Item("SourceLabel")), _
                               "", drv.Item("SourceLabel")))
                sb1.Append(Tmp)
                .Column4 = sb1.ToString

                ' Sync1 holds the row's SyncID as text, or empty text when it is null.
                .Sync1 = CStr(IIf(IsDBNull(drv.Item("SyncID")), "", drv.Item("SyncID")))
            End With
        Next

    End Sub

    ''' <summary>
    ''' Research rows for repository tr are ordered by the SD column. Only one parameter is sent,
    ''' unlike the three used by the source query above.
    ''' </summary>
    Private Sub GetChildResearchByRepository(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all research in this repository.

        Dim MyLevel As Integer = tr.Level
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@IDAR", tr.ID)
        iCount = 0

        alParams.Add(prDocID)

        Ds = gclsDAClooz.SPExecute("qryAllResearchForReposID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        Ds.Tables(0).TableName = "tblResearch"
        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        ' Sorting changes the order dvCmnd.Item returns rows, so children appear in SD order and
        ' each record's index is its sorted position.
        dvCmnd.Sort = "[SD]"
        tType = eTypeRecord.Research
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            ' DocumentID serves as both the tree key and the GetChildCount lookup, so it must be
            ' non-null.
            iCount = GetChildCount(Tbl, CInt(drv.Item("DocumentID")), _
                                   tr.Level)
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("DocumentID")), _
                                     ChildLevel, intDocumentTypeID, "DocumentID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)
                Dim Tmp As String
                ' Column1 = SD
                Tmp = CStr(IIf(IsDBNull(drv.Item("SD")), "", drv.Item("SD")))
                Dim sb1 As StringBuilder
                sb1 = New StringBuilder
                sb1.Append(Tmp)
                ' Column1 = Roll #
                Tmp = CStr(IIf(IsDBNull(drv.Item("Roll#")), "", drv.Item("Roll#")))
                ' Roll# is appended only when present: SD "A7" with Roll# "12" gives "A7 (12)",
                ' while a null or empty Roll# leaves just "A7".
                If Not String.IsNullOrEmpty(Tmp) Then
                    sb1.Append(String.Format(" ({0})", Tmp))
                End If
                .Column1 = sb1.ToString

                ' Column2 = Research Assignment/Objective
                .Column2 = "(Research) " & IIf(IsDBNull(drv.Item("Search Objective")), _
                                                      "", drv.Item("Search Objective"))

                ' Column3 = ED
                .Column3 = CStr(IIf(IsDBNull(drv.Item("ED")), _
                              "", drv.Item("ED")))

                ' Column4 = Description
                Tmp = CStr(IIf(IsDBNull(drv.Item("Description")), _
                               "", drv.Item("Description")))
                ' Descriptions longer than 253 characters are cut to their first 252. A
                ' 300-character text becomes 252 characters, and a 253-character text is kept
                ' whole, so Column4 never exceeds 253 characters.
                If Tmp.Length > 253 Then
                    Tmp = Tmp.Substring(0, 252)
                End If
                .Column4 = Tmp
            End With
        Next

    End Sub

    ''' <summary>
    ''' Documents for source tr are ordered by the Year column and built as Document records keyed
    ''' on DocumentID.
    ''' </summary>
    Private Sub GetChildDocumentsbySource(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all documents for this source.

        Dim MyLevel As Integer = tr.Level
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@SourceID", tr.ID)
        iCount = 0

        alParams.Add(prDocID)

        Ds = gclsDAClooz.SPExecute("qryAllDocsForSourceID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        Ds.Tables(0).TableName = "tblDocuments"

        ' FillwithEvents receives the DataSet after the table is renamed and before the view is
        ' taken, so any rows or values it changes in that table show up in the loop below.
        FillwithEvents(Ds)

        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        ' Year sorting sets both the display order and the index handed to each cTreeRecords.
        dvCmnd.Sort = "[Year]"
        tType = eTypeRecord.Document
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            iCount = GetChildCount(Tbl, CInt(drv.Item("DocumentID")), _
                                   tr.Level)
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("DocumentID")), _
                                     ChildLevel, intDocumentTypeID, "DocumentID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)

                ' Column1 is the DocumentID followed by the PersonalFileID in parentheses, so 1234
                ' and 56 give "1234 (56)". A null PersonalFileID leaves "1234 " with a trailing
                ' space.
                .Column1 = String.Format("{0} {1}", _
                              IIf(IsDBNull(drv.Item("DocumentID")), "", _
                                        drv.Item("DocumentID")).ToString, _
                                        IIf(IsDBNull(drv.Item("PersonalFileID")), "", _
                                        "(" & drv.Item("PersonalFileID") & ")"))


                ' Column2 = Document Type

                .Column2 = GetDocumentTypeName(drv)

                ' Column4 = Location
                .Column3 = ""
                ' Column3 stays empty for documents. The Column2 type name and Column4 location
                ' text come from helper functions that read the same row view.
                .Column4 = GetStdLocation(drv)
            End With
        Next

    End Sub

    ''' <summary>
    ''' Image rows for source tr are ordered by PhotoFileID and built as Image records keyed on
    ''' PhotoFileID.
    ''' </summary>
    Private Sub GetChildImagesbySource(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all images for this source.

        Dim MyLevel As Integer = tr.Level
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@SourceID", tr.ID)
        iCount = 0

        alParams.Add(prDocID)

        Ds = gclsDAClooz.SPExecute("qryAllImagesForSourceID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        Ds.Tables(0).TableName = "tblPhotoFiles"

        FillwithEvents(Ds)

        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        ' PhotoFileID ordering also fixes the index passed to each record.
        dvCmnd.Sort = "[PhotoFileID]"
        tType = eTypeRecord.Image
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            iCount = GetChildCount(Tbl, CInt(drv.Item("PhotoFileID")), _
                                   tr.Level)
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("PhotoFileID")), _
                                     ChildLevel, intDocumentTypeID, "PhotoFileID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)

                ' Column1 is the PhotoFileID followed by the PhotoFile value in parentheses. When
                ' PhotoFile is null, a trailing space is left after the ID.
                .Column1 = String.Format("{0} {1}", _
                              IIf(IsDBNull(drv.Item("PhotoFileID")), "", _
                                        drv.Item("PhotoFileID")).ToString, _
                                        IIf(IsDBNull(drv.Item("PhotoFile")), "", _
                                        "(" & drv.Item("PhotoFile") & ")"))


                ' Column2 = Kind, Event and Subject

                If intDocumentTypeID = 129 _
                                    Or intDocumentTypeID = 130 Then
                    ' Type IDs 129 and 130 take the (Map) prefix. Every other ID takes (Photo),
                    ' including the default 0 used when the DocumentTypeID column is absent.
                    .Column2 = "(Map) "
                Else
                    .Column2 = "(Photo) "
                End If
                .Column2 = .Column2 & IIf(IsDBNull(drv.Item("Event")), "", drv.Item("Event"))
                ' The "- " separator is added only when both Event and Subject are non-null. Event
                ' "Fire" with Subject "Mill" gives "(Photo) Fire- Mill", and a null Subject gives
                ' "(Photo) Fire". An empty but non-null Event still gets the separator.
                If Not IsDBNull(drv.Item("Event")) And _
                   Not IsDBNull(drv.Item("Subject")) Then
                    .Column2 = .Column2 & "- "
                End If
                .Column2 = .Column2 & IIf(IsDBNull(drv.Item("Subject")), "", drv.Item("Subject"))
                ' Column3 = Description
                .Column3 = CStr(IIf(IsDBNull(drv.Item("Description")), _
                              "", drv.Item("Description")))
                ' Column3 and Column4 hold Description and File, each empty when null.
                .Column4 = CStr(IIf(IsDBNull(drv.Item("File")), _
                              "", drv.Item("File")))
            End With
        Next

    End Sub

    ''' <summary>
    ''' Research rows for source tr are ordered by SD. The display columns are built the same way as
    ''' in GetChildResearchByRepository.
    ''' </summary>
    Private Sub GetChildResearchbySource(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all research for this source.

        Dim MyLevel As Integer = tr.Level
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@SourceID", tr.ID)
        iCount = 0

        alParams.Add(prDocID)

        Ds = gclsDAClooz.SPExecute("qryAllResearchForSourceID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        ' The table is named tblDocuments here too, and FillwithEvents sees it under that name.
        Ds.Tables(0).TableName = "tblDocuments"

        FillwithEvents(Ds)

        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        dvCmnd.Sort = "[SD]"
        tType = eTypeRecord.Research
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            iCount = GetChildCount(Tbl, CInt(drv.Item("DocumentID")), _
                                   tr.Level)
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("DocumentID")), _
                                     ChildLevel, intDocumentTypeID, "DocumentID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)
                Dim Tmp As String
                ' Column1 = SD
                Tmp = CStr(IIf(IsDBNull(drv.Item("SD")), "", drv.Item("SD")))
                Dim sb1 As StringBuilder
                sb1 = New StringBuilder
                sb1.Append(Tmp)
                ' Column1 = Roll #
                Tmp = CStr(IIf(IsDBNull(drv.Item("Roll#")), "", drv.Item("Roll#")))
                ' Roll# is bracketed after the SD value only when it is non-empty, as in the
                ' repository routine.
                If Not String.IsNullOrEmpty(Tmp) Then
                    sb1.Append(String.Format(" ({0})", Tmp))
                End If
                .Column1 = sb1.ToString

                ' Column2 = Research Assignment/Objective
                .Column2 = "(Research) " & IIf(IsDBNull(drv.Item("Search Objective")), _
                                                      "", drv.Item("Search Objective"))

                ' Column3 = ED
                .Column3 = CStr(IIf(IsDBNull(drv.Item("ED")), _
                              "", drv.Item("ED")))

                ' Column4 = Description
                Tmp = CStr(IIf(IsDBNull(drv.Item("Description")), _
                               "", drv.Item("Description")))
                ' This is the same cut as in the repository routine: text over 253 characters
                ' keeps its first 252.
                If Tmp.Length > 253 Then
                    Tmp = Tmp.Substring(0, 252)
                End If
                .Column4 = Tmp
            End With
        Next

    End Sub

    ''' <summary>
    ''' Building rows for source tr are ordered by DocumentID and built as Document records keyed on
    ''' DocumentID.
    ''' </summary>
    Private Sub GetChildBuildingsbySource(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

        ' Select all buildings for this source.

        Dim MyLevel As Integer = tr.Level
        Dim ChildLevel As Integer = MyLevel + 1


        Dim tType As eTypeRecord
        Dim iCount As Integer
        Dim intDocumentTypeID As Integer
        Dim i As Integer
        Dim intMyID As Integer
        Dim prDocID As OleDb.OleDbParameter
        Dim alParams As New ArrayList
        Dim Ds As DataSet
        Dim dvCmnd As DataView

        prDocID = New OleDb.OleDbParameter("@SourceID", tr.ID)
        iCount = 0

        alParams.Add(prDocID)

        Ds = gclsDAClooz.SPExecute("qryAllBuildingsForSourceID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams)
        ' The table is named tblDocuments before FillwithEvents runs, as in the other
        ' document-keyed routines.
        Ds.Tables(0).TableName = "tblDocuments"

        FillwithEvents(Ds)

        dvCmnd = Ds.Tables(0).DefaultView

        ' Get the TypeID for this record
        intDocumentTypeID = 0
        dvCmnd.Sort = "[DocumentID]"
        tType = eTypeRecord.Document
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim drv As DataRowView = dvCmnd.Item(i)
            If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
                intDocumentTypeID = CInt(IIf(IsDBNull(drv.Item("DocumentTypeID")), 0, _
                                      drv.Item("DocumentTypeID")))
            End If
            iCount = GetChildCount(Tbl, CInt(drv.Item("DocumentID")), _
                                   tr.Level)
            intMyID = ChildIDs.Add(New cTreeRecords(i, _
                                   CInt(drv.Item("DocumentID")), _
                                     ChildLevel, intDocumentTypeID, "DocumentID", _
                                                   tType, iCount))
            With CType(ChildIDs.Item(intMyID), cTreeRecords)

                ' Column1 holds only the DocumentID. Unlike document children, the PersonalFileID
                ' goes into Column2 by itself.
                .Column1 = CStr(IIf(IsDBNull(drv.Item("DocumentID")), "", _
                                    drv.Item("DocumentID")))


                ' Column2 = Personal File

                .Column2 = CStr(IIf(IsDBNull(drv.Item("PersonalFileID")), "", _
                                        drv.Item("PersonalFileID")))
                ' Column3 = Type and Street
                Dim BuildingType As String = CStr(IIf(IsDBNull(drv.Item("Type")), _
                              "", drv.Item("Type")))
                Dim sb1 As New StringBuilder
                sb1.Append(BuildingType)
                Dim Street As String = CStr(IIf(IsDBNull(drv.Item("Street")), _
                              "", drv.Item("Street")))
                ' Column3 joins Type and Street. "House" and "Elm" give "House,  (Elm)", Street
                ' alone gives "(Elm)", and Type alone gives "House". The two-space separator
                ' appears only when both are non-empty.
                If BuildingType.Length > 0 And Street.Length > 0 Then
                    sb1.Append(",  ")
                End If
                If Street.Length > 0 Then
                    sb1.Append(String.Format("({0})", Street))
                End If
                .Column3 = sb1.ToString

                ' Column4 uses the same GetStdLocation text as document children.
                .Column4 = GetStdLocation(drv)
            End With
        Next

    End Sub

#End Region
End Module
