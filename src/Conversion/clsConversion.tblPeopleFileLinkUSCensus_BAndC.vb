' Copies census person links from the old database's Document and PeopleFileLink tables into the
' new tblPeopleFileLinkUSCensus_B and _C tables. Each table function reads both old tables into
' one DataSet, joins them on PersonalFileID, empties its target table, and then walks every
' Document row with each of its linked PeopleFileLink rows. Only pairs whose Document Extra1 maps
' to country "US" are passed to a per-row writer, which gets the next sequential ID and reports
' whether it inserted anything. BeginRowConvertion and EndRowConvertion are raised around each
' attempt, and the count of inserted rows is returned.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb

Namespace Conversion
Partial Public Class clsConversion

#Region "         New Table - tblPeopleFileLinkUSCensus_B         "

    ''' <summary>
    ''' Returns the number of rows written to tblPeopleFileLinkUSCensus_B; Option Strict Off lets
    ''' the Integer count convert implicitly to the String result, so 42 inserted rows give "42".
    ''' Non-US documents add nothing, and neither do US documents whose year is not 1870.
    ''' </summary>
    Private Function tblPeopleFileLinkUSCensus_B(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDbConnection, ByVal oNewCloozConnect As OleDbConnection) As String
        Dim OldDA As New OleDbDataAdapter
        Dim OldInsCmd As New OleDbCommand
        Dim OldCmdText As String
        Dim OldCmdTextPFL As String
        Dim OldDS As DataSet
        Dim oRel As DataRelation

        OldDS = New DataSet
        OldCmdText = "select * from Document"
        OldCmdTextPFL = "select * from PeopleFileLink"
        OldDA.SelectCommand = New OleDbCommand(OldCmdText, oOldCloozConnect)
        OldDA.Fill(OldDS, "Document")
        OldDA.SelectCommand = New OleDbCommand(OldCmdTextPFL, oOldCloozConnect)
        OldDA.Fill(OldDS, "PeopleFileLink")
        ' The relation adds no key constraints, so Add does not throw on a repeated Document
        ' PersonalFileID, and a PeopleFileLink row with no matching Document is passed over.
        oRel = New DataRelation("rlDocument", OldDS.Tables("Document").Columns("PersonalFileID"), OldDS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        OldDS.Relations.Add(oRel)

        ' Runs once, before the loop makes any country lookups.
        FillCountriesList()

        ' Runs before any insert into the target table, whose IDs below restart at 1 on every
        ' call.
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUSCensus_B")

        Dim CurrentRow As DataRow
        Dim CurrenChildtRow As DataRow
        Dim RowCount As Integer
        For Each CurrentRow In oRel.ParentTable.Rows
            ' GetChildRows returns the PeopleFileLink rows whose PersonalFileID equals this
            ' document's, so a document with no links adds nothing and one with three links yields
            ' three attempts. The country is read from the parent's Extra1, so every child of one
            ' document takes the same branch.
            For Each CurrenChildtRow In CurrentRow.GetChildRows("rlDocument")
                Dim strCountry As String
                strCountry = GetCountryByExtra1(CurrentRow("Extra1"))
                If strCountry = "US" Then
                    ' BeginRowConvertion gets the Document row and the count before the attempt;
                    ' EndRowConvertion gets the count after it, which is unchanged when the row
                    ' was skipped.
                    RaiseEvent BeginRowConvertion(CurrentRow, RowCount)
                    ' The writer receives RowCount + 1 as the new ID, and RowCount advances only
                    ' on True, so IDs stay gapless: after 3 inserts the next pair gets 4, and if
                    ' that pair is skipped for a non-1870 year, the following pair gets 4 again.
                    If AddNewRowTo_tblPeopleFileLinkUSCensus_B(CurrentRow, CurrenChildtRow, oNewCloozConnect, RowCount + 1) Then
                        RowCount = RowCount + 1
                    End If
                    RaiseEvent EndRowConvertion(RowCount)
                End If
            Next
        Next

        tblPeopleFileLinkUSCensus_B = RowCount

    End Function

    ''' <summary>
    ''' Writes one tblPeopleFileLinkUSCensus_B row from a Document row and one of its PeopleFileLink
    ''' rows, using i as the new ID. Returns False without touching the database when Extra1 yields
    ''' an empty year or any year other than "1870"; otherwise returns True after the insert, or
    ''' throws if the insert fails.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkUSCensus_B(ByVal OldRowD As DataRow _
                                            , ByVal OldRowPFL As DataRow _
                                            , ByVal oNewCloozConnect As OleDbConnection _
                                            , ByVal i As Integer) As Boolean


        Dim OldInsCmd As New OleDbCommand
        OldInsCmd.Connection = oNewCloozConnect
        Dim ID, DocumentID, PersonID, SurnameID, GivenID, Page, Day, Month, Year, Remarks, DW, Fam, Color, Sex, Age As Object
        Dim Line, UpdateDateC, UpdatedBy, DocumentTypeID As Object
        Dim Mmonth, Bmonth, Father, Mother, School, Read, Write, Health As Object
        Dim RE, PE, OccupationID, Male, MN, BirthPlace As Object
        Dim StrSQL As String

        Dim strYear As String

        If GetYearByExtra1(OldRowD("Extra1")) <> "" Then
            strYear = GetYearByExtra1(OldRowD("Extra1"))
            Select Case strYear
                Case "1870"
                    ID = i

                    ' DocumentID is looked up in the new database from the old PersonalFileID
                    ' rather than copied.
                    DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    PersonID = OldRowPFL("PersonID")
                    SurnameID = OldRowPFL("SurnameID")
                    GivenID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")
                    ' Day goes through IsValidSizeValue together with the row id and the source
                    ' and target table and column names; the other fields are copied as read.
                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_B")
                    Month = OldRowPFL("Month")
                    Year = "1870"
                    DW = OldRowPFL("Dwelling#")
                    Fam = OldRowPFL("Family#")
                    ' If short-circuits, so the Color column is read only when mblnPFLColor is
                    ' set; otherwise Null is written.
                    Color = If(mblnPFLColor, OldRowPFL("Color"), CObj(System.DBNull.Value))
                    Sex = OldRowPFL("Sex")
                    Age = OldRowPFL("Age")
                    Bmonth = OldRowPFL("Bmonth")
                    Mmonth = OldRowPFL("Mmonth")
                    BirthPlace = OldRowPFL("BirthPlace")
                    Father = OldRowPFL("Father")
                    Mother = OldRowPFL("Mother")
                    School = OldRowPFL("School?")
                    Read = OldRowPFL("Read")
                    Write = OldRowPFL("Write")
                    Health = OldRowPFL("Health")
                    RE = OldRowPFL("Real")
                    PE = OldRowPFL("Pers")
                    OccupationID = OldRowPFL("OccupationID")
                    Male = OldRowPFL("20-30")
                    MN = OldRowPFL("21NoVote")
                    Line = OldRowPFL("Line#")
                    Remarks = OldRowPFL("Remarks")
                    ' The nested test reads the Entered column only when mblnPFLEntered is set.
                    ' Entered rows are stamped with today's date and the current user name, and
                    ' all others get the GetDefDate value as text and an empty UpdatedBy.
                    If mblnPFLEntered Then
                        If OldRowPFL("Entered") = True Then
                            UpdateDateC = Now.Date
                            UpdatedBy = gstrUserName
                        Else
                            UpdateDateC = GetDefDate.ToString
                            UpdatedBy = ""
                        End If
                    Else
                        UpdateDateC = GetDefDate.ToString
                        UpdatedBy = ""
                    End If
                Case Else
                    AddNewRowTo_tblPeopleFileLinkUSCensus_B = False
                    Exit Function
            End Select
        Else
            AddNewRowTo_tblPeopleFileLinkUSCensus_B = False
            Exit Function
        End If
        DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
        ' Values are inlined into the SQL text through PR, and BusinessLinkedID is always 0.
        ' Month, Bmonth and Mmonth are formatted with IsOriginal and converted through
        ' GetMonthNumberByName unless PR gave the text Null; IIf evaluates both branches, so the
        ' lookup still runs on "Null" and its result is discarded. Source names differ from
        ' targets: Health goes to Status, Real and Pers to RealEstate and PersonalEstate, 20-30 to
        ' Males21, and 21NoVote to MalesNoVote.
        StrSQL = "INSERT INTO tblPeopleFileLinkUSCensus_B(" &
                "ID, " &
                "PersonID, " &
                "BusinessLinkedID," &
                "SurnameID, " &
                "DocumentID, " &
                "GivenID, " &
                "Page," &
                "[Day], " &
                "[Month], " &
                "[Year], " &
                "Remarks, " &
                "DW, " &
                "Fam, " &
                "Color, " &
                "Sex, " &
                "Age, " &
                "MonthBornID, " &
                "MonthMarriedID, " &
                "BirthPlace, " &
                "FatherBorn, " &
                "MotherBorn, " &
                "School, " &
                "[Read], " &
                "[Write], " &
                "Status, " &
                "RealEstate, " &
                "PersonalEstate, " &
                "OccupationID, " &
                "Males21, " &
                "MalesNoVote, " &
                "Line, " &
                "UpdateDate, " &
                "UpdatedBy) " &
                "VALUES (" &
                PR(ID) & ", " &
                PR(PersonID) & ", 0, " &
                PR(SurnameID) & ", " &
                PR(DocumentID) & ", " &
                PR(GivenID) & ", " &
                PR(Page) & ", " &
                PR(Day) & ", " &
                IIf(PR(Month, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(Month, eEnumTypeData.IsOriginal))) & ", " &
                PR(Year) & ", " &
                PR(Remarks) & ", " &
                PR(DW) & ", " &
                PR(Fam, eEnumTypeData.IsOriginal) & ", " &
                PR(Color) & ", " &
                PR(Sex) & ", " &
                PR(Age) & ", " &
                IIf(PR(Bmonth, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(Bmonth, eEnumTypeData.IsOriginal))) & ", " &
                IIf(PR(Mmonth, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(Mmonth, eEnumTypeData.IsOriginal))) & ", " &
                PR(BirthPlace) & ", " &
                PR(Father) & ", " &
                PR(Mother) & ", " &
                PR(School) & ", " &
                PR(Read) & ", " &
                PR(Write) & ", " &
                PR(Health) & ", " &
                PR(RE) & ", " &
                PR(PE) & ", " &
                PR(OccupationID) & ", " &
                PR(Male) & ", " &
                PR(MN) & ", " &
                PR(Line, eEnumTypeData.IsOriginal) & ", " &
                PR(UpdateDateC) & ", " &
                PR(UpdatedBy) & ")"

        OldInsCmd.CommandText = StrSQL
        Try
            OldInsCmd.ExecuteNonQuery()
        Catch ex As System.Exception
            ' The failure is rethrown with the PersonalFileID placed before the original message.
            ' Nothing in the calling loop catches it, so conversion of this table stops at that
            ' row.
            Throw New System.Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & ex.Message & "")
        End Try

        Return True

    End Function

