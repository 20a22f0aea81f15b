' Converts one person-link row from an old census table into a row of tblPeopleFileLinkUSCensus_C
' in the new database. The census year comes from the document row's Extra1 value and chooses a
' branch. Each branch copies that year's source columns into local Object slots and leaves the
' rest unset. After the branch, the document type is looked up from year and country, each slot is
' formatted by PR, and all are joined into one INSERT run on the caller's connection. The method
' returns False without writing for an empty or unhandled year, True after a successful insert,
' and rethrows failures tagged with the PersonalFileID.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

Imports Janus.Windows.GridEX
Imports Clooz.DataBase.DBCommands

Namespace Conversion
Partial Public Class clsConversion


#Region " 1910 Census Methods "

    ''' <summary>
    ''' OldRowD supplies only Extra1, which is parsed by GetYearByExtra1 and GetCountryByExtra1.
    ''' OldRowPFL supplies every field value and the PersonalFileID used to find the new document.
    ''' The connection is used as given and is never opened or closed here, so the caller must pass
    ''' one that is already open. i is written unchanged into the ID column, so the caller is
    ''' responsible for giving each insert a distinct value.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkUSCensus_C(ByVal OldRowD As System.Data.DataRow, ByVal OldRowPFL As System.Data.DataRow, ByVal oNewCloozConnect As OleDbConnection, ByVal i As Integer) As Boolean

        ' The command is created before the year is checked, so both early exits below dispose it
        ' themselves. The Try/Finally around the insert covers only the path that reaches
        ' ExecuteNonQuery.
        Dim olecomPFL As New OleDbCommand()
        olecomPFL.Connection = oNewCloozConnect

        ' Create Stings
        Dim lstrSQLInsertPFL As String

        ' Each slot starts as Nothing. A year branch fills only the columns its census layout has.
        ' The untouched slots still go through PR into the INSERT, so one statement shape serves
        ' every year.
        Dim lobjID As Object
        Dim lobjSurnameID As Object
        Dim lobjPersonID As Object

        Dim lobjDocumentID As Object
        Dim lobjDocumentTypeID As Object
        Dim lobjGivenID As Object
        Dim lobjOccupationID As Object
        Dim lobjPageID As Object
        Dim lobjDayID As Object
        Dim lobjMonth As Object
        Dim lobjYearID As Object
        Dim lobjRemarksID As Object
        Dim lobjStreetID As Object
        Dim lobjDwelling As Object
        Dim lobjFamily As Object
        Dim lobjStreet As Object
        Dim lobjFarm As Object
        Dim lobjRelationship As Object
        Dim lobjRelationshipO As Object
        Dim lobjColor As Object
        Dim lobjO_RID As Object
        Dim lobjMFID As Object
        Dim lobjFHID As Object
        Dim lobjSexID As Object
        Dim lobjAge As Object
        Dim lobjBDay As Object
        Dim lobjBYear As Object
        Dim lobjMYear As Object
        Dim lobjMSWd As Object
        Dim lobjFather As Object
        Dim lobjMother As Object
        Dim lobjBornPlaceID As Object
        Dim lobjEnglishID As Object
        Dim lobjSchool As Object
        Dim lobjSchoolNumber As Object
        Dim lobjNumMonthID As Object
        Dim lobjReadID As Object
        Dim lobjWriteID As Object
        Dim lobjNoOfWeeks As Object
        Dim lobjNoOfChildren As Object
        Dim lobjNoOfChildrenA As Object
        Dim lobjYearImmigrant As Object
        Dim lobjNaturalization As Object
        Dim lobjYearUS As Object
        Dim lobjOAID As Object
        Dim lobjOutW As Object
        Dim LobjVeteranID As Object
        Dim lobjIndustry As Object
        Dim lobjMotherTongue As Object
        Dim lobjWarsID As Object
        Dim lobjValue1ID As Object
        Dim lobjMother_Tongue As Object
        Dim lobjFather_Tongue As Object
        Dim lobjRadio As Object
        Dim lobjHouses As Object
        Dim lobjWorkO As Object
        Dim lobjMonthes As Object
        Dim lobjSick As Object
        Dim lobjIdiotik As Object
        Dim lobjInsane As Object
        Dim lobjDisable As Object
        Dim lobjageh As Object
        Dim lobjnat As Object
        Dim lobjFM As Object
        Dim lobjVB As Object
        Dim lobjShedule As Object
        Dim lobjFB As Object
        Dim lobjworkh As Object
        Dim lobjBlind As Object
        Dim lobjDeaf As Object
        Dim lobjDisability As Object
        Dim lobjLine As Object
        Dim lobjWidow As Object
        Dim lobjRank As Object
        Dim lobjCompanyT As Object
        Dim lobjRegiment As Object
        Dim lobjEntistment As Object
        Dim lobjdischarge As Object
        Dim lobjlength As Object
        Dim lobjUpdateDate As Object
        Dim lobjUpdateBy As Object


        ' If GetYearByExtra1 yields an empty string, no branch applies. The row is skipped without
        ' touching the database, and False tells the caller nothing was inserted.
        If GetYearByExtra1(OldRowD.Item("Extra1")) = "" Then
            olecomPFL.Dispose()
            Return False
        End If

        ' GetYearByExtra1 is evaluated from the same Extra1 value here, in the check above and
        ' again for the document type. Its result is not cached between these calls.
        Select Case GetYearByExtra1(OldRowD.Item("Extra1"))
            ' The 1880 layout reads birth month, the health column and the Idiotic, Insane and
            ' Disabled columns, which no other year uses. Year is the literal "1880" rather than a
            ' value read from the row.
            Case "1880"
                ' In every handled branch, the caller's counter i becomes the new row's ID.
                lobjID = i
                ' The new document ID is resolved from the old PersonalFileID over the same
                ' connection the insert will use.
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjPageID = OldRowPFL.Item("Page")
                ' Day is the only field routed through IsValidSizeValue. Besides the raw value, it
                ' is given the row's id, the source table name from OldRowPFL.Table and the target
                ' table name. The same call repeats in each year branch.
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = "1880"
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjStreetID = OldRowPFL.Item("streetid")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                lobjFamily = OldRowPFL.Item("Family#")
                lobjStreet = OldRowPFL.Item("Street#")
                lobjRelationship = OldRowPFL.Item("Relationship")
                ' The If operator short-circuits, so the Color column is read only when
                ' mblnPFLColor is set. With the flag off, the source table need not contain a
                ' Color column, and DBNull.Value is stored instead. Each branch that has Color
                ' uses the same pattern.
                lobjColor = If(mblnPFLColor, OldRowPFL.Item("Color"), DBNull.Value)
                lobjSexID = OldRowPFL.Item("Sex")
                lobjAge = OldRowPFL.Item("Age")
                ' Bmonth is held in lobjBDay and later goes through GetMonthNumberByName into the
                ' BirthMonth column.
                lobjBDay = OldRowPFL.Item("Bmonth")
                ' Mmonth is held in lobjMYear, which feeds the YearsMarried column. The later
                ' branches fill the same slot from Myear.
                lobjMYear = OldRowPFL.Item("Mmonth")
                ' For 1880, M/S/Wd goes only to lobjWorkO, which is written to the Wd column.
                ' lobjMSWd stays unset, so MartialStatus receives nothing for this year.
                lobjWorkO = OldRowPFL.Item("M/S/Wd")
                lobjFather = OldRowPFL.Item("Father")
                lobjSchool = OldRowPFL.Item("School?")
                lobjMonthes = OldRowPFL.Item("Weeks")
                lobjBlind = OldRowPFL.Item("Blind")
                lobjDeaf = OldRowPFL.Item("Deaf")
                lobjDisability = OldRowPFL.Item("Disability")
                lobjOccupationID = OldRowPFL.Item("OccupationID")
                lobjLine = OldRowPFL.Item("Line#")
                lobjSick = OldRowPFL.Item("Health")
                lobjMother = OldRowPFL.Item("Mother")
                lobjIdiotik = OldRowPFL.Item("Idiotic")
                lobjInsane = OldRowPFL.Item("Insane")
                lobjDisable = OldRowPFL.Item("Disabled")
                lobjSchool = OldRowPFL.Item("School?")
                lobjReadID = OldRowPFL.Item("Read")
                lobjWriteID = OldRowPFL.Item("Write")
                lobjBornPlaceID = OldRowPFL.Item("BirthPlace")
                ' The Entered column is read only when mblnPFLEntered is set, because the check is
                ' nested. Sources without that column therefore work with the flag off. Rows
                ' marked Entered get today's date and gstrUserName. All other rows get GetDefDate
                ' as text and an empty UpdatedBy. This block repeats unchanged in every year
                ' branch.
                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        ' Now.Date drops the time of day; a conversion run at 14:35 stores
                        ' midnight of that date.
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        ' Here lobjUpdateDate holds a String. In the Entered case above it holds a
                        ' Date, and PR receives whichever type was set.
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If

            ' The 1890 layout has no person details such as sex, age or birthplace. Apart from
            ' location, page and line, it reads only Disability and the veteran columns: widow,
            ' rank, company, regiment or vessel, enlistment, discharge and length of service.
            Case "1890"
                lobjID = i
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjPageID = OldRowPFL.Item("Page")
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = "1890"
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjStreetID = OldRowPFL.Item("streetid")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                lobjFamily = OldRowPFL.Item("Family#")
                lobjStreet = OldRowPFL.Item("Street#")
                lobjDisability = OldRowPFL.Item("Disability")
                ' Veteran'sWidow feeds the Widow column, and only this branch sets it.
                lobjWidow = OldRowPFL.Item("Veteran'sWidow")
                lobjRank = OldRowPFL.Item("Rank")
                lobjCompanyT = OldRowPFL.Item("Company")
                lobjRegiment = OldRowPFL.Item("Reg/Vess")
                lobjEntistment = OldRowPFL.Item("DateEnlist")
                lobjdischarge = OldRowPFL.Item("DateDischarge")
                lobjlength = OldRowPFL.Item("Length")
                lobjLine = OldRowPFL.Item("Line#")

                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If

            ' "1900" and "EVERY" share this branch. Unlike the other years, Year is read from the
            ' row's own Year column instead of being a literal.
            Case "1900", "EVERY"
                lobjID = i
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjPageID = OldRowPFL.Item("Page")
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = OldRowPFL.Item("Year")
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjStreetID = OldRowPFL.Item("StreetID")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                ' DataRow lookup by column name falls back to a case-insensitive match. So
                ' "family#" here finds the same column as "Family#" in the 1880 branch, as long as
                ' the table has no two columns differing only by case.
                lobjFamily = OldRowPFL.Item("family#")
                lobjStreet = OldRowPFL.Item("Street#")
                ' From this branch on, the source Relationship is held twice. lobjRelationshipO
                ' feeds the Relationship column, and lobjRelationship, set further down, feeds
                ' Relatinship. In the 1880 branch only lobjRelationship is set, so the value there
                ' lands in Relatinship alone.
                lobjRelationshipO = OldRowPFL.Item("Relationship")
                lobjO_RID = OldRowPFL.Item("O/R")
                lobjMFID = OldRowPFL.Item("M/F")
                lobjFHID = OldRowPFL.Item("F/H")
                lobjColor = If(mblnPFLColor, OldRowPFL.Item("Color"), DBNull.Value)
                lobjFarm = OldRowPFL.Item("Farm#")

                lobjSexID = OldRowPFL.Item("Sex")
                lobjAge = OldRowPFL.Item("Age")
                lobjBDay = OldRowPFL.Item("Bmonth")
                ' Byear lands in lobjBYear, which is written to the Years column. The 1920 branch
                ' fills that slot from Nyear instead.
                lobjBYear = OldRowPFL.Item("Byear")
                lobjMYear = OldRowPFL.Item("Myear")
                lobjMSWd = OldRowPFL.Item("M/S/Wd")

                lobjBornPlaceID = OldRowPFL.Item("BirthPlace")
                lobjFather = OldRowPFL.Item("Father")
                lobjMother = OldRowPFL.Item("Mother")
                lobjEnglishID = OldRowPFL.Item("English?")
                lobjSchoolNumber = OldRowPFL.Item("School#")
                lobjReadID = OldRowPFL.Item("Read")
                lobjWriteID = OldRowPFL.Item("Write")
                ' Weeks is copied into both lobjNoOfWeeks (Weeks column) and, below, lobjMonthes
                ' (Monthes column).
                lobjNoOfWeeks = OldRowPFL.Item("Weeks")
                lobjNoOfChildren = OldRowPFL.Item("#B")
                lobjNoOfChildrenA = OldRowPFL.Item("#L")
                lobjYearImmigrant = OldRowPFL.Item("YrImm")
                lobjNaturalization = OldRowPFL.Item("Nat")
                lobjYearUS = OldRowPFL.Item("InUS")
                lobjOccupationID = OldRowPFL.Item("OccupationID")
                lobjLine = OldRowPFL.Item("Line#")
                lobjRelationship = OldRowPFL.Item("Relationship")
                lobjWorkO = OldRowPFL.Item("M/S/Wd")
                lobjMonthes = OldRowPFL.Item("Weeks")
                ' Age is copied a second time into lobjageh, which feeds the Ages column alongside
                ' Age.
                lobjageh = OldRowPFL.Item("Age")
                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If
            ' The 1910 layout adds mother tongue, the employment columns E/S/W/OA, OutOfWork and
            ' Industry, Survivor, blind and deaf, and children born and living. It reads neither a
            ' birth month nor a birth year, so BirthMonth and Years are left unset.
            Case "1910"
                lobjID = i
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjPageID = OldRowPFL.Item("Page")
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = "1910"
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjStreetID = OldRowPFL.Item("StreetID")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                lobjFamily = OldRowPFL.Item("family#")
                lobjStreet = OldRowPFL.Item("Street#")
                lobjRelationshipO = OldRowPFL.Item("Relationship")
                lobjO_RID = OldRowPFL.Item("O/R")
                lobjMFID = OldRowPFL.Item("M/F")
                lobjFHID = OldRowPFL.Item("F/H")
                lobjColor = If(mblnPFLColor, OldRowPFL.Item("Color"), DBNull.Value)
                lobjFarm = OldRowPFL.Item("Farm#")

                lobjSexID = OldRowPFL.Item("Sex")
                lobjAge = OldRowPFL.Item("Age")
                lobjMYear = OldRowPFL.Item("Myear")
                lobjMSWd = OldRowPFL.Item("M/S/Wd")

                lobjBornPlaceID = OldRowPFL.Item("BirthPlace")
                lobjFather = OldRowPFL.Item("Father")
                lobjMother = OldRowPFL.Item("Mother")
                lobjMotherTongue = OldRowPFL.Item("Tongue")
                lobjSchool = OldRowPFL.Item("School?")
                lobjReadID = OldRowPFL.Item("Read")
                lobjWriteID = OldRowPFL.Item("Write")
                lobjOAID = OldRowPFL.Item("E/S/W/OA")
                lobjOutW = OldRowPFL.Item("OutOfWork")
                lobjNoOfWeeks = OldRowPFL.Item("Weeks")
                ' In 1910 the Survivor column goes to the Veteran target column. The 1930 branch
                ' sends the same source column to War instead.
                LobjVeteranID = OldRowPFL.Item("Survivor")
                lobjBlind = OldRowPFL.Item("Blind")
                lobjDeaf = OldRowPFL.Item("Deaf")
                lobjNoOfChildren = OldRowPFL.Item("#B")
                lobjNoOfChildrenA = OldRowPFL.Item("#L")
                lobjYearImmigrant = OldRowPFL.Item("YrImm")
                lobjNaturalization = OldRowPFL.Item("Nat")
                lobjOccupationID = OldRowPFL.Item("OccupationID")
                lobjIndustry = OldRowPFL.Item("Industry")
                lobjLine = OldRowPFL.Item("Line#")
                lobjRelationship = OldRowPFL.Item("Relationship")
                lobjWorkO = OldRowPFL.Item("M/S/Wd")
                ' Nat is stored both as Naturalization and, through lobjnat, in the Nat column.
                ' M/F likewise reaches both the MF and FM columns.
                lobjnat = OldRowPFL.Item("Nat")
                lobjFM = OldRowPFL.Item("M/F")

                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If

            ' The 1920 layout is the only one that reads the parents' tongues (MTongue and
            ' FTongue) and Nyear. It has no out-of-work, weeks, veteran or
            ' Relationship-into-Relatinship values.
            Case "1920"
                lobjID = i
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjStreetID = OldRowPFL.Item("StreetID")
                lobjPageID = OldRowPFL.Item("Page")
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = "1920"
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                lobjFamily = OldRowPFL.Item("family#")
                lobjStreet = OldRowPFL.Item("Street#")
                lobjRelationshipO = OldRowPFL.Item("Relationship")
                lobjO_RID = OldRowPFL.Item("O/R")
                lobjMFID = OldRowPFL.Item("M/F")
                lobjColor = If(mblnPFLColor, OldRowPFL.Item("Color"), DBNull.Value)
                lobjFarm = OldRowPFL.Item("Farm#")
                lobjSexID = OldRowPFL.Item("Sex")
                lobjAge = OldRowPFL.Item("Age")
                lobjMSWd = OldRowPFL.Item("M/S/Wd")

                lobjBornPlaceID = OldRowPFL.Item("BirthPlace")
                lobjFather = OldRowPFL.Item("Father")
                lobjMother = OldRowPFL.Item("Mother")
                lobjMotherTongue = OldRowPFL.Item("Tongue")
                ' MTongue and FTongue feed the MotherTongue and FatherTongue columns, while Tongue
                ' above goes to the Language column.
                lobjMother_Tongue = OldRowPFL.Item("MTongue")
                lobjFather_Tongue = OldRowPFL.Item("FTongue")
                lobjEnglishID = OldRowPFL.Item("English?")
                lobjSchool = OldRowPFL.Item("School?")
                lobjReadID = OldRowPFL.Item("Read")
                lobjWriteID = OldRowPFL.Item("Write")
                lobjOAID = OldRowPFL.Item("E/S/W/OA")

                lobjYearImmigrant = OldRowPFL.Item("YrImm")
                lobjNaturalization = OldRowPFL.Item("Nat")
                ' Nyear goes into lobjBYear and therefore into the Years column, the same target
                ' that Byear uses for 1900.
                lobjBYear = OldRowPFL.Item("Nyear")
                lobjOccupationID = OldRowPFL.Item("OccupationID")
                lobjIndustry = OldRowPFL.Item("Industry")
                lobjLine = OldRowPFL.Item("Line#")
                lobjnat = OldRowPFL.Item("Nat")
                lobjFM = OldRowPFL.Item("M/F")
                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If

            ' The 1930 layout sends Survivor to War, Real to Value1 and Disabled to Disability. It
            ' also copies several source columns into a second target column each.
            Case "1930"
                lobjID = i
                lobjPersonID = OldRowPFL.Item("PersonID")
                lobjSurnameID = OldRowPFL.Item("SurnameID")
                lobjDocumentID = GetDocumentID(OldRowPFL.Item("PersonalFileID"), oNewCloozConnect)
                lobjGivenID = OldRowPFL.Item("GivenID")
                lobjPageID = OldRowPFL.Item("Page")
                lobjDayID = IsValidSizeValue(OldRowPFL.Item("Day"), OldRowPFL.Item("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_C")
                lobjMonth = OldRowPFL.Item("Month")
                lobjYearID = "1930"
                lobjRemarksID = OldRowPFL.Item("Remarks")
                lobjStreetID = OldRowPFL.Item("StreetID")
                lobjDwelling = OldRowPFL.Item("Dwelling#")
                lobjFamily = OldRowPFL.Item("family#")
                lobjStreet = OldRowPFL.Item("Street#")
                lobjRelationshipO = OldRowPFL.Item("Relationship")
                lobjO_RID = OldRowPFL.Item("O/R")
                lobjColor = If(mblnPFLColor, OldRowPFL.Item("Color"), DBNull.Value)
                lobjFarm = OldRowPFL.Item("Farm#")

                lobjSexID = OldRowPFL.Item("Sex")
                lobjAge = OldRowPFL.Item("Age")
                lobjMYear = OldRowPFL.Item("Myear")
                lobjMSWd = OldRowPFL.Item("M/S/Wd")

                lobjBornPlaceID = OldRowPFL.Item("BirthPlace")
                lobjFather = OldRowPFL.Item("Father")
                lobjMother = OldRowPFL.Item("Mother")
                lobjMotherTongue = OldRowPFL.Item("Tongue")
                lobjEnglishID = OldRowPFL.Item("English?")
                lobjSchool = OldRowPFL.Item("School?")
                lobjReadID = OldRowPFL.Item("Read")
                lobjWriteID = OldRowPFL.Item("Write")
                lobjOAID = OldRowPFL.Item("E/S/W/OA")
                lobjOutW = OldRowPFL.Item("OutOfWork")
                lobjNoOfWeeks = OldRowPFL.Item("Weeks")
                lobjWarsID = OldRowPFL.Item("Survivor")
                lobjDisability = OldRowPFL.Item("Disabled")
                lobjYearImmigrant = OldRowPFL.Item("YrImm")
                lobjNaturalization = OldRowPFL.Item("Nat")
                ' Real is read only here and fills the Value1 column.
                lobjValue1ID = OldRowPFL.Item("Real")
                lobjOccupationID = OldRowPFL.Item("OccupationID")
                lobjIndustry = OldRowPFL.Item("Industry")
                ' The Radio target column is filled from the source column named "Rank".
                lobjRadio = OldRowPFL.Item("Rank")
                lobjLine = OldRowPFL.Item("Line#")
                lobjRelationship = OldRowPFL.Item("Relationship")
                lobjWorkO = OldRowPFL.Item("M/S/Wd")
                lobjnat = OldRowPFL.Item("Nat")
                ' The remaining assignments map one source column to an extra target each:
                ' Outofwork to Work, Disabled to VeteranB, Weeks to Shedule and Write to FarmB.
                ' Tongue is assigned again with the same value.
                lobjworkh = OldRowPFL.Item("Outofwork")
                lobjVB = OldRowPFL.Item("Disabled")
                lobjShedule = OldRowPFL.Item("Weeks")
                lobjFB = OldRowPFL.Item("Write")
                lobjMotherTongue = OldRowPFL.Item("Tongue")
                If mblnPFLEntered = True Then
                    If OldRowPFL.Item("Entered") = True Then
                        lobjUpdateDate = Now.Date
                        lobjUpdateBy = gstrUserName
                    Else
                        lobjUpdateDate = GetDefDate.ToString
                        lobjUpdateBy = ""
                    End If
                Else
                    lobjUpdateDate = GetDefDate.ToString
                    lobjUpdateBy = ""
                End If


            ' Any other year string, for example "1870", has no layout. The command is disposed
            ' and False is returned, the same as for an empty year.
            Case Else
                olecomPFL.Dispose()
                Return False

        End Select

        ' This runs only after a handled branch. The document type is looked up from the year and
        ' country parsed from Extra1 over the new connection. For the EVERY case the year passed
        ' here is "EVERY", not the value read from the row's Year column.
        lobjDocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD.Item("Extra1")), GetCountryByExtra1(OldRowD.Item("Extra1")), oNewCloozConnect)


        ' Column names and VALUES entries are paired purely by position. Adding, removing or
        ' reordering a column means editing both lists at the same place, or values shift into the
        ' wrong columns. Target names differ from the source names and sometimes from each other
        ' by a letter, as with Relationship and Relatinship, School and Schools, or Disability and
        ' Disabled, and they must match the target table as written. Reserved-looking names such
        ' as Day, Month, Year, Read, Write, Language and Work are bracketed.
        lstrSQLInsertPFL = "INSERT INTO tblPeopleFileLinkUSCensus_C(" & _
                        "ID, " & _
                        "PersonID," & _
                        "DocumentTypeID, " & _
                        "SurnameID, " & _
                        "DocumentID, " & _
                        "GivenID, " & _
                        "Page, " & _
                        "[Day], " & _
                        "[Month], " & _
                        "[Year], " & _
                        "Remarks, " & _
                        "StreetID, " & _
                        "Dw, " & _
                        "Fam, " & _
                        "House, " & _
                        "Relationship, " & _
                        "Color, " & _
                        "Sex, " & _
                        "Age, " & _
                        "BirthMonth, " & _
                        "YearsMarried, " & _
                        "Widow, " & _
                        "FatherPlace, " & _
                        "MotherPlace, " & _
                        "School, " & _
                        "NumMonths, " & _
                        "Blind, " & _
                        "Deaf, " & _
                        "Disability, " & _
                        "OccupationID, " & _
                        "Line, " & _
                        "UpdateDate, " & _
                        "UpdatedBy, " & _
                        "Rank, " & _
                        "CompanyT, " & _
                        "Regiment, " & _
                        "Enlisment, " & _
                        "Discharge, " & _
                        "Length, " & _
                        "ORS, " & _
                        "MF, " & _
                        "FH, " & _
                        "Years, " & _
                        "MartialStatus, " & _
                        "BirthPlace, " & _
                        "English, " & _
                        "Schools, " & _
                        " [Read], " & _
                        " [Write], " & _
                        "Weeks, " & _
                        "ChildrenBorn, " & _
                        "Children, " & _
                        "YearImmigranted, " & _
                        "Naturalization, " & _
                        "YearUS, " & _
                        "OA, " & _
                        "OutWork, " & _
                        "Veteran, " & _
                        "Industry, " & _
                        " [Language], " & _
                        "War, " & _
                        "Value1, " & _
                        "Farm, " & _
                        "MotherTongue, " & _
                        "FatherTongue, " & _
                        "Radio, " & _
                        "Houses, " & _
                        " Relatinship, " & _
                        "Wd, " & _
                        "Monthes, " & _
                        "Sick, " & _
                        "Idiotik, " & _
                        "Insane, " & _
                        "Disabled, " & _
                        "Ages, " & _
                        "Nat, " & _
                        "FM, " & _
                        "[Work], " & _
                        "VeteranB, " & _
                        "Shedule, " & _
                        "FarmB) VALUES (" & _
                          PR(lobjID) & ", " & _
                          PR(lobjPersonID) & ", " & _
                          PR(lobjDocumentTypeID) & "," & _
                          PR(lobjSurnameID) & ", " & _
                          PR(lobjDocumentID) & ", " & _
                          PR(lobjGivenID) & ", " & _
                          PR(lobjPageID) & ", " & _
                          PR(lobjDayID) & ", " & _
                          IIf(PR(lobjMonth, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(lobjMonth, eEnumTypeData.IsOriginal))) & ", " & _
                          PR(lobjYearID) & ", " & _
                          PR(lobjRemarksID) & ", " & _
                          PR(lobjStreetID) & ", " & _
                          PR(lobjDwelling, eEnumTypeData.IsString) & ", " & _
                          PR(lobjFamily, eEnumTypeData.IsString) & ", " & _
                          PR(lobjStreet) & ", " & _
                          PR(lobjRelationshipO) & ", " & _
                          PR(lobjColor) & ", " & _
                          PR(lobjSexID) & ", " & _
                          PR(lobjAge) & ", " & _
                          IIf(PR(lobjBDay, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(lobjBDay, eEnumTypeData.IsOriginal))) & ", " & _
                          PR(lobjMYear) & ", " & _
                          PR(lobjWidow) & ", " & _
                          PR(lobjFather) & ", " & _
                          PR(lobjMother) & ", " & _
                          PR(lobjSchool) & ", " & _
                          PR(lobjNumMonthID) & ", " & _
                          PR(lobjBlind) & "," & _
                          PR(lobjDeaf) & ", " & _
                          PR(lobjDisability) & ", " & _
                          PR(lobjOccupationID) & ", " & _
                          PR(lobjLine) & ", " & _
                          PR(lobjUpdateDate) & ", " & _
                          PR(lobjUpdateBy) & ", " & _
                          PR(lobjRank) & ", " & _
                          PR(lobjCompanyT) & ", " & _
                          PR(lobjRegiment) & ", " & _
                          PR(lobjEntistment) & ", " & _
                          PR(lobjdischarge) & ", " & _
                          PR(lobjlength) & ", " & _
                          PR(lobjO_RID) & ", " & _
                          PR(lobjMFID) & ", " & _
                          PR(lobjFHID) & ", " & _
                          PR(lobjBYear) & ", " & _
                          PR(lobjMSWd) & ", " & _
                          PR(lobjBornPlaceID) & ", " & _
                          PR(lobjEnglishID) & ", " & _
                          PR(lobjSchoolNumber) & ", " & _
                          PR(lobjReadID) & ", " & _
                          PR(lobjWriteID) & ", " & _
                          PR(lobjNoOfWeeks) & ", " & _
                          PR(lobjNoOfChildren) & ", " & _
                          PR(lobjNoOfChildrenA) & ", " & _
                          PR(lobjYearImmigrant) & ", " & _
                          PR(lobjNaturalization) & ", " & _
                          PR(lobjYearUS) & ", " & _
                          PR(lobjOAID) & ", " & _
                          PR(lobjOutW) & ", " & _
                          PR(LobjVeteranID) & ", " & _
                          PR(lobjIndustry) & ", " & _
                          PR(lobjMotherTongue) & ", " & _
                          PR(lobjWarsID) & ", " & _
                          PR(lobjValue1ID) & ", " & _
                          PR(lobjFarm) & ", " & _
                          PR(lobjMother_Tongue) & ", " & _
                          PR(lobjFather_Tongue) & ", " & _
                          PR(lobjRadio) & "," & _
                          PR(lobjHouses) & "," & _
                          PR(lobjRelationship) & "," & _
                          PR(lobjWorkO) & "," & _
                          PR(lobjMonthes) & "," & _
                          PR(lobjSick) & "," & _
                          PR(lobjIdiotik) & "," & _
                          PR(lobjInsane) & "," & _
                          PR(lobjDisable) & "," & _
                          PR(lobjageh) & "," & _
                          PR(lobjnat) & "," & _
                          PR(lobjFM) & "," & _
                          PR(lobjworkh) & "," & _
                          PR(lobjVB) & "," & _
                          PR(lobjShedule) & "," & _
                          PR(lobjFB) & ")"


        ' In the text above, Month and BirthMonth first go through PR with IsOriginal. If that
        ' returns "Null", the literal Null is written; otherwise GetMonthNumberByName converts the
        ' value. Because IIf is an ordinary function that evaluates both arguments,
        ' GetMonthNumberByName also runs on the "Null" text, but that result is discarded. Dw and
        ' Fam are formatted with IsString, while all other slots use PR's default formatting.
        olecomPFL.CommandText = lstrSQLInsertPFL
        Try
            ' The whole row is written by this single statement, and no transaction is started in
            ' this method.
            olecomPFL.ExecuteNonQuery()

        Catch e As Exception

            ' The new exception keeps only the inner message, prefixed with the failing
            ' PersonalFileID so the caller can tell which link row broke. The original exception's
            ' type and stack trace are not attached.
            Throw New Exception("  [PFL:  PersonalFileID=" & OldRowPFL.Item("PersonalFileID") & "]  " & e.Message & "")

        Finally
            ' Finally disposes the command on both success and failure. The connection is left
            ' open for the caller.
            olecomPFL.Dispose()
        End Try
        ' True is reached only after ExecuteNonQuery returned without throwing.
        Return True


    End Function

#End Region


End Class
End Namespace
