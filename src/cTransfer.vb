' Copies person rows from a legacy OLE DB database into the Clooz people store, raising start,
' per-row and end events that a caller can use to drive a progress display. TransferPeople reads
' the legacy tblIR rows and builds a CBLPeople.Person record for each one it keeps. It fills birth
' and death dates through ConvertLegacyDate and the marriage date through GetMarriageDate, then
' passes the record to PersonAdd. Both connections come from the constructor and are shared by
' every method. GetMarriageDate runs ExecuteScalar directly, so the legacy connection must already
' be open when TransferPeople runs.
Imports System.Data.OleDb

Public Class cTransfer

	Dim mconClooz As OleDbConnection
    Dim mconLegacy As OleDbConnection

    Public Sub New(ByVal CloozConn As OleDbConnection, ByVal LegacyConn As OleDbConnection)
        Me.mconClooz = CloozConn
        Me.mconLegacy = LegacyConn

        InitPublics()
    End Sub

#Region "PEOPLE"
	Public Event PeopleStart(ByVal PeopleAmount As Integer)
	Public Event PeopleRowConverted(ByVal RowIndex As Integer)
	Public Event PeopleEnd(ByVal PeopleAmount As Integer)
	''' <summary>
	''' Returns the count of all legacy rows read, not the number converted. For example, with 10
	''' rows and 2 skipped, PeopleRowConverted is raised 8 times but 10 is returned.
	''' </summary>
	Public Function TransferPeople() As Integer
		Const SQL As String = "Select * from tblPeople Order by PersonID"
		Const SQLLeg As String = "Select * from tblIR where IDIR>0 order by IDIR"
		Dim adpClooz As OleDbDataAdapter = New OleDbDataAdapter(SQL, Me.mconClooz)
		Dim adpLeg As OleDbDataAdapter = New OleDbDataAdapter(SQLLeg, Me.mconLegacy)
		Dim ds As DataSet = New DataSet
		Dim dsLeg As DataSet = New DataSet
        Dim objPerson As CBLPeople
        Dim recPerson As CBLPeople.Person
		Dim dr As DataRow
		Dim PeopleCount As Integer
		Dim Given As String
        Dim Surname As String
		Dim IDIR As Integer
		adpClooz.Fill(ds)
		'Display the Persons count (for the progress bar)
        adpLeg.Fill(dsLeg)
		RaiseEvent PeopleStart(dsLeg.Tables(0).Rows.Count)
        objPerson = New CBLPeople
		For Each dr In dsLeg.Tables(0).Rows
			Given = dr("GivenName").ToString()
			Surname = dr("Surname").ToString()
            IDIR = CInt(dr("IDIR"))
			'Ignore the record if the name and the ID are blank.
            If String.IsNullOrEmpty(Given) And String.IsNullOrEmpty(Surname) And IDIR = 0 Then
            Else
                ' The ID is the current maximum plus one, queried again for every row. If the
                ' maximum is 41, this row gets "42". The next row's ID is only distinct if this
                ' PersonAdd is visible to the next MaxIDGet call.
                recPerson.PersonID = CStr(MCommon.MaxIDGet("tblPeople", "PersonID") + 1)
                ' LinkedID keeps the legacy IDIR, and UniqueID keeps the legacy ID column, so a
                ' converted person can be traced back to its source row.
                recPerson.LinkedID = CStr(IDIR)
                recPerson.UniqueID = CStr(dr("ID"))
                recPerson.Surname = Surname
                recPerson.Given = Given
                recPerson.Prefix = ""
                recPerson.Suffix = ""
                recPerson.MarriedNames = ""
                recPerson.AltSurnames = ""
                recPerson.BirthYear = ConvertLegacyDate(dr("BirthD").ToString())
                recPerson.DeathYear = ConvertLegacyDate(dr("DeathD").ToString())
                recPerson.MarriageYear = Me.ConvertLegacyDate(Me.GetMarriageDate(CInt(dr("IDIR"))))
                objPerson.PersonAdd(recPerson)
				' RowIndex is the 1-based count of rows converted so far, so skipped rows do not
				' advance it.
				RaiseEvent PeopleRowConverted(PeopleCount + 1)
				PeopleCount += 1
			End If
		Next
		RaiseEvent PeopleEnd(dsLeg.Tables(0).Rows.Count)
		Return dsLeg.Tables(0).Rows.Count
	End Function

    ''' <summary>
    ''' The output format depends entirely on DisplayDate.
    ''' </summary>
    Private Function ConvertLegacyDate(ByVal LegacyDate As String) As String
        Dim strDate As String = DisplayDate(LegacyDate)
        Return strDate
    End Function
#End Region

#Region "SOURCES"
	Public Event SourcesStart(ByVal PeopleAmount As Integer)
	Public Event SourcesRowConverted(ByVal RowIndex As Integer)
	Public Event SourcesEnd(ByVal PeopleAmount As Integer)

#End Region

#Region "DICTIONARY"
    ''' <summary>
    ''' Returns 0 for DBNull or empty text. Otherwise it compares the text, trimmed and lower-cased,
    ''' against column 1 of each dictionary row and returns column 0 of the first match, so " Boston
    ''' " matches "boston". If nothing matches, it adds a new entry and returns that entry's ID.
    ''' </summary>
    Private Function GetDictID(ByVal DictMode As CBLDictionary.DictionaryModesEnum, ByVal Text As Object) As Integer
        If IsDBNull(Text) Then
            Return 0
        End If
        If Text = "" Then
            Return 0
        End If

        Text = CStr(Text)


        Dim cls As CBLDictionary = New CBLDictionary
        Dim dr As DataRow
        Dim ds As DataSet = cls.DictionaryDataGet(DictMode)
        Dim NumID As Integer

        For Each dr In ds.Tables(0).Rows
            If IsDBNull(dr(1)) = False Then

                If dr(1).trim.ToLower = Text.trim.ToLower Then
                    Return CInt(dr(0))
                End If
            End If
        Next
        Dim str(0) As String
        str(0) = CStr(Text)

        ' Place and name IDs are computed as the maximum plus one. Location and event pass -1
        ' because their ID columns are identity columns.
        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                NumID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmName
                NumID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                NumID = -1 'the column is the identity column
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                NumID = -1 'the column is the identity column
        End Select

        cls.DictionaryDataAdd(DictMode, NumID, str)

        'NumID is -1 when the column is identity.
        If DictMode = CBLDictionary.DictionaryModesEnum.dmLocation Or DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
            ' The identity value is read right after DictionaryDataAdd, so no other insert may
            ' come between the two calls.
            NumID = MComboFly.CloozIdentityGet
        End If

        Return NumID

    End Function