#End Region

#Region "        New Table - tblPeopleFileLinkUSCensus_C        "

    ''' <summary>
    ''' Mirrors tblPeopleFileLinkUSCensus_B for tblPeopleFileLinkUSCensus_C, with the same load,
    ''' relation and US filter. Each pair goes to AddNewRowTo_tblPeopleFileLinkUSCensus_C, and only
    ''' its True result advances the count and the next ID.
    ''' </summary>
    Private Function tblPeopleFileLinkUSCensus_C(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDbConnection, ByVal oNewCloozConnect As OleDbConnection) As String
        Dim OldDA As New OleDbDataAdapter
        Dim OldInsCmd As New OleDbCommand
        Dim OldCmdText As String
        Dim OldCmdTextPFL As String
        Dim OldDS As DataSet
        Dim oRel As DataRelation

        OldDS = New DataSet
        OldCmdText = "select * from Document"
        OldCmdTextPFL = "select * from PeopleFileLink"
        OldDA.SelectCommand = New OleDbCommand(OldCmdText, oOldCloozConnect)
        OldDA.Fill(OldDS, "Document")
        OldDA.SelectCommand = New OleDbCommand(OldCmdTextPFL, oOldCloozConnect)
        OldDA.Fill(OldDS, "PeopleFileLink")
        ' The relation name rlDocument must match the name passed to GetChildRows in the loop
        ' below.
        oRel = New DataRelation("rlDocument", OldDS.Tables("Document").Columns("PersonalFileID"), OldDS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        OldDS.Relations.Add(oRel)

        FillCountriesList()

        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUSCensus_C")

        Dim CurrentRow As DataRow
        Dim CurrenChildtRow As DataRow
        Dim RowCount As Integer
        For Each CurrentRow In oRel.ParentTable.Rows
            For Each CurrenChildtRow In CurrentRow.GetChildRows("rlDocument")
                Dim strCountry As String
                strCountry = GetCountryByExtra1(CurrentRow("Extra1"))
                If strCountry = "US" Then
                    RaiseEvent BeginRowConvertion(CurrentRow, RowCount)
                    ' IDs here also start at RowCount + 1 and restart at 1 for this table,
                    ' independent of the _B count.
                    If AddNewRowTo_tblPeopleFileLinkUSCensus_C(CurrentRow, CurrenChildtRow, oNewCloozConnect, RowCount + 1) Then
                        RowCount = RowCount + 1
                    End If
                    RaiseEvent EndRowConvertion(RowCount)
                End If
            Next
        Next

        ' The count is returned as text through implicit conversion.
        tblPeopleFileLinkUSCensus_C = RowCount

    End Function

#End Region

End Class
End Namespace
