' Reconciles Clooz person and source records with their sync-link rows in tblSyncRecLink for the
' current GEDCOM sync file, and drives document export. Every routine here first resolves
' mSyncFileID through GetSyncFileID on a fresh cDB_Sync, and all link writes go through
' SyncLinkManage with an add, update or delete action. SyncRefresh revisits person links still
' holding SyncID '-1' and fills them in or removes them. SyncExportedPerson and SyncExportedSource
' create links as records are exported. ExportDocument turns a CSyncExport into a GEDCOM file, and
' ClearLists empties the GEDCOM working collections.
Imports System.Data.OleDb

Imports Clooz.CBLPeople
Imports Clooz.CBLDoc


Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

#Region "Local storage..."

#End Region

#Region "chnunked out for GEDCOM..."


    Public Overridable Sub SyncRefresh(ByVal reRead As Boolean) Implements IExtDataAccess.SyncRefresh

        Dim sKey As String
        Dim udtComplexPerson As CBLPeople.Person
        Dim strClooz_id As String

        'Clooz 4.0
        Dim lngID As Integer

        dsDataSet = Nothing

        ' GetSyncFileID fills mSyncFileID, which the query below and every link written in the
        ' loop depend on, so it must run before the command is built.
        Dim sSync As New cDB_Sync
        GetSyncFileID(sSync)

        Dim dtr As System.Data.OleDb.OleDbDataReader = Nothing

        Dim oleComm As OleDb.OleDbCommand = Nothing

        Try
            udtComplexPerson = New CBLPeople.Person

            oleComm = MCommon.gclsDAClooz.Connection.CreateCommand
            ' Selects only person links (CloozRecType 1) of this sync file whose SyncID is still
            ' the '-1' placeholder, meaning they were never matched to an external record.
            oleComm.CommandText = String.Format("SELECT ID, CloozID, SyncUniqueID FROM tblSyncRecLink WHERE SyncID = '-1' AND SyncFileID = {0} AND CloozRecType = {1};", mSyncFileID, 1)
            dtr = oleComm.ExecuteReader

            While dtr.Read
                sKey = dtr("SyncUniqueID")
                lngID = dtr("ID")
                strClooz_id = dtr("CloozID")
                ' LinkedID is reset to "-1" before each lookup so the check further down can tell
                ' whether GetExternalPersonByID found a match; if it leaves LinkedID at "-1", no
                ' update is written.
                udtComplexPerson.LinkedID = "-1"
                udtComplexPerson.UniqueID = sKey
                udtComplexPerson.PersonID = strClooz_id
                If Not String.IsNullOrEmpty(sKey) Then
                    udtComplexPerson.Include = GetExternalPersonByID(udtComplexPerson)

                    'Clooz 4.0
                    If mAdvancedExport = 1 Then 'Refno
                        ' mAdvancedExport picks which field receives AlternatePersonID: 1 fills
                        ' RefNo, 2 fills AFN, and any other value leaves both as they are.
                        udtComplexPerson.RefNo = udtComplexPerson.AlternatePersonID
                    ElseIf mAdvancedExport = 2 Then
                        udtComplexPerson.AFN = udtComplexPerson.AlternatePersonID
                    End If

                    ' The row is updated only when the person has a real unique ID and the lookup
                    ' replaced the "-1" LinkedID. For example, UniqueID "I12" with LinkedID still
                    ' "-1" is skipped, and the row stays pending.
                    If udtComplexPerson.UniqueID <> "" And udtComplexPerson.UniqueID <> "-1" And udtComplexPerson.LinkedID <> "-1" Then

                        Dim udtSyncLink As cDB_Sync.SyncLink
                        udtSyncLink = New cDB_Sync.SyncLink
                        ' Reusing the existing row ID makes atUpdate rewrite that row in place
                        ' instead of adding a second link for the same CloozID.
                        udtSyncLink.ID = lngID

                        udtSyncLink.CloozID = strClooz_id
                        udtSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Person
                        udtSyncLink.SyncFileID = mSyncFileID
                        udtSyncLink.SyncUniqueID = udtComplexPerson.UniqueID
                        udtSyncLink.SyncID = udtComplexPerson.LinkedID

                        'Clooz 4.0
                        udtSyncLink.SyncID2 = udtComplexPerson.RefNo
                        udtSyncLink.SyncID3 = udtComplexPerson.AFN 'Alt_ID
                        udtSyncLink.SyncID4 = udtComplexPerson.FSID 'FSID
                        udtSyncLink.UpdateDate = udtComplexPerson.UpdateDate
                        udtSyncLink.UpdatedBy = udtComplexPerson.UpdatedBy

                        sSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, udtSyncLink)
                    End If
                Else
                    'Person record was added int he sync database after this SyncRefresh was started...
                    'At this point, the newly added record has the CloozID populated, but not the SyncUniqueID.
                    'In order to create the sync link, either:
                    'a) when saving the person in Clooz, we could update the sync row, adding the CloozID
                    '   so that the ActiveX doesn't fire
                    'b) this code would add the SyncUniqueID, and CloozRecsync activeX would get fired.
                    Dim udtSyncLink As cDB_Sync.SyncLink
                    udtSyncLink = New cDB_Sync.SyncLink
                    udtSyncLink.ID = lngID
                    ' Only the row ID is needed to delete, so the rest of the link is left empty.
                    sSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, udtSyncLink)
                End If
            End While

            dtr.Close()

        Catch oleExcept As System.Data.OleDb.OleDbException
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oleExcept.TargetSite.ReflectedType.Name & "." & oleExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oleExcept.Message, MsgBoxStyle.Critical, "Error")
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
            "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        Finally
            ' The reader is closed here too, because an exception thrown inside the loop skips the
            ' dtr.Close() above.
            If dtr IsNot Nothing AndAlso Not dtr.IsClosed Then dtr.Close()
            If oleComm IsNot Nothing Then oleComm.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the person's external link ID after making sure a sync link exists. A person whose
    ''' UniqueID is empty or "-1" is treated as not yet linked and gets a new link row if Syncable.
    ''' An already linked person is only logged.
    ''' </summary>
    Protected Overridable Function SyncExportedPerson(ByRef udtPerson As Person) As String

        Dim cSync As New CBLPeople
        Dim sSync As New cDB_Sync
        GetSyncFileID(sSync)

        Try

            'Clooz 4.0
            If mAdvancedExport = 1 Then 'Refno
                udtPerson.RefNo = udtPerson.AlternatePersonID
            ElseIf mAdvancedExport = 2 Then
                udtPerson.AFN = udtPerson.AlternatePersonID
            End If


            If udtPerson.UniqueID = "" Or udtPerson.UniqueID = "-1" Then
                Dim udtSyncLink As cDB_Sync.SyncLink
                udtSyncLink = New cDB_Sync.SyncLink
                udtSyncLink.CloozID = udtPerson.PersonID
                udtSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Person
                udtSyncLink.SyncFileID = mSyncFileID

                'This is really only used for importing HereTribe community entries....
                If Not String.IsNullOrEmpty(udtPerson.TempUniqueID) Then
                    ' The unique ID is taken from TempUniqueID first. If that is empty, it is
                    ' built from TempLinkedID with an "I" prefix (TempLinkedID "42" gives "I42").
                    ' If both are empty, it is stored as an empty string.
                    udtSyncLink.SyncUniqueID = udtPerson.TempUniqueID
                ElseIf Not String.IsNullOrEmpty(udtPerson.TempLinkedID) Then
                    udtSyncLink.SyncUniqueID = "I" & udtPerson.TempLinkedID
                Else
                    udtSyncLink.SyncUniqueID = ""
                End If

                If Syncable Then
                    ' In this class GetSyncID always yields -1, which becomes the string "-1", so
                    ' subclasses override it to supply a real external ID.
                    udtSyncLink.SyncID = GetSyncID(udtPerson)

                    udtSyncLink.SyncID2 = udtPerson.RefNo
                    udtSyncLink.SyncID3 = udtPerson.AFN
                    udtSyncLink.SyncID4 = udtPerson.FSID
                    udtSyncLink.UpdateDate = Now.Date
                    udtSyncLink.UpdatedBy = gstrUserName
                    sSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtSyncLink)

                    'Pass back the Link ID
                    udtPerson.LinkedID = udtSyncLink.SyncID
                    If mbDocumentExportInProgress And Syncable Then
                        OutputToLog(String.Format("Adding sync record for new person Clooz ID {0}, SyncID {1}.", udtPerson.PersonID, udtPerson.LinkedID), "", eTypeLogMessage.Information, logfilename)
                    End If
                Else
                    ' When not Syncable, no link row is added and LinkedID is left as it was.
                    udtSyncLink.SyncID = ""
                End If

            ElseIf udtPerson.UniqueID <> "-1" And udtPerson.UniqueID <> "" Then

                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("Already linked to external DB for Clooz ID {0}, SyncID {1}.", udtPerson.PersonID, udtPerson.LinkedID), "", eTypeLogMessage.Information, logfilename)
                End If

            End If

            SyncExportedPerson = udtPerson.LinkedID
            Exit Function

        Catch e As Exception
            If mbDocumentExportInProgress Then
                mbExportError = True
                OutputToLog(String.Format("Error syncing Clooz person record {0}.", udtPerson.PersonID), e.Message, eTypeLogMessage.Error, logfilename)
            Else
                WriteToLog(String.Format("Error syncing Clooz person record {0}.", udtPerson.PersonID), e.Message, eTypeLogMessage.Error)
            End If

        End Try
        ' Reached only through the Catch, since the success path exits early; the 0 is converted
        ' to the string "0".
        SyncExportedPerson = 0 'Not in sync, this will trigger a insert into FS...
    End Function

    ''' <summary>
    ''' Records a link between a Clooz source and its external legacy ID, using LegacyID as both
    ''' SyncID and SyncUniqueID and leaving the secondary IDs blank.
    ''' </summary>
    Protected Overridable Function SyncExportedSource(ByRef udtSource As Source) As String

        Dim sSync As New cDB_Sync
        Dim udtSyncLink As cDB_Sync.SyncLink
        udtSyncLink = New cDB_Sync.SyncLink

        GetSyncFileID(sSync)

        Try

            If mbDocumentExportInProgress Then
                OutputToLog(String.Format("Source added as: {0}", udtSource.LegacyID), "", eTypeLogMessage.Information, logfilename)
            End If

            'Clooz ID MUST!!! be included.............
            udtSyncLink.CloozID = udtSource.SourceID
            udtSyncLink.SyncID = udtSource.LegacyID
            udtSyncLink.SyncID2 = ""
            udtSyncLink.SyncID3 = ""
            udtSyncLink.SyncID4 = ""
            udtSyncLink.SyncUniqueID = udtSource.LegacyID
            udtSyncLink.SyncFileID = mSyncFileID
            udtSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Source
            udtSyncLink.UpdateDate = Now.Date
            udtSyncLink.UpdatedBy = gstrUserName

            sSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtSyncLink)

        Catch e As Exception
            ' Failures always go to the general log; during a document export they also set
            ' mbExportError and are written to the export log file.
            WriteToLog(String.Format("Error syncing source record {0} (ID: {1}).", udtSource.SourceID, udtSource.LegacyID), e.Message, eTypeLogMessage.Error)

            If mbDocumentExportInProgress Then
                mbExportError = True
                OutputToLog(String.Format("Error syncing source record {0} (ID: {1}).", udtSource.SourceID, udtSource.LegacyID), e.Message, eTypeLogMessage.Error, logfilename)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Base placeholder that subclasses are expected to override; SyncExportedPerson calls it to
    ''' obtain the external ID for a new link.
    ''' </summary>
    Protected Overridable Function GetSyncID(ByRef udtPerson As CBLPeople.Person) As String
        GetSyncID = -1
    End Function

    Public Overridable Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean Implements IExtDataAccess.ExportDocument

        ' mSyncFileID still at -1 means no sync file was resolved, so nothing is built or written
        ' and the caller gets False.
        If mSyncFileID = -1 Then
            OutputToLog(String.Format("Error exporting document, SyncFile not initialized"), "", eTypeLogMessage.Error, logfilename)
            Return False
        End If
        Dim udtGEDCOMFile As cGEDFile

        udtGEDCOMFile = BuildExportDocument(SyncExport)

        ' The result of the export is whatever WriteGEDCOM reports for the assembled file.
        Return WriteGEDCOM(udtGEDCOMFile)

    End Function

#End Region

#Region "GEDCOM lists..."

    ''' <summary>
    ''' Empties the cross-reference, people, child, spouse and new and modified family collections,
    ''' so entries from an earlier build do not carry into the next one.
    ''' </summary>
    Public Sub ClearLists()
        dictINDIXREF.Clear()
        People.Clear()
        ChildLinks.Clear()
        SpouseLinks.Clear()
        dictNewFAM.Clear()
        dictModifiedFAM.Clear()

    End Sub

#End Region

End Class
