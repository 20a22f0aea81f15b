Imports System.Data.OleDb

''' <summary>
''' The highest document and source IDs, the source parameter fill, and the repository routines
''' (tblAR) that the business layer and the readers call.
''' </summary>
Partial Public Class CBLDoc

    ''' <summary>
    ''' Highest DocumentID in tblDocuments, 0 when there is none. Callers add 1 for a new document.
    ''' </summary>
    Public Function MaxDocIDGet() As Integer
        Return CBLCommon.MaxIDGet(DOCUMENT_TABLE_NAME, "DocumentID")
    End Function

    ''' <summary>
    ''' Highest SourceID in tblSource, 0 when there is none. Callers add 1 for a new source.
    ''' </summary>
    Public Function MaxSourceCloozeIDGet() As Integer
        Return CBLCommon.MaxIDGet(SOURCE_TABLE_NAME, SOURCE_COL_SOURCEID)
    End Function

    ''' <summary>
    ''' Appends the source's fields to the shared command in the order of qrySourceInsert and
    ''' qrySourceUpdate, which both start with SourceID (the update's WHERE reuses it). Empty text
    ''' goes in as null, unset IDs as 0.
    ''' </summary>
    Private Sub CloozSourceParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal iSource As Source)
        ' OleDb binds parameters by position, not by name, so the order of these Add calls must
        ' match the query's parameter order exactly. Nothing is cleared here, so the caller has to
        ' clear the shared collection first, or these values are appended after whatever it
        ' already holds.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            .Add(FieldNameToParamName(SOURCE_COL_SOURCEID), iSource.SourceID)
            .Add(FieldNameToParamName(SOURCE_COL_LEGACYID), iSource.LegacyID)
            ' For a String, = Nothing is True for both Nothing and "", so an empty title is stored
            ' as null rather than as an empty string. IIf evaluates both branches and returns
            ' Object, and the parameter takes its type from that value.
            .Add(FieldNameToParamName("SourceTitle"), IIf(iSource.SourceTitle = Nothing, DBNull.Value, iSource.SourceTitle))
            ' On a numeric property the same = Nothing test compares with zero, so a value of 0
            ' goes in as null, while a value such as 12 goes in as 12.
            .Add(FieldNameToParamName(SOURCE_COL_YEAR), IIf(iSource.Year = Nothing, DBNull.Value, iSource.Year))
            .Add(FieldNameToParamName(SOURCE_COL_EDITION_NUMBER), IIf(iSource.EditionNumber = Nothing, DBNull.Value, iSource.EditionNumber))
            .Add(FieldNameToParamName(SOURCE_COL_VOLUME_NUMBER), IIf(iSource.VolumeNumber = Nothing, DBNull.Value, iSource.VolumeNumber))
            .Add(FieldNameToParamName(SOURCE_COL_NUMBER_OFVOLUMES), IIf(iSource.NumberOfVolumes = Nothing, DBNull.Value, iSource.NumberOfVolumes))
            .Add(FieldNameToParamName(SOURCE_COL_REPRINT_YEAR), IIf(iSource.ReprintYear = Nothing, DBNull.Value, iSource.ReprintYear))
            .Add(FieldNameToParamName(SOURCE_COL_COST), IIf(iSource.Cost = Nothing, DBNull.Value, iSource.Cost))
            .Add(FieldNameToParamName(SOURCE_COL_DIGITAL_FILE), IIf(iSource.DigitalFile = Nothing, DBNull.Value, iSource.DigitalFile))
            .Add(FieldNameToParamName(SOURCE_COL_URL), IIf(iSource.URL = Nothing, DBNull.Value, iSource.URL))
            .Add(FieldNameToParamName(SOURCE_COL_SOURCE_LABEL), IIf(iSource.SourceLabel = Nothing, DBNull.Value, iSource.SourceLabel))
            .Add(FieldNameToParamName(SOURCE_COL_SOURCE_LOCATION), IIf(iSource.SourceLocation = Nothing, DBNull.Value, iSource.SourceLocation))
            ' IDs added without the IIf test, such as this one and the author, city, state,
            ' country and publisher IDs below, are sent as they are, so an unset ID is stored as 0
            ' rather than null.
            .Add(FieldNameToParamName(SOURCE_COL_CD_PUBLISHERID), iSource.CDPublisherID)
            .Add(FieldNameToParamName(SOURCE_COL_CD_CALL_NUMBER), IIf(iSource.CDCallNumber = Nothing, DBNull.Value, iSource.CDCallNumber))
            .Add(FieldNameToParamName(SOURCE_COL_CD_ITEM_NUMBER), IIf(iSource.CDItemNumber = Nothing, DBNull.Value, iSource.CDItemNumber))
            .Add(FieldNameToParamName(SOURCE_COL_PERSON_NAME), IIf(iSource.PersonName = Nothing, DBNull.Value, iSource.PersonName))
            .Add(FieldNameToParamName(SOURCE_COL_CERTIFICATE_NUMBER), IIf(iSource.CertificateNumber = Nothing, DBNull.Value, iSource.CertificateNumber))
            .Add(FieldNameToParamName(SOURCE_COL_LOCATION), IIf(iSource.Location = Nothing, DBNull.Value, iSource.Location))
            .Add(FieldNameToParamName(SOURCE_COL_ARTICLE_TITLE), IIf(iSource.ArticleTitle = Nothing, DBNull.Value, iSource.ArticleTitle))
            .Add(FieldNameToParamName(SOURCE_COL_ARTICLE_AUTHOR), iSource.AuthorID)
            .Add(FieldNameToParamName(SOURCE_COL_PUBL_MONTH), iSource.PublMonth)
            .Add(FieldNameToParamName(SOURCE_COL_PUBL_DAY), IIf(iSource.PublDay = Nothing, DBNull.Value, iSource.PublDay))
            .Add(FieldNameToParamName(SOURCE_COL_ITEM_NUMBER), IIf(iSource.ItemNumber = Nothing, DBNull.Value, iSource.ItemNumber))
            .Add(FieldNameToParamName(SOURCE_COL_FILE_NUMBER), IIf(iSource.FileNumber = Nothing, DBNull.Value, iSource.FileNumber))
            .Add(FieldNameToParamName(SOURCE_COL_COLLECTION_NUMBER), IIf(iSource.CollectionNumber = Nothing, DBNull.Value, iSource.CollectionNumber))
            .Add(FieldNameToParamName(SOURCE_COL_FILE_OR_COLLECTION_NAME), IIf(iSource.FileOrCollectionName = Nothing, DBNull.Value, iSource.FileOrCollectionName))
            .Add(FieldNameToParamName(SOURCE_COL_DOWNLOAD_DATE), iSource.DownloadDate)
            .Add(FieldNameToParamName(SOURCE_COL_CITYID), iSource.CityID)
            .Add(FieldNameToParamName(SOURCE_COL_STATEID), iSource.StateID)
            .Add(FieldNameToParamName(SOURCE_COL_COUNTRYID), iSource.CountryID)
            ' CInt passes the document type's underlying number, so the parameter carries an
            ' integer.
            .Add(FieldNameToParamName(SOURCE_COL_DOCUMENT_TYPEID), CInt(iSource.DocumentTypeID))
            .Add(FieldNameToParamName("PublisherID"), iSource.PublisherID)
            .Add(FieldNameToParamName(DOCUMENT_COL_FILE_TYPE), IIf(iSource.FileType = Nothing, DBNull.Value, iSource.FileType))
            ' Is Nothing is a reference test, so only a missing thumbnail becomes null; a value
            ' that is present is sent as it is, even if it is empty. The name is written
            ' literally, but because binding is by position it only has to follow FileType.
            .Add("@Thumbnail", IIf(iSource.Thumbnail Is Nothing, DBNull.Value, iSource.Thumbnail))
            .Add(FieldNameToParamName(SOURCE_COL_IDLR), iSource.IDLR)
            .Add(FieldNameToParamName(SOURCE_COL_UPDATE_DATE), iSource.UpdateDate)
            .Add(FieldNameToParamName(SOURCE_COL_UPDATEBY), IIf(iSource.UpdatedBy = Nothing, DBNull.Value, iSource.UpdatedBy))
            .Add(FieldNameToParamName(SOURCE_COL_BULKCAPTURE), IIf(iSource.BulkCapture = Nothing, DBNull.Value, iSource.BulkCapture))
            .Add(FieldNameToParamName(SOURCE_COL_SRCNOTE), IIf(iSource.SrcNote = Nothing, DBNull.Value, iSource.SrcNote))
            .Add(FieldNameToParamName(SOURCE_COL_SRCMPUB), IIf(iSource.SrcMPub = Nothing, DBNull.Value, iSource.SrcMPub))
            .Add(FieldNameToParamName(SOURCE_COL_SRCROLLNUM), IIf(iSource.SrcRollNum = Nothing, DBNull.Value, iSource.SrcRollNum))
            .Add(FieldNameToParamName(SOURCE_COL_IDST), iSource.IDST)
            .Add(FieldNameToParamName(SOURCE_COL_IDAR), iSource.IDAR)
            .Add(FieldNameToParamName(SOURCE_COL_FILINGREF), IIf(iSource.FilingRef = Nothing, DBNull.Value, iSource.FilingRef))
            .Add(FieldNameToParamName(SOURCE_COL_SRCCALLNUM), IIf(iSource.SrcCallNum = Nothing, DBNull.Value, iSource.SrcCallNum))
            .Add(FieldNameToParamName(SOURCE_COL_CREDITLINE), IIf(iSource.CreditLine = Nothing, DBNull.Value, iSource.CreditLine))
            .Add(FieldNameToParamName("ItemTypeID"), iSource.ItemTypeID)
            .Add(FieldNameToParamName("MediaTypeID"), iSource.MediaTypeID)
            .Add(FieldNameToParamName(SOURCE_COL_CD_PUBL_YEAR), IIf(iSource.CDPublYear = Nothing, DBNull.Value, iSource.CDPublYear))
        End With
    End Sub

#Region "Repository"
    ''' <summary>
    ''' Resets the caller's repository: IDAR 0 (not stored) and every text field empty.
    ''' </summary>
    Public Sub RepositoryClear(ByRef udtRepos As Repository)
        ' ByRef makes the reset apply to the caller's own variable. ExtID is set to 0 here along
        ' with the text fields.
        With udtRepos
            .IDAR = 0
            .AddrName = ""
            .Address1 = ""
            .Address2 = ""
            .City = ""
            .State = ""
            .ZipCode = ""
            .Country = ""
            .Phone1 = ""
            .Phone2 = ""
            .Email = ""
            .HomePage = ""
            .AddrNotes = ""
            .ExtID = 0
        End With
    End Sub

    ''' <summary>
    ''' Loads one repository by IDAR; null text comes back empty. An unknown IDAR leaves the table
    ''' empty, and Rows(0) then throws to the caller, as in SourceGet.
    ''' </summary>
    Public Function ReposGet(ByVal IDAR As Integer) As Repository
        Dim aryParas As New ArrayList
        ' The command object is shared by all data calls, so parameters left over from an earlier
        ' call are cleared before this query runs.
        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
        aryParas.Add(New OleDbParameter(FieldNameToParamName(REPOS_COL_IDAR), IDAR))
        Dim ds As DataSet = MCommon.gclsDAClooz.SPExecute(CLOOZ_REPOS_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, aryParas)
        Dim repos As Repository
        ' Only the first row is read. If IDAR matched more than one row, the rest are ignored.
        With ds.Tables(0).Rows(0)
            ' A null IDAR becomes 0, the same value RepositoryClear uses for a repository that is
            ' not stored.
            repos.IDAR = IIf(IsDBNull(.Item(REPOS_COL_IDAR)), 0, .Item(REPOS_COL_IDAR))
            repos.AddrName = SetToString(.Item(REPOS_COL_AddrName))
            repos.Address1 = SetToString(.Item(REPOS_COL_Address1))
            repos.Address2 = SetToString(.Item(REPOS_COL_Address2))
            repos.City = SetToString(.Item(REPOS_COL_City))
            repos.State = SetToString(.Item(REPOS_COL_State))
            repos.ZipCode = SetToString(.Item(REPOS_COL_ZipCode))
            repos.Country = SetToString(.Item(REPOS_COL_Country))
            repos.Phone1 = SetToString(.Item(REPOS_COL_Phone1))
            repos.Phone2 = SetToString(.Item(REPOS_COL_Phone2))
            repos.Email = SetToString(.Item(REPOS_COL_Email))
            repos.HomePage = SetToString(.Item(REPOS_COL_HomePage))
            repos.AddrNotes = SetToString(.Item(REPOS_COL_AddrNotes))
        End With
        ' ExtID is not read from the row, so the returned repository has ExtID at its default
        ' value.
        Return repos
    End Function

    ''' <summary>
    ''' IDAR of the first repository with this name, or 0 when none has it.
    ''' </summary>
    Public Function ReposIDbyName(ByVal AddrName As String) As Integer
        ' A separate command on the same connection is used here, so the shared command's
        ' parameter list is not touched. The single ? is bound by position.
        Dim cmd As New OleDbCommand("SELECT IDAR FROM tblAR WHERE AddrName = ?", MCommon.gclsDAClooz.Connection)
        ' A Nothing name is searched as "", so the query looks for rows with an empty AddrName.
        ' Rows where AddrName is null do not match, because = never matches null.
        cmd.Parameters.Add(FieldNameToParamName(REPOS_COL_AddrName), IIf(AddrName Is Nothing, "", AddrName))
        ' ExecuteScalar returns the first column of the first row, or Nothing when no row matches.
        ' Without an ORDER BY, which matching row comes first is up to the database.
        Dim result As Object = cmd.ExecuteScalar()
        ' Both the no-row case and a null IDAR give 0. Any other result is converted implicitly
        ' from Object to Integer.
        Return IIf(result Is Nothing OrElse IsDBNull(result), 0, result)
    End Function

    ''' <summary>
    ''' Adds (qryReposInsert, the new IDAR is then read with MComboFly.CloozIdentityGet) or updates
    ''' (qryReposUpdate, by IDAR) one repository. Returns the number of rows written.
    ''' </summary>
    Public Function ReposManage(ByVal iActiontype As frmMain.enmActionTypes, ByVal iRepos As Repository) As Integer
        ' Parameters left on the shared command by earlier calls are cleared, so the positional
        ' list starts empty.
        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' qryReposUpdate declares @IDAR in its PARAMETERS clause, which makes it the first
            ' parameter by position.
            If iActiontype = frmMain.enmActionTypes.atUpdate Then .Add(FieldNameToParamName(REPOS_COL_IDAR), iRepos.IDAR)
            ' Missing text is sent as "" here, not as null as in the source fill. A stored
            ' repository therefore holds empty strings.
            .Add(FieldNameToParamName(REPOS_COL_AddrName), IIf(iRepos.AddrName Is Nothing, "", iRepos.AddrName))
            .Add(FieldNameToParamName(REPOS_COL_Address1), IIf(iRepos.Address1 Is Nothing, "", iRepos.Address1))
            .Add(FieldNameToParamName(REPOS_COL_Address2), IIf(iRepos.Address2 Is Nothing, "", iRepos.Address2))
            .Add(FieldNameToParamName(REPOS_COL_City), IIf(iRepos.City Is Nothing, "", iRepos.City))
            .Add(FieldNameToParamName(REPOS_COL_State), IIf(iRepos.State Is Nothing, "", iRepos.State))
            .Add(FieldNameToParamName(REPOS_COL_ZipCode), IIf(iRepos.ZipCode Is Nothing, "", iRepos.ZipCode))
            .Add(FieldNameToParamName(REPOS_COL_Country), IIf(iRepos.Country Is Nothing, "", iRepos.Country))
            .Add(FieldNameToParamName(REPOS_COL_Phone1), IIf(iRepos.Phone1 Is Nothing, "", iRepos.Phone1))
            .Add(FieldNameToParamName(REPOS_COL_Phone2), IIf(iRepos.Phone2 Is Nothing, "", iRepos.Phone2))
            .Add(FieldNameToParamName(REPOS_COL_Email), IIf(iRepos.Email Is Nothing, "", iRepos.Email))
            .Add(FieldNameToParamName(REPOS_COL_HomePage), IIf(iRepos.HomePage Is Nothing, "", iRepos.HomePage))
            .Add(FieldNameToParamName(REPOS_COL_AddrNotes), IIf(iRepos.AddrNotes Is Nothing, "", iRepos.AddrNotes))
        End With
        ' An action type other than add or update runs no query, and the function returns 0, the
        ' default Integer.
        Select Case iActiontype
            Case frmMain.enmActionTypes.atAdd
                ReposManage = MCommon.gclsDAClooz.SPExecute(CLOOZ_REPOS_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
            Case frmMain.enmActionTypes.atUpdate
                ReposManage = MCommon.gclsDAClooz.SPExecute(CLOOZ_REPOS_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
        End Select
        ' Clearing after the call leaves the shared command empty for the next caller.
        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
    End Function

    ''' <summary>
    ''' Merges the repositories listed in iReposIDs (the list ends at the first -1) into the first
    ''' one: its empty fields take the first value the others have, the sources, images, documents,
    ''' linked files and sync links of the others are pointed at it, and the others are deleted.
    ''' gintLastAddedRecordId is set to the kept IDAR. Returns False when fewer than two are listed.
    ''' </summary>
    Public Function MergeRepos(ByVal iReposIDs() As Integer) As Boolean
        ' Index 0 is the repository that is kept. Its IDAR must exist, or ReposGet throws before
        ' anything is changed.
        Dim keep As Repository = ReposGet(iReposIDs(0))
        Dim other As Repository
        Dim merged As Boolean = False
        ' Each statement takes the new ID first and the old ID second, which matches the Add order
        ' further down. The RefType and CloozRecType conditions limit the link tables to
        ' repository links, so links of other kinds that happen to share the number are left
        ' alone.
        Dim moves() As String = {"UPDATE tblSource SET IDAR = ? WHERE IDAR = ?", _
                                 "UPDATE tblPhotoFiles SET RepositoryID = ? WHERE RepositoryID = ?", _
                                 "UPDATE tblDocuments SET RepositoryID = ? WHERE RepositoryID = ?", _
                                 "UPDATE tblDocPhotoLink SET RefID = ? WHERE RefID = ? AND RefType = " & CInt(DigitalFilesView.eRefType.Repository), _
                                 "UPDATE tblSyncRecLink SET CloozID = ? WHERE CloozID = ? AND CloozRecType = " & CInt(cDB_Sync.eSyncRecType.Repository)}

        ' Counting starts at 1 because entry 0 is the kept repository.
        For i As Integer = 1 To iReposIDs.Length - 1
            ' -1 ends the list, so an array such as {7, 9, -1, -1} merges only repository 9 into
            ' 7.
            If iReposIDs(i) = -1 Then Exit For
            other = ReposGet(iReposIDs(i))
            ' A field is filled only while it is still empty, so the first other repository that
            ' has a value wins. For example, if the kept City is "", the second repository has
            ' "Leeds" and the third has "York", the result is "Leeds".
            If String.IsNullOrEmpty(keep.AddrName) Then keep.AddrName = other.AddrName
            If String.IsNullOrEmpty(keep.Address1) Then keep.Address1 = other.Address1
            If String.IsNullOrEmpty(keep.Address2) Then keep.Address2 = other.Address2
            If String.IsNullOrEmpty(keep.City) Then keep.City = other.City
            If String.IsNullOrEmpty(keep.State) Then keep.State = other.State
            If String.IsNullOrEmpty(keep.ZipCode) Then keep.ZipCode = other.ZipCode
            If String.IsNullOrEmpty(keep.Country) Then keep.Country = other.Country
            If String.IsNullOrEmpty(keep.Phone1) Then keep.Phone1 = other.Phone1
            If String.IsNullOrEmpty(keep.Phone2) Then keep.Phone2 = other.Phone2
            If String.IsNullOrEmpty(keep.Email) Then keep.Email = other.Email
            If String.IsNullOrEmpty(keep.HomePage) Then keep.HomePage = other.HomePage
            If String.IsNullOrEmpty(keep.AddrNotes) Then keep.AddrNotes = other.AddrNotes
            ' These updates run immediately for each merged repository, one statement at a time.
            ' If a later step fails, earlier moves stay in place.
            For Each sql As String In moves
                ' Each statement gets a new command, so its two positional parameters are never
                ' mixed with another statement's.
                Dim cmd As New OleDbCommand(sql, MCommon.gclsDAClooz.Connection)
                cmd.Parameters.Add("@NewID", keep.IDAR)
                cmd.Parameters.Add("@OldID", other.IDAR)
                cmd.ExecuteNonQuery()
            Next
            ' The repository is deleted only after all its references have been moved to the kept
            ' IDAR.
            MDelete.DeleteRepositoryByID(other.IDAR)
            merged = True
        Next

        ' The kept record is written once, after all fields have been combined. The update path
        ' adds IDAR as the first parameter, and qryReposUpdate uses it to find the row.
        If merged Then
            ReposManage(frmMain.enmActionTypes.atUpdate, keep)
            ' This is set only when a merge happened. When fewer than two repositories are listed,
            ' the previous value is left unchanged.
            gintLastAddedRecordId = keep.IDAR
        End If
        Return merged
    End Function
#End Region

End Class
