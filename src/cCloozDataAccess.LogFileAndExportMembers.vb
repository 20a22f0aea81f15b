' Provides logging helpers and the IExtDataAccess members of cCloozDataAccess. WriteToLog writes
' each message to Transfer.txt through MCommon.OutputToLog and raises LogMessage; SetID maps old
' IDs to new ones and logs a warning when a mapping is missing. Most export and lookup members
' only return fixed values (-1, False or ""). GetStoredDate parses a date twice with ParseDate and
' formats it with FormatDate, relying on the module-level EnglishDates_ and BadDateFlag_.
Imports Clooz.CBLPeople
Imports Clooz.CBLDoc
Imports Clooz.CBLPicklist
Imports System.Runtime.InteropServices
Imports System.IO
Imports Clooz.MTreeLogic
Imports Clooz.CBLUserList
Partial Public Class cCloozDataAccess
    Implements IExtDataAccess
#Region "LogFile"

    ''' <summary>
    ''' A missing key makes the indexer throw; the exception is caught, a warning naming stranstype
    ''' is logged, and 0 is returned. With {5→12}, newid 5 returns 12, while newid 7 logs "Missing
    ''' value for new ID: 7 from …" and returns 0.
    ''' </summary>
    Private Function SetID(ByRef transroutine As Dictionary(Of Integer, Integer), ByVal newid As Integer, ByVal stranstype As String) As Object
        'Set value to integer id
        Try
            Return (transroutine(newid))
        Catch ex As Exception
            WriteToLog(String.Format("Missing value for new ID: {0} from {1}", newid, stranstype), "", MCommon.eTypeLogMessage.Warning)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Every message goes to the file first. Error messages raise the [Error] text and not
    ''' FullString; a message type other than these three is written to the file only.
    ''' </summary>
    Private Sub WriteToLog(ByVal FullString As String, ByVal [Error] As String, ByVal e As MCommon.eTypeLogMessage)
        Call MCommon.OutputToLog(FullString, [Error], e, "Transfer.txt")
        If e = MCommon.eTypeLogMessage.Information Then
            RaiseEvent LogMessage(FullString, MCommon.eTypeLogMessage.Information)
        ElseIf e = MCommon.eTypeLogMessage.Error Then
            RaiseEvent LogMessage([Error], MCommon.eTypeLogMessage.Error)
        ElseIf e = MCommon.eTypeLogMessage.Warning Then
            RaiseEvent LogMessage(FullString, MCommon.eTypeLogMessage.Warning)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' reRead is passed ByVal, so the assignment has no effect outside this method.
    ''' </summary>
    Public Sub SyncRefresh(ByVal reRead As Boolean) Implements IExtDataAccess.SyncRefresh

        reRead = True
    End Sub
    Public Function GetTitleString(ByRef Src As Source) As String Implements IExtDataAccess.GetTitleString
        Return ""
    End Function

    Public Function GetPublString(ByRef Src As Source) As String Implements IExtDataAccess.GetPublString
        Return ""
    End Function

    ''' <summary>
    ''' The export members return -1 and the lookup members return False without touching their
    ''' arguments.
    ''' </summary>
    Public Function ExportSource(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportSource
        Return -1
    End Function

    Public Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportRepository
        Return -1
    End Function

    Public Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer Implements IExtDataAccess.ExportPerson
        Return -1
    End Function

    Public Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean Implements IExtDataAccess.ExportDocument
        Return False
    End Function

    Public Function GetExternalPersonByID(ByRef person As Person) As Boolean Implements IExtDataAccess.GetExternalPersonByID
        Return False
    End Function

    Public Function GetExternalSourceByID(ByRef source As Source) As Boolean Implements IExtDataAccess.GetExternalSourceByID
        Return False
    End Function

    Public Function GetExternalRepositoryByName(ByRef repos As Repository) As Boolean Implements IExtDataAccess.GetExternalRepositoryByName
        Return False
    End Function

    Public Sub AddFamiliesToList(ByRef SyncExport As CSyncExport) Implements IExtDataAccess.AddFamiliesToList

    End Sub
    ''' <summary>
    ''' EnglishDates_ is reset on each call. The first ParseDate pass (mode -2) sets BadDateFlag_;
    ''' for a bad date the original text is returned, with sortdate set to -1 when no colon is
    ''' added. Otherwise a second pass (mode 1) fills OutString, which is returned, and FormatDate
    ''' fills formatedDate and sortdate.
    ''' </summary>
    Friend Function GetStoredDate(ByVal origdate As String, ByRef sortdate As Integer, ByRef formatedDate As String, Optional ByVal bUseColon As Boolean = True) As String Implements IExtDataAccess.GetStoredDate
        Dim toDateTime As Integer = 0
        Dim strAdjustOrigDate As String
        strAdjustOrigDate = origdate
        modDateRoutines.EnglishDates_ = 0
        Dim OutString As String
        ParseDate(strAdjustOrigDate, OutString, -2, toDateTime)
        If BadDateFlag_ Then
            If bUseColon Then
                GetStoredDate = ":" & origdate	'A signal to the main prog. to leave this Date alone
            Else
                sortdate = -1
                GetStoredDate = origdate
            End If
            Exit Function
        End If
        ParseDate(strAdjustOrigDate, OutString, 1, toDateTime)
        FormatDate(OutString, formatedDate, sortdate)
        ' A formatted date over 30 characters is only logged as an error to logfilename; the
        ' values returned are not changed here.
        If formatedDate.Length > 30 Then
            Call MCommon.OutputToLog(String.Format("Date of file: {0} was too long, and truncated.", formatedDate), "Correct this date using Legacy.", MCommon.eTypeLogMessage.Error, logfilename)
        End If
        GetStoredDate = OutString
    End Function
End Class
