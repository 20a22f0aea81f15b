Imports System.Data.OleDb

Namespace Conversion
Partial Public Class clsConversion

#Region "      tblDocuments "
    ''' <summary>
    ''' Copies every row of the input table on the old connection into the output table on the new
    ''' connection, which is cleared first. Each row's DocumentID is a running 1-based row number.
    ''' The result is the number of rows converted, returned as a string, and "0" when the input
    ''' table is empty.
    ''' </summary>
    Private Function tblDocuments( _
                                        ByVal st As stTablesArray, _
                                        ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, _
                                        ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String

        ' bCensus records whether the input has a "File" column and bExt3ID whether it has a
        ' "File2" column. Both must be present before any file value is read.
        Dim bCensus As Boolean, bExt3ID As Boolean, oCMD As System.Data.OleDb.OleDbCommand
        Dim oDA_tblDocuments As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS_tblDocuments As New DataSet
        Dim SourceCmd As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim oDA_tblDocuments1 As New System.Data.OleDb.OleDbDataAdapter
        Dim oDS_tblDocuments1 As DataSet = New DataSet
        Dim OldSourceCmd As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim sOldClooz_tblDocuments As String = "select * from " + st.InputTableName + ""
        Dim sOldSourceDocuments As String = "SELECT * from tblDocuments"
        ' Incremented before each row is converted, so it serves as the row's DocumentID, as the
        ' number passed to the row events, and as the final return value.
        Dim iDocumentsRowNumber As Integer = 0
        ' Source title counter passed to AddNewSource. It starts at 1 and advances only when a row
        ' actually gets a new source title, so rows that skip that branch do not consume a number.
        Dim iTitleID As Integer = 1

        SourceCmd.CommandText = sOldSourceDocuments
        SourceCmd.Connection = oNewCloozConnect
        oDA_tblDocuments.SelectCommand = SourceCmd

        ' get data from old table
        OldSourceCmd.CommandText = sOldClooz_tblDocuments
        OldSourceCmd.Connection = oOldCloozConnect
        oDA_tblDocuments1.SelectCommand = OldSourceCmd

        ' One command on the new connection is reused for every INSERT and UPDATE. Its CommandText
        ' is overwritten at each step.
        oCMD = New System.Data.OleDb.OleDbCommand
        oCMD.Connection = oNewCloozConnect

        oDA_tblDocuments.InsertCommand = oCMD

        ' The input rows are loaded fully into memory before the output table is cleared and rows
        ' are inserted one by one.
        oDA_tblDocuments1.Fill(oDS_tblDocuments1, st.InputTableName)
        oDA_tblDocuments.Fill(oDS_tblDocuments, st.OutputTableName)
        ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

        ' Check new fields "File", "File2", "Thumbnail", "Description"
        bCensus = IsFieldExists(oDS_tblDocuments1.Tables(st.InputTableName), "File")
        bExt3ID = IsFieldExists(oDS_tblDocuments1.Tables(st.InputTableName), "File2")
        Dim bThumbnail As Boolean = IsFieldExists(oDS_tblDocuments1.Tables(st.InputTableName), "Thumbnail")
        Dim bNewDescField As Boolean = IsFieldExists(oDS_tblDocuments1.Tables(st.InputTableName), "Description")
        For Each oRow As DataRow In oDS_tblDocuments1.Tables(st.InputTableName).Rows
            iDocumentsRowNumber = iDocumentsRowNumber + 1
            ' Raised with the 1-based row number before any value of the row is converted.
            RaiseEvent BeginRowConvertion(oRow, iDocumentsRowNumber)

            ' Concatenating with "" turns a DBNull year into an empty string. The resulting value
            ' feeds DocInfoGet, the Year column and AddNewSource.
            Dim year As Object = oRow("Year") & ""
            Dim oDay = IsValidSizeValue(oRow("Day"), oRow("PersonalFileID"), "Day", oRow.Table.TableName, "Day", "tblDocuments")

            Dim sEntryDate As String = Date.Now
            Dim sUpdatedBy As String = gstrUserName
            ' extra1 with DBNull replaced by "" is handed to DocInfoGet together with the year to
            ' decide the document type.
            Dim vResultsT = IIf(IsDBNull(oRow("extra1")), "", oRow("extra1"))
            Dim iMonthNum As Integer = GetMonthNumberByName(oRow("Month"))
            Dim sDescription As String = ""

            ' Get Document type (DocTypeID).
            Dim oType As CBLDoc.DocTypeEnum = DocInfoGet(oRow, mdsEvent, year, vResultsT)

            ' "Null" is the SQL keyword that is spliced unquoted into the INSERT. Any real value
            ' carries its own surrounding double quotes so it is spliced as a string literal.
            Dim sImageFile As String = "Null"
            Dim sFileType As String = "Null"

            ' Check EventID
            Dim iEventID As Integer = IIf(IsDBNull(oRow("EventID")), 0, oRow("EventID"))
            Dim iNewEventID As Integer
            If iEventID > 0 Then
                If transET.ContainsKey(iEventID) Then
                    iNewEventID = transET(iEventID)
                Else
                    If iEventID > 0 Then WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Event not found for old eventID: {0}.", iEventID), "", eTypeLogMessage.Warning)
                    iNewEventID = 0
                End If
            Else : iNewEventID = 0
            End If

            ' Get Description
            If bNewDescField Then
                If IsDBNull(oRow("Description")) Then
                    sDescription = ""
                Else
                    ' Embedded double quotes are doubled, the form a double-quoted SQL literal
                    ' requires.
                    sDescription = CStr(oRow("Description")).Replace("""", """""")
                End If
            End If

            ' File handling runs only when both file columns exist.
            If bCensus And bExt3ID Then
                If IsDBNull(oRow("File")) And IsDBNull(oRow("File2")) Then  ' Table has NO File value (File and File2 are Null).
                    sImageFile = "Null"
                    sFileType = "Null"
                Else ' Table has File or File2 value.
                    ' File2 is split first, and File overrides it when it is not null, so File
                    ' wins whenever both are filled. After splitting on "#", a single piece is
                    ' used as is; otherwise the piece at index 1 is used. For example,
                    ' "Scan#C:\img\a.jpg#" yields "C:\img\a.jpg".
                    Dim vTmp() As String
                    If Not IsDBNull(oRow("File2")) Then vTmp = oRow("File2").Split("#")
                    If Not IsDBNull(oRow("File")) Then vTmp = oRow("File").Split("#")
                    If UBound(vTmp) = 0 Then sImageFile = vTmp(0) Else sImageFile = vTmp(1)
                    ' The value is wrapped in double quotes only when neither end already has one.
                    ' For example, C:\img\a.jpg becomes "C:\img\a.jpg", while a value with a quote
                    ' at just one end stays unwrapped until QuoteFileValue normalises it.
                    If Not (sImageFile.StartsWith("""")) And Not (sImageFile.EndsWith("""")) Then
                        sImageFile = IIf(UBound(vTmp) = 0, """" & vTmp(0) & """", """" & vTmp(1) & """")
                    End If

                    ' The extension test lowercases the value and includes the closing quote, so
                    ' only wrapped values match. For example, "C:\img\A.JPG" becomes Picture. A
                    ' value beginning with "www or "http becomes Website, and anything else
                    ' non-empty becomes Document. The type is kept with its own quotes because it
                    ' is spliced directly into the INSERT.
                    If sImageFile.ToLower.EndsWith("bmp""") Or _
                        sImageFile.ToLower.EndsWith("jpg""") Or _
                        sImageFile.ToLower.EndsWith("jpeg""") Or _
                        sImageFile.ToLower.EndsWith("gif""") Or _
                        sImageFile.ToLower.EndsWith("tif""") Or _
                        sImageFile.ToLower.EndsWith("tiff""") Then
                        sFileType = """Picture"""
                    ElseIf sImageFile.ToLower.StartsWith("""www") Or _
                            sImageFile.ToLower.StartsWith("""http") Then
                        sFileType = """Website"""
                    ElseIf sImageFile.Length > 0 Then
                        sFileType = """Document"""
                    Else
                        sImageFile = "Null" : sFileType = "Null"
                    End If
                End If
            End If ' If bCensus And bExt3ID Then

            Dim theThumbnail As Byte() = Nothing
            ' A thumbnail is built only when the input has a Thumbnail column and the file was
            ' classified as Picture. The surrounding quotes are trimmed to get the file path.
            If bThumbnail And sFileType = """Picture""" Then
                If System.IO.File.Exists(sImageFile.Trim(""""c)) Then
                    Try
                        theThumbnail = cDBImage.CreateThumbnailBytes(sImageFile.Trim(""""c), 100)
                    Catch ex As Exception
                        ' A thumbnail failure is reported through ImageFileError and the log. The
                        ' row is still converted, just without a thumbnail.
                        RaiseEvent ImageFileError(oRow, iDocumentsRowNumber, "Image file '" & sImageFile & "' is inaccessible or wrong format. Can not create thumbnail.")
                        WriteToLog("Image file '" & sImageFile & "' is inaccessible or wrong format. Can not create thumbnail.", , eTypeLogMessage.Warning)
                    End Try
                Else
                    ' A missing picture file is reported the same way and does not stop the row.
                    RaiseEvent ImageFileError(oRow, iDocumentsRowNumber, "Image file '" & sImageFile & "' is not found. Can not create thumbnail.")
                    WriteToLog("Image file '" & sImageFile & "' is not found. Can not create thumbnail.", , eTypeLogMessage.Warning)
                End If
            End If

            ' Call number and historic name stay DBNull unless the type branch sets them. The
            ' parish, district and village IDs stay 0 unless the UK census branch resolves them.
            ' Every branch assigns sSD, sED and iStateID.
            Dim oDoc_CallNum As Object = DBNull.Value
            Dim oDoc_Historic_Name As Object = DBNull.Value
            Dim sSD, sED As Object
            Dim iStateID As Object
            Dim iCounty As Integer = 0
            Dim iTownship As Integer = 0
            Dim iVillage As Integer = 0

            ' The branches decide which source columns feed the output: oDoc_CallNum is written to
            ' ED, sSD to Extra1, sED to Extra2, and oDoc_Historic_Name to Historic Name.
            Select Case oType
                Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                    oDoc_CallNum = oRow("Call#")

                    If Not IsDBNull(oRow("Extra2")) Then
                        Dim vTmp() As String = oRow("Extra2").Split("#")
                        If UBound(vTmp) = 0 Then
                            oDoc_Historic_Name = vTmp(0) : oDoc_Historic_Name = oDoc_Historic_Name.ToString.Replace("http://", "")
                        Else
                            oDoc_Historic_Name = vTmp(1) : oDoc_Historic_Name = oDoc_Historic_Name.ToString.Replace("http://", "")
                        End If
                    End If
                    iStateID = 0
                    sSD = oRow("SD")
                    sED = oRow("Extra2")
                    ' AndAlso keeps the numeric comparison away from a null TownshipID. The
                    ' township name is read through gclsDAClooz.Connection, not through the two
                    ' connections passed in, and is resolved to a parish dictionary ID that is
                    ' written as ParishID.
                    If Not IsDBNull(oRow("TownshipID")) AndAlso oRow("TownshipID") > 0 Then
                        ' OleDb binds parameters by position to each "?", so the parameter name
                        ' here is only a label.
                        Dim oTmpCmd As New OleDb.OleDbCommand("Select Township from tblTownship where TownshipID=?", gclsDAClooz.Connection)
                        oTmpCmd.Parameters.AddWithValue("TownshipID", oRow("TownshipID"))
                        Dim oTmp As Object = oTmpCmd.ExecuteScalar
                        If Not IsDBNull(oTmp) Then
                            iCounty = GetDictID(CBLDictionary.DictionaryModesEnum.dmParish, CStr(oTmp))
                        Else
                            iCounty = 0
                        End If
                    Else
                        iCounty = 0
                    End If

                    ' Place3 is read from the old connection and resolved in district mode. The
                    ' result is written as DistrictID.
                    If Not IsDBNull(oRow("Place3ID")) AndAlso oRow("Place3ID") > 0 Then
                        Dim oTmpCmd As New OleDb.OleDbCommand("Select Place3 from tblPlace3 where Place3ID=?", oOldCloozConnect)
                        oTmpCmd.Parameters.AddWithValue("Place3ID", oRow("Place3ID"))
                        Dim oTmp As Object = oTmpCmd.ExecuteScalar
                        If Not IsDBNull(oTmp) Then
                            iTownship = GetDictID(CBLDictionary.DictionaryModesEnum.dmDistrict, CStr(oTmp))
                        Else
                            iTownship = 0
                        End If
                    Else
                        iTownship = 0
                    End If

                    ' Place2 is read from the old connection and resolved in village mode. The
                    ' result is written as VillageID.
                    If Not IsDBNull(oRow("Place2ID")) AndAlso oRow("Place2ID") > 0 Then
                        Dim oTmpCmd As New OleDb.OleDbCommand("Select Place2 from tblPlace2 where Place2ID=?", oOldCloozConnect)
                        oTmpCmd.Parameters.AddWithValue("Place2ID", oRow("Place2ID"))
                        Dim oTmp As Object = oTmpCmd.ExecuteScalar
                        If Not IsDBNull(oTmp) Then
                            iVillage = GetDictID(CBLDictionary.DictionaryModesEnum.dmVillage, CStr(oTmp))
                        Else
                            iVillage = 0
                        End If
                    Else
                        iVillage = 0
                    End If
                ' Canadian census rows set no call number or historic name, so both go in as
                ' DBNull.
                Case CBLDoc.DocTypeEnum.dtCAN1901Census
                    iStateID = oRow("StateID")
                    sSD = oRow("SD")
                    sED = oRow("ED")
                Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, _
                        CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, _
                        CBLDoc.DocTypeEnum.dtUS1940Census
                    ' For US censuses the ED column feeds both the ED output, as the call number,
                    ' and Extra2, through sED.
                    oDoc_CallNum = oRow("ED")
                    oDoc_Historic_Name = oRow("OS")
                    iStateID = oRow("StateID")
                    sSD = oRow("SD")
                    sED = oRow("ED")
                Case CBLDoc.DocTypeEnum.dtDirPopulation
                    ' The EventID translation is repeated here with the same rules as above, so
                    ' the result and any warning match the earlier step.
                    If Not IsDBNull(oRow("EventID")) Then
                        If transET.ContainsKey(oRow("EventID")) Then
                            iNewEventID = transET(oRow("EventID"))
                        Else
                            iNewEventID = 0
                            If oRow("EventID") > 0 Then WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Event not found for old EventID: {0}.", oRow("EventID")), "", eTypeLogMessage.Warning)
                        End If
                    Else : iNewEventID = 0
                    End If
                    oDoc_CallNum = oRow("ED")
                    oDoc_Historic_Name = oRow("OS")
                    iStateID = oRow("StateID")
                    sED = oRow("Extra2")
                    sSD = oRow("SD")
                Case Else
                    oDoc_CallNum = oRow("ED")
                    oDoc_Historic_Name = oRow("OS")
                    iStateID = oRow("StateID")
                    sED = oRow("Extra2")
                    sSD = oRow("SD")
            End Select

            ' A null RepositoryID becomes -1 and then 0. A non-negative ID is translated through
            ' transAR, and an unmapped ID becomes 0. Only positive unmapped IDs are logged, so an
            ' unmapped 0 stays 0 silently.
            Dim iRepositoryID As Integer = IIf(IsDBNull(oRow("RepositoryID")), -1, oRow("RepositoryID"))
            ' New Section (Repositiry).
            If iRepositoryID >= 0 Then
                If transAR.ContainsKey(iRepositoryID) Then
                    iRepositoryID = transAR(iRepositoryID)
                Else
                    If iRepositoryID > 0 Then WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Repository not found for old RepositoryID: {0}.", iRepositoryID), "", eTypeLogMessage.Warning)
                    iRepositoryID = 0
                End If
            Else : iRepositoryID = 0
            End If

            ' A null Place3ID counts as 0. The value gets mintDistrictIncreament added before it
            ' is written to Place3ID, so with an increment of 100, ID 7 becomes 107 and a null
            ' becomes 100.
            Dim iDistrictIDTmp As Integer = IIf(IsDBNull(oRow("Place3ID")), 0, oRow("Place3ID"))

            ' The column list and the VALUES list are matched purely by position, so adding or
            ' moving a column means editing both in the same order. Several columns get a literal
            ' Null, UpdatedBy gets an empty string, UpdateDate comes from GetDefDate, and TitleID
            ' is copied as is and may be patched after the insert.
            oCMD.CommandText = "INSERT INTO tblDocuments([#OnFormB], [All], [Call#], CityID, CountryID, CountyID, [Current Function], [Day], Description, DocumentID, " & _
                                                            "DocumentTypeID, ED, EventID, Extra1, Extra10, Extra2, Extra3, Extra4, Extra5, Extra6, " & _
                                                            "Extra7, Extra8, Extra9, FHL, File, FileType, Foundation, Head, " & _
                                                            "[Historic Function], [Historic Name], [Historical Significance], History, Item, Maps, " & _
                                                            "[Month], MPub, [Original Owner], OS, Other, [Other Buildings/Features], [Other Name], Ownership, " & _
                                                            "PersonalFileID, Place1ID, Place2ID, Place3ID, Place4ID, Place5ID, RepositoryID, Results, " & _
                                                            "[Roll#], Roof, SD, [Search Objective], [Significance Statement], StateID, StreetID, [Time Period], " & _
                                                            "[Title Search], TitleID, TownshipID, TypeID, UpdateDate, UpdatedBy, Walls, [Year], YearPub,ParishID,DistrictID,VillageID) VALUES (" & _
                                                            PR(oRow("#onFormB")) & "," & _
                                                            PR(oRow("All")) & "," & _
                                                            PR(oRow("Call#")) & "," & _
                                                            PR(oRow("CityID")) & "," & _
                                                            PR(oRow("CountryID")) & "," & _
                                                            PR(oRow("CountyID")) & "," & _
                                                            "Null," & _
                                                            PR(oDay) & "," & _
                                                            PR(sDescription, eEnumTypeData.IsString) & "," & _
                                                            CStr(iDocumentsRowNumber) & "," & _
                                                            CInt(oType) & "," & _
                                                            PR(oDoc_CallNum) & "," & _
                                                            CStr(iNewEventID) & "," & _
                                                            PR(sSD) & "," & _
                                                            PR(oRow("Extra10")) & "," & _
                                                            PR(sED) & "," & _
                                                            PR(oRow("Extra3")) & "," & _
                                                            PR(oRow("Extra4")) & "," & _
                                                            PR(oRow("Extra5")) & "," & _
                                                            PR(oRow("Extra6")) & "," & _
                                                            PR(oRow("Extra7")) & "," & _
                                                            PR(oRow("Extra8")) & "," & _
                                                            PR(oRow("Extra9")) & "," & _
                                                            PR(oRow("FHL")) & "," & _
                                                            QuoteFileValue(sImageFile) & "," & _
                                                            sFileType & "," & _
                                                            "Null," & _
                                                            PR(oRow("Head")) & ", Null, Null, Null, Null," & _
                                                            PR(oRow("Item")) & ", Null, " & PR(iMonthNum) & ", " & _
                                                            PR(oRow("MPub")) & _
                                                            ",Null," & PR(oDoc_Historic_Name) & ", Null, Null , Null, Null, " & _
                                                            PR(oRow("PersonalFileID")) & "," & _
                                                            PR(oRow("Place1ID")) & "," & _
                                                            PR(oRow("Place2ID")) & "," & _
                                                            CStr(iDistrictIDTmp + mintDistrictIncreament) & "," & _
                                                            PR(oRow("Place4ID")) & "," & _
                                                            PR(oRow("Place5ID")) & "," & _
                                                            CStr(iRepositoryID) & ",Null," & _
                                                            PR(oRow("Roll#")) & ", Null," & _
                                                            PR(oRow("SD")) & ",Null,Null," & PR(iStateID) & ",Null, Null, Null," & _
                                                            PR(oRow("TitleID")) & ", " & _
                                                            PR(oRow("TownshipID")) & ",Null, " & _
                                                            GetDefDate() & ", """", Null," & _
                                                            PR(year) & "," & _
                                                            PR(oRow("YearPub")) & "," & _
                                                            CStr(iCounty) & "," & _
                                                            CStr(iTownship) & "," & _
                                                            CStr(iVillage) & ")"
            ' Any failure in the insert or in the follow-up updates is rethrown as a new exception
            ' carrying only the PersonalFileID and the message. This ends the whole loop, so later
            ' rows are not converted and EndRowConvertion is not raised for this row.
            Try
                oCMD.ExecuteNonQuery()
                If Not (theThumbnail Is Nothing) Then
                    ' The thumbnail bytes cannot be spliced into SQL text, so they go through a
                    ' parameter on an UPDATE keyed by the DocumentID just inserted. Clearing the
                    ' parameters first keeps only this single value bound.
                    oCMD.CommandText = "UPDATE tblDocuments SET Thumbnail=[@Thumbnail] Where DocumentID=" & CStr(iDocumentsRowNumber)
                    oCMD.Parameters.Clear()
                    oCMD.Parameters.Add(New OleDb.OleDbParameter("Thumbnail", theThumbnail))
                    oCMD.ExecuteNonQuery()
                End If

                ' Source titles
                If oRow("Census") = True And IsDBNull(oRow("TitleID")) Then
                    Dim stNewSRCdt As New CBLDoc.Source
                    stNewSRCdt.SrcMPub = oRow("MPub") & ""
                    stNewSRCdt.SrcRollNum = oRow("Roll#") & ""
                    stNewSRCdt.SrcCallNum = oRow("FHL") & ""
                    stNewSRCdt.DigitalFile = IIf(sImageFile = "Null", "", sImageFile)
                    stNewSRCdt.FileType = IIf(sFileType = "Null", "", sFileType)

                    Dim iRepositoryIDTmp As Integer = IIf(IsDBNull(oRow("RepositoryID")), -1, oRow("RepositoryID"))
                    ' New Section (Repositiry).
                    If iRepositoryIDTmp >= 0 Then
                        If transAR.ContainsKey(iRepositoryIDTmp) Then
                            iRepositoryIDTmp = transAR(iRepositoryIDTmp)
                        Else
                            If iRepositoryIDTmp > 0 Then WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Repository not found for old RepositoryID: {0}.", iRepositoryIDTmp), "", eTypeLogMessage.Warning)
                            iRepositoryIDTmp = 0
                        End If
                    Else : iRepositoryIDTmp = 0
                    End If
                    ' The current counter is passed in and the returned ID is stored on the
                    ' document. The first such row passes 1 and the next passes 2.
                    Dim TitleID As Integer = AddNewSource(stNewSRCdt, year & "", oRow("CountryID"), "", CBLDoc.DocTypeEnum.dtSourcesDocument, iRepositoryIDTmp, iTitleID)
                    Dim UpdTitleCMD As Object = "Update tblDocuments SET TitleID=" & CStr(TitleID) & " WHERE DocumentID=" & CStr(iDocumentsRowNumber)
                    oCMD.CommandText = UpdTitleCMD
                    oCMD.ExecuteNonQuery()
                    iTitleID = iTitleID + 1
                ElseIf IsDBNull(oRow("TitleID")) Then
                    Dim updateTitleIDNULL As Object = "Update tblDocuments SET TitleID=0 WHERE DocumentID=" & CStr(iDocumentsRowNumber)
                    oCMD.CommandText = updateTitleIDNULL
                    oCMD.ExecuteNonQuery()
                End If
            Catch ex As Exception
                Dim ex1 As New System.Exception("Document:  PersonalFileID=" & oRow("PersonalFileID") & "  " & ex.Message & "")
                Throw ex1
            End Try

            ' Raised only after the row and all of its follow-up updates have succeeded.
            RaiseEvent EndRowConvertion(iDocumentsRowNumber)
        Next
        tblDocuments = CStr(iDocumentsRowNumber)
    End Function

    ''' <summary>
    ''' Returns the "Null" marker unchanged. Otherwise it strips at most one quote from each end,
    ''' doubles any remaining quotes and rewraps the value. For example, "C:\x "y".jpg" becomes
    ''' "C:\x ""y"".jpg".
    ''' </summary>
    Private Shared Function QuoteFileValue(ByVal sValue As String) As String
        If sValue = "Null" Then Return sValue
        Dim sInner As String = sValue
        If sInner.StartsWith("""") Then sInner = sInner.Substring(1)
        If sInner.EndsWith("""") Then sInner = sInner.Substring(0, sInner.Length - 1)
        Return """" & sInner.Replace("""", """""") & """"
    End Function
#End Region

End Class
End Namespace
