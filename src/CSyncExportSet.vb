' Builds a list of document export entries for one person. The constructor runs a stored query for
' the person's documents, wraps each row that has a document ID in a CSyncExport, and appends the
' entries whose bOK flag is still True. The list is created only on the first add, so ExportSet
' stays Nothing when no entry is added or the sync file ID is -1.
Option Strict On

Imports System.Data.OleDb

Public Class CSyncExportSet

    Private _exportSet As ArrayList

    Friend ReadOnly Property ExportSet() As ArrayList
        Get
            Return Me._exportSet
        End Get
    End Property


    Friend Sub AddSyncExport(ByRef aSExport As CSyncExport)
        ' Lazy creation means callers reading ExportSet must handle Nothing.
        If Me._exportSet Is Nothing Then
            Me._exportSet = New ArrayList
        End If
        Me._exportSet.Add(aSExport)

    End Sub

    '3.5.1 Constructor accepts a personID as a parameter. All documents for all
    '      matches for that person are assembled in a query and added to the set
    Friend Sub New(ByVal personID As Integer)
        ' With gbPrimeSyncFileID at -1 no query runs and the set stays Nothing.
        If gbPrimeSyncFileID = -1 Then
            Return
        End If

        Dim currDocID As Integer

        Dim pDocType As CBLDoc.DocTypeEnum
        Dim docDS As DataSet

        Dim paramSet As ArrayList
        Dim currParam As OleDbParameter

        paramSet = New ArrayList
        currParam = New OleDbParameter("@PersonID", personID)
        Dim currpos As Integer = 0
        paramSet.Add(currParam)
        docDS = CType(gclsDAClooz.SPExecute("qryAllDocsForPersonID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, paramSet), DataSet)
        If Not (docDS Is Nothing) AndAlso Not (docDS.Tables Is Nothing) Then
            If docDS.Tables.Count > 0 AndAlso docDS.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In docDS.Tables(0).Rows
                    ' A null DocumentID becomes -1, so the next test skips that row.
                    currDocID = CType(IIf(IsDBNull(dr("DocumentID")), -1, dr("DocumentID")), Integer)
                    If currDocID > -1 Then
                        pDocType = CType(dr("DocumentTypeID"), CBLDoc.DocTypeEnum)
                        Dim bOK As Boolean = True
                        Dim aSyncExp As New CSyncExport(currDocID, CSyncExport.SyncExportType.Document, pDocType, Nothing, bOK, False, 0)
                        ' The entry is kept only if bOK is still True after the CSyncExport
                        ' constructor returns.
                        If bOK Then
                            AddSyncExport(aSyncExp)
                        End If
                    End If
                Next
                ' This Dispose call is reached only when the first table has rows.
                docDS.Dispose()
            End If
        End If

    End Sub


End Class
