' Copies census person records from the old Clooz database into census tables in the new one. For
' each country, the whole Document and PeopleFileLink tables are loaded into one DataSet and
' joined on PersonalFileID. The target table is then emptied, and each document's linked rows are
' walked, keeping only those whose Extra1 maps to the wanted country. Each kept pair goes to an
' add-row function that builds and runs an INSERT on the new connection. A running count of
' successful inserts supplies the new ID and is reported through the BeginRowConvertion and
' EndRowConvertion events.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace Conversion
Partial Public Class clsConversion


    ''' <summary>
    ''' Has no body, so it returns False, the default for a Boolean function.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkCANCensus_A() As Boolean


    End Function


    ''' <summary>
    ''' Returns the number of rows inserted into tblPeopleFileLinkFORCensus; because the function is
    ''' declared As String, the Integer counter is converted to text on return.
    ''' </summary>
    Private Function tblPeopleFileLinkFORCensus(ByVal st As stTablesArray, _
                            ByVal oOldCloozConnect As OleDb.OleDbConnection, _
                            ByVal oNewCloozConnect As OleDb.OleDbConnection) As String

        Dim oOldCloozDA As New OleDb.OleDbDataAdapter
        Dim oOldCloozDS As DataSet
        Dim oOldCloozDR As DataRelation
        Dim oOldCloozCmd As New OleDb.OleDbCommand


        oOldCloozDS = New DataSet

        Dim cmdtext1, cmdtext2 As String
        cmdtext1 = "select * from Document"
        cmdtext2 = "select * from PeopleFileLink"

        ' One adapter is reused by swapping its SelectCommand between fills, and each result goes
        ' into a named table so that the relation below can reach both tables by name.
        oOldCloozDA.SelectCommand = _
            New OleDb.OleDbCommand(cmdtext1, oOldCloozConnect)
        oOldCloozDA.Fill(oOldCloozDS, "Document")
        oOldCloozDA.SelectCommand = _
            New OleDb.OleDbCommand(cmdtext2, oOldCloozConnect)
        oOldCloozDA.Fill(oOldCloozDS, "PeopleFileLink")

        ' The relation adds no key constraints, so Add does not throw on a repeated Document
        ' PersonalFileID, and a PeopleFileLink row with no matching Document is passed over.
        oOldCloozDR = New DataRelation("rlDocument", _
                            oOldCloozDS.Tables("Document").Columns("PersonalFileID"), _
                            oOldCloozDS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)

        ' The relation must be in the DataSet before GetChildRows("rlDocument") in the loop can
        ' find it by name.
        oOldCloozDS.Relations.Add(oOldCloozDR)

        ' Runs before any GetCountryByExtra1 call in the loop below.
        FillCountriesList()

        ' Clear the new Clooz table 
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkFORCensus")


        ' Starts at 0 and grows only when a row is really inserted, so the IDs passed as
        ' intCounter + 1 have no gaps. For example, if the third Irish row has year 1926, the add
        ' returns False, the count stays 2, and the next accepted row still gets ID 3.
        Dim intCounter As Integer
        Dim ParentRow, ChildRow As DataRow

        ' Documents without links give an empty child set and add nothing.
        For Each ParentRow In oOldCloozDR.ParentTable.Rows
            For Each ChildRow In ParentRow.GetChildRows("rlDocument")


                Dim CountryFromExtra1 As String = Me.GetCountryByExtra1(ParentRow("Extra1"))
                If CountryFromExtra1 = "Ireland" Then
                    ' Begin receives the count before the attempt and End the count after it, so a
                    ' listener can see whether this row was added by comparing the two.
                    RaiseEvent BeginRowConvertion(ParentRow, intCounter)
                    If AddNewRowTo_tblPeopleFileLinkFORCensus(ParentRow, ChildRow, oNewCloozConnect, intCounter + 1) = True Then
                        intCounter += 1
                    End If
                    RaiseEvent EndRowConvertion(intCounter)

                End If
            Next


        Next

        Return intCounter

    End Function


    ''' <summary>
    ''' Builds one INSERT from a Document row and one of its PeopleFileLink rows, using i as the new
    ''' ID; it returns False without touching the database when the year is not a supported census
    ''' year.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkFORCensus(ByVal OldRowD As DataRow, _
                                ByVal OldRowPFL As DataRow, _
                                ByVal oNewCloozConnect As OleDb.OleDbConnection, _
                                ByVal i As Integer) As Boolean


        ' These locals have no type, so under Option Strict Off they are Object, and DBNull values
        ' from the source rows reach PR unchanged.
        Dim ID


        Dim DocumentID

        Dim PersonID
        Dim SurnameID
        Dim Relationship
        Dim Sex
        Dim Age
        Dim YearsMarried
        Dim MartialStatus
        Dim BirthPlace
        Dim IrishLanguage
        Dim Read
        Dim Write

        Dim ChildrenBorn
        Dim ChildrenLiving

        Dim Remarks
        Dim Infirmities
        Dim OccupationID
        Dim ReligionID
        Dim LineNo

        Dim DocumentTypeID
        Dim UpdatedDate
        Dim UpdatedBy
        Dim Givenid
        Dim Marriage
        Dim Relation

        Dim oNewCloozCmd As New OleDb.OleDbCommand
        oNewCloozCmd.Connection = oNewCloozConnect


        ' An empty year from Extra1 ends here with False, so no row is written.
        If Me.GetYearByExtra1(OldRowD("Extra1")) <> "" Then

            Select Case Me.GetYearByExtra1(OldRowD("Extra1"))
                ' Only the 1901 and 1911 census years are converted; any other year falls to Case
                ' Else and returns False.
                Case "1901", "1911"

                    ID = i

                    ' The document ID is looked up through the new connection using the old
                    ' PersonalFileID.
                    DocumentID = Me.GetDocumentID(CStr(OldRowPFL("PersonalFileID")), oNewCloozConnect)


                    PersonID = OldRowPFL("PersonID")


                    SurnameID = OldRowPFL("SurnameID")
                    Relationship = OldRowPFL("Relationship")
                    Sex = OldRowPFL("Sex")
                    Age = OldRowPFL("age")

                    ' Source column names differ from the targets: Mmonth feeds YearsMarried and
                    ' M/S/Wd feeds Marriage. Relationship is read twice, once for Relationship and
                    ' once for Relation.
                    YearsMarried = OldRowPFL("Mmonth")
                    Marriage = OldRowPFL("M/S/Wd")
                    BirthPlace = OldRowPFL("BirthPlace")
                    IrishLanguage = OldRowPFL("Tongue")

                    Read = OldRowPFL("Read")
                    Write = OldRowPFL("Write")

                    Givenid = OldRowPFL("givenid")
                    Relation = OldRowPFL("Relationship")


                    ' Along with the value, the old row's id, the source column and table, and the
                    ' target column and table are passed in.
                    ChildrenBorn = IsValidSizeValue(OldRowPFL("#B"), OldRowPFL("id"), "#B", OldRowPFL.Table.TableName, "ChildrenBorn", "tblPeopleFileLinkFORCensus")
                    ChildrenLiving = IsValidSizeValue(OldRowPFL("#L"), OldRowPFL("id"), "#L", OldRowPFL.Table.TableName, "ChildrenLiving", "tblPeopleFileLinkFORCensus")

                    Remarks = OldRowPFL("Remarks")
                    Infirmities = OldRowPFL("Health")
                    OccupationID = OldRowPFL("OccupationID")
                    ReligionID = OldRowPFL("ReligionID")
                    LineNo = OldRowPFL("Line#")

                    ' The Entered flag counts only when mblnPFLEntered is set. An entered row is
                    ' stamped with today's date and the current user; every other row gets the
                    ' default date as text and an empty user.
                    If mblnPFLEntered = True Then
                        If OldRowPFL("Entered") = True Then
                            UpdatedDate = Now.Date
                            UpdatedBy = MCommon.gstrUserName
                        Else
                            UpdatedDate = GetDefDate.ToString
                            UpdatedBy = ""
                        End If
                    Else
                        UpdatedDate = GetDefDate.ToString
                        UpdatedBy = ""
                    End If

                Case Else

                    Return False

            End Select

        Else
            Return False
        End If


        ' Uses the year and country from the same Extra1 value that selected the row, looked up in
        ' the new database.
        DocumentTypeID = Me.GetDocumentTypeID(Me.GetYearByExtra1(OldRowD("Extra1")), Me.GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)


        Dim cmdText As String
        ' Every value is formatted by PR. LineNo uses the IsOriginal mode, and the source Line#
        ' lands in column Line. Read and Write are bracketed so that they are taken as column
        ' names rather than SQL keywords.
        cmdText = "INSERT INTO tblPeopleFileLinkFORCensus " & _
                    " (ID, DocumentID,PersonID, SurnameID, Relationship, Sex, Age, YearsMarried," & _
                    "MartialStatus, BirthPlace, IrishLanguage, [Read], [Write], ChildrenBorn, " & _
                    "ChildrenLiving, Remarks, Infirmities, OccupationID, ReligionID, Line, DocumentTypeID, " & _
                    "UpdateDate, UpdatedBy, GivenID, Marriage, Relation) " & _
                    "VALUES (" & _
                    PR(ID) & ", " & _
                    PR(DocumentID) & ", " & _
                    PR(PersonID) & ", " & _
                    PR(SurnameID) & ", " & _
                    PR(Relationship) & "," & _
                    PR(Sex) & "," & _
                    PR(Age) & "," & _
                    PR(YearsMarried) & ", " & _
                    PR(MartialStatus) & ", " & _
                    PR(BirthPlace) & ", " & _
                    PR(IrishLanguage) & ", " & _
                    PR(Read) & ", " & _
                    PR(Write) & ", " & _
                    PR(ChildrenBorn) & "," & _
                    PR(ChildrenLiving) & ", " & _
                    PR(Remarks) & ", " & _
                    PR(Infirmities) & ", " & _
                    PR(OccupationID) & ", " & _
                    PR(ReligionID) & ", " & _
                    PR(LineNo, Clooz.Conversion.clsConversion.eEnumTypeData.IsOriginal) & ", " & _
                    PR(DocumentTypeID) & ", " & _
                    PR(UpdatedDate) & ", " & _
                    PR(UpdatedBy) & "," & _
                    PR(Givenid) & "," & _
                    PR(Marriage) & "," & _
                    PR(Relation) & ")"


        oNewCloozCmd.CommandText = cmdText


        Try
            ' A failure is rethrown with only its message, prefixed by the PersonalFileID so the
            ' failing source row can be found. Because the calling loop does not catch it, it
            ' stops the rest of the table's conversion.
            oNewCloozCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & ex.Message & "")
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Follows the same steps as the Irish conversion, but clears tblPeopleFileLinkUKCensus, keeps
    ''' only rows whose country is "UK", and inserts through the UK add-row function.
    ''' </summary>
    Private Function tblPeopleFileLinkUKCensus(ByVal st As stTablesArray, _
                            ByVal oOldCloozConnect As OleDb.OleDbConnection, _
                            ByVal oNewCloozConnect As OleDb.OleDbConnection) As String

        Dim oOldCloozDA As New OleDb.OleDbDataAdapter
        Dim oOldCloozDS As DataSet
        Dim oOldCloozDR As DataRelation
        Dim oOldCloozCmd As New OleDb.OleDbCommand


        oOldCloozDS = New DataSet

        Dim cmdtext1, cmdtext2 As String
        cmdtext1 = "select * from Document"
        cmdtext2 = "select * from PeopleFileLink"

        oOldCloozDA.SelectCommand = _
            New OleDb.OleDbCommand(cmdtext1, oOldCloozConnect)
        oOldCloozDA.Fill(oOldCloozDS, "Document")
        oOldCloozDA.SelectCommand = _
            New OleDb.OleDbCommand(cmdtext2, oOldCloozConnect)
        oOldCloozDA.Fill(oOldCloozDS, "PeopleFileLink")

        oOldCloozDR = New DataRelation("rlDocument", _
                            oOldCloozDS.Tables("Document").Columns("PersonalFileID"), _
                            oOldCloozDS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)

        oOldCloozDS.Relations.Add(oOldCloozDR)

        FillCountriesList()

        ' Clear the new Clooz table 
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUKCensus")


        Dim intCounter As Integer
        Dim ParentRow, ChildRow As DataRow

        For Each ParentRow In oOldCloozDR.ParentTable.Rows
            For Each ChildRow In ParentRow.GetChildRows("rlDocument")


                Dim CountryFromExtra1 As String = Me.GetCountryByExtra1(ParentRow("Extra1"))
                ' The country is checked against the exact string "UK", so any other spelling
                ' returned for Extra1 is skipped.
                If CountryFromExtra1 = "UK" Then
                    RaiseEvent BeginRowConvertion(ParentRow, intCounter)
                    If AddNewRowTo_tblPeopleFileLinkUKCensus(ParentRow, ChildRow, oNewCloozConnect, intCounter + 1) = True Then
                        intCounter += 1
                    End If
                    RaiseEvent EndRowConvertion(intCounter)

                End If
            Next


        Next

        ' As in the Irish version, the count of successful inserts comes back converted to a
        ' String.
        Return intCounter

    End Function
End Class
End Namespace
