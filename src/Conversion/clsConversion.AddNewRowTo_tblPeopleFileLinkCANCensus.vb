' Converts one person-to-document link row from the old database into a row of
' tblPeopleFileLinkCANCensus in the new database over the supplied OleDb connection. The census
' edition is read from the document row's Extra1 value, and a Select Case picks which old columns
' feed which new fields for that edition. All fields are then formatted through PR into one INSERT
' statement. For the 1852 and 1861 editions, a follow-up UPDATE sets a birth marker column. The
' class flags mblnPFLEntered and mblnPFLColor, and gstrUserName, decide the audit and colour
' values written.
Imports System.Data.OleDb

Namespace Conversion
Partial Public Class clsConversion


#Region "AddNewRow"

  ''' <summary>
  ''' OldRowD is the document row whose Extra1 selects the edition, OldRowPFL is the source link row
  ''' and i becomes the new ID; returns True once the INSERT and any marker UPDATE have run, and
  ''' False, with nothing written, when the edition is empty or not one of the six handled.
  ''' </summary>
  Private Function AddNewRowTo_tblPeopleFileLinkCANCensus(ByVal OldRowD As DataRow, ByVal OldRowPFL As DataRow, ByVal oNewCloozConnect As OleDbConnection, ByVal i As Integer) As Boolean
    ' The same command object is reused for the INSERT and the later marker UPDATE, so both run on
    ' the new connection.
    Dim cmdSQL As New OleDbCommand
    cmdSQL.Connection = oNewCloozConnect

    ' One local per target column; each edition fills only the fields it maps, and any local left
    ' unassigned reaches PR as Nothing.
    Dim ID As Object
    Dim PersonID As Object
    Dim SurnameID As Object
    Dim GivenID As Object
    Dim Inhabited As Object
    Dim Vessels As Object
    Dim DwellingNo As Object
    Dim Families As Object
    Dim HouseNo As Object
    Dim Relation As Object
    Dim Colored As Object
    Dim Sex As Object
    Dim Age As Object
    Dim BirthMonth As Object
    Dim Birth1851 As Object
    Dim M_S As Object
    Dim Origin As Object
    Dim BornIn1860 As Object
    Dim Nationality As Object
    Dim MotherTongue As Object
    Dim French As Object
    Dim English As Object
    Dim School As Object
    Dim MonthsFactory As Object
    Dim Blind As Object
    Dim MarriedInYear As Object
    Dim OwnMeans As Object
    Dim Deaf As Object
    Dim Employer As Object
    Dim Employees As Object
    Dim OwnAcc As Object
    Dim YearImmi As Object
    Dim YearNat As Object
    Dim MonthsHome As Object
    Dim Remarks As Object
    Dim Infirmities As Object
    Dim Earnigs As Object
    Dim Extra As Object
    Dim OccupationID As Object
    Dim MonthsOther As Object
    Dim ReligionID As Object
    Dim LineNo As Object
    Dim DocumentID As Object
    Dim Day As Object
    Dim Page As Object
    Dim Read As Object
    Dim Write As Object
    Dim BirthPlace As Object
    Dim CauseOfDeath As Object
    Dim AgeAtDeath As Object
    Dim MotherBirthPlace As Object
    Dim FatherBirthPlace As Object
    Dim WorkingAtTrade As Object
    Dim DocumentTypeID As Integer
    Dim DeafChk As Object
    Dim BlindChk As Object
    Dim Unsound As Object
    Dim Constraction As Object
    Dim Uninhabited As Object
    Dim MonthID As Object
    Dim Year As Object
    Dim MosAtSchool As Object
    Dim RawMotive As Object
    Dim EmployeeChk As Object
    Dim NationalityID As Object
    Dim EnteredDate As Object
    Dim EnteredBy As Object

    'set the id same as the loop of i
    ID = i

    ' An empty year from Extra1 means the document is not a recognised census edition, so the Else
    ' branch returns False before any SQL is built.
    If GetYearByExtra1(OldRowD("Extra1")) <> "" Then
      Select Case GetYearByExtra1(OldRowD("Extra1"))
        Case "1852"
          'all editions have different deocument type id - need extra1 editon canada
          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1("frm1851Canada"), GetCountryByExtra1("frm1851Canada"), oNewCloozConnect)
          ' The new DocumentID is looked up in the new database from the old PersonalFileID; every
          ' edition resolves it the same way.
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")
          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          'moth 1-12 match access in the Clooz old 
          'the DB
          MonthID = GetMonthNumberByName(OldRowPFL("BMonth"))
          BirthMonth = OldRowPFL("BMonth")

          BirthPlace = OldRowPFL("BirthPlace")
          MonthsFactory = OldRowPFL("Weeks")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          CauseOfDeath = OldRowPFL("Health")
          ReligionID = OldRowPFL("ReligionID")
          LineNo = OldRowPFL("Line#")
          MarriedInYear = OldRowPFL("Blind")
          'm = male
          'f = female
          'w = widower
          M_S = OldRowPFL("M/S/Wd")
          AgeAtDeath = OldRowPFL("Weeks")
          ' Only when the source table carries an Entered column and the row is flagged are
          ' today's date and the current user recorded; otherwise the default date, as text, and
          ' an empty user are written into UpdateDate and UpdatedBy.
          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If

        Case "1861"
          ' Unlike the 1852 edition, the document type here is looked up from the year and country
          ' of this row's own Extra1 value.
          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")
          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          MonthID = GetMonthNumberByName(OldRowPFL("BMonth"))
          BirthMonth = OldRowPFL("BMonth")
          BirthPlace = OldRowPFL("BirthPlace")
          MonthsFactory = OldRowPFL("Weeks")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          CauseOfDeath = OldRowPFL("Health")
          ReligionID = OldRowPFL("ReligionID")
          LineNo = OldRowPFL("Line#")
          MarriedInYear = OldRowPFL("Blind")
          'm = male
          'f = female
          'w = widower
          M_S = OldRowPFL("M/S/Wd")
          AgeAtDeath = OldRowPFL("Weeks")
          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If

        ' The 1871 edition uses the same base mapping and adds French, a NationalityID looked up
        ' from the name in the Father column, Inhabited from Street# and Families from Family#.
        Case "1871"
          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")
          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          MonthID = GetMonthNumberByName(OldRowPFL("BMonth"))
          BirthMonth = OldRowPFL("BMonth")

          BirthPlace = OldRowPFL("BirthPlace")
          MonthsFactory = OldRowPFL("Weeks")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          CauseOfDeath = OldRowPFL("Health")
          ReligionID = OldRowPFL("ReligionID")
          LineNo = OldRowPFL("Line#")
          MarriedInYear = OldRowPFL("Blind")
          'm = male
          'f = female
          'w = widower
          M_S = OldRowPFL("M/S/Wd")
          AgeAtDeath = OldRowPFL("Weeks")
          French = OldRowPFL("School?")
          NationalityID = GetNationalityIDByName(OldRowPFL("Father"))
          Inhabited = (OldRowPFL("Street#"))
          Families = OldRowPFL("Family#")
          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If


        ' The 1881 edition extends the 1871 mapping with the DeafChk, BlindChk and Unsound check
        ' fields, taken from Deaf, Blind and Idiotic.
        Case "1881"
          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")
          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          MonthID = GetMonthNumberByName(OldRowPFL("BMonth"))
          BirthMonth = OldRowPFL("BMonth")

          BirthPlace = OldRowPFL("BirthPlace")
          MonthsFactory = OldRowPFL("Weeks")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          CauseOfDeath = OldRowPFL("Health")

          ReligionID = OldRowPFL("ReligionID")
          LineNo = OldRowPFL("Line#")
          MarriedInYear = OldRowPFL("Blind")
          'm = male
          'f = female
          'w = widower
          M_S = OldRowPFL("M/S/Wd")
          AgeAtDeath = OldRowPFL("Weeks")
          French = OldRowPFL("School?")
          NationalityID = GetNationalityIDByName(OldRowPFL("Father"))
          Inhabited = OldRowPFL("Street#")
          Families = OldRowPFL("Family#")
          DeafChk = OldRowPFL("Deaf")
          BlindChk = OldRowPFL("Blind")
          Unsound = OldRowPFL("Idiotic")
          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If


        ' The 1891 edition reads no birth month, so MonthID and BirthMonth stay Nothing. The old
        ' Ward#, Dwelling#, Farm#, Street# and Family# columns fill Inhabited, Vessels, Families,
        ' Constraction and Uninhabited.
        Case "1891"

          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")

          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          M_S = OldRowPFL("M/S/Wd")
          BirthPlace = OldRowPFL("BirthPlace")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          ReligionID = OldRowPFL("ReligionID")
          French = OldRowPFL("School?")
          English = OldRowPFL("English?")
          Inhabited = OldRowPFL("Ward#")
          Vessels = OldRowPFL("Dwelling#")
          Families = OldRowPFL("Farm#")
          Relation = OldRowPFL("Relationship")
          FatherBirthPlace = OldRowPFL("Father")
          MotherBirthPlace = OldRowPFL("Mother")

          French = OldRowPFL("English?")
          LineNo = OldRowPFL("Line#")

          Constraction = OldRowPFL("Street#")
          Uninhabited = OldRowPFL("Family#")


          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If
        ' The 1901 edition maps the widest set of fields, reusing many old columns under other
        ' meanings, for example Real into Earnigs and InUS into MonthsHome.
        Case "1901"
          DocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
          DocumentID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)
          PersonID = OldRowPFL("PersonID")
          SurnameID = OldRowPFL("SurnameID")
          GivenID = OldRowPFL("GivenID")
          Page = OldRowPFL("Page")
          Sex = OldRowPFL("Sex")
          Age = OldRowPFL("age")
          MonthID = GetMonthNumberByName(OldRowPFL("BMonth"))
          M_S = OldRowPFL("M/S/Wd")
          BirthPlace = OldRowPFL("BirthPlace")
          Remarks = OldRowPFL("Remarks")
          OccupationID = OldRowPFL("OccupationID")
          ReligionID = OldRowPFL("ReligionID")
          Origin = OldRowPFL("Father")
          MosAtSchool = OldRowPFL("School#")
          French = OldRowPFL("School?")
          Deaf = OldRowPFL("Deaf")
          EmployeeChk = OldRowPFL("Idiotic")

          Vessels = OldRowPFL("Dwelling#")

          ' The Day value passes through IsValidSizeValue along with the source row id, source
          ' column and table, and target column and table, and its result is what gets stored.
          Day = Me.IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkCanCensus")
          Nationality = OldRowPFL("Mother")
          Families = OldRowPFL("Family#")
          Relation = OldRowPFL("Relationship")
          DwellingNo = OldRowPFL("Dwelling#")


          ' Colour is read only when the source table has a Color column; otherwise DBNull is
          ' sent.
          Colored = If(mblnPFLColor, OldRowPFL("Color"), DBNull.Value)
          NationalityID = GetNationalityIDByName(OldRowPFL("Mother"))

          MotherTongue = OldRowPFL("Tongue")
          English = OldRowPFL("English?")
          Read = OldRowPFL("Read")
          Write = OldRowPFL("Write")
          WorkingAtTrade = OldRowPFL("E/S/W/OA")
          French = OldRowPFL("Outofwork")
          MonthsFactory = OldRowPFL("Weeks")
          OwnMeans = OldRowPFL("Blind")
          Employer = OldRowPFL("Deaf")
          Employees = OldRowPFL("Idiotic")
          OwnAcc = OldRowPFL("Insane")
          YearImmi = OldRowPFL("YrImm")
          YearNat = OldRowPFL("NYear")
          ' The birth year goes through the same IsValidSizeValue call as Day, naming BYear as the
          ' source column and Year as the target.
          Year = Me.IsValidSizeValue(OldRowPFL("BYear"), OldRowPFL("id"), "BYear", OldRowPFL.Table.TableName, "Year", "tblPeopleFileLinkCanCensus")
          MonthsHome = OldRowPFL("InUS")
          RawMotive = OldRowPFL("Health")
          Earnigs = OldRowPFL("Real")
          Extra = OldRowPFL("Pers")
          MonthsOther = OldRowPFL("Length")

          LineNo = OldRowPFL("Line#")
          Constraction = OldRowPFL("Street#")
          Uninhabited = OldRowPFL("Family#")
          If mblnPFLEntered Then
            If OldRowPFL("Entered") = True Then
              EnteredDate = Now.Date
              EnteredBy = gstrUserName
            Else
              EnteredDate = GetDefDate().ToString()
              EnteredBy = ""
            End If
          Else
            EnteredDate = GetDefDate().ToString()
            EnteredBy = ""

          End If

        ' An edition string other than the six above returns False without building or running any
        ' command.
        Case Else
          Return False
      End Select
    Else
      Return False
    End If


    ' Each PR value sits at the same position as its column name, so a new column must be added to
    ' both lists at the same place. BirthMonth is formatted with IsOriginal; if that yields
    ' "Null", the literal Null is inserted, otherwise the formatted text is converted again
    ' through GetMonthNumberByName. Day uses IsString formatting. EnteredBy and EnteredDate land
    ' in the UpdatedBy and UpdateDate columns.
    cmdSQL.CommandText = _
        "INSERT INTO " & "tblPeopleFileLinkCANCensus(ID, PersonID, SurnameID, GivenID, Inhabited, Vessels, " & _
        "DwellingNo, Families, HouseNo, Relation, Colored, Sex, Age, BirthMonth, Birth1851, M_S, Origin, " & _
        "BornIn1860, Nationality, MotherTongue, French, English, School, MonthsFactory, Blind, MarriedInYear, " & _
        "OwnMeans, Deaf, Employer, Employees, OwnAcc, YearImmi, YearNat, MonthsHome, Remarks, Infirmities, Earnigs, " & _
        "Extra, OccupationID, MonthsOther, ReligionID, LineNo, UpdatedBy, UpdateDate, DocumentID, [Day], Page, [Read] , [Write] , BirthPlace, " & _
        "CauseOfDeath, AgeAtDeath, MotherBirthPlace, FatherBirthPlace, WorkingAtTrade, DocumentTypeID, DeafChk, BlindChk, " & _
        "Unsound, Constraction,Uninhabited, MonthID, [Year], MosAtSchool, RawMotive, EmployeeChk, NationalityID) " & _
        "VALUES (" & Me.PR(ID) & ", " & Me.PR(PersonID) & ", " & _
        Me.PR(SurnameID) & ", " & Me.PR(GivenID) & ", " & _
        Me.PR(Inhabited) & ", " & Me.PR(Vessels) & ", " & _
        Me.PR(DwellingNo) & ", " & Me.PR(Families) & ", " & _
        Me.PR(HouseNo) & ", " & Me.PR(Relation) & ", " & _
        Me.PR(Colored) & ", " & _
        Me.PR(Sex) & ", " & Me.PR(Age) & ", " & _
        IIf(Me.PR(BirthMonth, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName((Me.PR(BirthMonth, eEnumTypeData.IsOriginal)))) & ", " & _
        Me.PR(Birth1851) & ", " & Me.PR(M_S) & ", " & _
        Me.PR(Origin) & ", " & Me.PR(BornIn1860) & ", " & _
        Me.PR(Nationality) & ", " & Me.PR(MotherTongue) & ", " & _
        Me.PR(French) & ", " & Me.PR(English) & ", " & _
        Me.PR(School) & ", " & Me.PR(MonthsFactory) & ", " & _
        Me.PR(Blind) & ", " & Me.PR(MarriedInYear) & ", " & _
        Me.PR(OwnMeans) & ", " & Me.PR(Deaf) & ", " & _
        Me.PR(Employer) & ", " & Me.PR(Employees) & ", " & _
        Me.PR(OwnAcc) & ", " & Me.PR(YearImmi) & ", " & _
        Me.PR(YearNat) & ", " & Me.PR(MonthsHome) & ", " & _
        Me.PR(Remarks) & ", " & Me.PR(Infirmities) & ", " & _
        Me.PR(Earnigs) & ", " & Me.PR(Extra) & ", " & _
        Me.PR(OccupationID) & ", " & Me.PR(MonthsOther) & ", " & _
        Me.PR(ReligionID) & ", " & Me.PR(LineNo) & ", " & _
        Me.PR(EnteredBy) & ", " & Me.PR(EnteredDate) & ", " & _
        Me.PR(DocumentID) & ", " & _
        Me.PR(Day, eEnumTypeData.IsString) & ", " & Me.PR(Page) & ", " & Me.PR(Read) & ", " & Me.PR(Write) & ", " & Me.PR(BirthPlace) & "," & _
        Me.PR(CauseOfDeath) & "," & Me.PR(AgeAtDeath) & ", " & Me.PR(MotherBirthPlace) & "," & Me.PR(FatherBirthPlace) & "," & _
        Me.PR(WorkingAtTrade) & "," & Me.PR(DocumentTypeID) & ", " & Me.PR(DeafChk) & "," & Me.PR(BlindChk) & "," & _
        Me.PR(Unsound) & "," & Me.PR(Constraction) & "," & Me.PR(Uninhabited) & ", " & Me.PR(MonthID) & "," & _
        Me.PR(Year) & "," & Me.PR(MosAtSchool) & "," & Me.PR(RawMotive) & "," & Me.PR(EmployeeChk) & " ," & Me.PR(NationalityID) & ")"

    ' Only the INSERT and the marker UPDATE are inside this block; a failure in the lookups above
    ' propagates without the PersonalFileID prefix.
    Try
      cmdSQL.ExecuteNonQuery()

      'BORN in 1851
      Select Case GetYearByExtra1(OldRowD("Extra1"))
        ' For the 1852 edition, a non-empty birth month marks the person with "X" in Birth1851 on
        ' the row just inserted, for example ID=i.
        Case "1852"

          ' DBNull is tested first so that the string comparison below never runs against a null
          ' field.
          If Not IsDBNull(OldRowPFL("BMonth")) Then
            If OldRowPFL("BMonth") <> "" Then
              cmdSQL.CommandText = "Update tblPeopleFileLinkCANCensus SET Birth1851=""X"" Where ID=" & ID
              cmdSQL.ExecuteNonQuery()
            End If

          End If
        ' For the 1861 edition, the same non-empty birth month test sets BornIn1860 to "X"
        ' instead.
        Case "1861"
          'BORN in 1860
          If Not IsDBNull(OldRowPFL("BMonth")) Then
            If OldRowPFL("BMonth") <> "" Then
              cmdSQL.CommandText = "Update tblPeopleFileLinkCANCensus SET BornIn1860=""X"" Where ID=" & ID
              cmdSQL.ExecuteNonQuery()
            End If

          End If
      End Select
    Catch exc As Exception
      ' The error is rethrown with the old PersonalFileID in front of the original message, so the
      ' failing source row can be identified; only the message text is carried over.
      Throw New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & exc.Message & "Conversion")
    End Try

    ' Reached only after a successful INSERT, so True tells the caller a row with this ID now
    ' exists.
    Return True
  End Function

#End Region


End Class
End Namespace
