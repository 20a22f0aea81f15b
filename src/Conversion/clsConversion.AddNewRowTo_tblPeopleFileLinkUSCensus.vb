' Copies one legacy census link row into a new tblPeopleFileLinkUSCensus row, choosing the columns
' to read by the census year taken from the parent document row's Extra1 value. Each supported
' year branch loads its own subset of legacy columns into untyped locals and works out the
' UpdateDate and UpdatedBy values. After the branch, the document type is looked up from the same
' Extra1 year and country. One INSERT naming every target column is then built by concatenating
' PR-formatted values and run on the caller's connection. An empty or unsupported year returns
' False without touching the database, and OleDb failures are rethrown with the PersonalFileID
' added to the message.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine



Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Drawing

Namespace Conversion

Partial Public Class clsConversion


#Region "EVERY Private Add Row Command"

    ''' <summary>
    ''' OldRowD supplies Extra1 (year and country), OldRowPFL supplies the data, and i becomes the
    ''' new row's ID. Returns True only after the insert runs without an exception, and False when
    ''' Extra1 yields an empty year or one other than 1790, 1800, 1810, 1820, 1850 or 1860.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkUSCensus(ByVal OldRowD As DataRow, ByVal OldRowPFL As DataRow, ByVal oNewCloozConnect As OleDb.OleDbConnection, _
                                                           ByVal i As Integer) As Boolean

        ' The command runs on the caller's connection, which must already be open when
        ' ExecuteNonQuery is reached.
        Dim oNewCloozCommand As New OleDb.OleDbCommand
        oNewCloozCommand.Connection = oNewCloozConnect
        Dim strInsert As String

        ' These locals have no As clause, so with Option Strict Off they are Object. A variable
        ' that the chosen year branch never assigns stays Nothing and is still passed to PR in the
        ' VALUES list.
        Dim Document_ID, DocumentType_ID

        Dim ID
        Dim Person_ID, Surname_ID, Given_ID, Page
        Dim Day, Month, Year, Remarks

        Dim Dw, Fam, Color, Sex, Age, Birthplace, School, ReadWrite, Status, RealEstate
        Dim OccupationID, Line, LU
        Dim Males16over, Females, AllOther, Slaves
        Dim Males_Under10, Males_1016, Males_1626, Males_Over45
        Dim Females_Under10, Females_1016, Females_1626, Females_Over45
        Dim Agriculture, Commerce, Manufactures

        Dim Males_2645, Females_2645

        Dim FreeWhiteFemales_1016, FreeWhiteMales_10, FreeWhiteMales_1016, FreeWhiteMales_1618, FreeWhiteMales_1626, FreeWhiteMales_45, FreeWhiteFemales_10, FreeWhiteFemales_1626, FreeWhiteFemales_45
        Dim MaleSlaves_Under14, MaleSlaves_1426, MaleSlaves_2645, MaleSlaves_Over45
        Dim FemaleSlaves_14, FemaleSlaves_1426, FemaleSlaves_2645, FemaleSlaves_45
        Dim FreeColoredMales_Under14, FreeColoredMales_1426, FreeColoredMales_2645, FreeColoredMales_Over45
        Dim FreeColoredFemales_14, FreeColoredFemales_1426, FreeColoredFemales_2645, FreeColoredFemales_Over45

        Dim FreeWhiteMales_2645, FreeWhiteFemales_2645

        Dim Mmonth

        Dim EnteredDate, EnteredBy

        Dim Married, Foreigners, PersonalEstate

        ' GetYearByExtra1 is called here, again in the Select, and a third time for the document
        ' type, so all three calls must agree for one Extra1 value.
        If GetYearByExtra1(OldRowD.Item("Extra1")) <> "" Then
            Select Case GetYearByExtra1(OldRowD.Item("Extra1"))
                ' For 1790 the year is a fixed string, and only household totals are read, not
                ' per-person details.
                Case "1790"
                    ID = i
                    ' The legacy PersonalFileID is resolved to the new DocumentID through the new
                    ' database connection.
                    Document_ID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    Person_ID = OldRowPFL("PersonID")
                    Surname_ID = OldRowPFL("SurnameID")
                    Given_ID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")
                    ' Day is not copied directly. IsValidSizeValue is given the value, the legacy
                    ' row id, and the source and target table and column names, and its result is
                    ' what gets inserted.
                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus")

                    Month = OldRowPFL("Month")
                    Year = "1790"

                    Remarks = OldRowPFL("Remarks")

                    Males16over = OldRowPFL("Males16")
                    Females = OldRowPFL("Females")
                    AllOther = OldRowPFL("AllOthers")
                    Slaves = OldRowPFL("Slaves")
                    Line = OldRowPFL("Line#")
                    ' The legacy Under16 count is stored in LU, which the insert writes to
                    ' MalesUnder16.
                    LU = OldRowPFL("Under16")

                    ' UpdateDate gets today's date and UpdatedBy gets gstrUserName only when
                    ' mblnPFLEntered is set and the row's Entered flag is True. In every other
                    ' case the date is GetDefDate as a string and the user is empty. Every branch
                    ' repeats this block.
                    If mblnPFLEntered = True Then
                        If OldRowPFL("Entered") = True Then
                            EnteredDate = Now.Date
                            EnteredBy = gstrUserName
                        Else
                            EnteredDate = GetDefDate.ToString
                            EnteredBy = ""
                        End If
                    Else
                        EnteredDate = GetDefDate.ToString
                        EnteredBy = ""
                    End If

                ' 1800 and 1810 share one mapping. Unlike the other branches, Year comes from the
                ' row's own Year column, so the stored year can differ from the Extra1 year that
                ' picked this branch and the document type.
                Case "1800", "1810"
                    ID = i
                    Document_ID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    Person_ID = OldRowPFL("PersonID")
                    Surname_ID = OldRowPFL("SurnameID")
                    Given_ID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")
                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus")

                    Month = OldRowPFL("Month")
                    ' The row's Year value is inserted as read, with no check against the year
                    ' from Extra1.
                    Year = OldRowPFL("Year")

                    Remarks = OldRowPFL("Remarks")

                    AllOther = OldRowPFL("AllOthers")
                    Slaves = OldRowPFL("Slaves")
                    Males_Under10 = OldRowPFL("Males-10")
                    Males_1016 = OldRowPFL("Males10-16")
                    Males_1626 = OldRowPFL("Males16-26")
                    Males_Over45 = OldRowPFL("Males45+")
                    Females_Under10 = OldRowPFL("Females-10")
                    Females_1016 = OldRowPFL("Females10-16")
                    Females_1626 = OldRowPFL("Females16-26")
                    Females_Over45 = OldRowPFL("Females45+")
                    ' The 26-45 bands are read here but written to Females_2645 and Males_2645,
                    ' near the end of the column list rather than beside the other age bands.
                    Females_2645 = OldRowPFL("Females26-45")
                    Males_2645 = OldRowPFL("Males26-45")
                    Line = OldRowPFL("Line#")

                    If mblnPFLEntered = True Then
                        If OldRowPFL("Entered") = True Then
                            EnteredDate = Now.Date
                            EnteredBy = gstrUserName
                        Else
                            EnteredDate = GetDefDate.ToString
                            EnteredBy = ""
                        End If
                    Else
                        EnteredDate = GetDefDate.ToString
                        EnteredBy = ""
                    End If

                ' 1820 writes to separate FreeWhite, Slave and FreeColored age-band columns
                ' instead of the generic Males_/Females_ columns used for 1800/1810.
                Case "1820"
                    ID = i
                    Document_ID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    Person_ID = OldRowPFL("PersonID")
                    Surname_ID = OldRowPFL("SurnameID")
                    Given_ID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")

                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus")

                    Month = OldRowPFL("Month")
                    Year = "1820"

                    Remarks = OldRowPFL("Remarks")

                    Agriculture = OldRowPFL("Agriculture")
                    Commerce = OldRowPFL("Commerce")
                    ' The legacy Man&Trade column feeds Manufactures.
                    Manufactures = OldRowPFL("Man&Trade")
                    ' The legacy AllOthers column is stored in Foreigners, which goes to
                    ' ForeignersNotNaturalized rather than AllOther in this year.
                    Foreigners = OldRowPFL("AllOthers")
                    FreeWhiteMales_10 = OldRowPFL("Males-10")
                    FreeWhiteMales_1016 = OldRowPFL("Males10-16")
                    ' Males16-18 and Males16-26 are separate sources, so FreeWhiteMales_1618 and
                    ' FreeWhiteMales_1626 are filled independently.
                    FreeWhiteMales_1618 = OldRowPFL("Males16-18")
                    FreeWhiteMales_1626 = OldRowPFL("Males16-26")
                    FreeWhiteMales_2645 = OldRowPFL("Males26-45")
                    FreeWhiteMales_45 = OldRowPFL("Males45+")
                    FreeWhiteFemales_10 = OldRowPFL("Females-10")
                    FreeWhiteFemales_1016 = OldRowPFL("Females10-16")
                    FreeWhiteFemales_1626 = OldRowPFL("Females16-26")
                    FreeWhiteFemales_2645 = OldRowPFL("Females26-45")
                    FreeWhiteFemales_45 = OldRowPFL("Females45+")
                    MaleSlaves_Under14 = OldRowPFL("MSlaves-14")
                    MaleSlaves_1426 = OldRowPFL("MSlaves14-26")
                    MaleSlaves_2645 = OldRowPFL("MSlaves26-45")
                    MaleSlaves_Over45 = OldRowPFL("MSlaves45+")
                    FemaleSlaves_14 = OldRowPFL("FSlaves-14")
                    FemaleSlaves_1426 = OldRowPFL("FSlaves14-26")
                    FemaleSlaves_2645 = OldRowPFL("FSlaves26-45")
                    FemaleSlaves_45 = OldRowPFL("FSlaves45+")
                    FreeColoredMales_Under14 = OldRowPFL("FCMales-14")
                    FreeColoredMales_1426 = OldRowPFL("FCMales14-26")
                    FreeColoredMales_2645 = OldRowPFL("FCMales26-45")
                    FreeColoredMales_Over45 = OldRowPFL("FCMales45+")
                    FreeColoredFemales_14 = OldRowPFL("FCFemales-14")
                    FreeColoredFemales_1426 = OldRowPFL("FCFemales14-26")
                    FreeColoredFemales_2645 = OldRowPFL("FCFemales26-45")
                    FreeColoredFemales_Over45 = OldRowPFL("FCFemales45+")

                    Line = OldRowPFL("Line#")

                    If mblnPFLEntered = True Then
                        If OldRowPFL("Entered") = True Then
                            EnteredDate = Now.Date
                            EnteredBy = gstrUserName
                        Else
                            EnteredDate = GetDefDate.ToString
                            EnteredBy = ""
                        End If
                    Else
                        EnteredDate = GetDefDate.ToString
                        EnteredBy = ""
                    End If


                ' 1850 reads per-person fields such as dwelling, family, sex, age and occupation
                ' instead of household counts.
                Case "1850"
                    ID = i
                    Document_ID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    Person_ID = OldRowPFL("PersonID")
                    Surname_ID = OldRowPFL("SurnameID")
                    Given_ID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")

                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus")

                    Month = OldRowPFL("Month")

                    Year = "1850"

                    Remarks = OldRowPFL("Remarks")

                    ' Dwelling# and Family# go to the Dw and Fam columns.
                    Dw = OldRowPFL("Dwelling#")
                    Fam = OldRowPFL("Family#")
                    ' The Color column is read only when mblnPFLColor is True. Otherwise the
                    ' stored value becomes DBNull.
                    Color = If(mblnPFLColor, OldRowPFL("Color"), DBNull.Value)
                    Sex = OldRowPFL("Sex")
                    Age = OldRowPFL("Age")
                    Birthplace = OldRowPFL("BirthPlace")
                    School = OldRowPFL("School?")
                    ReadWrite = OldRowPFL("Read")
                    ' The legacy Health column is written to Status.
                    Status = OldRowPFL("Health")
                    RealEstate = OldRowPFL("Real")
                    OccupationID = OldRowPFL("OccupationID")
                    Line = OldRowPFL("Line#")

                    ' Mmonth is written as is to MarriedWithinYear. Married is derived from it: a
                    ' row with any non-null Mmonth gets True, and DBNull gets False. Earlier year
                    ' branches never set either value, so both stay Nothing there.
                    Mmonth = OldRowPFL("Mmonth")
                    Married = IIf(IsDBNull(Mmonth), False, True)

                    If mblnPFLEntered = True Then
                        If OldRowPFL("Entered") = True Then
                            EnteredDate = Now.Date
                            EnteredBy = gstrUserName
                        Else
                            EnteredDate = GetDefDate.ToString
                            EnteredBy = ""
                        End If
                    Else
                        EnteredDate = GetDefDate.ToString
                        EnteredBy = ""
                    End If

                ' 1860 repeats the 1850 mapping and adds PersonalEstate from the legacy Pers
                ' column.
                Case "1860"
                    ID = i
                    Document_ID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
                    Person_ID = OldRowPFL("PersonID")
                    Surname_ID = OldRowPFL("SurnameID")
                    Given_ID = OldRowPFL("GivenID")
                    Page = OldRowPFL("Page")

                    Day = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus")

                    Month = OldRowPFL("Month")
                    Year = "1860"

                    Remarks = OldRowPFL("Remarks")

                    Dw = OldRowPFL("Dwelling#")
                    Fam = OldRowPFL("Family#")
                    Color = If(mblnPFLColor, OldRowPFL("Color"), DBNull.Value)
                    Sex = OldRowPFL("Sex")
                    Age = OldRowPFL("Age")
                    Birthplace = OldRowPFL("BirthPlace")
                    School = OldRowPFL("School?")
                    ReadWrite = OldRowPFL("Read")
                    Status = OldRowPFL("Health")
                    RealEstate = OldRowPFL("Real")
                    OccupationID = OldRowPFL("OccupationID")
                    Line = OldRowPFL("Line#")

                    Mmonth = OldRowPFL("Mmonth")
                    Married = IIf(IsDBNull(Mmonth), False, True)

                    PersonalEstate = OldRowPFL("Pers")
                    If mblnPFLEntered = True Then
                        ' This test uses the row value directly instead of comparing it with True,
                        ' and relies on late-bound conversion to Boolean under Option Strict Off.
                        If OldRowPFL("entered") Then
                            EnteredDate = Date.Now.Date
                            EnteredBy = gstrUserName
                        Else
                            EnteredDate = GetDefDate.ToString
                            EnteredBy = ""
                        End If
                    Else
                        EnteredDate = GetDefDate.ToString
                        EnteredBy = ""
                    End If

                ' A non-empty year outside the listed cases, for example 1830, ends here and no
                ' row is written.
                Case Else
                    Return False
            End Select
        Else
            ' Reached when GetYearByExtra1 returns an empty string for this Extra1.
            Return False
        End If

        ' The year passed here comes from Extra1, not from the row's Year column, even in the
        ' 1800/1810 branch.
        DocumentType_ID = GetDocumentTypeID(GetYearByExtra1(OldRowD.Item("Extra1")), GetCountryByExtra1(OldRowD.Item("Extra1")), oNewCloozConnect)

        ' The column list and the VALUES list are paired by position, so adding or moving a column
        ' means editing both in the same order. Each value goes through PR. Month is the
        ' exception: it is formatted with IsOriginal, and if that gives the text Null the literal
        ' Null is inserted. Otherwise the formatted name is converted by GetMonthNumberByName.
        strInsert = "INSERT INTO tblPeopleFileLinkUSCensus(ID, PersonID,DocumentTypeID, SurnameID, DocumentID, " & _
        "GivenID, Page, [Day], [Month], [Year], Remarks, Dw, Fam, Color, " & _
        "Sex, Age, BirthPlace, School, ReadWrite, Status, RealEstate, " & _
        "OccupationID, Line, UpdateDate, UpdatedBy, Males16andOver, Females, " & _
        "AllOther, Slaves, Males_Under10, Males_1016, Males_1626, Males_Over45, " & _
        "Females_Under10, Females_1016, Females_1626, Females_Over45, Agriculture, " & _
        "Commerce, Manufactures, FreeWhiteFemales_1016, FreeWhiteMales_10, FreeWhiteMales_1016, FreeWhiteMales_1618, FreeWhiteMales_1626, FreeWhiteMales_45, FreeWhiteFemales_10, FreeWhiteFemales_1626, FreeWhiteFemales_45, " & _
        "MaleSlaves_Under14, MaleSlaves_1426, MaleSlaves_2645, MaleSlaves_Over45, FemaleSlaves_14, FemaleSlaves_1426, FemaleSlaves_2645, FemaleSlaves_45, " & _
        "FreeColoredMales_Under14, FreeColoredMales_1426, FreeColoredMales_2645, FreeColoredMales_Over45, FreeColoredFemales_14, FreeColoredFemales_1426, FreeColoredFemales_2645, FreeColoredFemales_Over45,MalesUnder16, MarriedWithinYear, PersonalEstate, Females_2645, Males_2645, " & _
        "FreeWhiteMales_2645, FreeWhiteFemales_2645, Married, ForeignersNotNaturalized) " & _
        "VALUES (" & PR(ID) & ", " & PR(Person_ID) & ", " & PR(DocumentType_ID) & "," & PR(Surname_ID) & ", " & PR(Document_ID) & ", " & PR(Given_ID) & ", " & PR(Page) & ", " & PR(Day) & ", " & IIf(PR(Month, clsConversion.eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(Month, clsConversion.eEnumTypeData.IsOriginal))) & ", " & PR(Year) & ", " & PR(Remarks) & ", " & PR(Dw) & ", " & PR(Fam) & ", " & _
            PR(Color) & ", " & PR(Sex) & ", " & PR(Age) & ", " & PR(Birthplace) & ", " & PR(School) & ", " & PR(ReadWrite) & ", " & PR(Status) & ", " & PR(RealEstate) & ", " & PR(OccupationID) & ", " & PR(Line) & ", " & PR(EnteredDate) & ", " & PR(EnteredBy) & "," & PR(Males16over) & ", " & PR(Females) & ", " & PR(AllOther) & ", " & PR(Slaves) & ", " & PR(Males_Under10) & ", " & PR(Males_1016) & ", " & PR(Males_1626) & ", " & PR(Males_Over45) & ", " & _
            PR(Females_Under10) & ", " & PR(Females_1016) & ", " & PR(Females_1626) & "," & PR(Females_Over45) & ", " & PR(Agriculture) & ", " & _
            PR(Commerce) & ", " & PR(Manufactures) & ", " & PR(FreeWhiteFemales_1016) & ", " & PR(FreeWhiteMales_10) & ", " & PR(FreeWhiteMales_1016) & ", " & PR(FreeWhiteMales_1618) & ", " & PR(FreeWhiteMales_1626) & ", " & PR(FreeWhiteMales_45) & ", " & PR(FreeWhiteFemales_10) & ", " & PR(FreeWhiteFemales_1626) & ", " & PR(FreeWhiteFemales_45) & ", " & PR(MaleSlaves_Under14) & ", " & PR(MaleSlaves_1426) & ", " & PR(MaleSlaves_2645) & ", " & PR(MaleSlaves_Over45) & ", " & PR(FemaleSlaves_14) & ", " & PR(FemaleSlaves_1426) & ", " & PR(FemaleSlaves_2645) & ", " & PR(FemaleSlaves_45) & ", " & PR(FreeColoredMales_Under14) & ", " & PR(FreeColoredMales_1426) & ", " & PR(FreeColoredMales_2645) & ", " & PR(FreeColoredMales_Over45) & ", " & PR(FreeColoredFemales_14) & ", " & PR(FreeColoredFemales_1426) & ", " & PR(FreeColoredFemales_2645) & ", " & PR(FreeColoredFemales_Over45) & "," & PR(LU) & "," & PR(Mmonth) & "," & PR(PersonalEstate) & ", " & PR(Females_2645) & "," & PR(Males_2645) & "," & PR(FreeWhiteMales_2645) & "," & PR(FreeWhiteFemales_2645) & "," & PR(Married) & "," & PR(Foreigners) & ")"


        ' The whole statement, values included, is carried in CommandText, and no OleDb parameters
        ' are added.
        oNewCloozCommand.CommandText = strInsert

        Try
            ' The insert runs once per call. No transaction is started here, so a failure affects
            ' only this row.
            oNewCloozCommand.ExecuteNonQuery()
        Catch x As OleDbException
            ' Only OleDbException is caught. It is replaced by a plain Exception whose message
            ' starts with the legacy PersonalFileID so the caller can tell which source record
            ' failed. Other exception types pass through unchanged.
            Throw (New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & x.Message & ""))
        End Try

        ' Reached only after ExecuteNonQuery returned without throwing.
        Return True
    End Function

#End Region


End Class
End Namespace
