' Creates, reads and deletes link rows that tie people and businesses to documents and photo
' files, all through the shared gclsDAClooz data-access object. Enum values 1 to 8 go through
' named stored procedures with OleDb parameter lists. Values 10 to 24 only pick a table name and
' are handled with SQL text built in this class. Each public method first clears
' gclsDAClooz.mcomCommand.Parameters, so no parameters from an earlier call on that shared command
' carry into the next. New link IDs come from MaxIDGet plus one, not from the database.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Public Class CBLLink
#Region "Constants"
    ''' <summary>
    ''' Names of the stored procedures that read link rows, one per starting side of a lookup.
    ''' </summary>
    Private Const GET_SP_BUSINESS_FILE_LINK_BY_BUSINESS_ID As String = "qryBusinessFileLinkGetByBusinessID"
    Private Const GET_SP_BUSINESS_FILE_LINK_BY_DOCUMENT_ID As String = "qryBusinessFileLinkGetByDocumentID"
    Private Const GET_SP_BUSINESS_PHOTO_LINK_BY_BUSINESS_ID As String = "qryBusinessPhotoLinkGetByBusinessID"
    Private Const GET_SP_BUSINESS_PHOTO_LINK_BY_PERSONAL_FILE_ID As String = "qryBusinessPhotoLinkGetByPhotoFileID"
    Private Const GET_SP_PFL_BY_DOCUMENT_ID As String = "qryPeopleFileLinkGetByDocumentID"
    Friend Const GET_SP_PFL_BY_PERSON_ID As String = "qryPeopleFileLinkGetByPersonID"
    Private Const GET_SP_PEOPLE_PHOTO_LINK_BY_PERSONAL_FILE_ID As String = "qryPeoplePhotoLinkGetByPersonalFileID"
    Private Const GET_SP_PEOPLE_PHOTO_LINK_BY_PERSON_ID As String = "qryPeoplePhotoLinkGetByPersonID"
    ''' <summary>
    ''' Insert and delete procedures, one per link table; Link and UnLink send both directions of a
    ''' pair to the same procedure and only swap which argument fills each column.
    ''' </summary>
    Friend Const BUSINESS_FILE_LINK_INSERT As String = "qryBusinessFileLinkInsert"
    Friend Const PFL_INSERT As String = "qryPeopleFileLinkInsert"
    Friend Const BUSINESS_PHOTO_LINK_INSERT As String = "qryBusinessPhotoLinkInsert"
    Friend Const PEOPLE_PHOTO_LINK_INSERT As String = "qryPeoplePhotoLinkInsert"
    Friend Const BUSINESS_FILE_LINK_DELETE As String = "qryBusinessFileLinkDeleteByID"
    Friend Const PFL_DELETE As String = "qryPeopleFileLinkDeleteByID"
    Friend Const BUSINESS_PHOTO_LINK_DELETE As String = "qryBusinessPhotoLinkDeleteByID"
    Friend Const PEOPLE_PHOTO_LINK_DELETE As String = "qryPeoplePhotoLinkDeleteByID"
    Friend Const LINK_SP_BUSUNESS_TO_DOC As String = "qryLinkBusinessToDocument"
    Friend Const LINK_SP_BUSUNESS_TO_PHOTOFILE As String = "qryLinkBusinessToPhotoFile"
    Friend Const LINK_SP_PEOPLE_TO_DOC As String = "qryLinkPeopleToDocument"
    Friend Const LINK_SP_PEOPLE_TO_PHOTOFILE As String = "qryLinkPeolpleToPhotoFile"
    Friend Const UNLINK_SP_BUSUNESS_TO_DOC As String = "qryUnLinkBusinessToDocument"
    Friend Const UNLINK_SP_BUSUNESS_TO_PHOTOFILE As String = "qryUnLinkBusinessToPhotoFile"
    Friend Const UNLINK_SP_PEOPLE_TO_DOC As String = "qryUnLinkPeopleToDocument"
    Friend Const UNLINK_SP_PEOPLE_TO_PHOTOFILE As String = "qryUnLinkPeolpleToPhotoFile"
    ''' <summary>
    ''' Link table names that MaxIDGet reads to pick the next ID, so each must be the table that the
    ''' matching insert procedure writes.
    ''' </summary>
    Friend Const BUSINESS_FILE_LINK_TABLE_NAME As String = "tblBusinessFileLink"
    Friend Const PFL_TABLE_NAME As String = "tblPeopleFileLink"
    Friend Const BUSINESS_PHOTO_LINK_TABLE_NAME As String = "tblBusinessPhotoLink"
    Friend Const PEOPLE_PHOTO_LINK_TABLE_NAME As String = "tblPeoplePhotoLink"
    ''' <summary>
    ''' Key column shared by the link tables, used both as the MaxIDGet column and, through
    ''' FieldNameToParamName, as the ID parameter name.
    ''' </summary>
    Friend Const LINK_COL_ID As String = "ID"
#End Region

    ''' <summary>
    ''' Values 1 to 8 come in direction pairs over four stored-procedure tables; values 10 to 24
    ''' name person links kept in per-kind tables that Link and UnLink address directly with SQL
    ''' text. No member has the value 9.
    ''' </summary>
    Public Enum LinkTypeEnum As Integer
        ltBusinessToDocument = 1
        ltDocumentToBusiness = 2
        ltBusinessToPhotoFile = 3
        ltPhotoFileToBusiness = 4
        ltPeopleToDocument = 5
        ltDocumentToPeople = 6
        ltPeopleToPhotoFile = 7
        ltPhotoFileToPeople = 8
        ltPersonToDocument = 10
        ltPersonToCensusSubst = 11
        ltPersonToImage = 12
        ltPersonToBuilding = 13
        ltPersonToResearchLog = 14
        ltPersonToCensusCAN = 15
        ltPersonToCensusCAN_A = 16
        ltPersonToCensusFOR = 17
        ltPersonToCensusFR = 18
        ltPersonToCensusUK = 19
        ltPersonToCensusUS = 20
        ltPersonToCensusUS_A = 21
        ltPersonToCensusUS_B = 22
        ltPersonToCensusUS_C = 23
        ltPersonToCensusUS_D = 24
    End Enum

