' Copies census person-to-document links from the old PeopleFileLink and Document tables into the
' new census tables. One function builds and runs a single INSERT into tblPeopleFileLinkUKCensus
' from a document row and one of its link rows. It chooses which source columns to read by the
' census year decoded from the document's Extra1. Another function loads both source tables into a
' DataSet, relates them on PersonalFileID, and sends each US pair to a row converter. Row IDs come
' from a counter that advances only when a row is added, and progress is reported through the
' BeginRowConvertion and EndRowConvertion events. Option Strict Off lets DataRow values be
' compared with strings and numbers, and lets the Integer count be returned as a String.
Option Strict Off
Option Explicit On
Imports Clooz.CBLDictionary


Namespace Conversion
Partial Public Class clsConversion

#Region " tblPeopleFileLinkUKCensus Conversion"

    ''' <summary>
    ''' Returns False and inserts nothing when GetYearByExtra1 gives an empty year for the
    ''' document's Extra1. Otherwise it inserts one row whose ID is i and returns True, or throws if
    ''' the insert fails. The caller passes the next free ID and counts only True results.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkUKCensus(ByVal OldRowD As DataRow, ByVal OldRowPFL As DataRow, ByVal oNewCloozConnect As OleDb.OleDbConnection, ByVal i As Integer) As Boolean
        ' Every field is declared As Object and starts as Nothing, so a value that the chosen
        ' year's branch does not read reaches PR as Nothing; Family, for instance, is set only for
        ' 1901.
        Dim BirthPlace As Object, PersonID As Object, DocTypeID As Object
        Dim lngLocalID As Object
        Dim Family As Object, UpdateDate As Object, UpdatedBy As Object, LocationID As Object
        Dim Employee As Object, Tenant As Object, Condition As Object
        Dim lngStrID As Object, DwellingNo As Object, DocumentID As Object
        Dim Relation As Object, Sex As Object, Age As Object, Occupation As Object
        Dim Remarks As Object, Father As Object, Idiotic As Object, DeafDumbBlind As Object, OutofWork As Object
        Dim Health As Object, SurnameID As Object
        Dim GivenID As Object, Page As Object, LineNo As Object
        Dim SheduleNo As Object
        Dim YearByExtra1 As String

        Dim Command As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim ex As Exception


        With Command
            .Connection = oNewCloozConnect
        End With

        If GetYearByExtra1(OldRowD("Extra1")) <> "" Then

            ' This test compares the raw Extra1 value, not the decoded year, so Father is first
            ' filled from BirthPlace for every document whose Extra1 is not literally "1841". The
            ' 1841 branch below then overwrites Father from the Father column.
            If OldRowD("Extra1") <> "1841" Then
                Father = OldRowPFL("BirthPlace")
            End If

            YearByExtra1 = GetYearByExtra1(OldRowD("Extra1"))

            ' Each census year reads a different set of columns. For 1841, Dwelling# and Family#
            ' fill DwellingNo and SheduleNo. From 1871 to 1891, Ward#, Dwelling# and Family# fill
            ' SheduleNo, LocationID and DwellingNo. A year that matches no branch leaves all of
            ' these Nothing.
            If YearByExtra1 = "1841" Then
                DwellingNo = OldRowPFL("Dwelling#")
                SheduleNo = OldRowPFL("Family#")
                BirthPlace = OldRowPFL("BirthPlace")
                Father = OldRowPFL("Father")
            ElseIf YearByExtra1 = "1851" Then
                LocationID = OldRowPFL("Dwelling#")
                Condition = OldRowPFL("M/S/Wd")
            ElseIf YearByExtra1 = "1861" Then
                LocationID = OldRowPFL("Dwelling#")
                Condition = OldRowPFL("M/S/Wd")
            ElseIf YearByExtra1 = "1871" Then
                SheduleNo = OldRowPFL("Ward#")
                LocationID = OldRowPFL("Dwelling#")
                DwellingNo = OldRowPFL("Family#")
                Condition = OldRowPFL("M/S/Wd")
            ElseIf YearByExtra1 = "1881" Then
                SheduleNo = OldRowPFL("Ward#")
                LocationID = OldRowPFL("Dwelling#")
                DwellingNo = OldRowPFL("Family#")
                Condition = OldRowPFL("M/S/Wd")
            ElseIf YearByExtra1 = "1891" Then
                SheduleNo = OldRowPFL("Ward#")
                LocationID = OldRowPFL("Dwelling#")
                DwellingNo = OldRowPFL("Family#")
                OutofWork = OldRowPFL("Outofwork")
                Idiotic = OldRowPFL("Idiotic")
                Condition = OldRowPFL("M/S/Wd")
            ElseIf YearByExtra1 = "1901" Then
                ' For 1901, Ward# and Family# are reduced to flags: a non-null, non-zero value
                ' gives "1", while zero or DBNull gives an empty string. For example, Ward# = 3
                ' yields SheduleNo "1".
                If Not IsDBNull(OldRowPFL("Ward#")) Then
                    If OldRowPFL("Ward#") = 0 Then
                        SheduleNo = ""
                    Else
                        SheduleNo = "1"
                    End If
                Else
                    SheduleNo = ""
                End If
                If Not IsDBNull(OldRowPFL("Family#")) Then
                    If OldRowPFL("Family#") = 0 Then
                        Family = ""
                    Else
                        Family = "1"
                    End If
                Else
                    Family = ""
                End If
                LocationID = OldRowPFL("Dwelling#")
                Condition = OldRowPFL("M/S/Wd")
            End If

            ' lngLocalID becomes the new row's ID column, while DocumentID is looked up on the new
            ' connection from the link's PersonalFileID.
            lngLocalID = i
            DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
            PersonID = OldRowPFL("PersonID")
            SurnameID = OldRowPFL("SurnameID")
            GivenID = OldRowPFL("GivenID")
            Page = OldRowPFL("Page")
            LineNo = OldRowPFL("Line#")

            ' A street is translated only when StreetID is non-null and non-zero: its text is read
            ' from tblStreet and, if non-empty, mapped to a place ID by GetDictID. Every other
            ' case, including a StreetID with no tblStreet row, leaves lngStrID at 0.
            If Not IsDBNull(OldRowPFL("StreetID")) Then
                If OldRowPFL("StreetID") <> 0 Then
                    ' This query runs on oOldCloozConnect from class scope rather than on a
                    ' parameter, so that connection must already be open when this function is
                    ' called.
                    Dim oCommand As New OleDb.OleDbCommand("Select Street from tblStreet Where StreetID=?", oOldCloozConnect)
                    oCommand.Parameters.AddWithValue("@StreetID", OldRowPFL("StreetID"))
                    Dim result As Object
                    result = oCommand.ExecuteScalar
                    Dim sStreetText As String
                    sStreetText = ""
                    If result Is Nothing OrElse IsDBNull(result) Then
                        sStreetText = ""
                    Else
                        sStreetText = result
                    End If
                    Dim StreetText As String
                    StreetText = sStreetText
                    If StreetText.Length > 0 Then
                        lngStrID = GetDictID(DictionaryModesEnum.dmPlace, StreetText)
                    Else
                        lngStrID = 0
                    End If
                Else
                    lngStrID = 0
                End If
            Else
                lngStrID = 0
            End If
            Relation = OldRowPFL("Relationship")
            Sex = IsValidSizeValue(OldRowPFL("Sex"), OldRowPFL("id"), "Sex", OldRowPFL.Table.TableName, "Sex", "tblPeopleFileLinkUKCensus")
            Age = OldRowPFL("age")
            Remarks = OldRowPFL("Remarks")
            Health = OldRowPFL("Health")
            Occupation = OldRowPFL("OccupationID")
            DeafDumbBlind = OldRowPFL("Blind")
            ' UpdateDate and UpdatedBy get today's date and gstrUserName only when mblnPFLEntered
            ' is set and the source row's Entered flag is True. In every other case they get
            ' GetDefDate as a string and an empty user name.
            If mblnPFLEntered Then
                If OldRowPFL("Entered") = True Then
                    UpdateDate = Now.Date
                    UpdatedBy = gstrUserName
                Else
                    UpdateDate = GetDefDate.ToString
                    UpdatedBy = ""
                End If
            Else
                UpdateDate = GetDefDate.ToString
                UpdatedBy = ""
            End If
        Else
            Return False
        End If
        'Ok. Now We have collected the data, so we create an INSERT command.

        DocTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
        ' Values fill the columns by position, not by name, so several variables land in
        ' differently named columns. lngStrID fills LocationID, SheduleNo and DwellingNo fill
        ' HouseInh and HouseUnInh, LocationID fills SheduleNo, Family fills BeingBuilt, BirthPlace
        ' fills BornInSameCountry, Father fills BornPlace, Health fills Status, and OutofWork and
        ' Idiotic fill Employee and Employer. Any column change must be made in both lists at the
        ' same position. UpdateDate is wrapped in # so it is read as a date literal.
        strSQL = "INSERT INTO tblPeopleFileLinkUKCensus(ID, PersonID,DocumentTypeID, SurnameID, DocumentID, GivenID, Page, [Order], LocationID, HouseInh, HouseUnInh, SheduleNo, Relation, Sex, Age, BeingBuilt, BornInSameCountry, BornPlace, Remarks, Status, OccupationID, LineNo, UpdateDate, UpdatedBy, AtHome, Employee, Employer, Condition, Blind) VALUES (" _
                & PR(lngLocalID) & ", " _
                & PR(PersonID) & ", " _
                & PR(DocTypeID) & "," _
                & PR(SurnameID) & "," _
                & PR(DocumentID) & ", " _
                & PR(GivenID) & ", " _
                & PR(Page) & ", " _
                & PR(LineNo, eEnumTypeData.IsString) & ", " _
                & PR(lngStrID) & ", " _
                & PR(SheduleNo, eEnumTypeData.IsString) & ", " _
                & PR(DwellingNo, eEnumTypeData.IsString) & "," _
                & PR(LocationID) & ", " _
                & PR(Relation) & "," _
                & PR(Sex) & "," _
                & PR(Age) & "," _
                & PR(Family, eEnumTypeData.IsString) & "," _
                & PR(BirthPlace, eEnumTypeData.IsBoolen) & "," _
                & PR(Father) & "," _
                & PR(Remarks) & ", " _
                & PR(Health) & ", " _
                & PR(Occupation) & ", " _
                & PR(Tenant) & ", #" _
                & PR(UpdateDate) & "#," _
                & PR(UpdatedBy) & ", " _
                & PR(Employee, eEnumTypeData.IsBoolen) & ", " _
                & PR(OutofWork, eEnumTypeData.IsBoolen) & ", " _
                & PR(Idiotic, eEnumTypeData.IsBoolen) & "," _
                & PR(Condition) & "," _
                & PR(DeafDumbBlind, eEnumTypeData.IsBoolen) & ")"

        Command.CommandText = strSQL
        Try
            Command.ExecuteNonQuery()
        Catch Exc As Exception
            ' The rethrown exception puts the link's PersonalFileID in front of the original
            ' message, so the failing source record can be identified.
            ex = New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & Exc.Message & "")
            Throw ex
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the number of rows added, as a String. Rows are read through oOldCloozConnect and
    ''' written through oNewCloozConnect.
    ''' </summary>
    Private Function tblPeopleFileLinkUSCensus(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDb.OleDbConnection, ByVal oNewCloozConnect As OleDb.OleDbConnection) As String
        Dim M As New OleDb.OleDbDataAdapter


        Dim CMD As New OleDb.OleDbCommand
        Dim DS As DataSet
        Dim Rel As DataRelation
        Dim SQLStringD As String
        Dim SQLStringPFL As String

        DS = New DataSet

        SQLStringD = "select * from Document"
        SQLStringPFL = "select * from PeopleFileLink"


        With M
            .SelectCommand = New OleDb.OleDbCommand(SQLStringD, oOldCloozConnect)
            .Fill(DS, "Document")

            ' One adapter is reused: its SelectCommand is swapped before the second Fill so that
            ' each query fills its own DataTable.
            .SelectCommand = New OleDb.OleDbCommand(SQLStringPFL, oOldCloozConnect)
            .Fill(DS, "PeopleFileLink")
        End With

        ' The relation adds no key constraints, so Add does not throw on a repeated Document
        ' PersonalFileID, and a PeopleFileLink row with no matching Document is passed over.
        Rel = New DataRelation("rlDocument", DS.Tables("Document").Columns("PersonalFileID"), DS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        DS.Relations.Add(Rel)
        FillCountriesList()
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUSCensus")

        Dim i As Integer
        Dim currRow, currChildRow As DataRow
        ' Each Document row is paired with every PeopleFileLink row that shares its
        ' PersonalFileID, so a Document row without links contributes nothing.
        For Each currRow In Rel.ParentTable.Rows
            For Each currChildRow In currRow.GetChildRows("rlDocument")
                ' Only pairs whose Extra1 maps to the country "US" are converted; any other
                ' country falls through the Select Case and is skipped without raising events.
                Select Case GetCountryByExtra1(currRow("Extra1"))
                    Case "US"
                        RaiseEvent BeginRowConvertion(currRow, i)
                        ' IDs are given out as i + 1, and i advances only on success, so rows get
                        ' consecutive IDs starting at 1. If the first two pairs succeed and the
                        ' third returns False, the fourth is given ID 3. BeginRowConvertion
                        ' receives the count before the attempt and EndRowConvertion the count
                        ' after it.
                        If AddNewRowTo_tblPeopleFileLinkUSCensus(currRow, currChildRow, oNewCloozConnect, i + 1) = True Then
                            i = i + 1
                        End If
                        RaiseEvent EndRowConvertion(i)
                End Select
            Next
        Next
        ' The Integer count is converted implicitly to the String return type, which Option Strict
        ' Off allows.
        tblPeopleFileLinkUSCensus = i
    End Function

#End Region

End Class
End Namespace
