' Handles the people table: reading, inserting, updating and deleting its rows, plus merging
' several people into one and splitting a copy off one person. Column and saved-query names are
' constants; a Person structure carries one row, together with scratch flags used when filtering
' for GEDCOM. Each query method clears the shared command's parameters, builds an ArrayList of
' OleDbParameters and passes it with a query name to gclsDAClooz.SPExecute. MergePeople and
' ClonePerson first insert a new row keyed at the current maximum ID plus one. Next,
' CloneTableRows repoints each link-table row onto that new person. Finally the frmBasePerson form
' is shown, and only an OK result there counts as success.
Imports System.Data.OleDb
Imports System.Text

''' <summary>
''' The class holds no instance state. Every method works through globals instead: gclsDAClooz for
''' the database, gstrUserName for the editor name and gintLastAddedRecordId for the newest key. Any
''' number of instances behave alike.
''' </summary>
Public Class CBLPeople
    ' Module: CBLPeople
    ' Purpose: This object handles the tblPeople table, CRUD operations

    '----- Person table data definition begin ------------

    Public Const MODULE_NAME = "CBLPeople."

    ''' <summary>
    ''' These column names are used two ways. They index DataRow fields when reading, and
    ''' FieldNameToParamName turns them into parameter names. A column renamed in the database must
    ''' be renamed here too.
    ''' </summary>
    Public Const PEOPLE_TABLE_NAME = "tblPeople"
    ''' <summary>
    ''' The key column. The structure keeps it as text, while the queries here pass it sometimes as
    ''' Integer and sometimes as that text.
    ''' </summary>
    Public Const PEOPLE_COL_PERSONID = "PersonID"
    Public Const PEOPLE_COL_LINKEDID = "LinkedID"
    Public Const PEOPLE_COL_UNIQUEID = "UniqueID"
    ''' <summary>
    ''' This column is written directly by UpdatePersonAltID, outside the insert and update queries.
    ''' </summary>
    Public Const PEOPLE_COL_ALT_PERSONID = "AlternatePersonID"
    Public Const PEOPLE_COL_SURNAME = "Surname"
    Public Const PEOPLE_COL_GIVEN = "Given"
    Public Const PEOPLE_COL_PREFIX = "Prefix"
    Public Const PEOPLE_COL_SUFFIX = "Suffix"
    Public Const PEOPLE_COL_MARRIEDNAMES = "MarriedNames"
    Public Const PEOPLE_COL_ALT_SURNAMES = "AltSurnames"
    ''' <summary>
    ''' Birth, marriage and death years are stored as text. Nothing in this class parses them as
    ''' numbers.
    ''' </summary>
    Public Const PEOPLE_COL_BIRTH_YEAR = "BirthYear"
    Public Const PEOPLE_COL_MAR_YEAR = "MarriageYear"
    ''' <summary>
    ''' The Sort columns are carried through insert, update, merge and clone exactly like the year
    ''' columns.
    ''' </summary>
    Public Const PEOPLE_COL_SORT_BIRTH = "SortBirth"
    Public Const PEOPLE_COL_SORT_MARR = "SortMarriage"
    Public Const PEOPLE_COL_SORT_DEATH = "SortDeath"
    Public Const PEOPLE_COL_DEATH_YEAR = "DeathYear"
    Public Const PEOPLE_COL_REMARKS = "Remarks"
    Public Const PEOPLE_COL_UPDATE_DATE = "UpdateDate"
    Public Const PEOPLE_COL_UPDATED_BY = "UpdatedBy"

    ' Stored procedure names
    Public Const PEOPLE_SP_INSERT = "qryPeopleInsert"
    ''' <summary>
    ''' The delete query takes only the PersonID parameter. PersonDelete removes lookup links itself
    ''' before running it.
    ''' </summary>
    Public Const PEOPLE_SP_DELETE = "qryPeopleDeleteByID"
    ''' <summary>
    ''' The update query receives every data column first and the PersonID last, as the record
    ''' identifier.
    ''' </summary>
    Public Const PEOPLE_SP_UPDATE = "qryPeopleUpdate"
    Public Const PEOPLE_SP_GET_ALL = "qryPeopleGetAll"
    Public Const PEOPLE_SP_GET_ALL_SYNC = "qryPeopleGetAllwithSync"
    Public Const PEOPLE_SP_GET_BY_ID = "qryPeopleGetByID"
    ''' <summary>
    ''' Scalar query read by MaxIDGet. MergePeople and ClonePerson add one to its result to pick the
    ''' new person's key.
    ''' </summary>
    Public Const PEOPLE_SP_GET_MAX_ID = "qryPeopleGetMaxID"

    '----- table data definition end ------------

    Public Structure Person
        ' Purpose: This structure defines the fields in the table
        Dim PersonID As String
        ''' <summary>
        ''' Database fields start here. PersonAdd and PersonUpdate send each of them through
        ''' UpdatedBy; the rest of the fields exist only in memory.
        ''' </summary>
        Dim LinkedID As String
        Dim UniqueID As String
        Dim AlternatePersonID As String
        Dim Surname As String
        Dim Given As String
        Dim Prefix As String
        Dim Suffix As String
        Dim MarriedNames As String
        Dim AltSurnames As String
        ''' <summary>
        ''' Years are held as strings. GetBMDString tests only their Length and PersonGet only
        ''' IsNullOrEmpty, so they must be non-Nothing before GetBMDString is called.
        ''' </summary>
        Dim BirthYear As String
        Dim MarriageYear As String
        Dim DeathYear As String
        Dim SortBirth As String
        Dim SortMarriage As String
        Dim SortDeath As String
        Dim Remarks As String
        ''' <summary>
        ''' The only Date field. PersonGet substitutes GetDefDate() when the column is null, and
        ''' PersonClear sets it to the current time.
        ''' </summary>
        Dim UpdateDate As Date
        Dim UpdatedBy As String

        ' Temp fields used by gedcom filter object
        Dim IDIR As Integer
        Dim AFN As String
        Dim RefNo As String
        Dim FSID As String
        Dim Sex As String
        ''' <summary>
        ''' Include is set True by PersonGet for every row it finds, so any person loaded from the
        ''' table starts out selected.
        ''' </summary>
        Dim Include As Boolean
        ''' <summary>
        ''' PersonGet sets IncGiven, IncSurname, IncPrefix, IncSuffix, IncBirth and IncDeath from
        ''' whether the matching text field is non-empty.
        ''' </summary>
        Dim IncGiven As Boolean
        Dim IncSurname As Boolean
        Dim IncPrefix As Boolean
        Dim IncSuffix As Boolean
        Dim IncSex As Boolean
        Dim IncBirth As Boolean
        Dim IncMarriage As Boolean
        Dim IncDeath As Boolean
        Dim IncBuried As Boolean
        Dim IncChris As Boolean
        Dim IncCiteName As Boolean
        Dim IncCiteUnspecified As Boolean
        Dim IncFamily As Boolean
        Dim Role As String
        Dim FamilyPsn As String
        ''' <summary>
        ''' Declared Public explicitly, but in a Structure a plain Dim member is public as well, so
        ''' these two have the same access as the rest.
        ''' </summary>
        Public citename As String 'people citation
        Public citeunspecifiedcomment As String 'people citation
        Dim IncRefNo As Boolean
        Dim IncAFN As Boolean
        Dim TempLinkedID As String
        Dim TempUniqueID As String
        ''' <summary>
        ''' Set False by PersonClear. PersonGet leaves it at the structure default, which is also
        ''' False.
        ''' </summary>
        Dim IsLiving As Boolean
    End Structure

    ''' <summary>
    ''' Resets the caller's own structure in place, since it is passed ByRef. Strings become empty,
    ''' flags False and IDIR zero. UpdateDate becomes the current time rather than GetDefDate().
    ''' Callers use the side effect; no return value is assigned.
    ''' </summary>
    Public Function PersonClear(ByRef aperson As Person)
        ' Purpose: This function initializes structure values
        With aperson
            .PersonID = ""
            .LinkedID = ""
            .UniqueID = ""
            .AlternatePersonID = ""
            .Surname = ""
            .Given = ""
            .Prefix = ""
            .Suffix = ""

            .MarriedNames = ""
            .AltSurnames = ""
            .BirthYear = ""
            .MarriageYear = ""
            .DeathYear = ""
            .SortBirth = ""
            .SortMarriage = ""
            .SortDeath = ""
            .Remarks = ""
            ' UpdateDate becomes the moment of the call, so a cleared record saved without further
            ' edits carries that time.
            .UpdateDate = Now
            .UpdatedBy = ""
            .IDIR = 0 ' Temp
            .AFN = ""
            .RefNo = ""
            .FSID = ""
            .Sex = ""
            .Include = False
            .IncGiven = False
            .IncSurname = False
            .IncPrefix = False
            .IncSuffix = False
            .IncSex = False
            .IncBirth = False
            .IncMarriage = False
            .IncDeath = False
            .IncBuried = False
            .IncChris = False
            .IncCiteName = False
            .IncCiteUnspecified = False
            .IncFamily = False
            .Role = ""
            .FamilyPsn = ""
            .citename = ""
            .citeunspecifiedcomment = ""
            .IncRefNo = False
            .IncAFN = False
            .TempLinkedID = ""
            .TempUniqueID = ""
            .IsLiving = False
        End With
    End Function

    ''' <summary>
    ''' Loads one row by key through the get-by-ID query and fills data fields and filter flags. On
    ''' no match the result has PersonID "-1" and everything else at the structure's defaults, with
    ''' Nothing strings and False flags. Exceptions are rethrown unchanged to the caller.
    ''' </summary>
    Public Function PersonGet(ByVal PersonID As Integer) As Person
        ' Purpose: This function gets a single tblPeople table row
        Dim apar As Collections.ArrayList
        Dim par As OleDbParameter
        Dim ds As DataSet
        Dim tblPeople As Person
        Dim Ex As Exception

        Try
            ' Clear parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' The key is sent as an Integer parameter even though the structure holds it as text.
            apar = New Collections.ArrayList
            ' Add DB field parameters
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PERSONID), CInt(PersonID))
            apar.Add(par)
            ' SPExecute returns an object, which the next step casts to DataSet. The CType throws
            ' if that object is not a DataSet.
            ds = New DataSet
            ' Execute sproc which gets table rows
            ds = CType(gclsDAClooz.SPExecute(PEOPLE_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, apar), DataSet)
            ' Populate object
            tblPeople.PersonID = -1
            ' With no table or no rows the structure keeps PersonID "-1", the integer -1 converted
            ' to text. Callers can test for that value; MergePeople's fill loop finds nothing to
            ' copy from such a record.
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The key is converted without a null check, since a matched row always has
                    ' its key.
                    tblPeople.PersonID = CStr(ds.Tables(0).Rows(0)(PEOPLE_COL_PERSONID))
                    ' IIf evaluates both branches, so the row value is read even when it is
                    ' DBNull. Only the chosen branch reaches CStr, and that branch is "" whenever
                    ' the column is null.
                    tblPeople.UniqueID = CStr(IIf(IsDBNull(ds.Tables(0).Rows(0)(PEOPLE_COL_UNIQUEID)) = True, "", ds.Tables(0).Rows(0)(PEOPLE_COL_UNIQUEID)))
                    tblPeople.LinkedID = CStr(IIf(IsDBNull(ds.Tables(0).Rows(0)(PEOPLE_COL_LINKEDID)) = True, "", ds.Tables(0).Rows(0)(PEOPLE_COL_LINKEDID)))
                    tblPeople.AlternatePersonID = CStr(IIf(IsDBNull(ds.Tables(0).Rows(0)(PEOPLE_COL_ALT_PERSONID)) = True, "", ds.Tables(0).Rows(0)(PEOPLE_COL_ALT_PERSONID)))
                    ' The remaining text columns are read through SetToString rather than the
                    ' inline IIf and IsDBNull pattern used for the ID columns.
                    tblPeople.Surname = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_SURNAME))
                    tblPeople.Given = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_GIVEN))
                    tblPeople.Prefix = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_PREFIX))
                    tblPeople.Suffix = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_SUFFIX))

                    tblPeople.MarriedNames = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_MARRIEDNAMES))
                    tblPeople.AltSurnames = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_ALT_SURNAMES))
                    tblPeople.BirthYear = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_BIRTH_YEAR))
                    tblPeople.MarriageYear = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_MAR_YEAR))
                    tblPeople.DeathYear = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_DEATH_YEAR))
                    tblPeople.SortBirth = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_SORT_BIRTH))
                    tblPeople.SortMarriage = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_SORT_MARR))
                    tblPeople.SortDeath = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_SORT_DEATH))
                    tblPeople.Remarks = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_REMARKS))
                    ' A null UpdateDate becomes GetDefDate(), so the field always holds a usable
                    ' Date after a successful read.
                    tblPeople.UpdateDate = CDate(IIf(IsDBNull(ds.Tables(0).Rows(0)(PEOPLE_COL_UPDATE_DATE)) = True, GetDefDate(), ds.Tables(0).Rows(0)(PEOPLE_COL_UPDATE_DATE)))
                    tblPeople.UpdatedBy = SetToString(ds.Tables(0).Rows(0)(PEOPLE_COL_UPDATED_BY))
                    ' Sex is not a table column, so it starts empty. IncSex is still set True a
                    ' few lines below.
                    tblPeople.Sex = ""
                    tblPeople.Include = True
                    ' The flag is True exactly when the text is non-empty. Given "John" gives
                    ' True, while Given "" gives False.
                    tblPeople.IncGiven = CBool(IIf(String.IsNullOrEmpty(tblPeople.Given), False, True))
                    tblPeople.IncSurname = CBool(IIf(String.IsNullOrEmpty(tblPeople.Surname), False, True))
                    tblPeople.IncPrefix = CBool(IIf(String.IsNullOrEmpty(tblPeople.Prefix), False, True))
                    tblPeople.IncSuffix = CBool(IIf(String.IsNullOrEmpty(tblPeople.Suffix), False, True))
                    tblPeople.IncSex = True
                    tblPeople.IncBirth = CBool(IIf(String.IsNullOrEmpty(tblPeople.BirthYear), False, True))
                    ' Marriage, burial, christening, citation and family flags start False
                    ' whatever the row holds. Only name parts, birth and death switch on from
                    ' content.
                    tblPeople.IncMarriage = False
                    tblPeople.IncDeath = CBool(IIf(String.IsNullOrEmpty(tblPeople.DeathYear), False, True))
                    tblPeople.IncBuried = False
                    tblPeople.IncChris = False
                    tblPeople.IncCiteName = False
                    tblPeople.IncCiteUnspecified = False
                    tblPeople.IncFamily = False
                    tblPeople.Role = ""
                    tblPeople.FamilyPsn = ""
                    tblPeople.citename = ""
                    tblPeople.citeunspecifiedcomment = ""
                End If
            End If
            ' The function's result is assigned only inside the Try, so any failure reaches the
            ' caller as an exception rather than a partial record.
            PersonGet = tblPeople
        Catch Ex
            ' Pass exception to caller
            Throw Ex
        End Try
    End Function

    ''' <summary>
    ''' Strips the title parts that GivenNameAddTitles adds, working on trimmed copies of Prefix,
    ''' Suffix and Given. Example with Prefix "Dr", Suffix "Jr" and Given "Dr John Smith, Jr":
    ''' removing the prefix leaves "John Smith, Jr". Then test is 14 - 2 - 2 = 10, and the result is
    ''' "John Smith".
    ''' </summary>
    Public Function GivenNameSansTitles(ByVal person As Person) As String
        Dim result As String
        Dim test As Integer

        ' Trim is called on all three fields, so each must be set rather than Nothing, as
        ' PersonClear ensures.
        Dim Prefix As String = person.Prefix.Trim
        Dim Suffix As String = person.Suffix.Trim
        Dim Given As String = person.Given.Trim
        result = ""

        ' The prefix is removed only when the trimmed given name starts with it, and the remainder
        ' is trimmed again.
        If Prefix <> String.Empty Then
            If Given.StartsWith(Prefix) Then
                Given = Given.Replace(Prefix, "")
                Given = Given.Trim
            End If
        End If

        If Suffix <> String.Empty Then
            If Given.EndsWith(Suffix) Then
                ' The two extra characters are the ", " that GivenNameAddTitles places before the
                ' suffix.
                test = Given.Length - Suffix.Length - 2 ' 2 extra to account for comma and space
                ' A given name no longer than the suffix plus one character goes negative here. It
                ' is then returned with the suffix still attached: Given "Jr" with Suffix "Jr"
                ' gives 2 - 2 - 2 = -2.
                If test < 0 Then
                    Return Given
                End If
                Given = Given.Substring(0, test)
            End If
        End If

        Return Given
    End Function

    ''' <summary>
    ''' Builds "Prefix Given, Suffix" from the three parts, e.g. ("John", "Dr", "Jr") gives "Dr
    ''' John, Jr". A prefix or suffix that is Nothing, empty or only spaces is left out. Given is
    ''' trimmed, but the prefix and suffix are added as passed.
    ''' </summary>
    Public Function GivenNameAddTitles(ByVal strGiven As String, ByVal strPrefix As String, ByVal strSuffix As String) As String
        Dim result As String

        result = strGiven

        ' A Nothing given name is not trimmed and stays Nothing. With a prefix "Dr" the result is
        ' then "Dr " followed by nothing.
        If Not String.IsNullOrEmpty(result) Then
            result = result.Trim()
        End If

        ' A whitespace-only prefix is skipped, but a non-blank one keeps any spaces it carries.
        If Not String.IsNullOrEmpty(strPrefix) Then
            If strPrefix.Trim <> String.Empty Then
                result = strPrefix & " " & result
            End If
        End If

        ' The suffix is joined with ", ", which is exactly what GivenNameSansTitles subtracts when
        ' it strips the suffix again.
        If Not String.IsNullOrEmpty(strSuffix) Then
            If strSuffix.Trim <> String.Empty Then
                result = result & ", " & strSuffix
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Inserts one row with all data columns, including the caller's PersonID. It runs only while
    ''' the shared connection is open; otherwise it shows a message box and returns 0 without
    ''' throwing. Database errors are rethrown to the caller.
    ''' </summary>
    Public Function PersonAdd(ByVal NewPerson As Person) As Integer
        ' Purpose: This function adds a record to the tblPeople table
        '
        Dim apar As Collections.ArrayList
        Dim par As OleDbParameter

        ' Return value
        Dim ret As Integer

        ' The open-connection check comes before the parameter clear, so a closed connection
        ' leaves the shared command untouched.
        If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            ' The shared command is reused by every method here, so leftover parameters from a
            ' previous call are removed first.
            gclsDAClooz.mcomCommand.Parameters.Clear()
            Try
                apar = New Collections.ArrayList
                ' Add DB field parameters
                par = New OleDbParameter()
                ' PersonID comes first in the insert list, whereas PersonUpdate sends it last.
                ' OleDb matches parameters by position, so each list follows its own query's
                ' order.
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PERSONID), NewPerson.PersonID)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UNIQUEID), NewPerson.UniqueID)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_LINKEDID), NewPerson.LinkedID)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_ALT_PERSONID), NewPerson.AlternatePersonID)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SURNAME), NewPerson.Surname)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_GIVEN), NewPerson.Given)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PREFIX), NewPerson.Prefix)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SUFFIX), NewPerson.Suffix)
                apar.Add(par)
                ' AltSurnames precedes MarriedNames here, the reverse of PersonUpdate. Keep each
                ' order in step with its own query.
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_ALT_SURNAMES), NewPerson.AltSurnames)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_MARRIEDNAMES), NewPerson.MarriedNames)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_BIRTH_YEAR), NewPerson.BirthYear)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_MAR_YEAR), NewPerson.MarriageYear)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_DEATH_YEAR), NewPerson.DeathYear)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_BIRTH), NewPerson.SortBirth)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_MARR), NewPerson.SortMarriage)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_DEATH), NewPerson.SortDeath)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_REMARKS), NewPerson.Remarks)
                apar.Add(par)
                ' UpdateDate is passed as a Date value; callers such as MergePeople set it to
                ' today's date with no time part.
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UPDATE_DATE), NewPerson.UpdateDate)
                apar.Add(par)
                par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UPDATED_BY), NewPerson.UpdatedBy)
                apar.Add(par)
                ' Execute stored procedure
                ret = CInt(gclsDAClooz.SPExecute(PEOPLE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, apar))
            Catch ex As Exception
                Throw ex
            End Try
        Else
            ' On a closed connection ret is never assigned, so the function returns 0.
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

        End If
        ' Only the open-connection path assigns ret from SPExecute.
        Return ret
    End Function

    ''' <summary>
    ''' Deletes one person: first its links through DelectBaseRecords, then the row itself through
    ''' the delete query. An empty ID throws before any database work. A non-numeric ID throws at
    ''' CInt inside the Try and is rethrown.
    ''' </summary>
    Public Function PersonDelete(ByVal PersonID As String) As Integer
        ' Purpose: This function delete a row from the tblPeople Table
        '
        Dim apar As Collections.ArrayList
        Dim par As OleDbParameter
        ' Return value
        Dim ret As Integer
        ' Length is read directly, so a Nothing ID throws a NullReferenceException here rather
        ' than the custom message.
        If PersonID.Length = 0 Then
            Throw New Exception("Project Name: CLOOZ." & vbCrLf &
                                "Module Name: CBLPeople." & vbCrLf &
                                "Description: Stored procedure name is zero length.")
        End If
        Try

            ' If there are no linked documents the links would stay in the lookup table,
            ' so make sure we delete the links from the lookup table
            DelectBaseRecords(MDelete.BaseRecordsEnum.brPeople, CInt(PersonID), CBLDoc.DocTypeEnum.dtNothing)

            ' Clear parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' Links are removed before the row. If the row delete then throws, the lookup links
            ' are already gone.
            apar = New Collections.ArrayList
            'Add DB parameters
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PERSONID), PersonID)
            ' The key is passed as the caller's string, unlike PersonGet, which converts it to
            ' Integer first.
            apar.Add(par)
            ' Execute stored procedure
            ret = CInt(gclsDAClooz.SPExecute(PEOPLE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, apar))
        Catch ex As Exception
            ' An error occurred
            Throw ex
        End Try
        ' ret is the SPExecute result from the delete query alone; the link removal does not
        ' affect it.
        Return ret
    End Function

    ''' <summary>
    ''' Rewrites every data column of the row matching Person.PersonID, then runs UpdateAltSurnames
    ''' for numeric IDs of 0 or more. Any failure is rethrown as a new Exception whose message
    ''' includes the original message.
    ''' </summary>
    Public Function PersonUpdate(ByVal Person As Person) As Integer
        ' Purpose: This function update a row from the tblPeople Table
        '
        Dim apar As Collections.ArrayList
        Dim par As OleDbParameter
        Dim ret As Integer

        ' A failure inside UpdateAltSurnames is caught here as well. The caller then sees a query
        ' error even though the row itself was already updated.
        Try
            ' Clear parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()

            apar = New Collections.ArrayList
            ' Add DB parameters
            par = New OleDbParameter
            ' Data columns come first and the identifier last, matching a query whose WHERE
            ' parameter follows the SET values.
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UNIQUEID), Person.UniqueID)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_LINKEDID), Person.LinkedID)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_ALT_PERSONID), Person.AlternatePersonID)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SURNAME), Person.Surname)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_GIVEN), Person.Given)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PREFIX), Person.Prefix)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SUFFIX), Person.Suffix)
            apar.Add(par)
            ' MarriedNames precedes AltSurnames here, the reverse of PersonAdd's list.
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_MARRIEDNAMES), Person.MarriedNames)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_ALT_SURNAMES), Person.AltSurnames)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_BIRTH_YEAR), Person.BirthYear)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_MAR_YEAR), Person.MarriageYear)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_DEATH_YEAR), Person.DeathYear)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_BIRTH), Person.SortBirth)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_MARR), Person.SortMarriage)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_SORT_DEATH), Person.SortDeath)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_REMARKS), Person.Remarks)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UPDATE_DATE), Person.UpdateDate)
            apar.Add(par)
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_UPDATED_BY), Person.UpdatedBy)
            apar.Add(par)
            'Add record identifier
            par = New OleDbParameter(FieldNameToParamName(CBLPeople.PEOPLE_COL_PERSONID), Person.PersonID)
            ' PersonID is added last because it is the WHERE value, not a column being changed.
            apar.Add(par)
            ' Execute stored procedure
            ret = CInt(gclsDAClooz.SPExecute(PEOPLE_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, apar))

            ' TryParse guards the CDbl below, so a PersonID such as "abc" or "" skips
            ' UpdateAltSurnames instead of throwing.
            Dim parse As Integer
            ' catch the first transaction
            If Integer.TryParse(Person.PersonID, parse) Then
                ' "-1", the PersonGet not-found marker, is skipped, while "0" and every higher key
                ' refresh the alternate surnames.
                If CDbl(Person.PersonID) > -1 Then
                    UpdateAltSurnames(Person.PersonID)
                End If
            End If

        Catch ex As Exception
            ' An error occured throw exception to caller
            Throw New Exception("Project Name: CLOOZ." & vbCrLf &
                                "Module Name: CBLPeople." & vbCrLf &
                                "Description: Could not execute DB query." & vbCrLf &
                                "System: " & ex.Message & ".")
        End Try
        ' ret is the SPExecute result of the update; the UpdateAltSurnames call does not change
        ' it.
        Return ret
    End Function
    ''' <summary>
    ''' Sets only AlternatePersonID for one row, with an inline statement on a new command rather
    ''' than through SPExecute or the shared command. The two ? placeholders are filled in the order
    ''' the parameters are added. A non-numeric personid throws at CInt.
    ''' </summary>
    Public Sub UpdatePersonAltID(ByVal personid As String, ByVal altid As String)
        '
        Dim cmd As OleDbCommand

        ' create command object
        cmd = gclsDAClooz.Connection.CreateCommand

        ' build sql statement
        cmd.CommandText = "UPDATE tblPeople SET [AlternatePersonID] = ? WHERE PersonID = ?"
        ' A Nothing altid is stored as an empty string.
        cmd.Parameters.AddWithValue("AlternatePersonID", If(altid, ""))
        ' This second parameter fills the WHERE placeholder, so it must stay after the
        ' AlternatePersonID value.
        cmd.Parameters.AddWithValue("PersonID", CInt(personid))

        ' Errors from the statement propagate directly, without the custom message wrapping used
        ' elsewhere.
        cmd.ExecuteNonQuery()
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Returns the largest key in the people table, or 0 when the query yields DBNull, as for an
    ''' empty table. A new key chosen as the result plus one is therefore 1 in that case. Failures
    ''' are rethrown with the original message folded in.
    ''' </summary>
    Public Function MaxIDGet() As Integer
        ' Purpose: This function gets a tblPeople tables latest ID
        Dim Value As Object
        ' IIf evaluates both branches, but CInt applies only to the chosen one, so a DBNull value
        ' becomes 0 rather than throwing.
        Dim ret As Integer

        Try
            ' Get max ID
            Value = gclsDAClooz.SPExecute(PEOPLE_SP_GET_MAX_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteScalar, Nothing)
            ' Assign return value
            ret = CInt(IIf(IsDBNull(Value), 0, Value))
            ' Returning from inside the Try means every exit either yields a number or throws.
            Return ret
        Catch ex As Exception
            ' An error occured throw exception to caller
            Throw New Exception("Project Name: CLOOZ." & vbCrLf &
                                "Module Name: CBLPeople." & vbCrLf &
                                "Description: Could not execute DB query." & vbCrLf &
                                "System: " & ex.Message & ".")
        End Try
    End Function

    ''' <summary>
    ''' Joins the non-empty years as "b: ", "m: " and "d: " parts separated by ", ". BirthYear
    ''' "1850", MarriageYear "" and DeathYear "1920" give "b: 1850, d: 1920". All years empty give
    ''' "". Each year must be non-Nothing, because Length is read directly.
    ''' </summary>
    Public Function GetBMDString(ByRef aperson As Person)
        ' first records whether anything has been written yet, so a separator is added only
        ' between parts.
        Dim first As Boolean = False
        Dim sb As New StringBuilder

        ' Birth year
        If aperson.BirthYear.Length > 0 Then
            sb.Append(String.Format("b: {0}", aperson.BirthYear))
            ' Set once a birth part exists, so a following marriage or death part is preceded by
            ' ", ".
            first = True
        End If

        ' Marriage year
        If aperson.MarriageYear.Length > 0 Then
            ' With no birth year the marriage part opens the string without a separator, e.g. "m:
            ' 1875".
            If first Then
                sb.Append(", ")
            End If
            sb.Append(String.Format("m: {0}", aperson.MarriageYear))
            ' Set again so that the death part after a marriage part gets its separator.
            first = True
        End If

        ' Death year
        If aperson.DeathYear.Length > 0 Then
            If first Then
                sb.Append(", ")
            End If
            sb.Append(String.Format("d: {0}", aperson.DeathYear))
        End If

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Finds every row in tblName that links to oldPersonID and, for each one, loads the linked
    ''' record, points it at newPersonID, creates a new link and saves the record. The table name is
    ''' placed directly into the query text, so it must be one of the names handled below. The
    ''' reader is opened before the Try, and a failure on any row stops the loop; links already
    ''' created for earlier rows remain.
    ''' </summary>
    Public Sub CloneTableRows(ByVal tblName As String, ByVal oldPersonID As Integer, ByVal newPersonID As Integer)

        Dim query As String
        Dim field As String
        Dim RecID As Integer
        Dim NewLinkID As Integer
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim cloozCensus As CBLCensus
        Dim link As CBLLink
        Dim syncobj As cDB_Sync
        Dim cloozDoc As CBLDoc
        Dim cloozImage As CBLImage
        Dim bldg As CBLBuilding

        ' Looks like link tables have different names for PersonID field..
        query = String.Format("SELECT [ID], [PersonID] FROM {0} WHERE [PersonID] = {1}", tblName, oldPersonID.ToString)
        field = CBLPeople.PEOPLE_COL_PERSONID
        ' The sync table keys its rows by CloozID, and only rows with CloozRecType 1 are taken
        ' here.
        If tblName = "tblSyncRecLink" Then
            field = "CloozID"
            query = String.Format("SELECT [ID], [CloozID], [CloozRecType] FROM tblSyncRecLink WHERE ([CloozID] = {0}) AND ([CloozRecType] = 1)", oldPersonID)
        End If

        ' define a command on the Connection object c.
        cmd = gclsDAClooz.Connection.CreateCommand()
        ' Set the SQL string.
        cmd.CommandText = query

        ' Define a DataReader object that will read based on the SQL string.
        rdr = cmd.ExecuteReader()
        ' The Finally closes the reader and disposes the command even when a row handler throws.
        Try

        ' instantiate the class references
        cloozCensus = New CBLCensus
        ' One helper object is built per kind of linked record, once per call, and reused for
        ' every row.
        link = New CBLLink
        syncobj = New cDB_Sync
        cloozDoc = New CBLDoc
        cloozImage = New CBLImage
        bldg = New CBLBuilding

        ' When the reader is open, process the rows
        Do While rdr.Read()

            ' RecID is the link row's own key. Each handler loads the full record by it and then
            ' writes a new link for the new person.
            RecID = CInt(rdr("ID")) 'this is the current record's ID
            ' Any table name without a matching Case is read but leaves no changes, and
            ' tblPeopleFileLinkAllCensus has an empty branch.
            Select Case tblName
                ' For plain file links the record's new ID is the table's current maximum plus
                ' one, taken from MCommon.MaxIDGet rather than this class's MaxIDGet.
                Case "tblPeopleFileLink"
                    Dim pers As CBLBuilding.PeopleFileLinkDetails
                    pers = bldg.PFLDetailsGet(CBLDoc.DocTypeEnum.dtBuildingPeople, RecID)
                    pers.ID = MCommon.MaxIDGet("tblPeopleFileLink", "ID") + 1
                    pers.PersonID = newPersonID
                    ' The document-to-people link is created before PFLDetailUpdate saves the
                    ' record under its new ID and PersonID.
                    link.Link(CBLLink.LinkTypeEnum.ltDocumentToPeople, CStr(pers.DocumentID), CStr(pers.PersonID), -1)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    ' PFLDetailUpdate writes the record with the new ID, the new PersonID and a
                    ' date no earlier than 1900.
                    bldg.PFLDetailUpdate(CBLDoc.DocTypeEnum.dtBuildingPeople, pers)

                Case "tblPeopleFileLinkAllCensus"
                    'This code should never happen

                Case "tblPeopleFileLinkDocument"

                    ' dtBirthRecord is the type passed to the lookup. The link and the update then
                    ' use the record's own DocumentTypeID.
                    Dim pers As CBLDoc.PeopleFileLinkDocument = cloozDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtBirthRecord, RecID)
                    pers.PersonID = newPersonID
                    ' NewLinkID is never set by this method itself. It is passed to CensusLink and
                    ' then copied into the record's ID before the update, and it keeps its value
                    ' from row to row.
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    ' The record is saved under the link ID from CensusLink, not under RecID.
                    pers.ID = NewLinkID
                    cloozDoc.DocumentUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUKCensus"

                    Dim pers As CBLCensus.UKCensusDetails
                    ' dtUK1841Census is the type given to the lookup. CensusLink and CensusUpdate
                    ' use the type stored on the record.
                    pers = cloozCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1841Census, RecID)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers.DocumentID, CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)
                Case "tblPeopleFileLinkFRCensus"

                    Dim pers As CBLCensus.FRCensusDetails
                    ' dtFR1891Census is used only for the lookup; the link and update take the
                    ' record's stored type.
                    pers = cloozCensus.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1891Census, RecID)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers.DocumentID, CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)
                Case "tblPeopleFileLinkFORCensus"
                    'no need for Explit casting , this code works fine without specifying the type of CensusDetails
                    'var needs to be declared as proper type
                    'specifying CountryType is necessary because someone could be linked
                    'from the Primary and Secondary FOR forms.
                    Dim censusDetailsFor As CBLCensus.FORCensusDetails
                    censusDetailsFor = cloozCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtGR1819Census, RecID, censusDetailsFor.CountryType)
                    censusDetailsFor.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(censusDetailsFor.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(censusDetailsFor.DocumentID), CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If censusDetailsFor.UpdateDate.Year < 1900 Then censusDetailsFor.UpdateDate = MCommon.GetDefDate()
                    censusDetailsFor.ID = NewLinkID
                    ' The link uses the record's own DocumentTypeID, while the update is always
                    ' issued with dtGR1819Census.
                    cloozCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtGR1819Census, censusDetailsFor)
                Case "tblPeopleFileLinkCANCensus" ' there are no Canadian 1851 son-ins, so ignoring SecondaryCensus variable

                    Dim pers As CBLCensus.CANCensusDetails
                    ' The fetched value is converted to CANCensusDetails before its fields are
                    ' changed.
                    pers = CType(cloozCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1851Census, RecID), CBLCensus.CANCensusDetails)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)

                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)


                Case "tblPeopleFileLinkCANCensus_A"
                    'this code is bit weird that the sql for 1871 census link has tblPeopleFileLikCANSensus_A in it..
                    Dim pers = CType(cloozCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871ManCensus, RecID), CBLCensus.CANCensusDetails_A)
                    ' A stored type of 0 is replaced with the document's type from DocumentGetType
                    ' before linking, so CensusLink never receives 0 from this branch.
                    If pers.DocumentTypeID = 0 Then
                        pers.DocumentTypeID = CInt(cloozDoc.DocumentGetType(pers.DocumentID, MCommon.gclsDAClooz))
                    End If
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)

                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkCensusSubst"

                    Dim pers As CBLCensus.CensusSubstDetails = cloozCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtDirPopulation, RecID)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)

                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus"

                    ' The lookup type is dtUS1790Census. The link and update take the record's
                    ' stored DocumentTypeID unchanged.
                    Dim pers = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1790Census, RecID, 15), CBLCensus.USCensusDetails)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)

                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus_A"

                    Dim pers = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1840Census, RecID, 15), CBLCensus.USCensusDetails)
                    ' IIf evaluates both branches, so DocumentGetType runs for every row here. Its
                    ' result is kept only when the stored type is 0.
                    pers.DocumentTypeID = CInt(IIf(IsDBNull(pers.DocumentTypeID) = True OrElse pers.DocumentTypeID = 0, CInt(cloozDoc.DocumentGetType(pers.DocumentID, MCommon.gclsDAClooz)), pers.DocumentTypeID))
                    ' A stored all-census head-of-household type is narrowed to dtUS1840Census
                    ' before linking and updating.
                    If pers.DocumentTypeID = CInt(CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold) Then
                        pers.DocumentTypeID = CInt(CBLDoc.DocTypeEnum.dtUS1840Census)
                    End If
                    pers.PersonID = newPersonID

                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)


                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus_B"

                    Dim pers As CBLCensus.USCensusDetails = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1850ManCensus, RecID, 15), CBLCensus.USCensusDetails)
                    ' As in the branch above, the document's type is fetched on every row but used
                    ' only when the stored type is 0.
                    pers.DocumentTypeID = CInt(IIf(IsDBNull(pers.DocumentTypeID) = True OrElse pers.DocumentTypeID = 0, CInt(cloozDoc.DocumentGetType(pers.DocumentID, MCommon.gclsDAClooz)), pers.DocumentTypeID))
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)

                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus_C"

                    Dim pers As CBLCensus.USCensusDetails = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1900Census, RecID, 15), CBLCensus.USCensusDetails)
                    pers.DocumentTypeID = CInt(IIf(IsDBNull(pers.DocumentTypeID) = True OrElse pers.DocumentTypeID = 0, CInt(cloozDoc.DocumentGetType(pers.DocumentID, MCommon.gclsDAClooz)), pers.DocumentTypeID))
                    ' A stored all-census every-member type is narrowed to dtUS1900Census before
                    ' linking and updating.
                    If pers.DocumentTypeID = CInt(CBLDoc.DocTypeEnum.dtAllCensusesEveryMember) Then
                        pers.DocumentTypeID = CInt(CBLDoc.DocTypeEnum.dtUS1900Census)
                    End If
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)


                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus_D"

                    ' The lookup uses dtUS1880DDDCensus; the link and update keep the record's own
                    ' type.
                    Dim pers = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1880DDDCensus, RecID, 15), CBLCensus.USCensusDetails)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblPeopleFileLinkUSCensus_E"

                    Dim pers As CBLCensus.USCensusDetails_E = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1885AgCensus, RecID, 15), CBLCensus.USCensusDetails_E)
                    ' For this table the census type always comes from the document itself, and
                    ' the record's stored type is ignored.
                    Dim censustypeid As CBLDoc.DocTypeEnum = cloozDoc.DocumentGetType(pers.DocumentID, MCommon.gclsDAClooz)
                    pers.PersonID = newPersonID
                    cloozCensus.CensusLink(censustypeid, CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(censustypeid, pers)

                Case "tblPeopleFileLinkUSCensus_F"

                    Dim pers As CBLCensus.USCensusDetails_F = CType(cloozCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, RecID, 15), CBLCensus.USCensusDetails_F)
                    pers.PersonID = newPersonID
                    ' Both the link and the update use the fixed dtUS1880ManCensus2 type
                    ' regardless of the record's stored type.
                    cloozCensus.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CStr(pers.DocumentID), CStr(newPersonID), "People", NewLinkID)
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    pers.ID = NewLinkID
                    cloozCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, pers)

                Case "tblPeoplePhotoLink"

                    ' Photo links are loaded as images of type dtPhoto. The new link ID is taken
                    ' as the photo link table's maximum plus one.
                    Dim pers As CBLImage.ImageDetail = cloozImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtPhoto, RecID)
                    pers.PersonID = newPersonID
                    pers.ID = MCommon.MaxIDGet("tblPeoplePhotoLink", "ID") + 1
                    ' The image link is made from the record's PhotoFileID and its stored
                    ' DocumentTypeID.
                    cloozImage.Link(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), CStr(pers.PhotoFileID), CStr(newPersonID))
                    '- Account for bad date that cannot be inserted.
                    If pers.UpdateDate.Year < 1900 Then pers.UpdateDate = MCommon.GetDefDate()
                    cloozImage.ImageDetailUpdate(CType(pers.DocumentTypeID, CBLDoc.DocTypeEnum), pers)

                Case "tblSyncRecLink"

                    ' The sync entry is copied with CloozID changed and added as a new entry
                    ' through atAdd. The entry for the old person stays in place.
                    Dim syncentry As cDB_Sync.SyncLink = syncobj.SyncLinkGetByID(RecID)

                    syncentry.CloozID = newPersonID
                    syncobj.SyncLinkManage(frmMain.enmActionTypes.atAdd, syncentry)

            End Select
        Loop

        Finally
            ' Cleanup
            rdr.Close()
            cmd.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Merges the people in iPersonIDs, read up to the first -1, into a newly inserted person.
    ''' Empty fields on the new person are filled from each source in turn, and every source's links
    ''' are cloned. The result is shown on frmBasePerson, and only an OK result deletes the sources
    ''' and returns True. On any other result the new person and its cloned links remain and the
    ''' function returns False.
    ''' </summary>
    Public Function MergePeople(ByVal iPersonIDs() As Integer) As Boolean

        Dim tblNames() As String = {"tblPeopleFileLink", "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
                                   "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", _
                                   "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                   "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", _
                                   "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", "tblPeopleFileLinkUSCensus_F", _
                                   "tblPeoplePhotoLink"}

        ' The new key is taken before the insert as the current maximum plus one, so an empty
        ' table gives 1.
        Dim newPersonID As Integer = MaxIDGet() + 1
        ' Stays False unless the review form returns OK.
        Dim dogMergePeople As Boolean = False

        ' Fields not assigned below keep the structure's defaults, Nothing for strings and False
        ' for flags, when it is inserted.
        Dim cloozPerson As Person
        Dim sourcePerson As Person

        Dim pingID As Integer
        Dim tblName As String
        Dim dtNow As Date
        Dim ctr As Integer = 0 'This is the record counter

        Dim Pfl As DocumentLinksCollection = Nothing
        Dim ImageLinks As PhotoLinkCollection = Nothing

        Dim needToUpdate As Boolean

        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = gclsDAClooz.Connection

        ' The key is stored as text, matching the structure's string PersonID.
        cloozPerson.PersonID = newPersonID.ToString ' Person ID
        dtNow = Now()
        ' Only the date part of the current time is stored, e.g. a merge at 14:30 records midnight
        ' of that day.
        cloozPerson.UpdateDate = dtNow.Date
        cloozPerson.UpdatedBy = MCommon.gstrUserName

        ' Clear the record's other info
        cloozPerson.Surname = ""
        cloozPerson.Given = ""
        cloozPerson.Prefix = ""
        cloozPerson.Suffix = ""
        cloozPerson.UniqueID = ""
        ' The new row starts with every name, year and remark empty, so the first source with a
        ' value in a field supplies it.
        cloozPerson.IDIR = 0
        cloozPerson.AlternatePersonID = ""
        cloozPerson.AltSurnames = ""
        cloozPerson.MarriedNames = ""
        cloozPerson.LinkedID = ""
        cloozPerson.BirthYear = ""
        cloozPerson.MarriageYear = ""
        cloozPerson.DeathYear = ""
        cloozPerson.SortBirth = ""
        cloozPerson.SortMarriage = ""
        cloozPerson.SortDeath = ""
        cloozPerson.Remarks = ""

        ' Insert into the table.
        PersonAdd(cloozPerson)

        ' Published through the global as soon as the row exists, before any links are cloned.
        gintLastAddedRecordId = newPersonID

        ' Order matters here because the first source with a non-empty value wins. With person A
        ' (Surname "Smith", BirthYear "") followed by B (Surname "Smyth", BirthYear "1850"), the
        ' merge gives Surname "Smith" and BirthYear "1850".
        For Each pingID In iPersonIDs

            ' -1 ends the list, so later entries are ignored, both here and in the delete loop
            ' below.
            If pingID = -1 Then
                Exit For
            End If

            ' An ID with no row gives a record whose strings are Nothing. In VB, Nothing compares
            ' equal to String.Empty, so such a source fills nothing.
            sourcePerson = PersonGet(pingID)

            ' Reset for each source, so PersonUpdate runs only for sources that actually fill a
            ' field.
            needToUpdate = False

            ' AltSurnames, UniqueID and LinkedID are not among the copied fields, so the merged
            ' person keeps them empty.
            If cloozPerson.AlternatePersonID = String.Empty And Not sourcePerson.AlternatePersonID = String.Empty Then
                cloozPerson.AlternatePersonID = sourcePerson.AlternatePersonID
                needToUpdate = True
            End If

            If cloozPerson.Surname = String.Empty And Not sourcePerson.Surname = String.Empty Then
                cloozPerson.Surname = sourcePerson.Surname
                needToUpdate = True
            End If

            If cloozPerson.Given = String.Empty And Not sourcePerson.Given = String.Empty Then
                cloozPerson.Given = sourcePerson.Given
                needToUpdate = True
            End If

            If cloozPerson.Prefix = String.Empty And Not sourcePerson.Prefix = String.Empty Then
                cloozPerson.Prefix = sourcePerson.Prefix
                needToUpdate = True
            End If

            If cloozPerson.Suffix = String.Empty And Not sourcePerson.Suffix = String.Empty Then
                cloozPerson.Suffix = sourcePerson.Suffix
                needToUpdate = True
            End If

            If cloozPerson.MarriedNames = String.Empty And Not sourcePerson.MarriedNames = String.Empty Then
                cloozPerson.MarriedNames = sourcePerson.MarriedNames
                needToUpdate = True
            End If

            If cloozPerson.BirthYear = String.Empty And Not sourcePerson.BirthYear = String.Empty Then
                cloozPerson.BirthYear = sourcePerson.BirthYear
                needToUpdate = True
            End If

            If cloozPerson.MarriageYear = String.Empty And Not sourcePerson.MarriageYear = String.Empty Then
                cloozPerson.MarriageYear = sourcePerson.MarriageYear
                needToUpdate = True
            End If

            If cloozPerson.DeathYear = String.Empty And Not sourcePerson.DeathYear = String.Empty Then
                cloozPerson.DeathYear = sourcePerson.DeathYear
                needToUpdate = True
            End If

            If cloozPerson.SortBirth = String.Empty And Not sourcePerson.SortBirth = String.Empty Then
                cloozPerson.SortBirth = sourcePerson.SortBirth
                needToUpdate = True
            End If

            If cloozPerson.SortMarriage = String.Empty And Not sourcePerson.SortMarriage = String.Empty Then
                cloozPerson.SortMarriage = sourcePerson.SortMarriage
                needToUpdate = True
            End If

            If cloozPerson.SortDeath = String.Empty And Not sourcePerson.SortDeath = String.Empty Then
                cloozPerson.SortDeath = sourcePerson.SortDeath
                needToUpdate = True
            End If

            If cloozPerson.Remarks = String.Empty And Not sourcePerson.Remarks = String.Empty Then
                cloozPerson.Remarks = sourcePerson.Remarks
                needToUpdate = True
            End If

            ' PersonUpdate also refreshes the alternate surnames for this non-negative key after
            ' each fill.
            If needToUpdate Then
                PersonUpdate(cloozPerson)
            End If

            ' Every listed link table is cloned for this source before the next source is read.
            For Each tblName In tblNames
                CloneTableRows(tblName, pingID, newPersonID)
            Next

            ' Sync links are cloned apart from the list, because CloneTableRows queries that table
            ' by CloozID instead of PersonID.
            CloneTableRows("tblSyncRecLink", pingID, newPersonID)

        Next

        'Now we have a new person record 
        ' if you don't like it, cancel and delete it at that point
        Dim baseForm As New frmBasePerson
        Dim aPersonClass As New CBLPeople

        ' Pfl and ImageLinks are passed as Nothing, and the form works on the merged record in
        ' bpMerge mode.
        baseForm.PersonManage(frmMain.enmActionTypes.atUpdate, cloozPerson, frmBasePerson.BasePersonProcessingEnum.bpMerge, Pfl, ImageLinks)

        ' Only an OK result removes the sources and reports success.
        If baseForm.DialogResult = DialogResult.OK Then

            'Looks good
            ' Original person(s) can now be deleted
            For Each pingID In iPersonIDs
                ' Every ID above -1 before the -1 end marker is deleted, and only after the review
                ' form closes with OK.
                If pingID = -1 Then Exit For
                ' IDs below -1 are skipped rather than deleted.
                If pingID > -1 Then
                    PersonDelete(CStr(pingID))
                End If
            Next

            ' Set only after every listed source has been deleted without an exception.
            dogMergePeople = True
        End If

        ' The function returns True only when the review form closed with OK.
        MergePeople = dogMergePeople
    End Function

    ''' <summary>
    ''' Makes a new person from OldPersonID: it copies names, married names, years, sort values and
    ''' remarks, then clones all of that person's links. The result is shown on frmBasePerson in
    ''' bpSplit mode. The source is never deleted. The function returns True only for an OK result;
    ''' otherwise the new row and its links remain.
    ''' </summary>
    Public Function ClonePerson(ByVal OldPersonID As Integer) As Boolean

        Dim tblNames() As String = {"tblPeopleFileLink", "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
                                   "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", _
                                   "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                   "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", _
                                   "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", "tblPeopleFileLinkUSCensus_F", _
                                   "tblPeoplePhotoLink"}

        ' The new key is the current maximum plus one, read before the insert, just as in
        ' MergePeople.
        Dim newPersonID As Integer = MaxIDGet() + 1
        ' Stays False unless the review form returns OK.
        Dim dogMergePeople As Boolean = False

        Dim cloozPerson As Person
        Dim sourcePerson As Person

        Dim tblName As String
        Dim dtNow As Date

        Dim Pfl As DocumentLinksCollection = Nothing
        Dim ImageLinks As PhotoLinkCollection = Nothing

        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.Connection = gclsDAClooz.Connection

        ' An unknown ID gives the not-found record, whose Nothing strings are copied into the new
        ' row.
        sourcePerson = PersonGet(OldPersonID)

        ' The new key is stored as text, matching the structure's string PersonID.
        cloozPerson.PersonID = newPersonID.ToString ' Person ID
        dtNow = Now()
        ' Only the date part of the current time is stored, as in MergePeople.
        cloozPerson.UpdateDate = dtNow.Date
        cloozPerson.UpdatedBy = MCommon.gstrUserName

        ' Copy the record's names and years, clear its other info
        cloozPerson.Surname = sourcePerson.Surname
        cloozPerson.Given = sourcePerson.Given
        cloozPerson.Prefix = sourcePerson.Prefix
        cloozPerson.Suffix = sourcePerson.Suffix
        ' UniqueID, AlternatePersonID, AltSurnames and LinkedID start empty on the copy instead of
        ' being taken from the source.
        cloozPerson.UniqueID = ""
        cloozPerson.IDIR = 0
        cloozPerson.AlternatePersonID = ""
        cloozPerson.AltSurnames = ""
        cloozPerson.MarriedNames = sourcePerson.MarriedNames
        cloozPerson.LinkedID = ""
        cloozPerson.BirthYear = sourcePerson.BirthYear
        cloozPerson.MarriageYear = sourcePerson.MarriageYear
        cloozPerson.DeathYear = sourcePerson.DeathYear
        cloozPerson.SortBirth = sourcePerson.SortBirth
        cloozPerson.SortMarriage = sourcePerson.SortMarriage
        cloozPerson.SortDeath = sourcePerson.SortDeath
        cloozPerson.Remarks = sourcePerson.Remarks

        ' Insert into the table.
        PersonAdd(cloozPerson)

        ' Published through the global immediately after the insert, before links are cloned.
        gintLastAddedRecordId = newPersonID


        ' The single source's links in every listed table are repointed onto copies for the new
        ' person.
        For Each tblName In tblNames
            CloneTableRows(tblName, OldPersonID, newPersonID)
        Next

        ' Sync entries are cloned separately, since that table is queried by CloozID.
        CloneTableRows("tblSyncRecLink", OldPersonID, newPersonID)

        'Now we have a new person record 
        ' if you don't like it, cancel and delete it at that point
        Dim baseForm As New frmBasePerson
        Dim aPersonClass As New CBLPeople

        ' bpSplit tells the form this is a split-off copy, not a merge. The link collections are
        ' passed as Nothing.
        baseForm.PersonManage(frmMain.enmActionTypes.atUpdate, cloozPerson, frmBasePerson.BasePersonProcessingEnum.bpSplit, Pfl, ImageLinks)

        ' Only an OK result counts as success. The source person stays in every case.
        If baseForm.DialogResult = DialogResult.OK Then

            dogMergePeople = True
        End If

        ' The function returns True only when the review form closed with OK.
        ClonePerson = dogMergePeople
    End Function
End Class
