' Copies the people rows of an external database, read over conMain, into the current database as
' new people, each with a fresh ID, and records every old-to-new ID pair in transPeople. Before
' copying, it makes sure a sync file entry exists for strFilePath. It then writes a sync link per
' copied person that ties the source ID to the new ID. Progress goes out through the PeopleStart,
' PeopleRowConverted and PeopleEnd events, with GetTableCount supplying the total. A failing row
' is logged and the loop moves on to the next row.
Imports Clooz.CBLCommon
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports Devart.Data.SQLite
Imports System.Threading.Thread


Partial Public Class cCloozDataAccess
    Implements Clooz.IExtDataAccess

#Region "***--- Variables, properties, etc. ---***"

#End Region
#Region "*** Public functions ***"

#Region "*** People ***"

    ''' <summary>
    ''' Basic import of items. The new file is processed here
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MergePeople()

        ' Rebuilt on each merge; keys are source PersonIDs and values are the IDs assigned here.
        transPeople = New Dictionary(Of Integer, Integer)

        Dim cmd As OleDb.OleDbCommand = conMain.CreateCommand
        Dim iMax As Object
        Dim i As Integer
        Dim j As Integer
        Dim id As Integer
        Dim synID As String
        Dim rst As OleDb.OleDbDataReader

        Dim newID As Integer
        ' One Person instance is reused for every row, and each field is overwritten per row.
        Dim per As CBLPeople.Person = New CBLPeople.Person
        Dim prevCol As Integer
        Dim uniqueID As String

        Dim dbSync As cDB_Sync = New cDB_Sync
        Dim SyncFileID As Integer
        Dim CloozRectype As cDB_Sync.eSyncRecType


        Dim syncFile As cDB_Sync.SyncFile
        Dim SyncLink As cDB_Sync.SyncLink

        iMax = GetTableCount("tblPeople")

        prevCol = 0
        i = 0
        j = 0
        id = 0

        RaiseEvent PeopleStart("Copying people...", CInt(iMax))

        dbSync.CurrentExternalDBPath = strFilePath
        dbSync.ExternalDBAccess = Me

        ' Make sure the sync file entry exists
        syncFile = dbSync.SyncFileGet(strFilePath)

        ' A FileID of -1 means no entry exists yet; after adding, the entry is read back so its
        ' assigned FileID is known.
        If syncFile.FileID = -1 Then
            syncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Clooz
            syncFile.SyncFilePath = strFilePath
            syncFile.UpdateDate = Now.Date
            syncFile.UpdatedBy = MCommon.gstrUserName
            dbSync.SyncFileManage(frmMain.enmActionTypes.atAdd, syncFile)
            ' Get the record again to get its ID
            syncFile = dbSync.SyncFileGet(strFilePath)

        End If

        SyncFileID = syncFile.FileID
        CloozRectype = cDB_Sync.eSyncRecType.Person

        cmd.CommandText = "SELECT * FROM tblPeople"
        rst = cmd.ExecuteReader

        ' Dictionary.Add throws on a duplicate key; 0 and -1 are seeded as identity mappings, and
        ' rows with those IDs are never added below.
        transPeople.Add(0, 0)
        transPeople.Add(-1, -1)
        Do While rst.Read
            Try
                id = rst("PersonID")
                ' The new ID is one above the current maximum, read again for each row; with a
                ' maximum of 120, the row gets 121. Rows that are skipped still compute a value
                ' here.
                newID = MaxIDGet("tblPeople", "PersonID") + 1
                per.PersonID = newID.ToString
                per.UniqueID = ""
                per.LinkedID = "" ' We do not do this until the links table is done transferring
                ' Null columns become empty strings; IIf evaluates both branches, so each column
                ' is read twice.
                per.AlternatePersonID = IIf(IsDBNull(rst("AlternatePersonID")), "", rst("AlternatePersonID"))
                per.Surname = IIf(IsDBNull(rst("Surname")), "", rst("Surname"))
                per.Given = IIf(IsDBNull(rst("Given")), "", rst("Given"))
                per.Prefix = IIf(IsDBNull(rst("Prefix")), "", rst("Prefix"))
                per.Suffix = IIf(IsDBNull(rst("Suffix")), "", rst("Suffix"))
                per.MarriedNames = IIf(IsDBNull(rst("MarriedNames")), "", rst("MarriedNames"))
                per.AltSurnames = IIf(IsDBNull(rst("AltSurnames")), "", rst("AltSurnames"))
                per.BirthYear = IIf(IsDBNull(rst("BirthYear")), "", rst("BirthYear"))
                per.MarriageYear = IIf(IsDBNull(rst("MarriageYear")), "", rst("MarriageYear"))
                per.DeathYear = IIf(IsDBNull(rst("DeathYear")), "", rst("DeathYear"))
                per.SortBirth = IIf(IsDBNull(rst("SortBirth")), "", rst("SortBirth"))
                per.SortMarriage = IIf(IsDBNull(rst("SortMarriage")), "", rst("SortMarriage"))
                per.SortDeath = IIf(IsDBNull(rst("SortDeath")), "", rst("SortDeath"))
                per.Remarks = IIf(IsDBNull(rst("Remarks")), "", rst("Remarks"))
                ' A null UpdateDate falls back to MCommon.GetDefDate.
                per.UpdateDate = IIf(IsDBNull(rst("UpdateDate")), MCommon.GetDefDate(), rst("UpdateDate"))
                per.UpdatedBy = IIf(IsDBNull(rst("UpdatedBy")), "", rst("UpdatedBy"))

                ' A row with no editor is stamped with the current user and today's date, which
                ' replaces any UpdateDate read above.
                If String.IsNullOrEmpty(per.UpdatedBy) Then
                    per.UpdatedBy = MCommon.gstrUserName
                    per.UpdateDate = Now.Date
                End If

                synID = id.ToString

                uniqueID = id.ToString
                ' Looks up an existing link for this source ID within this sync file, so importing
                ' the same file again updates that link to the new ID instead of adding another.
                SyncLink = dbSync.SyncLinkGetByUniqueID(SyncFileID, CloozRectype, uniqueID)
                SyncLink.SyncID = synID
                SyncLink.SyncUniqueID = uniqueID
                SyncLink.SyncFileID = SyncFileID
                SyncLink.CloozID = newID
                SyncLink.CloozRecType = CloozRectype
                SyncLink.UpdateDate = Now.Date
                SyncLink.UpdatedBy = MCommon.gstrUserName

                ' Rows whose PersonID is 0 or negative are counted for progress but are not added,
                ' mapped or linked.
                If id > 0 Then
                    people.PersonAdd(per)
                    transPeople.Add(id, newID)
                    j += 1

                    ' Adding link information
                    If SyncLink.ID = -1 Then
                        dbSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, SyncLink)
                    Else
                        dbSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, SyncLink)
                    End If

                End If
                ' i counts every row processed without error, skipped rows included, while j
                ' counts only the people added.
                i += 1
                RaiseEvent PeopleRowConverted(i)

            Catch ex As Exception
                ' Both the source ID and the attempted new ID are logged; DoEvents lets the UI
                ' process messages between rows.
                Dim tmp As String = id.ToString
                WriteToLog(String.Format("Error processing people record: {0}; new ID attempted:'{1}'.", tmp, newID.ToString), _
                           ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        Loop

        rst.Close()

        WriteToLog(String.Format("People transfer completed. Records added: {0}", j), "", MCommon.eTypeLogMessage.Information)

        RaiseEvent PeopleEnd(CInt(iMax))


    End Sub

#End Region

#End Region

    Public Function QuoteDoubler(ByVal astr As String) As String

        QuoteDoubler = MCommon.QuoteDoubler(astr)


    End Function


#Region "My Helper functions"

    ''' <summary>
    ''' Returns the row count of tblName; the name is concatenated into the SQL as given, and the
    ''' scalar result is converted implicitly to Integer.
    ''' </summary>
    Private Function GetTableCount(ByVal tblName As String) As Integer

        Dim cmd As OleDb.OleDbCommand
        Dim i As Integer

        cmd = conMain.CreateCommand
        cmd.CommandText = "SELECT COUNT(*) FROM " & tblName

        i = cmd.ExecuteScalar

        Return i

    End Function


#End Region

End Class
