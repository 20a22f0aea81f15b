' Implements the external data-access interface for one data source: it imports checked grid rows
' as new people, reads single source records by ID, and merges another database through a fixed
' sequence of merge calls. ImportPeople and GetSourceBySrcID read shared module state: the user
' name in gstrUserName, the loaded dsDataSet and the open conMain connection. MergeDatabase
' replaces the shared business-layer objects, calls SetupLists before any merge step, and reports
' progress through the PeopleStart, PeopleRowConverted and PeopleEnd events. Several interface
' members are stubs that return fixed values.
Option Strict Off
Option Explicit On
Partial Public Class cCloozDataAccess
	Implements IExtDataAccess

	' The DAL contains all database access code
	' Calling procedures access data exclusively by way of classes in this library

    Public Sub ImportPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) Implements IExtDataAccess.ImportPeople
        ' One CBLPeople instance stores every imported row, and newPerson is refilled field by
        ' field on each pass through the loop.
        Dim p As New CBLPeople()
        Dim newPerson As CBLPeople.Person

        Dim i As Integer = 1

        For Each row As Janus.Windows.GridEX.GridEXRow In checkedRows
            Dim rowData As DataRow = row.DataRow.row

            ' Each ID is the table's current maximum plus one. If the maximum is 41, this row gets
            ' 42, and the next row gets 43 only if PersonAdd has already stored 42 where MaxIDGet
            ' reads.
            newPerson.PersonID = MCommon.MaxIDGet("tblPeople", "PersonID") + 1
            ' Option Strict Off lets the Object result of IIf convert implicitly to the field
            ' type. IIf evaluates both branches, so DBNull becomes an empty string, and this also
            ' applies to the year fields below.
            newPerson.UniqueID = IIf(IsDBNull(rowData("UniqueID")), "", rowData("UniqueID"))
            newPerson.LinkedID = IIf(IsDBNull(rowData("LinkedID")), "", rowData("LinkedID"))
            newPerson.AlternatePersonID = ""
			newPerson.Given = IIf(IsDBNull(rowData("Given")), "", rowData("Given"))
            newPerson.Surname = IIf(IsDBNull(rowData("Surname")), "", rowData("Surname"))
            newPerson.Prefix = IIf(IsDBNull(rowData("Prefix")), "", rowData("Prefix"))
            newPerson.Suffix = IIf(IsDBNull(rowData("Suffix")), "", rowData("Suffix"))
            newPerson.MarriedNames = IIf(IsDBNull(rowData("MarriedNames")), "", rowData("MarriedNames"))
            newPerson.BirthYear = IIf(IsDBNull(rowData("BirthYear")), "", rowData("BirthYear"))
            newPerson.MarriageYear = IIf(IsDBNull(rowData("MarriageYear")), "", rowData("MarriageYear"))
            newPerson.DeathYear = IIf(IsDBNull(rowData("DeathYear")), "", rowData("DeathYear"))
            newPerson.AltSurnames = IIf(IsDBNull(rowData("AltSurnames")), "", rowData("AltSurnames"))

            ' Identifiers that the grid does not supply are blanked. The record is stamped with
            ' today's date, with the time removed, and with the current user.
            newPerson.AFN = ""
            newPerson.RefNo = ""
            newPerson.FSID = ""
            newPerson.UpdateDate = Now().Date
            newPerson.UpdatedBy = gstrUserName

            p.PersonAdd(newPerson)
            i = i + 1
        Next
    End Sub
    'GetSourceByTitle returns TRUE if title found
    'when called from tasks, passing the source data used for updating
    'when called from cImportExcel.SourceAdd, passing the updated source data to use in SourceAdd without calling repository collection
    Public Function GetSourceByTitle(ByRef title As String, ByRef label As String, ByRef author As String) As CBLDoc.Source Implements IExtDataAccess.GetSourceByTitle
        Dim src As New CBLDoc.Source 'use this as storage for UpdateSource (rather than further changing functions that use UpdateSource)

        ' A SourceID of -1 serves as the not-found marker, and this function returns it for any
        ' title, label or author.
        src.SourceID = -1

        'Not used in connection with the new EE template.

        Return src

    End Function

    Public Sub MergeDatabase() Implements IExtDataAccess.MergeDatabase
		' Fresh business-layer objects are created for each merge, and the lists are built before
		' the first merge step runs.
		census = New CBLCensus
        docs = New CBLDoc
        people = New CBLPeople
        business = New CBLBusiness
        image = New CBLImage
        link = New CBLLink
        building = New CBLBuilding
        SetupLists()
        MergePeople()
        MergeSources()
        MergePhotoFiles()
		MergeDocuments()

        MergeBusinesses()
        MergeBFL()
        ' Progress is reported with a total of 3, then steps 1, 2 and 3 after BPF, DPL and PPL in
        ' turn, then the end event.
        RaiseEvent PeopleStart("Copying digital file links...", 3)
        MergeBPF()
        RaiseEvent PeopleRowConverted(1)
        MergeDPL()
        RaiseEvent PeopleRowConverted(2)
        MergePPL()
        RaiseEvent PeopleRowConverted(3)
        RaiseEvent PeopleEnd(3)

		MergePFL()

        ' MergePFLDocs runs once for each people file-link table, in the order listed here.
        Dim ptables() As String = New String() {"tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", _
        "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
        "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
        "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", "tblPeopleFileLinkUSCensus_F"}
        For Each table As String In ptables
            MergePFLDocs(table)
        Next


    End Sub

    'GetSourceBySrcID returns src record if SrcID found
    'called in cImportExcel.ReactivateSoftDelete
    Public Function GetSourceBySrcID(ByVal srcID As String) As CBLDoc.Source Implements IExtDataAccess.GetSourceBySrcID
        Dim src As New CBLDoc.Source 'use this as storage for UpdateSource (rather than further changing functions that use UpdateSource)
        Dim drs() As DataRow
        Dim dr As DataRow
        Dim lnk As New Text.StringBuilder(15000)

        ' The -1 marker stays in place when there is no dataset or no matching row.
        src.SourceID = -1

        If Not dsDataSet Is Nothing AndAlso dsDataSet.Tables.Count > 0 Then
            ' Apostrophes are doubled so the ID stays inside the quoted filter literal, which
            ' turns O'Neil into 'O''Neil'. SourceID is compared as a string literal.
            drs = dsDataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", Replace(srcID, "'", "''")))
            If drs.Length > 0 Then
                ' If several rows match, only the first is used.
                dr = drs(0)
                src.SourceID = dr("SourceID")
                ' A null repository link becomes 0, which is then used in the tblAR query below.
                src.IDAR = IIf(IsDBNull(dr("IDAR")), 0, dr("IDAR"))
                src.SourceLabel = IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel"))
                src.SourceTitle = IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle"))
                src.BulkCapture = IIf(IsDBNull(dr("BulkCapture")), "", dr("BulkCapture"))
                src.tAuthor = IIf(IsDBNull(dr("Source Author")), "", dr("Source Author"))
                src.UpdatedBy = gstrUserName
                src.UpdateDate = Now().Date

                Dim cmd As OleDb.OleDbCommand = conMain.CreateCommand()
                ' IDAR is an Integer, so it is placed into the SQL text unquoted.
                cmd.CommandText = String.Format("SELECT * FROM tblAR WHERE IDAR={0}", src.IDAR)
                Using objrdr As OleDb.OleDbDataReader = cmd.ExecuteReader()

                ' If no tblAR row matches, the repository stays empty. If several rows match, the
                ' AddrName of the last row read wins.
                src.tRepository = ""
                While objrdr.Read()
                    src.tRepository = objrdr("AddrName")
                End While
                End Using

                src.tPublisher = ""

            End If
        End If

        Return src

    End Function

    Public Function GetRepositoryByID(ByVal idar As Integer) As CBLDoc.Repository Implements IExtDataAccess.GetRepositoryByID
        ' Returns a new, unfilled repository whatever idar is passed.
        Dim repos As New CBLDoc.Repository

        Return repos

    End Function

    Public Sub ImportSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) Implements IExtDataAccess.ImportSources
        'MUST NEVER BE CALLED
    End Sub

    Public Function AcceptExportedPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedPeople
        'not used currently
        Return True
    End Function

    Public Function AcceptExportedSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedSources
        'not used currently
		Return True
	End Function
End Class