#Region "LinkDataGet"
    ''' <summary>
    ''' Returns the link rows for one record by running the matching lookup procedure with
    ''' LinkFromID as its only parameter. Only six link types are handled; for any other value,
    ''' including both photo-to-owner directions and all of 10 to 24, the empty DataSet created
    ''' below comes back with no tables, so a caller reading Tables(0) must check the count first.
    ''' </summary>
    Public Function LinkDataGet(ByVal LinkType As LinkTypeEnum, _
         ByVal LinkFromID As String) As DataSet
        Dim prm As OleDbParameter
        Dim prmarr As New ArrayList
        ' Starts as an empty DataSet so an unmatched link type still returns an object rather than
        ' Nothing.
        Dim ds As New DataSet

        ' Removes parameters left on the shared command by an earlier call before this query's
        ' list is handed to SPExecute.
        gclsDAClooz.mcomCommand.Parameters.Clear()
        Select Case LinkType
            Case LinkTypeEnum.ltDocumentToBusiness
                ' The ID is passed as the string received; no numeric conversion is done on this
                ' path.
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                prmarr.Add(prm)
                ' CType on the SPExecute result throws InvalidCastException if that result is not
                ' a DataSet.
                ds = CType(gclsDAClooz.SPExecute(GET_SP_BUSINESS_FILE_LINK_BY_DOCUMENT_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
            Case LinkTypeEnum.ltBusinessToDocument
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkFromID)
                prmarr.Add(prm)
                ds = CType(gclsDAClooz.SPExecute(GET_SP_BUSINESS_FILE_LINK_BY_BUSINESS_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
            Case LinkTypeEnum.ltDocumentToPeople
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                prmarr.Add(prm)
                ds = CType(gclsDAClooz.SPExecute(GET_SP_PFL_BY_DOCUMENT_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
            Case LinkTypeEnum.ltPeopleToDocument
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkFromID)
                prmarr.Add(prm)
                ds = CType(gclsDAClooz.SPExecute(GET_SP_PFL_BY_PERSON_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
            Case LinkTypeEnum.ltPeopleToPhotoFile
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkFromID)
                prmarr.Add(prm)
                ds = CType(gclsDAClooz.SPExecute(GET_SP_PEOPLE_PHOTO_LINK_BY_PERSON_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
            Case LinkTypeEnum.ltBusinessToPhotoFile
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkFromID)
                prmarr.Add(prm)
                ds = CType(gclsDAClooz.SPExecute(GET_SP_BUSINESS_PHOTO_LINK_BY_BUSINESS_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prmarr), DataSet)
        End Select

        Return ds

    End Function
#End Region

#Region "Link"
    ''' <summary>
    ''' Creates one link row and returns the value from the stored procedure, or 0. LinkFromID and
    ''' LinkToID swap roles with the direction of LinkType. DocumentTypeID is sent only for
    ''' business-to-document and photo links.
    ''' </summary>
    Public Function Link(ByVal LinkType As LinkTypeEnum, _
        ByVal LinkFromID As String, _
        ByVal LinkToID As String, Optional ByVal DocumentTypeID As Integer = -1) As Integer
        ' Stays 0 unless the stored-procedure branch sets it, so 0 is returned for every
        ' direct-SQL link, for non-numeric IDs and after a discarded OleDbException.
        Dim lngID As Long = 0
        Dim prmarr As New ArrayList
        Dim prm As New OleDbParameter
        Dim sp As String = ""
        Dim table As String = ""
        Dim pflcolID As Integer
        Dim pplColID As Integer

        gclsDAClooz.mcomCommand.Parameters.Clear()

        Select Case LinkType
            Case LinkTypeEnum.ltBusinessToDocument
                ' The new row ID is the table's current highest ID plus one; for example, a
                ' highest ID of 41 gives 42.
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(BUSINESS_FILE_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = BUSINESS_FILE_LINK_INSERT
            ' Mirror of the case above: here LinkFromID is the document and LinkToID the business,
            ' so the procedure receives its parameters in the same order either way.
            Case LinkTypeEnum.ltDocumentToBusiness
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(BUSINESS_FILE_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = BUSINESS_FILE_LINK_INSERT

            ' People-to-document links send no DocumentTypeID, so the optional argument has no
            ' effect for this pair.
            Case LinkTypeEnum.ltPeopleToDocument
                pflcolID = MaxIDGet(PFL_TABLE_NAME, LINK_COL_ID) + 1
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(PFL_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkToID)
                prmarr.Add(prm)
                sp = PFL_INSERT
            Case LinkTypeEnum.ltDocumentToPeople
                pplColID = MaxIDGet(PFL_TABLE_NAME, LINK_COL_ID) + 1
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(PFL_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentID"), LinkFromID)
                prmarr.Add(prm)
                sp = PFL_INSERT
            ' Photo links always send DocumentTypeID, which is -1 when the caller leaves it out.
            Case LinkTypeEnum.ltBusinessToPhotoFile
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(BUSINESS_PHOTO_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PhotoFileID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = BUSINESS_PHOTO_LINK_INSERT
            Case LinkTypeEnum.ltPhotoFileToBusiness
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(BUSINESS_PHOTO_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("BusinessID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PhotoFileID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = BUSINESS_PHOTO_LINK_INSERT
            Case LinkTypeEnum.ltPeopleToPhotoFile
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(PEOPLE_PHOTO_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PhotoFileID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = PEOPLE_PHOTO_LINK_INSERT
            Case LinkTypeEnum.ltPhotoFileToPeople
                prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), MaxIDGet(PEOPLE_PHOTO_LINK_TABLE_NAME, LINK_COL_ID) + 1)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PersonID"), LinkToID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("PhotoFileID"), LinkFromID)
                prmarr.Add(prm)
                prm = New OleDbParameter(FieldNameToParamName("DocumentTypeID"), DocumentTypeID)
                prmarr.Add(prm)
                sp = PEOPLE_PHOTO_LINK_INSERT
            ' Values 10 to 24 only choose a table; no parameters are built, and the insert below
            ' uses fixed column names.
            Case LinkTypeEnum.ltPersonToDocument
                table = "tblPeopleFileLinkDoc"
            Case LinkTypeEnum.ltPersonToCensusSubst
                table = "tblPeopleFileLinkCensusSubst"
            ' Person-to-image is the only direct-SQL case whose second column is PhotoFileID;
            ' every other table chosen here is written with a DocumentID column.
            Case LinkTypeEnum.ltPersonToImage
                table = PEOPLE_PHOTO_LINK_TABLE_NAME
            ' Building and research-log links both share the people file link table with the
            ' people-to-document stored-procedure cases.
            Case LinkTypeEnum.ltPersonToBuilding
                table = PFL_TABLE_NAME
            Case LinkTypeEnum.ltPersonToResearchLog
                table = PFL_TABLE_NAME
            Case LinkTypeEnum.ltPersonToCensusCAN
                table = "tblPeopleFileLinkCANCensus"
            Case LinkTypeEnum.ltPersonToCensusCAN_A
                table = "tblPeopleFileLinkCANCensus_A"
            Case LinkTypeEnum.ltPersonToCensusFOR
                table = "tblPeopleFileLinkFORCensus"
            Case LinkTypeEnum.ltPersonToCensusFR
                table = "tblPeopleFileLinkFRCensus"
            Case LinkTypeEnum.ltPersonToCensusUK
                table = "tblPeopleFileLinkUKCensus"
            Case LinkTypeEnum.ltPersonToCensusUS
                table = "tblPeopleFileLinkUSCensus"
            Case LinkTypeEnum.ltPersonToCensusUS_A
                table = "tblPeopleFileLinkUSCensus_A"
            Case LinkTypeEnum.ltPersonToCensusUS_B
                table = "tblPeopleFileLinkUSCensus_B"
            Case LinkTypeEnum.ltPersonToCensusUS_C
                table = "tblPeopleFileLinkUSCensus_C"
            Case LinkTypeEnum.ltPersonToCensusUS_D
                table = "tblPeopleFileLinkUSCensus_D"
        End Select


        ' An OleDbException is discarded and the method then returns 0; any other exception type
        ' propagates to the caller.
        Try
            ' A non-empty table selects the direct-SQL path; otherwise sp holds the procedure
            ' chosen above. A LinkType outside every case leaves both empty and reaches SPExecute
            ' with an empty procedure name.
            If table <> "" Then
                Dim ds As DataSet
                Dim lngFromID As Long
                Dim lngToID As Long
                ' Both IDs must parse as Long; if either fails, as "12a" would, the method returns
                ' 0 without touching the database. Only the parsed numbers, not the raw strings,
                ' are concatenated into the SQL below.
                If Not Long.TryParse(LinkFromID, lngFromID) OrElse Not Long.TryParse(LinkToID, lngToID) Then
                    Return CInt(lngID)
                End If
                If table = PEOPLE_PHOTO_LINK_TABLE_NAME Then
                    ' Looks for an existing row with the same person and photo file, so an
                    ' existing pair is not inserted a second time.
                    ds = gclsDAClooz.SQLExecute("SELECT ID FROM " & table & " WHERE PersonID=" & lngFromID & " AND PhotoFileID=" & lngToID)
                    If ds.Tables(0).Rows.Count > 0 Then
                        ' A plain Exception is not an OleDbException, so the catch below does not
                        ' take it and the duplicate is reported to the caller, unlike database
                        ' errors.
                        Throw New Exception("Record already exists")
                    End If
                    ' Same highest-plus-one rule as the stored-procedure cases, read from the
                    ' table chosen by the link type.
                    Dim NewID As Long = MaxIDGet(table, LINK_COL_ID) + 1
                    gclsDAClooz.SQLExecute("INSERT INTO " & _
                      table & _
                      "(ID,PersonID,PhotoFileID) " & _
                      "VALUES(" & NewID & "," & lngFromID & "," & lngToID & ")")
                Else
                    ' Duplicate check for the DocumentID-keyed tables, matching the person and
                    ' document pair.
                    ds = gclsDAClooz.SQLExecute("SELECT ID FROM " & table & " WHERE PersonID=" & lngFromID & " AND DocumentID=" & lngToID)
                    If ds.Tables(0).Rows.Count > 0 Then
                        Throw New Exception("Record already exists")
                    End If
                    Dim NewID As Long = MaxIDGet(table, LINK_COL_ID) + 1
                    gclsDAClooz.SQLExecute("INSERT INTO " & _
                      table & _
                      "(ID,PersonID,DocumentID) " & _
                      "VALUES(" & NewID & "," & lngFromID & "," & lngToID & ")")
                End If
            Else
                ' The result is whatever SPExecute returns for a non-query run, converted to Long
                ' here and to Integer on return.
                lngID = CLng(gclsDAClooz.SPExecute(sp, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, prmarr))
            End If
        Catch eoledb As OleDbException
        End Try

        Return CInt(lngID)

    End Function
#End Region

#Region "UnLink"
    ''' <summary>
    ''' Deletes one link row by its ID, choosing the stored procedure or the table from UnLinkType.
    ''' Both directions of a pair map to the same delete, so direction does not matter here. There
    ''' is no Try block, so, unlike Link, a database exception reaches the caller.
    ''' </summary>
    Public Function UnLink(ByVal UnLinkType As LinkTypeEnum, ByVal ID As Integer, Optional ByVal DocumentTypeID As Long = -1) As Integer
        Dim lngID As Long = 0
        Dim prmarr As New ArrayList
        Dim prm As New OleDbParameter
        Dim sp As String = ""
        Dim table As String = ""

        gclsDAClooz.mcomCommand.Parameters.Clear()

        ' Built for every type but sent only on the stored-procedure path; the direct-SQL path
        ' writes ID into the DELETE text instead.
        prm = New OleDbParameter(FieldNameToParamName(LINK_COL_ID), ID)
        prmarr.Add(prm)

        Select Case UnLinkType
            Case LinkTypeEnum.ltBusinessToDocument, _
                 LinkTypeEnum.ltDocumentToBusiness
                sp = BUSINESS_FILE_LINK_DELETE
            Case LinkTypeEnum.ltPeopleToDocument, _
                 LinkTypeEnum.ltDocumentToPeople
                sp = PFL_DELETE
            Case LinkTypeEnum.ltBusinessToPhotoFile, _
                 LinkTypeEnum.ltPhotoFileToBusiness
                sp = BUSINESS_PHOTO_LINK_DELETE
            Case LinkTypeEnum.ltPeopleToPhotoFile, _
                 LinkTypeEnum.ltPhotoFileToPeople
                sp = PEOPLE_PHOTO_LINK_DELETE
            ' Same type-to-table mapping as in Link, so a row that Link inserted for a given type
            ' is deleted here by its ID.
            Case LinkTypeEnum.ltPersonToDocument
                table = "tblPeopleFileLinkDoc"
            Case LinkTypeEnum.ltPersonToCensusSubst
                table = "tblPeopleFileLinkCensusSubst"
            Case LinkTypeEnum.ltPersonToImage
                table = PEOPLE_PHOTO_LINK_TABLE_NAME
            Case LinkTypeEnum.ltPersonToBuilding
                table = PFL_TABLE_NAME
            Case LinkTypeEnum.ltPersonToResearchLog
                table = PFL_TABLE_NAME
            Case LinkTypeEnum.ltPersonToCensusCAN
                table = "tblPeopleFileLinkCANCensus"
            Case LinkTypeEnum.ltPersonToCensusCAN_A
                table = "tblPeopleFileLinkCANCensus_A"
            Case LinkTypeEnum.ltPersonToCensusFOR
                table = "tblPeopleFileLinkFORCensus"
            Case LinkTypeEnum.ltPersonToCensusFR
                table = "tblPeopleFileLinkFRCensus"
            Case LinkTypeEnum.ltPersonToCensusUK
                table = "tblPeopleFileLinkUKCensus"
            Case LinkTypeEnum.ltPersonToCensusUS
                table = "tblPeopleFileLinkUSCensus"
            Case LinkTypeEnum.ltPersonToCensusUS_A
                table = "tblPeopleFileLinkUSCensus_A"
            Case LinkTypeEnum.ltPersonToCensusUS_B
                table = "tblPeopleFileLinkUSCensus_B"
            Case LinkTypeEnum.ltPersonToCensusUS_C
                table = "tblPeopleFileLinkUSCensus_C"
            Case LinkTypeEnum.ltPersonToCensusUS_D
                table = "tblPeopleFileLinkUSCensus_D"
        End Select


        If table <> "" Then
            ' ID is an Integer, so the concatenated text can hold only a number; this path always
            ' returns 0.
            gclsDAClooz.SQLExecute("DELETE FROM " & table & " WHERE ID=" & ID)
        Else
            lngID = CLng(gclsDAClooz.SPExecute(sp, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, prmarr))
        End If

        Return CInt(lngID)

    End Function
#End Region

End Class
