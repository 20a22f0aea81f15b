' Copies checked Legacy grid rows into local person records, and looks up Legacy sources either
' from the loaded data set or directly from the Legacy tables. ImportPeople first makes sure a
' sync-file record exists for strFilePath and caches its ID in mSyncFileID. For each row it then
' fetches the sync link keyed by the row's UniqueID. It either adds a new person together with a
' link, or, after an optional confirmation dialog, updates the person that link already points to.
' Progress goes out through the PeopleStart, PeopleRowConverted and PeopleEnd events.
' GetSourceByTitle and GetSourceBySrcID read tblSource from dsDataSet, while GetSourceByIDSR
' queries conMain, which must already be open.
Imports System.Data.OleDb

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    ''' <summary>
    ''' One row failing does not stop the import: each row's work sits in its own Try, so an
    ''' exception is logged with that row's UniqueID and LinkedID and the loop carries on with the
    ''' next row.
    ''' </summary>
    Public Sub ImportPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, attached As Boolean) Implements IExtDataAccess.ImportPeople
        Dim CurrentRow As Janus.Windows.GridEX.GridEXRow
        Dim d As DataRow
        Dim Person As CBLPeople.Person
        Dim platforms() As String
        Dim platformsNew As String
        ' k counts rows whose body finished without an exception. That includes rows the user
        ' declined to merge and rows whose link could not be stored.
        Dim k As Integer = 0
        Dim rowsProcessed As Integer = 0
        ' These two flags outlive a single row. Once the user ticks the "all" box, the answer last
        ' given (merge or skip) is reused for every later conflict without showing the dialog
        ' again.
        Dim blSameID As Boolean = False
        Dim blDoAllSearch As Boolean = False
        Dim frmConfirm As frmTransferConflict
        Dim PeopleBL As New CBLPeople
        Dim cSync As New cDB_Sync
        Dim SyncLinkM As cDB_Sync.SyncLink
        Dim SyncFile As cDB_Sync.SyncFile
        Dim previousSyncID As String
        Dim eSyncRecType As cDB_Sync.eSyncRecType
        Dim platform As String
        Dim localPersonID As Integer

        RaiseEvent PeopleStart("Importing people from Legacy...", checkedRows.Length)
        cSync.CurrentExternalDBPath = strFilePath
        cSync.ExternalDBAccess = Me
        ' A value of -1 means the sync file has not been resolved for this instance yet. Only the
        ' first import looks it up or creates it, and later calls reuse the cached ID.
        If mSyncFileID = -1 Then
            SyncFile = cSync.SyncFileGet(strFilePath)
            If SyncFile.FileID = -1 Then
                SyncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Legacy
                SyncFile.SyncFilePath = strFilePath
                SyncFile.UpdateDate = Now.Date
                SyncFile.UpdatedBy = gstrUserName
                cSync.SyncFileManage(frmMain.enmActionTypes.atAdd, SyncFile)
                ' The record is read back after the add so that SyncFile carries the FileID the
                ' store gave it; without this, mSyncFileID would be set to -1.
                SyncFile = cSync.SyncFileGet(strFilePath)
            Else
                SyncFile.UpdateDate = Now.Date
                cSync.SyncFileManage(frmMain.enmActionTypes.atUpdate, SyncFile)
            End If
            mSyncFileID = SyncFile.FileID
        End If
        eSyncRecType = cDB_Sync.eSyncRecType.Person

        For Each CurrentRow In checkedRows
            d = CurrentRow.DataRow.Row
            Try
                ' The link is found by file, record type and Legacy UniqueID. If its ID is -1
                ' (checked further down), the row has never been imported and takes the add path.
                SyncLinkM = cSync.SyncLinkGetByUniqueID(mSyncFileID, eSyncRecType, d("UniqueID"))
                ' The link's earlier SyncID is kept before the row's LinkedID overwrites it,
                ' because on the merge path it becomes the existing person's LinkedID.
                previousSyncID = SyncLinkM.SyncID
                SyncLinkM.SyncID = d("LinkedID")
                SyncLinkM.SyncID2 = IIf(IsDBNull(d("RefNo")), "", d("RefNo"))
                SyncLinkM.SyncID3 = IIf(IsDBNull(d("AFN")), "", d("AFN"))
                SyncLinkM.SyncID4 = IIf(IsDBNull(d("FSID")), "", d("FSID"))
                SyncLinkM.SyncUniqueID = d("UniqueID")
                SyncLinkM.SyncFileID = mSyncFileID
                SyncLinkM.CloozRecType = eSyncRecType
                SyncLinkM.UpdateDate = Now.Date
                SyncLinkM.UpdatedBy = gstrUserName
                ' The new ID is the current maximum plus one. It is used only when adding; the
                ' merge path replaces it with the linked CloozID.
                Person.PersonID = CStr(MaxIDGet("tblPeople", "PersonID") + 1)
                Person.UniqueID = ""
                Person.LinkedID = ""
                Person.AlternatePersonID = ""
                ' These columns are assigned without DBNull checks, so a null in any of them
                ' raises an exception that the Catch logs, and the row is skipped.
                Person.Surname = d("Surname")
                Person.Given = d("GivenT")
                Person.Prefix = d("Prefix")
                Person.Suffix = d("Suffix")
                Person.MarriedNames = d("MarriedNames")
                ' AltSurnames starts as the married names, but on the merge path it is replaced by
                ' the existing person's value.
                Person.AltSurnames = d("MarriedNames")
                Person.BirthYear = modDateRoutines.DisplayDate((d("BirthYear")))
                Person.DeathYear = modDateRoutines.DisplayDate((d("DeathYear")))
                Person.AFN = IIf(IsDBNull(d("AFN")), "", d("AFN"))
                Person.RefNo = IIf(IsDBNull(d("RefNo")), "", d("RefNo"))
                Person.FSID = IIf(IsDBNull(d("FSID")), "", d("FSID"))
                ' mAdvancedImport picks which Legacy identifier becomes AlternatePersonID: 1 picks
                ' RefNo, 2 picks AFN, 3 picks FSID. Any other value, or an empty chosen field,
                ' leaves it "". For example, mode 2 with AFN "" keeps "".
                If mAdvancedImport = 1 And Not String.IsNullOrEmpty(Person.RefNo) Then
                    Person.AlternatePersonID = Person.RefNo
                ElseIf mAdvancedImport = 2 And Not String.IsNullOrEmpty(Person.AFN) Then
                    Person.AlternatePersonID = Person.AFN
                ElseIf mAdvancedImport = 3 And Not String.IsNullOrEmpty(Person.FSID) Then
                    Person.AlternatePersonID = Person.FSID
                End If
                ' The marriage column can hold several dates joined by " | ". Each piece is
                ' reformatted with DisplayDate and the pieces are rejoined with the same
                ' separator. For example, "1850 | 1862" becomes the two formatted dates joined by
                ' " | ". Pieces that are exactly "|" are dropped.
                platformsNew = d("MarriageYear")
                platforms = platformsNew.Split(New String() {" | "}, StringSplitOptions.None)
                platformsNew = String.Empty
                For Each platform In platforms
                    If platform <> "|" Then
                        If platformsNew = String.Empty Then
                            platformsNew = modDateRoutines.DisplayDate(platform)
                        Else
                            platformsNew = platformsNew + " | " + modDateRoutines.DisplayDate(platform)
                        End If
                    End If
                Next
                Person.MarriageYear = platformsNew
                ' Sort keys come from the display dates imported from this row. They are computed
                ' before the merge path may fall back to the existing person's dates.
                Person.SortBirth = getSortDate(Person.BirthYear)
                Person.SortDeath = getSortDate(Person.DeathYear)
                Person.SortMarriage = getSortDate(Person.MarriageYear)
                Person.UpdateDate = Now.Date
                Person.UpdatedBy = gstrUserName
                If SyncLinkM.ID = -1 Then
                    ' These fields are cut to their first 255 characters before the insert, and a
                    ' warning is logged. A 300-character marriage value keeps characters 0 through
                    ' 254.
                    If Person.MarriageYear.Length > 255 Then
                        Person.MarriageYear = Person.MarriageYear.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If
                    If Person.MarriedNames.Length > 255 Then
                        Person.MarriedNames = Person.MarriedNames.Substring(0, 255)
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                    End If
                    PeopleBL.PersonAdd(Person)
                    ' The link is stored only when PersonID parses as an integer. Otherwise the
                    ' person stays added with no link, and an error is logged.
                    If Integer.TryParse(Person.PersonID, localPersonID) Then
                        SyncLinkM.CloozID = localPersonID
                        cSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, SyncLinkM)
                    Else
                        WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), "Invalid PersonID.", eTypeLogMessage.Error)
                    End If
                Else
                    ' On the existing-link path the linked person is loaded. It is shown beside
                    ' the incoming row and supplies fallback values, but it is never saved itself.
                    Dim Person2 As CBLPeople.Person
                    Person2 = PeopleBL.PersonGet(SyncLinkM.CloozID)
                    Person2.UniqueID = SyncLinkM.SyncUniqueID
                    Person2.LinkedID = previousSyncID
                    Person2.AFN = IIf(IsDBNull(d("AFN")), "", d("AFN"))
                    Person2.RefNo = IIf(IsDBNull(d("RefNo")), "", d("RefNo"))
                    Person2.FSID = IIf(IsDBNull(d("FSID")), "", d("FSID"))

                    ' Confirm merge
                    If Not blDoAllSearch Then
                        frmConfirm = New frmTransferConflict
                        frmConfirm.Left1 = "Name:"
                        frmConfirm.LeftContent1 = String.Format("{0}, {1}", d("Surname"), d("GivenT"))
                        frmConfirm.LeftContent2 = d("UniqueID").ToString
                        frmConfirm.LeftContent3 = d("LinkedID").ToString
                        frmConfirm.LeftContent4 = Person.BirthYear.ToString
                        frmConfirm.LeftContent5 = Person.DeathYear.ToString
                        frmConfirm.RightContent1 = String.Format("{0}, {1}", Person2.Surname, Person2.Given)
                        frmConfirm.RightContent2 = Person2.UniqueID.ToString
                        frmConfirm.RightContent3 = Person2.LinkedID.ToString
                        frmConfirm.RightContent4 = Person2.BirthYear.ToString
                        frmConfirm.RightContent5 = Person2.DeathYear.ToString
                        frmConfirm.ShowDateLines(True)
                        frmConfirm.TransferText = "imported"
                        frmConfirm.Source = "Legacy"
                        frmConfirm.Target = "Clooz"
                        ' Both answers record chkboxAll, so "apply to all" repeats whichever
                        ' answer was chosen, skip as well as merge.
                        If frmConfirm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                            blSameID = True
                            blDoAllSearch = frmConfirm.chkboxAll.Checked
                        Else
                            blSameID = False
                            blDoAllSearch = frmConfirm.chkboxAll.Checked
                        End If
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' released here explicitly.
                        frmConfirm.Dispose()
                    End If
                    ' When the merge is declined, nothing is written for this row and its link
                    ' stays as it was, although k still counts the row.
                    If blSameID Then

                        ' Reusing the linked ID makes PersonUpdate overwrite the existing record
                        ' instead of the max-plus-one ID computed above.
                        Person.PersonID = SyncLinkM.CloozID.ToString
                        ' The existing alternate ID is kept only when the mAdvancedImport rule
                        ' produced none for this row.
                        If String.IsNullOrEmpty(Person.AlternatePersonID) Then
                            Person.AlternatePersonID = Person2.AlternatePersonID
                        End If
                        ' AltSurnames always keeps the existing person's value, whatever the row
                        ' held.
                        Person.AltSurnames = Person2.AltSurnames
                        ' Empty imported dates fall back to the existing ones. For example, an
                        ' imported BirthYear of "" with an existing "1820" keeps "1820", while an
                        ' imported "1821" overwrites it.
                        If Person.BirthYear = String.Empty Then Person.BirthYear = Person2.BirthYear
                        If Person.MarriageYear = String.Empty Then Person.MarriageYear = Person2.MarriageYear
                        If Person.DeathYear = String.Empty Then Person.DeathYear = Person2.DeathYear
                        ' The length check runs again here because a marriage value taken from the
                        ' existing person may also be longer than 255.
                        If Person.MarriageYear.Length > 255 Then
                            Person.MarriageYear = Person.MarriageYear.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), "Marriage date field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If
                        If Person.MarriedNames.Length > 255 Then
                            Person.MarriedNames = Person.MarriedNames.Substring(0, 255)
                            WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), "Married names field truncated, over 255 characters.", eTypeLogMessage.Warning)
                        End If
                        PeopleBL.PersonUpdate(Person)
                        ' The link is saved with the SyncID, reference numbers and date set at the
                        ' top of the loop.
                        cSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, SyncLinkM)
                    End If
                End If
                k = k + 1
            Catch ex As Exception
                WriteToLog(String.Format("Error importing Legacy person record {0} (IDIR: {1}).", d("UniqueID"), d("LinkedID")), ex.Message, eTypeLogMessage.Error)
            End Try
            ' Every row is counted here, failed ones included, so progress reaches the count
            ' passed to PeopleStart.
            rowsProcessed = rowsProcessed + 1
            RaiseEvent PeopleRowConverted(rowsProcessed)
        Next
        ' The plural wording is used for 0 or several records, and the singular only for exactly
        ' one.
        If k > 1 Or k = 0 Then
            WriteToLog(String.Format("Records for {0} people were imported.", k), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} person was imported.", k), "", eTypeLogMessage.Information)
        End If
        ' PeopleEnd is always raised with 0.
        RaiseEvent PeopleEnd(0)
    End Sub

    ''' <summary>
    ''' Returns 0 for DBNull or empty text. Otherwise it returns the ID in column 0 of the first
    ''' dictionary row whose column 1, trimmed and lower-cased, equals the text trimmed and
    ''' lower-cased. If no row matches, it adds the text as a new entry.
    ''' </summary>
    Private Function GetDictID(ByVal DictMode As CBLDictionary.DictionaryModesEnum, ByVal Text As Object) As Integer
        Dim lngDictID As Integer
        Dim DR As DataRow
        Dim CBLD As CBLDictionary
        Dim DS As DataSet
        Dim arrText() As String

        If IsDBNull(Text) Then
            Return 0
        ElseIf Text = "" Then
            Return 0
        Else
            Text = CStr(Text)
            CBLD = New CBLDictionary

            DS = CBLD.DictionaryDataGet(DictMode)

            ' Each call rescans the whole dictionary, and rows with a null text column are
            ' skipped.
            For Each DR In DS.Tables(0).Rows
                If Not IsDBNull(DR.Item(1)) Then
                    If DR.Item(1).trim.ToLower = Text.trim.ToLower Then
                        Return DR.Item(0)
                    End If
                End If
            Next DR

            ' Add to Dictionary
            ReDim arrText(0)
            arrText(0) = Text

            ' Place and name IDs are computed as max plus one before the add. Location and event
            ' pass -1. Any other mode leaves lngDictID at its default of 0.
            Select Case DictMode
                Case CBLDictionary.DictionaryModesEnum.dmPlace
                    lngDictID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmName
                    lngDictID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmLocation
                    lngDictID = -1
                Case CBLDictionary.DictionaryModesEnum.dmEvent
                    lngDictID = -1
            End Select
            CBLD.DictionaryDataAdd(DictMode, lngDictID, arrText)

            ' For location and event, the ID is read only after DictionaryDataAdd, since it is not
            ' known beforehand.
            If DictMode = CBLDictionary.DictionaryModesEnum.dmLocation Or _
                DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
                lngDictID = MComboFly.CloozIdentityGet
            End If

            Return lngDictID
        End If
    End Function

    ''' <summary>
    ''' Filters tblSource on exact title and label. The author is consulted only when more than one
    ''' row matches. Returns a Source with SourceID -1 when nothing matches or no unique match can
    ''' be chosen.
    ''' </summary>
    Public Function GetSourceByTitle(ByRef title As String, ByRef label As String, ByRef author As String) As CBLDoc.Source Implements IExtDataAccess.GetSourceByTitle
        Dim DR As DataRow
        Dim S As CBLDoc.Source
        Dim drs() As DataRow
        Dim k As Integer
        Dim MatchCount As Integer = 0
        Dim MatchedRecno As Integer = -1
        Dim MatchFieldValue As String
        S.SourceID = -1

        k = 0
        If Not dsDataSet Is Nothing Then
            If dsDataSet.Tables.Count > 0 Then
                ' Title and label pass through MCommon.ApposDoubler before being placed inside the
                ' quoted filter. If the data set lacks a tblSource table, Select throws.
                drs = dsDataSet.Tables("tblSource").Select(String.Format("(SourceTitle = '{0}') and (SourceLabel = '{1}')", MCommon.ApposDoubler(title), MCommon.ApposDoubler(label)))
                If drs.Length > 1 Then
                    For k = 0 To drs.Length - 1
                        DR = drs(k)
                        MatchFieldValue = IIf(IsDBNull(DR("Source Author")), "", DR("Source Author"))
                        If MatchFieldValue = author Then
                            MatchCount = MatchCount + 1
                            MatchedRecno = k
                        End If
                    Next k
                End If
                ' And binds tighter than Or here. A single title/label row skips the check, and
                ' zero rows return -1 further down. With several rows, an author match count of
                ' exactly 1 proceeds. Counts of 0, or of 2 or more, warn and return -1.
                If MatchCount > 1 Or MatchCount = 0 And drs.Length > 1 Then
                    If Not bSourceMatchWarningDone Then
                        MessageBox.Show("Unable to identify unique match for all sources" + vbNewLine + _
                        "Multiple possible matches exist." + vbNewLine + _
                        "Resolve in the Data Transfer Manager.", _
                        "Source Match Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' Setting the flag stops later ambiguous lookups from showing the box
                        ' again while it stays True.
                        bSourceMatchWarningDone = True
                    End If
                    Return S
                End If
                If drs.Length > 0 Then
                    'Single match
                    If MatchedRecno >= 0 Then k = MatchedRecno
                    DR = drs(k)
                    ' The Legacy source ID fills SourceID, LegacyID and LegacyIDSR alike.
                    S.SourceID = DR("SourceID")
                    S.LegacyID = S.SourceID
                    S.LegacyIDSR = S.SourceID
                    S.IDAR = IIf(IsDBNull(DR("IDAR")), 0, DR("IDAR"))
                    S.SourceLabel = IIf(IsDBNull(DR("SourceLabel")), "", DR("SourceLabel"))
                    S.SourceTitle = IIf(IsDBNull(DR("SourceTitle")), "", DR("SourceTitle"))
                    S.tAuthor = IIf(IsDBNull(DR("Source Author")), "", DR("Source Author"))
                    S.BulkCapture = ""
                    S.LegacySrcType = IIf(IsDBNull(DR("Document Type")), "", DR("Document Type"))
                    ' An IDAR above 0 points to a repository whose name is fetched. A null IDAR
                    ' becomes 0, which gives an empty repository.
                    If S.IDAR > 0 Then
                        Dim repository As CBLDoc.Repository
                        repository = GetRepositoryByID(S.IDAR)
                        S.tRepository = repository.AddrName
                    Else
                        S.tRepository = ""
                    End If
                    S.tPublisher = ""
                End If
            End If
        End If

        Return S

    End Function

    ''' <summary>
    ''' Reads the Legacy text fields of one source directly from tblSR. It returns a Source with
    ''' none of those fields set when no row matches, including a source whose IDST has no tblST
    ''' row, because of the inner join.
    ''' </summary>
    Private Function GetSourceByIDSR(ByVal IDSR As Integer) As CBLDoc.Source
        Dim cmd As OleDbCommand
        Dim dtr As OleDbDataReader
        Dim s As CBLDoc.Source

        'Get the source document
        cmd = conMain.CreateCommand

        ' Databases with a major version of 6 or lower have roll-number and publication columns.
        ' Later versions select empty strings in their place, so mDBMajorVersion must match the
        ' open file.
        If mDBMajorVersion <= 6 Then
            ' Source Name falls back to the title when SrcName is null.
            cmd.CommandText = "SELECT tblSR.IDSR AS SourceID, tblSR.IDSR AS LegacyID, " & _
                "tblSR.SrcTitle AS [SourceTitle], tblSr.SrcName as [SourceLabel], " & _
                "tblSR.SrcAuthor AS [Source Author], " & _
                "IIF(tblSR.SrcName IS NULL, tblSR.SrcTitle, tblSR.SrcName) AS [Source Name], " & _
                "tblSR.SrcText, tblSR.SrcPubl as [SrcPubl], tblSR.SrcNote as [SrcNote], " & _
                "tblSR.SrcCallNum as [SrcCallNum], tblSR.SrcRollNum as [SrcRollNum], " & _
                "tblSR.SrcMPub as [SrcMPub], tblSR.FilingRef as [FilingRef], " & _
                "tblSR.IDAR as [IDAR], tblST.SrcType AS [Document Type] " & _
                "FROM tblSR INNER JOIN " & _
                "tblST ON tblSR.IDST = tblST.IDST " & _
                "WHERE [tblSR].[IDSR]  = " & IDSR.ToString
        Else
            cmd.CommandText = "SELECT tblSR.IDSR AS SourceID, tblSR.IDSR AS LegacyID, " & _
                "tblSR.SrcTitle AS [SourceTitle], tblSr.SrcName as [SourceLabel], " & _
                "tblSR.SrcAuthor AS [Source Author], " & _
                "IIF(tblSR.SrcName IS NULL, tblSR.SrcTitle, tblSR.SrcName) AS [Source Name], " & _
                "tblSR.SrcText, tblSR.SrcPubl as [SrcPubl], tblSR.SrcNote as [SrcNote], " & _
                "tblSR.SrcCallNum as [SrcCallNum], """" as [SrcRollNum], " & _
                """"" as [SrcMPub], tblSR.FilingRef as [FilingRef], " & _
                "tblSR.IDAR as [IDAR], tblST.SrcType AS [Document Type] " & _
                "FROM tblSR INNER JOIN " & _
                "tblST ON tblSR.IDST = tblST.IDST " & _
                "WHERE [tblSR].[IDSR] = " & IDSR.ToString
        End If

        dtr = cmd.ExecuteReader()
        Try
        While (dtr.Read())
            s.LegacySrcTitle = IIf(IsDBNull(dtr.Item("SourceTitle")), "", dtr.Item("SourceTitle"))
            s.LegacySrcPubl = IIf(IsDBNull(dtr.Item("SrcPubl")), "", dtr.Item("SrcPubl"))
            s.LegacySrcAuthor = IIf(IsDBNull(dtr.Item("Source Author")), "", dtr.Item("Source Author"))
            s.LegacySrcNote = IIf(IsDBNull(dtr.Item("SrcNote")), "", dtr.Item("SrcNote"))
            s.LegacySrcName = IIf(IsDBNull(dtr.Item("Source Name")), "", dtr.Item("Source Name"))
            s.LegacySrcMPub = IIf(IsDBNull(dtr.Item("SrcMPub")), "", dtr.Item("SrcMPub"))
            s.LegacySrcText = IIf(IsDBNull(dtr.Item("SrcText")), "", dtr.Item("SrcText"))
            s.LegacySrcRollNum = IIf(IsDBNull(dtr.Item("SrcRollNum")), "", dtr.Item("SrcRollNum"))
            s.LegacySrcCallNum = IIf(IsDBNull(dtr.Item("SrcCallNum")), "", dtr.Item("SrcCallNum"))
            s.LegacyFilingRef = IIf(IsDBNull(dtr.Item("FilingRef")), "", dtr.Item("FilingRef"))

            dtr.Close()
            ' Only the first row is used. Finally still runs on this Return, so the command is
            ' disposed whether or not a row was found.
            Return s
        End While
        Finally
            dtr.Close()
            cmd.Dispose()
        End Try

        Return s

    End Function

    ''' <summary>
    ''' Looks up one source in tblSource by SourceID and maps it the same way GetSourceByTitle does.
    ''' When several rows match, the first is taken. Returns SourceID -1 when the data set is
    ''' missing or empty, or when no row matches.
    ''' </summary>
    Public Function GetSourceBySrcID(ByVal srcID As String) As CBLDoc.Source Implements IExtDataAccess.GetSourceBySrcID
        Dim DR As DataRow
        Dim S As CBLDoc.Source
        Dim drs() As DataRow

        S.SourceID = -1

        If Not dsDataSet Is Nothing Then
            If dsDataSet.Tables.Count > 0 Then
                drs = dsDataSet.Tables("tblSource").Select(String.Format("SourceID = '{0}'", MCommon.ApposDoubler(srcID)))
                If drs.Length > 0 Then
                    'Single match
                    DR = drs(0)
                    S.SourceID = DR("SourceID")
                    S.LegacyID = S.SourceID
                    S.LegacyIDSR = S.SourceID
                    S.IDAR = IIf(IsDBNull(DR("IDAR")), 0, DR("IDAR"))
                    S.SourceLabel = IIf(IsDBNull(DR("SourceLabel")), "", DR("SourceLabel"))
                    S.SourceTitle = IIf(IsDBNull(DR("SourceTitle")), "", DR("SourceTitle"))
                    S.tAuthor = IIf(IsDBNull(DR("Source Author")), "", DR("Source Author"))
                    S.BulkCapture = ""
                    S.LegacySrcType = IIf(IsDBNull(DR("Document Type")), "", DR("Document Type"))
                    ' As in GetSourceByTitle, only an IDAR above 0 triggers the repository lookup.
                    If S.IDAR > 0 Then
                        S.tRepository = GetRepositoryByID(S.IDAR).AddrName
                    Else
                        S.tRepository = ""
                    End If
                    S.tPublisher = ""
                End If
            End If
        End If

        Return S

    End Function

End Class
