' Reads people, repositories and sources out of the GEDCOM data held in dsDataSet and maps each
' row into CBLPeople.Person, CBLDoc.Repository or CBLDoc.Source structures. It also imports the
' people the user checked in a grid into the application's people table. People come from the
' first table of the dataset, and repositories and sources come from the tables named "tblRepos"
' and "tblSource". ImportPeople first registers or refreshes the file in the sync store. It then
' matches each row to an existing sync link by its GEDCOM UniqueID, adding a new person or
' updating the linked one after a conflict dialog, and reports progress through the PeopleStart,
' PeopleRowConverted and PeopleEnd events. GetSourceBySrcID calls GetRepositoryByID to fill in the
' repository name.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Data
Imports Clooz.CBLCommon
Imports Janus.Windows.GridEX
Imports System.Xml
Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

#Region "IExtDataAccess Implementation"

#Region "Person functions"

    ''' <summary>
    ''' Get details for a single person.
    ''' </summary>
    ''' <param name="UniqueID">Unique ID of the person to be obtained. In this context, this is the Gedcom ID.</param>
    ''' <returns>A Person data structure containing the requested person's details or a person with the value
    ''' in the UniqueID field set to -1 if the operation failed.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetPersonByUniqueID(ByVal UniqueID As String) As CBLPeople.Person _
    Implements IExtDataAccess.GetPersonByUniqueID
        'Declarations
        Dim PersonFound() As DataRow
        Dim PersonRow As DataRow
        Dim person As CBLPeople.Person
        Dim marriages As String
        Dim orig_marriages() As String
        Dim marriage As String
        Dim strLinkedID As String

        ' Person is a structure, so its fields start at their defaults. An empty UniqueID is the
        ' "not found" result, which callers can tell apart from the "-1" error result set in the
        ' Catch block.
        person.UniqueID = ""
        ' MarriageYear can hold several dates joined by " | ". Splitting on the spaced separator
        ' keeps the date text intact, and a bare "|" element is dropped in the loop below.
        Dim delimiters(0) As String
        delimiters(0) = " | "

        Try
            If Not dsDataSet Is Nothing Then
                If dsDataSet.Tables.Count > 0 Then
                    If UniqueID.StartsWith("I") Or UniqueID.StartsWith("P") Then
                        strLinkedID = UniqueID.Replace("I", "")
                        strLinkedID = strLinkedID.Replace("P", "")
                        ' The remainder is placed in the filter without quotes, so LinkedID is
                        ' compared as a number. Text that is not numeric makes Select throw, and
                        ' the Catch block then handles it.
                        PersonFound = dsDataSet.Tables(0).Select("LinkedID = " & strLinkedID)
                    Else
                        ' Any other ID is compared as a quoted text literal against the UniqueID
                        ' column.
                        PersonFound = dsDataSet.Tables(0).Select(String.Format("UniqueID = '{0}'", UniqueID))
                    End If
                    ' Only the first matching row is used. With no match, the person is returned
                    ' with an empty UniqueID.
                    If PersonFound.Length > 0 Then
                        PersonRow = PersonFound(0)
                        person.UniqueID = CType(PersonRow("UniqueID"), String)
                        ' LinkedID goes through ToString so a numeric column value becomes text.
                        ' The other columns use CType, which throws on DBNull and sends control to
                        ' the Catch block.
                        person.LinkedID = PersonRow("LinkedID").ToString
                        person.Given = CType(PersonRow("Given"), String)
                        person.Surname = CType(PersonRow("Surname"), String)
                        person.Prefix = CType(PersonRow("Prefix"), String)
                        person.Suffix = CType(PersonRow("Suffix"), String)
                        person.BirthYear = ConvertDate(CType(PersonRow("BirthYear"), String))
                        person.DeathYear = ConvertDate(CType(PersonRow("DeathYear"), String))
                        person.Sex = CType(PersonRow("Sex"), String)
                        person.AFN = CType(PersonRow("AFN"), String)
                        person.RefNo = CType(PersonRow("RefNo"), String)
                        person.FSID = CType(PersonRow("FSID"), String)

                        ' Each marriage date is converted on its own and the results are rejoined
                        ' with the same separator. For example, "A | B" becomes ConvertDate("A") &
                        ' " | " & ConvertDate("B").
                        marriages = CType(PersonRow("MarriageYear"), String)
                        orig_marriages = marriages.Split(delimiters, StringSplitOptions.None)
                        marriages = String.Empty
                        For Each marriage In orig_marriages
                            If marriage = "|" Then
                                Continue For
                            Else
                                ' The first converted date starts the string, so the result never
                                ' begins with a separator.
                                If marriages = String.Empty Then
                                    marriages = ConvertDate(marriage)
                                Else
                                    marriages &= " | " & ConvertDate(marriage)
                                End If
                            End If
                        Next
                        person.MarriageYear = marriages

                        ' MarriedNames is assigned without a cast and relies on implicit
                        ' conversion. Only this lookup fills MarriedNames; GetPersonByLinkedID
                        ' leaves it unset.
                        person.MarriedNames = PersonRow("MarriedNames")
                    End If
                End If
            End If
        Catch ex As Exception
            ' The failure is shown to the user and marked by UniqueID "-1". Any fields copied
            ' before the exception stay filled in the returned structure.
            MessageBox.Show("Error obtaining person's Gedcom data by unique ID" & vbNewLine & ex.Message, "GEDCOM Data Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            person.UniqueID = CType(-1, String)
        End Try

        Return person
    End Function

    ''' <summary>
    ''' Get details for a single person.
    ''' </summary>
    ''' <param name="LinkedID">Linked ID of the person to be obtained. In this context, this is the Gedcom ID.</param>
    ''' <returns>A Person data structure containing the requested person's details or a person with the value
    ''' in the UniqueID field set to -1 if the operation failed.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetPersonByLinkedID(ByVal LinkedID As String) As CBLPeople.Person _
    Implements IExtDataAccess.GetPersonByLinkedID
        'Declarations
        Dim intLinkedID As Integer
        Dim strLinkedID As String
        Dim PersonFound() As DataRow
        Dim PersonRow As DataRow
        Dim person As CBLPeople.Person

        ' This uses the same convention as GetPersonByUniqueID: an empty UniqueID means not found
        ' and "-1" means an error.
        person.UniqueID = ""
        Try

            ' The ID must parse as an integer, or an empty person is returned without touching the
            ' dataset. Re-formatting the parsed value puts a plain integer into the filter, so "
            ' 007" becomes "7".
            If Integer.TryParse(LinkedID, intLinkedID) Then
                strLinkedID = intLinkedID.ToString
            Else
                Return person
            End If

            If Not dsDataSet Is Nothing Then
                If dsDataSet.Tables.Count > 0 Then
                    PersonFound = dsDataSet.Tables(0).Select("LinkedID = " & strLinkedID)
                    If PersonFound.Length > 0 Then
                        PersonRow = PersonFound(0)
                        person.UniqueID = CType(PersonRow("UniqueID"), String)
                        person.LinkedID = PersonRow("LinkedID").ToString
                        person.Given = CType(PersonRow("Given"), String)
                        person.Surname = CType(PersonRow("Surname"), String)
                        person.Prefix = CType(PersonRow("Prefix"), String)
                        person.Suffix = CType(PersonRow("Suffix"), String)
                        person.BirthYear = ConvertDate(CType(PersonRow("BirthYear"), String))
                        ' Here MarriageYear is converted as one string and is not split on " | ",
                        ' unlike in the UniqueID lookup.
                        person.MarriageYear = ConvertDate(CType(PersonRow("MarriageYear"), String))
                        person.DeathYear = ConvertDate(CType(PersonRow("DeathYear"), String))
                        person.Sex = CType(PersonRow("Sex"), String)
                        person.AFN = CType(PersonRow("AFN"), String)
                        person.RefNo = CType(PersonRow("RefNo"), String)
                        person.FSID = CType(PersonRow("FSID"), String)
                    End If
                End If
            End If
        Catch ex As Exception
            ' As in the UniqueID lookup, the error is shown in a message box and the result is
            ' marked with UniqueID "-1".
            MessageBox.Show("Error obtaining person's Gedcom data." & vbNewLine & ex.Message, "GEDCOM Data Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            person.UniqueID = CType(-1, String)
        End Try

        Return person
    End Function

    ''' <summary>
    ''' Function must be implemented but unused for gedcom.
    ''' </summary>
    ''' <param name="LinkedID2">N/A</param>
    ''' <returns>Person data structure that is empty</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetPersonByLinkedID2(ByVal LinkedID2 As String) As CBLPeople.Person _
    Implements IExtDataAccess.GetPersonByLinkedID2
        ' The empty UniqueID makes callers treat this lookup as "not found" for GEDCOM data. The
        ' LinkedID3 and LinkedID4 versions below do the same.
        Dim person As CBLPeople.Person
        person.UniqueID = ""
        Return person
    End Function

    ''' <summary>
    ''' Function must be implemented but unused for gedcom.
    ''' </summary>
    ''' <param name="LinkedID3">N/A</param>
    ''' <returns>Person data structure that is empty</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetPersonByLinkedID3(ByVal LinkedID3 As String) As CBLPeople.Person _
    Implements IExtDataAccess.GetPersonByLinkedID3
        Dim person As CBLPeople.Person
        person.UniqueID = ""
        Return person
    End Function

    ''' <summary>
    ''' Function must be implemented but unused for gedcom.
    ''' </summary>
    ''' <param name="LinkedID4">N/A</param>
    ''' <returns>Person data structure that is empty</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetPersonByLinkedID4(ByVal LinkedID4 As String) As CBLPeople.Person _
    Implements IExtDataAccess.GetPersonByLinkedID4
        Dim person As CBLPeople.Person
        person.UniqueID = ""
        Return person
    End Function

#End Region

#Region "Repository Functions"

    ''' <summary>
    ''' Get details for a single repository.
    ''' </summary>
    ''' <param name="IDAR">ID of the repository to be obtained. In this context, this is the row number in the GEDCOM file.</param>
    ''' <returns>A Repository data structure containing the requested repository's details or a repository with the value
    ''' in the IDAR field set to 0 if the operation failed.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetRepositoryByID(ByVal IDAR As Integer) As CBLDoc.Repository _
    Implements IExtDataAccess.GetRepositoryByID
        'Declarations
        Dim objCBLDoc As New CBLDoc
        Dim foundRows() As DataRow
        Dim LooseReposRow As DataRow
        Dim repository As CBLDoc.Repository
        ' Assigning Nothing resets every field of the structure. IDAR 0 then marks a failed or
        ' empty lookup.
        repository = Nothing
        repository.IDAR = 0

        ' IDs below 1 are rejected before the dataset is read.
        If IDAR < 1 Then Return repository
        Try
            If Not dsDataSet Is Nothing Then
                ' The table is found by its name, "tblRepos". The count check only requires that
                ' the dataset holds at least four tables.
                If dsDataSet.Tables.Count > 3 Then

                    ' IDAR is an Integer, so it goes into the filter unquoted and is compared as a
                    ' number.
                    foundRows = dsDataSet.Tables("tblRepos").Select("IDAR = " & IDAR)

                    ' The first matching row supplies every field of the returned repository.
                    LooseReposRow = foundRows(0)
                    repository.IDAR = CType(LooseReposRow("IDAR"), Integer)
                    repository.AddrName = CType(LooseReposRow("AddrName"), String)
                    repository.Address1 = CType(LooseReposRow("Address1"), String)
                    repository.Address2 = CType(LooseReposRow("Address2"), String)
                    repository.City = CType(LooseReposRow("City"), String)
                    repository.State = CType(LooseReposRow("State"), String)
                    repository.ZipCode = CType(LooseReposRow("ZipCode"), String)
                    repository.Country = CType(LooseReposRow("Country"), String)
                    repository.Phone1 = CType(LooseReposRow("Phone1"), String)
                    repository.Phone2 = CType(LooseReposRow("Phone2"), String)
                    repository.Email = CType(LooseReposRow("Email"), String)
                    repository.HomePage = CType(LooseReposRow("HomePage"), String)
                    ' GEDCOM repositories carry no notes, so AddrNotes is always empty.
                    repository.AddrNotes = ""

                    ' The structure is returned explicitly only on this success path.
                    Return repository
                End If
            End If

        Catch ex As Exception
            ' Errors go to the log with level "2" and are not shown to the user, unlike the person
            ' lookups above.
            MCommon.OutputToLog(String.Format("Error getting repository ({0}) from GEDCOM.", IDAR), ex.Message, MCommon.eTypeLogMessage.Error, "2")
        End Try
    End Function

    ''' <summary>
    ''' Get details for a single repository.
    ''' </summary>
    ''' <param name="aName">Name of the repository's address to be obtained.</param>
    ''' <returns>A Repository data structure containing the requested repository's details or a repository with the value
    ''' in the IDAR field set to 0 if the operation failed.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetRepositoryByName(ByRef aName As String) As CBLDoc.Repository
        'Declarations
        Dim objCBLDoc As New CBLDoc
        Dim foundRows() As DataRow
        Dim LooseSourceRow As DataRow
        Dim repository As CBLDoc.Repository
        Dim filter As String
        Dim sort As String
        repository = Nothing
        ' The filter is built before the empty check below, so If(aName, String.Empty) keeps
        ' Replace from running on Nothing. Apostrophes are doubled for the filter literal, so
        ' "O'Brien Library" becomes 'O''Brien Library'.
        filter = String.Format("AddrName = '{0}'", If(aName, String.Empty).Replace("'", "''"))
        ' Sorting by IDAR means the lowest IDAR wins when several repositories share a name.
        sort = "IDAR"
        repository.IDAR = 0

        ' A name that is Nothing or empty returns the default repository with IDAR 0.
        If String.IsNullOrEmpty(aName) Then Return repository
        Try
            If Not dsDataSet Is Nothing Then
                If dsDataSet.Tables.Count > 3 Then
                    foundRows = dsDataSet.Tables("tblRepos").Select(filter, sort)
                    ' This version checks the match count before reading, so an unknown name gives
                    ' IDAR 0 and does not raise an exception.
                    If foundRows.Length > 0 Then
                        LooseSourceRow = foundRows(0)
                        repository.IDAR = CType(LooseSourceRow("IDAR"), Integer)
                        repository.AddrName = CType(LooseSourceRow("AddrName"), String)
                        repository.Address1 = CType(LooseSourceRow("Address1"), String)
                        repository.Address2 = CType(LooseSourceRow("Address2"), String)
                        repository.City = CType(LooseSourceRow("City"), String)
                        repository.State = CType(LooseSourceRow("State"), String)
                        repository.ZipCode = CType(LooseSourceRow("ZipCode"), String)
                        repository.Country = CType(LooseSourceRow("Country"), String)
                        repository.Phone1 = CType(LooseSourceRow("Phone1"), String)
                        repository.Phone2 = CType(LooseSourceRow("Phone2"), String)
                        repository.Email = CType(LooseSourceRow("Email"), String)
                        repository.HomePage = CType(LooseSourceRow("HomePage"), String)
                        repository.AddrNotes = ""
                        Return repository
                    End If
                End If
            End If

        Catch ex As Exception
            ' The failure is logged with the name that was searched, the same way the ID lookup
            ' logs its ID.
            MCommon.OutputToLog(String.Format("Error getting repository ({0}) from GEDCOM.", aName), ex.Message, MCommon.eTypeLogMessage.Error, "2")
        End Try
    End Function

#End Region

#Region "Import Process"

    ''' <summary>
    ''' Perform an import of data on selected people.
    ''' </summary>
    ''' <param name="checkedRows">The records selected by the user for import.</param>
    ''' <param name="attached"></param>
    ''' <remarks></remarks>
    Public Overridable Sub ImportPeople(ByRef checkedRows() As GridEXRow, ByVal attached As Boolean) _
    Implements IExtDataAccess.ImportPeople


        Dim objCBLPeople As New CBLPeople
        Dim objCDB_Sync As New cDB_Sync
        Dim currentRow As GridEXRow
        Dim sourceRow As DataRow
        Dim count As Integer = 0
        ' Once the user ticks the dialog's "all" checkbox, later conflicts skip the dialog.
        Dim skipAll As Boolean = False
        Dim utSyncRecType As cDB_Sync.eSyncRecType
        Dim utSyncFileID As Integer
        Dim utSyncFile As cDB_Sync.SyncFile
        Dim tempSyncID As String
        Dim utPerson As CBLPeople.Person
        Dim utSyncLink As cDB_Sync.SyncLink
        Dim curPerson As CBLPeople.Person
        Dim confPerson As frmTransferConflict
        ' transfer keeps its value from one row to the next. After skipAll is set, the last dialog
        ' answer applies to every remaining conflict.
        Dim transfer As Boolean = False

        ' The number of checked rows is passed with the start event so the caller can size its
        ' progress display.
        RaiseEvent PeopleStart("Importing people from GEDCOM...", checkedRows.Length)

        ' The sync helper is pointed at this file and at this data access object before any sync
        ' lookups run.
        objCDB_Sync.CurrentExternalDBPath = strFilePath
        objCDB_Sync.ExternalDBAccess = Me
        utSyncFile = objCDB_Sync.SyncFileGet(strFilePath)
        ' A FileID of -1 means the file is not registered yet. It is added and then read back to
        ' get the FileID the store assigned. A file already registered only has its UpdateDate
        ' refreshed.
        If utSyncFile.FileID = -1 Then
            utSyncFile.SyncFileType = mExtFileType
            utSyncFile.SyncFilePath = strFilePath
            utSyncFile.UpdateDate = Now.Date
            utSyncFile.UpdatedBy = MCommon.gstrUserName
            objCDB_Sync.SyncFileManage(frmMain.enmActionTypes.atAdd, utSyncFile)
            utSyncFile = objCDB_Sync.SyncFileGet(strFilePath)
        Else
            utSyncFile.UpdateDate = Now.Date
            objCDB_Sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, utSyncFile)
        End If
        ' The file ID and the record type stay fixed for every row in the loop.
        utSyncFileID = utSyncFile.FileID
        utSyncRecType = cDB_Sync.eSyncRecType.Person

        For Each currentRow In checkedRows
            ' The grid row's bound item is unwrapped to the underlying DataRow of the GEDCOM
            ' people data.
            sourceRow = CType(currentRow.DataRow.Row, DataRow)
            Try
                ' Links are looked up by the GEDCOM UniqueID within this file and record type. An
                ' ID of -1 on the returned link means no link exists, as tested further down.
                utSyncLink = objCDB_Sync.SyncLinkGetByUniqueID(utSyncFileID, utSyncRecType, CType(sourceRow("UniqueID"), String))
                ' The stored SyncID is kept before it is overwritten, so the conflict dialog can
                ' show the existing person's previous linked ID.
                tempSyncID = utSyncLink.SyncID
                utSyncLink.SyncID = CType(sourceRow("LinkedID"), String)
                utSyncLink.SyncUniqueID = CType(sourceRow("UniqueID"), String)
                utSyncLink.SyncID2 = CType(sourceRow("RefNo"), String)
                utSyncLink.SyncID3 = CType(sourceRow("AFN"), String)
                utSyncLink.SyncID4 = CType(sourceRow("FSID"), String)
                utSyncLink.SyncFileID = utSyncFileID
                utSyncLink.CloozRecType = utSyncRecType
                utSyncLink.UpdateDate = Now.Date
                utSyncLink.UpdatedBy = MCommon.gstrUserName

                ' The new PersonID is one more than the current maximum in tblPeople, so a maximum
                ' of 57 gives "58". It is used only when adding; an update swaps in the linked
                ' CloozID.
                utPerson.PersonID = CType((MCommon.MaxIDGet("tblPeople", "PersonID") + 1), String)
                ' The GEDCOM identifiers are kept on the sync link, so the person record leaves
                ' UniqueID and LinkedID blank.
                utPerson.UniqueID = ""
                utPerson.LinkedID = ""
                utPerson.AlternatePersonID = ""
                utPerson.Surname = CType(sourceRow("Surname"), String)

                ' The given name is read from the "GivenT" column, while the conflict dialog shows
                ' the "Given" column.
                utPerson.Given = CType(sourceRow("GivenT"), String)
                utPerson.Prefix = CType(sourceRow("Prefix"), String)
                utPerson.Suffix = CType(sourceRow("Suffix"), String)
                utPerson.MarriedNames = CType(sourceRow("MarriedNames"), String)
                utPerson.AltSurnames = ""


                utPerson.BirthYear = ConvertDate(CType(sourceRow("BirthYear"), String))
                utPerson.DeathYear = ConvertDate(CType(sourceRow("DeathYear"), String))
                utPerson.MarriageYear = ConvertDate(CType(sourceRow("MarriageYear"), String))
                ' Values longer than 255 characters are cut with Substring(0, 254), so a
                ' 300-character value keeps its first 254 characters.
                If utPerson.MarriageYear.Length > 255 Then
                    utPerson.MarriageYear = utPerson.MarriageYear.Substring(0, 254)
                End If

                ' Sort keys are derived from the converted date text, so they follow what
                ' ConvertDate produced.
                utPerson.SortBirth = getSortDate(utPerson.BirthYear)
                utPerson.SortDeath = getSortDate(utPerson.DeathYear)
                utPerson.SortMarriage = getSortDate(utPerson.MarriageYear)

                utPerson.UpdateDate = Now.Date
                utPerson.UpdatedBy = MCommon.gstrUserName

                utPerson.AFN = CType(sourceRow("AFN"), String)
                utPerson.RefNo = CType(sourceRow("RefNo"), String)
                utPerson.FSID = CType(sourceRow("FSID"), String)

                'Decide what field to use to determine linkage
                If AdvancedImport = 1 And Not String.IsNullOrEmpty(utPerson.RefNo) Then
                    ' Mode 1 copies RefNo and mode 2 copies AFN into AlternatePersonID, but only
                    ' when that value is not empty. Any other mode leaves the blank value set
                    ' above.
                    utPerson.AlternatePersonID = utPerson.RefNo
                ElseIf AdvancedImport = 2 And Not String.IsNullOrEmpty(utPerson.AFN) Then
                    utPerson.AlternatePersonID = utPerson.AFN
                End If

                ' With no link, the person is added and a new link is stored. The link points at
                ' the generated PersonID, which is converted back from its string form.
                If (utSyncLink.ID = -1) Then
                    objCBLPeople.PersonAdd(utPerson)
                    utSyncLink.CloozID = CType(utPerson.PersonID, Integer)
                    objCDB_Sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, utSyncLink)
                Else
                    ' The stored person is loaded through the link's CloozID. Its identifier
                    ' fields are changed only in this local copy for display in the dialog; only
                    ' its AlternatePersonID and AltSurnames are carried into the update.
                    curPerson = objCBLPeople.PersonGet(utSyncLink.CloozID)
                    curPerson.UniqueID = utSyncLink.SyncUniqueID
                    curPerson.LinkedID = tempSyncID
                    curPerson.AFN = ""
                    curPerson.RefNo = ""
                    curPerson.FSID = ""


                    ' The left side of the dialog shows the incoming GEDCOM row and the right side
                    ' shows the stored person.
                    If skipAll = False Then
                        confPerson = New frmTransferConflict
                        confPerson.Left1 = "Name:"
                        confPerson.LeftContent1 = String.Format("{0}, {1}", sourceRow("Surname"), sourceRow("Given"))
                        confPerson.LeftContent2 = sourceRow("UniqueID").ToString
                        confPerson.LeftContent3 = sourceRow("LinkedID").ToString
                        confPerson.LeftContent4 = utPerson.BirthYear.ToString
                        confPerson.LeftContent5 = utPerson.DeathYear.ToString

                        confPerson.RightContent1 = String.Format("{0}, {1}", curPerson.Surname, curPerson.Given)
                        confPerson.RightContent2 = curPerson.UniqueID.ToString
                        confPerson.RightContent3 = curPerson.LinkedID.ToString
                        confPerson.RightContent4 = curPerson.BirthYear.ToString
                        confPerson.RightContent5 = curPerson.DeathYear.ToString
                        confPerson.ShowDateLines(True)
                        confPerson.TransferText = "imported"
                        confPerson.Source = "Gedcom"
                        confPerson.Target = "Clooz"
                        ' Yes approves the update and any other result declines it. In both cases
                        ' the checkbox decides whether later conflicts skip the dialog.
                        If confPerson.ShowDialog() = DialogResult.Yes Then
                            transfer = True
                            skipAll = confPerson.chkboxAll.Checked
                        Else
                            transfer = False
                            skipAll = confPerson.chkboxAll.Checked
                        End If
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' disposed here.
                        confPerson.Dispose()
                    End If
                    ' The update keeps the stored record's ID, alternate ID and alternate
                    ' surnames. An empty incoming date falls back to the stored one: a GEDCOM row
                    ' with no death date keeps the death year already on file.
                    If transfer = True Then
                        utPerson.PersonID = utSyncLink.CloozID
                        utPerson.AlternatePersonID = curPerson.AlternatePersonID
                        utPerson.AltSurnames = curPerson.AltSurnames
                        If utPerson.BirthYear = String.Empty Then
                            utPerson.BirthYear = curPerson.BirthYear
                        End If
                        If utPerson.MarriageYear = String.Empty Then
                            utPerson.MarriageYear = curPerson.MarriageYear
                        End If
                        If utPerson.DeathYear = String.Empty Then
                            utPerson.DeathYear = curPerson.DeathYear
                        End If

                        objCBLPeople.PersonUpdate(utPerson)
                        ' The link is rewritten with the new GEDCOM identifiers only after the
                        ' person has been updated.
                        objCDB_Sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, utSyncLink)
                    End If
                End If
            Catch ex As Exception
                ' A failed row is logged and the loop moves on, so one bad record does not stop
                ' the rest.
                WriteToLog(String.Format("Error importing person from GEDCOM- record {0} (IDNV: {1}).", sourceRow("UniqueID").ToString, sourceRow("LinkedID").ToString), ex.Message, MCommon.eTypeLogMessage.Error)
            End Try
            ' The count goes up for every checked row, whatever happened to it. It drives both the
            ' progress event and the summary message.
            count = count + 1
            RaiseEvent PeopleRowConverted(count)
        Next
        ' Plural wording is used for zero or more than one row, and singular wording for exactly
        ' one.
        If count > 1 Or count = 0 Then
            WriteToLog(String.Format("Records for {0} people were imported.", count), "", MCommon.eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} person was imported.", count), "", MCommon.eTypeLogMessage.Information)
        End If

        ' The end event is raised with 0 after the summary has been logged.
        RaiseEvent PeopleEnd(0)

    End Sub

    ''' <summary>
    ''' Gets the identifier of a dictionary item if it exists. If it doesn't exist, the dictionary item is added and its ID is returned.
    ''' </summary>
    ''' <param name="DictMode">Dictionary type (place, name).</param>
    ''' <param name="Text">Name for an item of the specified dictionary type.</param>
    ''' <returns>An integer. This integer identifies the matched item.</returns>
    ''' <remarks></remarks>
    Private Function GetDictID(ByVal DictMode As CBLDictionary.DictionaryModesEnum, ByVal Text As Object) As Integer
        Dim utDictionary As CBLDictionary
        Dim myDataSet As DataSet
        Dim item As DataRow
        Dim utID As Integer
        Dim utText() As String

        ' DBNull or empty text returns 0, meaning no dictionary item.
        If IsDBNull(Text) Then Return 0
        If Text = "" Then Return 0

        Text = CType(Text, String)
        utDictionary = New CBLDictionary

        ' Every entry of the requested dictionary type is scanned. Column 1 is compared trimmed
        ' and case-insensitively, so " Boston " matches "boston", and the ID comes from column 0.
        myDataSet = utDictionary.DictionaryDataGet(DictMode)
        For Each item In myDataSet.Tables(0).Rows
            If Not IsDBNull(item.Item(1)) Then
                If item.Item(1).trim.ToLower = Text.trim.ToLower Then
                    Return CType(item.Item(0), Integer)
                End If
            End If
        Next

        ' No entry matched, so the text is added as a new item.
        utText = New String() {CType(Text, String)}

        ' Place and name items get the table maximum plus one as their ID. Location and event
        ' items are added with -1, and their ID is read back after the insert. Any other mode
        ' keeps 0.
        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                utID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmName
                utID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                utID = -1
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                utID = -1
        End Select

        utDictionary.DictionaryDataAdd(DictMode, utID, utText)

        If DictMode = CBLDictionary.DictionaryModesEnum.dmLocation Or _
            DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
            utID = MComboFly.CloozIdentityGet
        End If

        Return utID
    End Function

#End Region

#Region "Source"

    ''' <summary>
    ''' Get a single source (based on title, label, and author) from the GEDCOM import file.
    ''' </summary>
    ''' <param name="title">The Title of the source to be obtained.</param>
    ''' <param name="label">The Label of the source to be obtained.</param>
    ''' <param name="author">The Author of the source to be obtained.</param>
    ''' <returns>A Source data structure whose SourceID is -1.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetSourceByTitle(ByRef title As String, ByRef label As String, ByRef author As String) As CBLDoc.Source _
    Implements IExtDataAccess.GetSourceByTitle
        'Declarations
        Dim source As CBLDoc.Source
        ' Title lookups against GEDCOM data always report no match through SourceID -1. The three
        ' parameters are not read.
        source.SourceID = -1

        Return source

    End Function

    ''' <summary>
    ''' Get a single source based on its SourceID.
    ''' </summary>
    ''' <param name="srcID">The source ID of the source to be returned.</param>
    ''' <returns>A Source data structure; SourceID is -1 if the source was not found.</returns>
    ''' <remarks></remarks>
    Public Overridable Function GetSourceBySrcID(ByVal srcID As String) As CBLDoc.Source _
    Implements IExtDataAccess.GetSourceBySrcID

        'Declarations
        Dim LooseSourceRow As DataRow
        Dim foundRows() As DataRow
        Dim source As CBLDoc.Source
        Dim builder As StringBuilder

        ' A SourceID of -1 is the "not found" result when no row matches or the dataset is empty.
        source.SourceID = -1
        builder = New StringBuilder(15000)

        If Not dsDataSet Is Nothing Then
            If dsDataSet.Tables.Count > 0 Then
                ' The source table is found by its name, and srcID is compared as a quoted text
                ' literal.
                foundRows = dsDataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", srcID))
                If foundRows.Length > 0 Then
                    LooseSourceRow = foundRows(0)
                    source.SourceID = CType(LooseSourceRow("SourceID"), Integer)
                    ' Null columns become 0 or an empty string. The title and author columns are
                    ' named with spaces: "Source Title" and "Source Author".
                    source.IDAR = CType(IIf(IsDBNull(LooseSourceRow("IDAR")), 0, LooseSourceRow("IDAR")), Integer)
                    source.SourceLabel = CType(IIf(IsDBNull(LooseSourceRow("SourceLabel")), "", LooseSourceRow("SourceLabel")), String)
                    source.SourceTitle = CType(IIf(IsDBNull(LooseSourceRow("Source Title")), "", LooseSourceRow("Source Title")), String)
                    source.tAuthor = CType(IIf(IsDBNull(LooseSourceRow("Source Author")), "", LooseSourceRow("Source Author")), String)
                    ' BulkCapture and tPublisher are not filled from GEDCOM data and are left
                    ' empty.
                    source.BulkCapture = ""
                    ' The repository name is looked up only for a positive IDAR. Otherwise it
                    ' stays empty, and a failed lookup yields that method's default result.
                    If source.IDAR > 0 Then
                        source.tRepository = GetRepositoryByID(source.IDAR).AddrName
                    Else
                        source.tRepository = ""
                    End If
                    source.tPublisher = ""
                End If
            End If
        End If

        ' The source is returned whether or not a row was found, with SourceID showing which case
        ' occurred.
        Return source
    End Function

#End Region

#End Region

#Region " Member Variables "

#End Region

End Class
