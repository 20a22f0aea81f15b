''' <summary>
''' Shared globals hold the current row view, data view, country, census, person and form
''' identifiers, along with a new-census flag. LoadPeoplefromLegacy opens the legacy Jet database on
''' the shared gconLegacy connection. It then copies every person row from the legacy tblIR table
''' into the Clooz database's tblPeople with one INSERT…SELECT statement, run through FillDataSet.
''' </summary>
Module modApp
	Public drv As DataRowView
	Public dv As DataView
	Public strCountry As String
	Public strCensus As String
	Public strCensusCountry As String
	Public strCensusID As String
	Public strPersonID As String
	Public strCensusForm As String
	Public IsNewCensus As Boolean

	Public Function ReturnDataView(ByVal myRowView As DataRowView) As DataView
		' With errors resumed, a Nothing row view does not throw, and the function returns
		' Nothing.
		On Error Resume Next
		Return myRowView.DataView
	End Function

    Public Sub LoadPeoplefromLegacy()
        Dim strSQL As String

        Try
            gconLegacy.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gstrLegacyDBName
            gconLegacy.Open()
        Catch exception As NullReferenceException
            MessageBox.Show("There was an error opening the legacy database.", "Convert Clooz", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch When Err.Number <> 0
            gconLegacy.Close()
            MessageBox.Show("There was an error opening the legacy database.", "Convert Clooz", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' The bracketed file path before the table name lets Jet address a table in another
        ' database file within one statement. IDIR maps to PersonID and GivenName maps to Given.
        strSQL = "INSERT INTO [" & gstrCloozDBName & "].[tblPeople]"

        strSQL = strSQL & " SELECT  tblIR.IDIR as PersonID , tblIR.Surname, tblIR.GivenName as Given FROM [" & gstrLegacyDBName & "].[tblIR]"

        blSuccessful = FillDataSet(strSQL)
        If blSuccessful = False Then
            MessageBox.Show("There was an error converting the tblPeople table.", "Convert Clooz", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
End Module