#End Region

#Region "SUB-ROUTINES"
	Private Function GetMarriageDate(ByVal IDIR As Integer) As String
		'Note: this code takes some more time to run. It might be speeded by the use of a stored procedure
		Dim strSQL As String = "SELECT MarD FROM tblMR WHERE IDIRHusb = ?"
		Dim cmd As OleDbCommand = New OleDbCommand(strSQL, Me.mconLegacy)
		cmd.Parameters.AddWithValue("@IDIR", IDIR)
		Dim objReturn As Object
		Dim ret As String
		objReturn = cmd.ExecuteScalar
		If objReturn IsNot Nothing AndAlso Not IsDBNull(objReturn) Then
			ret = CStr(objReturn)
			GoTo ExitFunc
		Else
			strSQL = "SELECT MarD FROM tblMR WHERE IDIRWife = ?"
			cmd = New OleDbCommand(strSQL, Me.mconLegacy)
			cmd.Parameters.AddWithValue("@IDIR", IDIR)
			objReturn = cmd.ExecuteScalar
			If objReturn IsNot Nothing AndAlso Not IsDBNull(objReturn) Then
				ret = CStr(objReturn)
				GoTo ExitFunc
			Else
				ret = ""
			End If
		End If
ExitFunc:
		Return ret
	End Function
#End Region

End Class
