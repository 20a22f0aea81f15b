' Resets, loads and saves Source records through the shared data-access object
' MCommon.gclsDAClooz. SourceClear puts a Source back to blank defaults. SourceGet reads one row
' by ID through a stored procedure and maps each column into a Source. SourceManage sends an add,
' update or delete to the matching stored procedure. SourceGet and SourceManage share one command
' object, so each clears its parameter collection before setting up a call.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class CBLDoc

    ''' <summary>
    ''' Resets every field of the caller's Source, and ByRef lets the reset reach the variable the
    ''' caller passed. SourceID becomes -1, while SourceGet maps a null ID to 0, so a cleared Source
    ''' and one loaded with a null ID differ in SourceID.
    ''' </summary>
    Public Sub SourceClear(ByRef udtSource As Source)
        With udtSource
            .SourceID = -1
            .LegacyID = 0
            .SourceTitle = ""
            .DocumentTypeID = DocTypeEnum.dtNothing
            .Year = ""
            .EditionNumber = ""
            .VolumeNumber = ""
            .NumberOfVolumes = ""
            .ReprintYear = ""
            .Cost = ""
            .DigitalFile = ""
            .URL = ""
            .SourceLabel = ""
            .SourceLocation = ""
            .CDPublisherID = 0
            .CDCallNumber = ""
            .CDItemNumber = ""
            .CDPublYear = ""
            .PersonName = ""
            .CertificateNumber = ""
            .Location = ""
            .ArticleTitle = ""
            .AuthorID = 0
            .PublMonth = 0
            .PublDay = ""
            .ItemNumber = ""
            .FileNumber = ""
            .CollectionNumber = ""
            .FileOrCollectionName = ""
            ' Dates have no empty value, so both date fields get MCommon.GetDefDate. SourceGet
            ' uses the same default for null dates.
            .DownloadDate = MCommon.GetDefDate
            .CityID = 0
            .StateID = 0
            .CountryID = 0
            .PublisherID = 0
            .FileType = ""
            .Thumbnail = Nothing
            .UpdateDate = MCommon.GetDefDate
            .UpdatedBy = ""
            .BulkCapture = ""
            .SrcNote = ""
            .SrcMPub = ""
            .SrcRollNum = ""
            .IDST = 0
            .IDAR = 0
            .IDLR = 0
            .FilingRef = ""
            .SrcCallNum = ""
            .CreditLine = ""
            .ItemTypeID = 0
            .MediaTypeID = 0
            ' The Legacy fields are reset here, but SourceGet never reads them, so a loaded Source
            ' gets no values for them from the database.
            .LegacyIDSR = 0
            .LegacySrcName = ""
            .LegacySrcTitle = ""
            .LegacySrcAuthor = ""
            .LegacySrcPubl = ""
            .LegacySrcText = ""
            .LegacySrcNote = ""
            .LegacySrcTag = 0
            .LegacySrcMPub = ""
            .LegacySrcRollNum = ""
            .LegacySrcExclude = 0
            .LegacyIDST = 0
            .LegacyUsed = 0
            .LegacypSrcNote = 0
            .LegacyfSrcNote = 0
            .LegacytSrcNote = 0
            .LegacypSrcText = 0
            .LegacyfSrcText = 0
            .LegacytSrcText = 0
            .LegacyIDAR = 0
            .LegacyEnteredSD = 0
            .LegacyEnteredD = ""
            .LegacyFilingRef = ""
            .LegacySrcCallNum = ""
            .LegacyVerified = 0
            .LegacyPublished = 0
            .LegacyIDLR = 0
            .LegacyqsTag = 0
            .LegacySrcOverride = ""
            .LegacySrcSubsequent = ""
            .LegacySrcBibliography = ""
        End With
    End Sub


    ''' <summary>
    ''' Loads one Source by ID and returns it boxed as Object, so callers must cast it back to
    ''' Source. Only the first row of the first result table is read. If the procedure returns no
    ''' rows, Rows(0) throws and the exception is passed on to the caller.
    ''' </summary>
    Public Function SourceGet(ByVal iSourceType As DocTypeEnum, _
                              ByVal iSourceID As Integer) As Object

        Try
            Dim aryParas As New ArrayList
            Dim aryParas2 As New ArrayList
            ' The command object is shared, so parameters left by an earlier call must be removed
            ' before this one is built.
            MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
            ' The parameter name comes from the column name through FieldNameToParamName, the same
            ' mapping SourceManage uses for the delete key.
            Dim paraSourceID As New Data.OleDb.OleDbParameter(FieldNameToParamName(SOURCE_COL_SOURCEID), iSourceID)
            aryParas.Add(paraSourceID)
            Dim ds As Data.DataSet = MCommon.gclsDAClooz.SPExecute(CLOOZ_SOURCE_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, aryParas)
            Dim src As Source
            With ds.Tables(0).Rows(0)
                ' Nullable columns follow one of two patterns. IIf with IsDBNull picks a fallback:
                ' 0 for IDs and numbers, GetDefDate for dates, Nothing for Thumbnail. Text columns
                ' go through SetToString. For example, a row with CityID null and Year 1890 gives
                ' CityID 0 and Year as the string SetToString returns for 1890.
                src.SourceID = IIf(IsDBNull(.Item(SOURCE_COL_SOURCEID)), 0, .Item(SOURCE_COL_SOURCEID))
                src.LegacyID = IIf(IsDBNull(.Item("LegacyID")), 0, .Item("LegacyID"))
                src.SourceTitle = SetToString(.Item("SourceTitle"))
                src.Year = SetToString(.Item("Year"))
                src.EditionNumber = SetToString(.Item(SOURCE_COL_EDITION_NUMBER))
                src.VolumeNumber = SetToString(.Item(SOURCE_COL_VOLUME_NUMBER))
                src.NumberOfVolumes = SetToString(.Item(SOURCE_COL_NUMBER_OFVOLUMES))
                src.ReprintYear = SetToString(.Item(SOURCE_COL_REPRINT_YEAR))
                src.Cost = SetToString(.Item("Cost"))
                src.DigitalFile = SetToString(.Item(SOURCE_COL_DIGITAL_FILE))
                src.URL = SetToString(.Item(SOURCE_COL_URL))
                src.SourceLabel = SetToString(.Item(SOURCE_COL_SOURCE_LABEL))
                src.SourceLocation = SetToString(.Item(SOURCE_COL_SOURCE_LOCATION))
                ' IIf evaluates both branches before choosing one, which is harmless here because
                ' reading a null column just yields DBNull without throwing.
                src.CDPublisherID = IIf(IsDBNull(.Item(SOURCE_COL_CD_PUBLISHERID)), 0, .Item(SOURCE_COL_CD_PUBLISHERID))
                src.CDCallNumber = SetToString(.Item(SOURCE_COL_CD_CALL_NUMBER))
                src.CDItemNumber = SetToString(.Item(SOURCE_COL_CD_ITEM_NUMBER))
                src.CDPublYear = SetToString(.Item(SOURCE_COL_CD_PUBL_YEAR))
                src.PersonName = SetToString(.Item(SOURCE_COL_PERSON_NAME))
                src.CertificateNumber = SetToString(.Item(SOURCE_COL_CERTIFICATE_NUMBER))
                src.Location = SetToString(.Item(SOURCE_COL_LOCATION))
                src.ArticleTitle = SetToString(.Item(SOURCE_COL_ARTICLE_TITLE))
                src.AuthorID = IIf(IsDBNull(.Item(SOURCE_COL_ARTICLE_AUTHOR)), 0, .Item(SOURCE_COL_ARTICLE_AUTHOR))
                src.PublMonth = IIf(IsDBNull(.Item(SOURCE_COL_PUBL_MONTH)), 0, .Item(SOURCE_COL_PUBL_MONTH))
                src.PublDay = SetToString(.Item(SOURCE_COL_PUBL_DAY))
                src.ItemNumber = SetToString(.Item(SOURCE_COL_ITEM_NUMBER))
                src.FileNumber = SetToString(.Item(SOURCE_COL_FILE_NUMBER))
                src.CollectionNumber = SetToString(.Item(SOURCE_COL_COLLECTION_NUMBER))
                src.FileOrCollectionName = SetToString(.Item(SOURCE_COL_FILE_OR_COLLECTION_NAME))
                src.DownloadDate = IIf(IsDBNull(.Item(SOURCE_COL_DOWNLOAD_DATE)), MCommon.GetDefDate, .Item(SOURCE_COL_DOWNLOAD_DATE))
                src.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
                src.StateID = IIf(IsDBNull(.Item("StateID")), 0, .Item("StateID"))
                src.CountryID = IIf(IsDBNull(.Item("CountryID")), 0, .Item("CountryID"))
                ' A null DocumentTypeID falls back to 0 rather than to DocTypeEnum.dtNothing,
                ' which SourceClear uses.
                src.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                src.PublisherID = IIf(IsDBNull(.Item("PublisherID")), 0, .Item("PublisherID"))
                src.FileType = SetToString(.Item(DOCUMENT_COL_FILE_TYPE))
                ' A null Thumbnail becomes Nothing, matching the cleared state set by SourceClear.
                src.Thumbnail = IIf(IsDBNull(.Item("Thumbnail")), Nothing, .Item("Thumbnail"))
                src.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                src.UpdatedBy = SetToString(.Item("UpdatedBy"))
                src.IDLR = IIf(IsDBNull(.Item(SOURCE_COL_IDLR)), 0, .Item(SOURCE_COL_IDLR))
                src.BulkCapture = SetToString(.Item(SOURCE_COL_BULKCAPTURE))
                src.SrcNote = SetToString(.Item(SOURCE_COL_SRCNOTE))
                src.SrcMPub = SetToString(.Item(SOURCE_COL_SRCMPUB))
                src.SrcRollNum = SetToString(.Item(SOURCE_COL_SRCROLLNUM))
                src.IDST = IIf(IsDBNull(.Item(SOURCE_COL_IDST)), 0, .Item(SOURCE_COL_IDST))
                src.IDAR = IIf(IsDBNull(.Item("IDAR")), 0, .Item("IDAR"))
                src.FilingRef = SetToString(.Item(SOURCE_COL_FILINGREF))
                src.SrcCallNum = SetToString(.Item(SOURCE_COL_SRCCALLNUM))
                src.CreditLine = SetToString(.Item(SOURCE_COL_CREDITLINE))
                src.ItemTypeID = IIf(IsDBNull(.Item("ItemTypeID")), 0, .Item("ItemTypeID"))
                src.MediaTypeID = IIf(IsDBNull(.Item("MediaTypeID")), 0, .Item("MediaTypeID"))
            End With
            ' Assigning to the function name sets the return value, and the Source is boxed into
            ' the Object result.
            SourceGet = src
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs an add, update or delete for one Source and returns the Integer result of the executed
    ''' procedure. It returns 0 when the connection is closed or the action type is none of the
    ''' three.
    ''' </summary>
    Public Function SourceManage(ByVal iActiontype As frmMain.enmActionTypes, _
                                 ByVal iSource As Source) As Integer

        ' The check comes before any parameter work, so a closed connection shows a message box
        ' and returns 0 without touching the shared command.
        If MCommon.gclsDAClooz.ConnectionStateGet <> System.Data.ConnectionState.Open Then
            MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
            Return 0
        End If

        Try
            ' Parameters from any earlier call on the shared command are removed first, so they
            ' are not sent with this procedure.
            MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
            Select Case iActiontype
                Case frmMain.enmActionTypes.atAdd
                    ' CloozSourceParametersFill builds the parameters on the shared command.
                    ' SPExecute then gets Nothing as its list, as in the delete case, where the
                    ' key is placed straight on mcomCommand.Parameters first.
                    CloozSourceParametersFill(frmMain.enmActionTypes.atAdd, iSource)
                    ' The return variable starts at 0, so += gives the same result as plain
                    ' assignment.
                    SourceManage += MCommon.gclsDAClooz.SPExecute(CLOOZ_SOURCE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                    ' Clearing afterwards leaves no Source parameters on the shared command. The
                    ' delete case does not clear afterwards, and the next SourceGet or
                    ' SourceManage call clears before building its own.
                    MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
                Case frmMain.enmActionTypes.atUpdate
                    CloozSourceParametersFill(iActiontype, iSource)
                    SourceManage += MCommon.gclsDAClooz.SPExecute(CLOOZ_SOURCE_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
                    MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
                Case frmMain.enmActionTypes.atDelete
                    ' Delete needs only the key, so SourceID is the single parameter added instead
                    ' of the full set.
                    MCommon.gclsDAClooz.mcomCommand.Parameters.Add(FieldNameToParamName(CBLDoc.SOURCE_COL_SOURCEID), iSource.SourceID)
                    SourceManage = MCommon.gclsDAClooz.SPExecute(CLOOZ_SOURCE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
            End Select
        Catch e As Exception
            ' Exceptions from the procedure are passed on to the caller, so a failed call returns
            ' no value.
            Throw e
        End Try
    End Function

End Class
