''' <summary>
''' Adapts the shared GEDCOM data access to another target program that requires every export to
''' contain people. Open records the file path and type and turns shared events off. Each export
''' entry point shows a warning and declines when there are no people, otherwise deferring to the
''' base export, and AcceptExportedSources declines unconditionally. Families with neither spouse
''' get a new individual as spouse 1.
''' </summary>
Public Class cFTMDataAccess : Inherits cGEDCOMDataAccess


    Public Overrides Function Open(afilepath As String) As Boolean

        Dim bRet As Boolean = MyBase.Open(afilepath)

        If bRet Then
            Me.AllowSharedEvents = False
            Me.FilePath = afilepath
            Me.ExtFileType = modOpenDatabase.eFileInterfaceType.FTM
        End If

        Return bRet

    End Function 'Open

    ''' <summary>
    ''' A family with both spouse IDs empty gets a new individual with no name, linked to it as a
    ''' spouse; families with at least one spouse are left as they are.
    ''' </summary>
    Protected Overrides Sub AddParentToParentlessFamilies(ByRef GEDFile As cGEDFile, ByRef FAMRecords As List(Of cGedcomFamRecord), IDSR As Integer)

        Dim anIndi As cGedcomIndividualRecord
        Dim sIndiXREF As String = ""

        For i As Integer = 0 To FAMRecords.Count - 1

            '' handle family with no parents
            If String.IsNullOrEmpty(FAMRecords.Item(i).SpouseID_1) And String.IsNullOrEmpty(FAMRecords.Item(i).SpouseID_2) Then
                If mbDocumentExportInProgress Then MCommon.OutputToLog(String.Format("Exporting family with no parents, XREF={0}", FAMRecords.Item(i).XREF), String.Empty, MCommon.eTypeLogMessage.Information, logfilename)
                sIndiXREF = Me.GetINDIXREF("", 0, Nothing)
                anIndi = New cGedcomIndividualRecord(0, sIndiXREF, "")
                anIndi.Spouses.Add(New cGedcomSpouseToFamilyLink(FAMRecords.Item(i).XREF))
                GEDFile.AddIndiRecord(anIndi)
                If mbDocumentExportInProgress Then MCommon.OutputToLog(String.Format("  Added dummy person for spouse #1, XREF={0}", sIndiXREF), String.Empty, MCommon.eTypeLogMessage.Information, logfilename)
                ' Setting SpouseID_1 makes the family point back at the added individual, so the
                ' link exists on both sides.
                FAMRecords.Item(i).SpouseID_1 = sIndiXREF
            End If

        Next

    End Sub 'AddParentToParentlessFamilies

    ''' <summary>
    ''' Declines on every call, whatever rows are checked, after showing the warning.
    ''' </summary>
    Public Overrides Function AcceptExportedSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, attached As Boolean) As Boolean

        Dim sMsg As String

        sMsg = "Exports to Family Tree Maker must contain people."
        MessageBox.Show(sMsg, "Export Sources", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Return False

    End Function 'AcceptExportedSources

    Public Overrides Function ExportSource(ByRef SyncExport As CSyncExport, ByRef SOUR As cGedcomSourceRecord, ByRef GEDFile As cGEDFile) As Integer
        ' Sources, repositories and documents are exported only with at least one person;
        ' otherwise the warning is shown and 0 or False is returned without calling the base.
        If SyncExport.People.Count = 0 Then
            Dim sMsg As String
            sMsg = "Exports to Family Tree Maker must contain people."
            MessageBox.Show(sMsg, "Export Source", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        Else
            Return MyBase.ExportSource(SyncExport, SOUR, GEDFile)
        End If

    End Function 'ExportSource

    Public Overrides Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer

        If SyncExport.People.Count = 0 Then
            Dim sMsg As String
            sMsg = "Exports to Family Tree Maker must contain people."
            MessageBox.Show(sMsg, "Export Repository", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        Else
            Return MyBase.ExportRepository(SyncExport)
        End If

    End Function 'ExportRepository


    Public Overrides Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean

        If SyncExport.People.Count = 0 Then
            Dim sMsg As String
            sMsg = "Exports to Family Tree Maker must contain people."
            MessageBox.Show(sMsg, "Export Document", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Else
            Return MyBase.ExportDocument(SyncExport)
        End If

    End Function

End Class 'Class cFTMDataAccess
