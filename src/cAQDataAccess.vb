Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Clooz.modAppDefines
Imports Clooz.modGeneral
Imports Clooz.modOpenDatabase

Public Class cAQDataAccess
    Inherits cGEDCOMDataAccess

    ''' <summary>
    ''' When the base open fails, the function ends without a Return and so yields False, leaving
    ''' the shared-events flag, path and file type unchanged.
    ''' </summary>
    Public Overrides Function Open(ByVal afilepath As String) As Boolean
        If MyBase.Open(afilepath) Then
            Me.AllowSharedEvents = False
            Me.FilePath = afilepath
            Me.ExtFileType = eFileInterfaceType.AncQuest
            Return True
        End If
    End Function

    Public Overrides Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean

        ' An export with no people is refused with a warning dialog and returns False without
        ' reaching the base export.
        If SyncExport.People.Count = 0 Then
            MessageBox.Show("Exports to Ancestral Quest must contain people.", "Export Document", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ExportDocument = False
        Else

            ExportDocument = MyBase.ExportDocument(SyncExport)

        End If

    End Function

    Public Overrides Function AcceptExportedPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean

        ' Target and IncGedcom551 are set on every call before delegating, so the base routine
        ' runs with these values whatever an earlier export left.
        Target = CStr(4)
        IncGedcom551 = False

        AcceptExportedPeople = MyBase.AcceptExportedPeople(checkedRows, attached)

    End Function
    Public Overrides Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer

        ' These are the same settings as in AcceptExportedPeople, so a single-person export gets
        ' them even when called on its own.
        Target = CStr(4)
        IncGedcom551 = False
        ExportPerson = MyBase.ExportPerson(udtPerson, update)

    End Function
End Class
