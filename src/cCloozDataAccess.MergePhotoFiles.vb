' Copies every row of tblPhotoFiles read through conMain into the photo table through
' image.ImageManage, giving each row a new ID. Source, event and subject IDs are remapped through
' the translation maps built by earlier merge steps, so those maps must be filled before this
' runs. The old-to-new photo ID pairs are kept in transPhotoFiles for later steps. Progress is
' reported through the PeopleStart, PeopleRowConverted and PeopleEnd events, and failures are
' written to the log.
Option Strict Off
Option Explicit On

Imports Clooz.MCommon
Imports Clooz.frmMain
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Drawing.Bitmap
Imports Janus.Windows.GridEX

Partial Public Class cCloozDataAccess
    Implements Clooz.IExtDataAccess

#Region "Class Properties"

#End Region

#Region "Photo File Merge"

    Private Sub MergePhotoFiles()
        ' The map is rebuilt on each call, so it holds only the pairs from this run.
        transPhotoFiles = New Dictionary(Of Integer, Integer)()

        Dim cmd As OleDbCommand = conMain.CreateCommand()

        Dim recordsMigrated, photoID, newID As Integer
        Dim reader As OleDbDataReader
        Dim recordsAdded As Integer
        Dim numRecords As Object
        Dim photoFileInfo As CBLImage.ImageStruct = New CBLImage.ImageStruct()

        ' The count only sizes the progress events; it is converted with CInt where it is raised.
        numRecords = GetTableCount("tblPhotoFiles")
        recordsAdded = 0
        recordsMigrated = 0

        RaiseEvent PeopleStart("Copying photo/file information...", CInt(numRecords))

        cmd.CommandText = "SELECT * FROM tblPhotoFiles"
        reader = cmd.ExecuteReader
        ' Mapping 0 to 0 lets later lookups of an empty or missing photo reference resolve to 0
        ' instead of failing.
        transPhotoFiles.Add(0, 0)

        While reader.Read()
            Try
                ' A null PhotoFileID becomes 0, and such a row is counted as processed but never
                ' inserted.
                photoID = IIf(IsDBNull(reader("PhotoFileID")), 0, reader("PhotoFileID"))
                ' The ID is taken as the current maximum plus one for each row, so it only
                ' advances once ImageManage has inserted the previous row. For example, with a
                ' maximum of 40, the next row gets 41.
                newID = CBLCommon.MaxIDGet("tblPhotoFiles", "PhotoFileID") + 1
                photoFileInfo.PhotoFileID = newID

                photoFileInfo.PhotoFile = IIf(IsDBNull(reader("PhotoFile")), "", reader("PhotoFile"))
                photoFileInfo.DocumentTypeID = IIf(IsDBNull(reader("DocumentTypeID")), 0, reader("DocumentTypeID"))
                photoFileInfo.MonthID = IIf(IsDBNull(reader("MonthID")), 0, reader("MonthID"))
                photoFileInfo.RepositoryID = 0
                photoFileInfo.SourceID = SetID(transSource, CInt(IIf(IsDBNull(reader("SourceID")), 0, reader("SourceID"))), "Source")
                photoFileInfo.EventID = SetID(transEvents, CInt(IIf(IsDBNull(reader("EventID")), 0, reader("EventID"))), "Events")
                ' Unlike Source and Event, the subject ID is read by direct lookup in transSubject
                ' rather than through SetID.
                photoFileInfo.SubjectID = transSubject(CInt(IIf(IsDBNull(reader("SubjectID")), 0, reader("SubjectID"))))
                photoFileInfo.Day = IIf(IsDBNull(reader("Day")), "", reader("Day"))
                photoFileInfo.Year = IIf(IsDBNull(reader("Year")), "", reader("Year"))
                photoFileInfo.Description = IIf(IsDBNull(reader("Description")), "", reader("Description"))
                photoFileInfo.File = IIf(IsDBNull(reader("File")), "", reader("File"))
                photoFileInfo.Size = IIf(IsDBNull(reader("Size")), "", reader("Size"))
                photoFileInfo.OriginalChk = IIf(IsDBNull(reader("OriginalChk")), 0, reader("OriginalChk"))
                photoFileInfo.CopyChk = IIf(IsDBNull(reader("CopyChk")), 0, reader("CopyChk"))
                photoFileInfo.NegChk = IIf(IsDBNull(reader("NegChk")), 0, reader("NegChk"))
                photoFileInfo.DigitizedChk = IIf(IsDBNull(reader("DigitizedChk")), 0, reader("DigitizedChk"))
                photoFileInfo.SlideChk = IIf(IsDBNull(reader("SlideChk")), 0, reader("SlideChk"))
                photoFileInfo.FileType = IIf(IsDBNull(reader("FileType")), "", reader("FileType"))
                photoFileInfo.Thumbnail = IIf(IsDBNull(reader("Thumbnail")), Nothing, reader("Thumbnail"))
                photoFileInfo.UpdateDate = IIf(IsDBNull(reader("UpdateDate")), MCommon.GetDefDate(), reader("UpdateDate"))
                photoFileInfo.UpdatedBy = IIf(IsDBNull(reader("UpdatedBy")), "", reader("UpdatedBy"))

                ' A record with no UpdatedBy is stamped with the current user and today's date,
                ' which replaces any stored UpdateDate.
                If String.IsNullOrEmpty(photoFileInfo.UpdatedBy) Then
                    photoFileInfo.UpdatedBy = MCommon.gstrUserName
                    photoFileInfo.UpdateDate = Now().Date
                End If

                If photoID > 0 Then
                    image.ImageManage(frmMain.enmActionTypes.atAdd, photoFileInfo)

                    ' Keys must be unique. A repeated old ID makes Add throw, and that error is
                    ' handled by the Catch below after the row has already been added.
                    transPhotoFiles.Add(photoID, newID)
                    recordsAdded += 1
                End If

                ' increment overall record counter
                recordsMigrated += 1
                RaiseEvent PeopleRowConverted(recordsMigrated)
            Catch ex As Exception
                ' The error is logged with the old ID and the attempted new ID, and the loop then
                ' continues with the next row.
                Dim strMissingID As String = photoID.ToString
                WriteToLog(String.Format("Error processing photofile record: {0}; new ID attempted:'{1}'.", strMissingID, newID.ToString), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While

        reader.Close()

        WriteToLog(String.Format("Photofile transfer completed. Records added: {0}", recordsAdded), "", MCommon.eTypeLogMessage.Information)

        RaiseEvent PeopleEnd(CInt(numRecords))

        Application.DoEvents()
    End Sub

#End Region

End Class
