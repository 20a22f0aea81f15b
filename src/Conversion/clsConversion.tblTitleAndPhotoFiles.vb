' Copies three legacy tables from the old database into the new one over OleDb connections: titles
' become source records, photo files become image records with their person links, and
' document/person-file links feed tblPeopleFileLinkDocument. Each routine loads the whole old
' table into a DataSet, clears its target table, then walks the rows and raises BeginRowConvertion
' and EndRowConvertion around each one. Each row is turned into a structure and handed to a
' business object such as CBLDoc, CBLImage or AddNewRowTo_tblPeopleFileLinkDocument. Old
' repository and event keys are mapped through the class dictionaries transAR and transET, so
' those must be filled before these routines run. Each routine returns its row count as a string.
Imports Devart.Data.SQLite
Imports System.IO
Imports Devart.Data

Namespace Conversion
Partial Public Class clsConversion

#Region "converting Events declaration and Fuctions"

#End Region

#Region "Declarations"

#Region "Conversion Declaration"

#End Region '===================END Declarations


    '==================================================================

#End Region

#Region "convert tables"

    'Converts tblTitle table
    Private Function tblTitle(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDb.OleDbConnection, ByVal oNewCloozConnect As OleDb.OleDbConnection) As String

        ' Any exception is written to the log with the input and output table names and then
        ' rethrown, so the caller still sees the failure.
        Try
            Dim dapt As New OleDb.OleDbDataAdapter
            Dim ocbt As OleDb.OleDbCommandBuilder
            Dim dst As DataSet
            Dim strSQLt, WSQL As String
            Dim cmst As New OleDb.OleDbCommand
            Dim daptO As New OleDb.OleDbDataAdapter
            Dim dstO As DataSet
            Dim cmstO As New OleDb.OleDbCommand

            dst = New DataSet
            dstO = New DataSet

            'SQL for Old and New
            'SQL for Old database
            WSQL = "select * from " & st.InputTableName & ""
            ' Both queries are built by appending the table names from st. The new-table adapter
            ' gets a command builder attached and is filled only to load that table's schema and
            ' rows.
            strSQLt = "select * from " & st.OutputTableName & ""

            'For New database
            cmst.CommandText = strSQLt
            cmst.Connection = oNewCloozConnect
            dapt.SelectCommand = cmst

            'For Old database
            cmstO.CommandText = WSQL
            cmstO.Connection = oOldCloozConnect
            daptO.SelectCommand = cmstO

            ocbt = New OleDb.OleDbCommandBuilder(dapt)
            ' The old table is read fully into memory before the target table is cleared, so every
            ' source row is loaded before anything is written.
            daptO.Fill(dstO, st.InputTableName)
            dapt.Fill(dst, st.OutputTableName)

            'Clear New Clooz Title table 
            ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)

            Dim mbolThumbnailExist, MbolFileExist As Boolean
            Dim index As Integer

            ' Thumbnail and File may be missing from older schemas. Checking once here lets the
            ' loop skip those columns, because indexing a DataRow by a missing column name throws.
            mbolThumbnailExist = IsFieldExists(dstO.Tables(st.InputTableName), "Thumbnail")
            MbolFileExist = IsFieldExists(dstO.Tables(st.InputTableName), "File")

            'Process every row from old Clooz table
            For Each rowT As DataRow In dstO.Tables(st.InputTableName).Rows
                ' index starts at 0 and is raised before the event, so the first row is reported
                ' as 1. After the loop it also equals the number of rows processed.
                index += 1
                RaiseEvent BeginRowConvertion(rowT, index)

                Dim cdoc As New CBLDoc
                ' - - -- newSourceID for New Clooz table(for all new versions) : PK INT
                ' - - -- LegacyIDSR  for Old Clooz version: INT
                ' - - -- LegacyID for New Clooz table(for all new version) - this fiels keeps ID from elder version: INT
                ' - - -- SourceTitle:TEXT NOT NULL DEFAULT ''
                ' - - -- SourceLabel TEXT NOT NULL DEFAULT ''
                ' - - --IDLR :INT (DicLocations)
                ' - - --IDAR was LocationsID:INT 
                ' -  - -IDST NOT NULL DEFAULT 0: StatesID=integer from DictLocations
                ' -  - -PublisherID  Pub='ndx' to DictNames
                ' - - - AuthorID  Auth='ndx' to DictNames
                ' - - - DocumentTypeID=128
                ' - - - Year: TEXT NOT NULL DEFAULT ''
                ' - - - ItemNumber 
                ' - - - SrcRollNum 
                ' - - - SrcCallNum 
                ' - - - SrcNote 
                ' - - - CDCallNumber default ''

                Dim sSrcTite As New CBLDoc.Source
                ' The old TitleID is reused as the new SourceID, and it is copied again into
                ' FilingRef further down. LegacyIDSR is fixed at 0 and LegacyID copies it, so both
                ' are always 0.
                sSrcTite.SourceID = rowT("TitleID")
                sSrcTite.LegacyIDSR = 0
                sSrcTite.LegacyID = sSrcTite.LegacyIDSR

                If IsDBNull(rowT("Title")) Then
                    sSrcTite.SourceTitle = ""
                Else
                    sSrcTite.SourceTitle = rowT("Title")
                End If

                sSrcTite.SourceLabel = sSrcTite.SourceTitle
                ' The raw Location value, which may be DBNull, is passed straight to GetDictID,
                ' and the returned ID is stored.
                sSrcTite.IDLR = GetDictID(CBLDictionary.DictionaryModesEnum.dmLocation, rowT("Location"))
                ' A DBNull RepositoryID becomes -1 so that it falls into the empty-repository
                ' branch below. Examples: old ID 5 with transAR holding 5→12 gives 12. Old ID 5
                ' not in transAR logs a warning and gives 0. Old ID 0 not in transAR gives 0 with
                ' no warning. DBNull gives 0.
                sSrcTite.IDAR = IIf(IsDBNull(rowT("RepositoryID")), -1, rowT("RepositoryID"))

                If sSrcTite.IDAR >= 0 Then
                    'get new key for MyRepositoryID
                    If transAR.ContainsKey(sSrcTite.IDAR) Then
                        sSrcTite.IDAR = transAR.Item(sSrcTite.IDAR)
                    Else
                        'if a grantparent is not found add log event
                        If sSrcTite.IDAR > 0 Then
                            WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Repository not found for old RepositoryID: {0}.", sSrcTite.IDAR), "", eTypeLogMessage.Warning)
                        End If
                        'Assign an empty repository
                        sSrcTite.IDAR = 0
                    End If
                Else
                    'Assign an empty repository
                    sSrcTite.IDAR = 0
                End If

                sSrcTite.IDST = 0
                sSrcTite.PublisherID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, rowT("Publisher"))
                sSrcTite.AuthorID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, rowT("Author"))
                sSrcTite.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesBook 'Books
                ' Concatenating with an empty string turns DBNull into "", so nullable text
                ' columns never put DBNull into the structure.
                sSrcTite.Year = rowT("YearPub") & ""
                sSrcTite.ItemNumber = rowT("Item") & ""
                sSrcTite.SrcRollNum = rowT("Roll#") & "" 'SrcRollNum
                sSrcTite.SrcCallNum = rowT("Call#") & "" ' SrcCallNum
                sSrcTite.SrcNote = rowT("Remarks") & "" 'Source note
                sSrcTite.CDCallNumber = rowT("FHL") & "" ' CallNumber
                Dim objPhotoPath, objPhotoFileType As String
                objPhotoPath = ""
                objPhotoFileType = ""

                If MbolFileExist Then
                    If IsDBNull(rowT("File")) Then
                        objPhotoPath = ""
                        objPhotoFileType = ""
                    Else
                        ' File holds link text split on '#'. With one part that part is the path;
                        ' otherwise the second part is used. For example, "Photo#C:\pics\a.jpg#"
                        ' splits into three parts and yields C:\pics\a.jpg.
                        Dim arrLinkFieldText As String() = rowT("File").Split("#")
                        If UBound(arrLinkFieldText) = 0 Then
                            objPhotoPath = arrLinkFieldText(0)
                        Else
                            objPhotoPath = arrLinkFieldText(1)
                        End If
                        If objPhotoPath.ToLower.EndsWith("bmp") Or objPhotoPath.ToLower.EndsWith("jpg") Or objPhotoPath.ToLower.EndsWith("gif") Or objPhotoPath.ToLower.EndsWith("tif") Then
                            ''bmp, jpg, gif, tiff, tif
                            objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                            objPhotoFileType = "Picture"
                        ElseIf objPhotoPath.StartsWith("www") Or objPhotoPath.StartsWith("http") Then
                            objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                            objPhotoFileType = "Website"
                        ElseIf objPhotoPath.Length > 0 Then
                            objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                            objPhotoFileType = "Document"
                        Else
                            objPhotoPath = ""
                            objPhotoFileType = ""
                        End If
                    End If

                    ' DigitalFile and FileType are set only when the old table has a File column;
                    ' otherwise they keep the structure's defaults.
                    sSrcTite.DigitalFile = objPhotoPath 'DigitalFile
                    sSrcTite.FileType = objPhotoFileType
                End If

                'set the thumbnail to a private member and add it
                sSrcTite.Thumbnail = Nothing
                ' A thumbnail is attempted only for Picture paths that exist on disk. A missing or
                ' unreadable image raises ImageFileError and logs a warning, but the row is still
                ' added, without a thumbnail.
                If mbolThumbnailExist And objPhotoFileType = "Picture" Then
                    If IO.File.Exists(objPhotoPath) Then
                        Try
                            sSrcTite.Thumbnail = cDBImage.CreateThumbnailBytes(objPhotoPath, 100)
                        Catch ex As Exception
                            RaiseEvent ImageFileError(rowT, index, "Image file '" & objPhotoPath & "' is inaccessible or wrong format. Can not create thumbnail.")
                            WriteToLog("Image file '" & objPhotoPath & "' is inaccessible or wrong format. Can not create thumbnail.", "", eTypeLogMessage.Warning)
                        End Try
                    Else
                        RaiseEvent ImageFileError(rowT, index, "Image file '" & objPhotoPath & "' is not found. Can not create thumbnail.")
                        WriteToLog("Image file '" & objPhotoPath & "' is not found. Can not create thumbnail.", "", eTypeLogMessage.Warning)
                    End If
                End If

                ' The audit fields get a blank user and the date returned by GetDefDate, not the
                ' current time.
                sSrcTite.FilingRef = sSrcTite.SourceID
                sSrcTite.UpdatedBy = ""
                sSrcTite.UpdateDate = GetDefDate()
                ' SourceManage with atAdd inserts the built source; nothing is written to the new
                ' table before this call.
                cdoc.SourceManage(frmMain.enmActionTypes.atAdd, sSrcTite)

                ' DoEvents handles pending window messages so the UI can repaint between rows
                ' during a long conversion.
                Application.DoEvents()
                RaiseEvent EndRowConvertion(index)
            Next

            ' The count of processed rows is returned as text, "0" when the old table is empty.
            Return CStr(index)

        Catch ex As Exception
            WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName, ex.Message, eTypeLogMessage.Error)
            Throw ex
        End Try

    End Function

    'converts PhotoFiles table
    Private Function tblPhotoFiles(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDb.OleDbConnection, ByVal oNewCloozConnect As OleDb.OleDbConnection) As String

        'tbl PhotoFile
        Dim mbolSlidExist, mbolEventExist As Boolean

        ' This routine has no Try block, so exceptions reach the caller without being logged here.
        Dim daptPF As New OleDb.OleDbDataAdapter
        Dim ocbtPF As OleDb.OleDbCommandBuilder

        Dim strSQLt As String
        Dim OSQL As String

        Dim cmst As New OleDb.OleDbCommand
        Dim daptO As New OleDb.OleDbDataAdapter
        Dim dstO As DataSet
        Dim cmstO As New OleDb.OleDbCommand
        Dim dstPF As New DataSet

        dstO = New DataSet

        'SQL for Old and New
        'SQL for Old database
        OSQL = "select * from " & st.InputTableName & ""
        strSQLt = "select * from " & st.OutputTableName & ""

        'For New database
        cmst.CommandText = strSQLt
        cmst.Connection = oNewCloozConnect
        daptPF.SelectCommand = cmst

        'For Old database
        cmstO.CommandText = OSQL
        cmstO.Connection = oOldCloozConnect
        daptO.SelectCommand = cmstO

        ocbtPF = New OleDb.OleDbCommandBuilder(daptPF)
        daptO.Fill(dstO, st.InputTableName)
        daptPF.Fill(dstPF, st.OutputTableName)

        'Clear New Clooz table 
        ClearNewCloozTable(oNewCloozConnect, st.OutputTableName)
        'Clear New Clooz PeoplePhotoLink table 
        ClearNewCloozTable(oNewCloozConnect, "tblPeoplePhotoLink")

        'Check for old table field
        mbolSlidExist = IsFieldExists(dstO.Tables(st.InputTableName), "Slide")
        'Check for old table field
        mbolEventExist = IsFieldExists(dstO.Tables(st.InputTableName), "EventID")

        ' Both path variables are declared outside the loop, but every branch below assigns them,
        ' so no value carries over from an earlier row.
        Dim objPhotoPath, objPhotoFileType As String
        ' Process every row from old Clooz table
        Dim index As Integer
        For Each rowPF As DataRow In dstO.Tables(st.InputTableName).Rows
            index += 1
            RaiseEvent BeginRowConvertion(rowPF, index)

            Dim cPhotoObj As New CBLImage

            Dim cImageStruct As CBLImage.ImageStruct
            ' The new PhotoFileID is the current maximum plus one, read again for each row. Each
            ' row's insert must therefore finish before the next ID is computed, or two rows would
            ' get the same ID. The old PhotoFileID is kept only as the PhotoFile text.
            cImageStruct.PhotoFileID = cPhotoObj.MaxDocIDGet + 1
            cImageStruct.DocumentTypeID = 127
            'populate image structure
            'Bitmap file
            cImageStruct.PhotoFile = rowPF("PhotoFileID") & ""
            'Description
            cImageStruct.Description = rowPF("Description") & ""
            'Year
            cImageStruct.Year = rowPF("Year") & "" 'N 4
            'MonthID -> Month
            cImageStruct.MonthID = GetMonthNumberByName(rowPF("Month")) 'N 2 Jan,Feb
            'Day
            cImageStruct.Day = rowPF("Day") & "" 'N 2

            'OriginalChk
            cImageStruct.OriginalChk = IIf(IsDBNull(rowPF("Original")), False, rowPF("Original")) 'logic
            'CopyChk
            cImageStruct.CopyChk = IIf(IsDBNull(rowPF("Copy")), False, rowPF("Copy")) 'logic
            'ImageStruct.NegativeChk=>NegChk
            cImageStruct.NegChk = IIf(IsDBNull(rowPF("Neg")), False, rowPF("Neg")) 'logic

            'DigitizedChk
            cImageStruct.DigitizedChk = IIf(IsDBNull(rowPF("Digitized")), False, rowPF("Digitized"))

            'ArchiveassRepositoryID 
            'Assign the correct RepositoryID based on translation
            cImageStruct.RepositoryID = IIf(IsDBNull(rowPF("RepositoryID")), -1, rowPF("RepositoryID"))

            ' This uses the same repository mapping as titles: a DBNull or negative ID gives 0, a
            ' mapped ID is translated, and an unmapped positive ID logs a warning and gives 0.
            If cImageStruct.RepositoryID >= 0 Then
                'get new key for MyRepositoryID
                If transAR.ContainsKey(cImageStruct.RepositoryID) Then
                    cImageStruct.RepositoryID = transAR.Item(cImageStruct.RepositoryID)
                Else
                    'if a grantparent is not found add log event
                    If cImageStruct.RepositoryID > 0 Then
                        WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Repository not found for old RepositoryID: {0}.", cImageStruct.RepositoryID), "", eTypeLogMessage.Warning)
                    End If
                    'Assign an empty repository
                    cImageStruct.RepositoryID = 0
                End If
            Else
                'Assign an empty repository
                cImageStruct.RepositoryID = 0
            End If

            'SlideChk
            If mbolSlidExist Then cImageStruct.SlideChk = IIf(IsDBNull(rowPF("Slide")), False, rowPF("Slide"))

            'EventsTab.EventID==>ImageStruct.EventID
            If mbolEventExist AndAlso (Not IsDBNull(rowPF("EventID"))) Then
                'get new key for EventID
                If transET.ContainsKey(rowPF("EventID")) Then
                    ' EventID is translated through transET only when the column exists and is not
                    ' DBNull. An unmapped positive ID logs a warning, and every other case stores
                    ' 0.
                    cImageStruct.EventID = transET.Item(rowPF("EventID"))
                Else
                    'if a grantparent is not found add log event
                    If (rowPF("EventID") > 0) Then
                        WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Event not found for old EventID: {0}.", rowPF("EventID")), "", eTypeLogMessage.Warning)
                    End If
                    'set EventID=0
                    cImageStruct.EventID = 0
                End If
            Else
                cImageStruct.EventID = 0
            End If

            Dim arrLinkFieldText As String()
            ' Unlike tblTitle, File is read without checking that the column exists.
            If IsDBNull(rowPF("File")) Then
                objPhotoPath = ""
                objPhotoFileType = ""
            Else
                arrLinkFieldText = rowPF("File").Split("#")
                If UBound(arrLinkFieldText) = 0 Then
                    objPhotoPath = arrLinkFieldText(0).ToLower
                Else
                    objPhotoPath = arrLinkFieldText(1).ToLower
                End If
                If objPhotoPath.StartsWith("www") Or objPhotoPath.StartsWith("http") Then
                    objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                    objPhotoFileType = "Website"
                ElseIf objPhotoPath.EndsWith("bmp") Or objPhotoPath.EndsWith("jpg") Or objPhotoPath.EndsWith("gif") Or objPhotoPath.EndsWith("tif") Or objPhotoPath.EndsWith("png") Then
                    objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                    objPhotoFileType = "Picture"
                ElseIf objPhotoPath.Length > 0 Then
                    objPhotoPath = If(UBound(arrLinkFieldText) = 0, arrLinkFieldText(0), arrLinkFieldText(1))
                    objPhotoFileType = "Document"
                Else
                    objPhotoPath = ""
                    objPhotoFileType = ""
                End If
            End If

            cImageStruct.File = objPhotoPath
            cImageStruct.FileType = objPhotoFileType

            'set the thumbnail to a private member and add it
            cImageStruct.Thumbnail = Nothing
            If objPhotoFileType = "Picture" Then
                ' Carriage returns and line feeds are stripped only for the File.Exists check and
                ' the thumbnail; cImageStruct.File already holds the unstripped path.
                objPhotoPath = objPhotoPath.Replace(vbCr, "")
                objPhotoPath = objPhotoPath.Replace(vbLf, "")
                If IO.File.Exists(objPhotoPath) Then
                    Try
                        cImageStruct.Thumbnail = cDBImage.CreateThumbnailBytes(objPhotoPath, 100)
                    Catch ex As Exception
                        RaiseEvent ImageFileError(rowPF, index, "Image file '" & objPhotoPath & "' is inaccessible or wrong format. Can not create thumbnail.")
                        WriteToLog("Image file '" & objPhotoPath & "' is inaccessible or wrong format. Can not create thumbnail.", "", eTypeLogMessage.Warning)
                    End Try
                Else
                    RaiseEvent ImageFileError(rowPF, index, "Image file '" & objPhotoPath & "' is not found. Can not create thumbnail.")
                    WriteToLog("Image file '" & objPhotoPath & "' is not found. Can not create thumbnail.", "", eTypeLogMessage.Warning)
                End If
            End If

            'tblPhotoFiles => tblImages
            cPhotoObj.ImageManage(frmMain.enmActionTypes.atAdd, cImageStruct)


            '==================    ====================================
            Dim intRepositoryID As Integer
            ' RepositoryID is translated again from the raw column for the new source record. The
            ' same rules apply, so it ends up equal to cImageStruct.RepositoryID.
            intRepositoryID = IIf(IsDBNull(rowPF("RepositoryID")), -1, rowPF("RepositoryID"))

            If intRepositoryID >= 0 Then
                'get new key for MyRepositoryID
                If transAR.ContainsKey(intRepositoryID) Then
                    intRepositoryID = transAR.Item(intRepositoryID)
                Else
                    'if a grantparent is not found add log event
                    If intRepositoryID > 0 Then
                        WriteToLog("InputTable=" & st.InputTableName & "; OutputTable=" & st.OutputTableName & String.Format(" Repository not found for old RepositoryID: {0}.", intRepositoryID), "", eTypeLogMessage.Warning)
                    End If
                    'Assign an empty repository
                    intRepositoryID = 0
                End If
            Else
                'Assign an empty repository
                intRepositoryID = 0
            End If

            'Add to tblsource
            Dim iSourceID As Integer
            ' AddNewSource receives the photo Description and the translated repository with the
            ' image document type. The ID it returns is written back to the photo row below.
            iSourceID = AddNewSource(Nothing, "", 0, rowPF("Description") & "", CBLDoc.DocTypeEnum.dtSourcesImage, intRepositoryID, -1)
            'Update tblPhotoFiles
            Dim cmdUpdate As OleDb.OleDbCommand
            Dim strUpdate As Object
            ' The update targets tblPhotoFiles by name rather than st.OutputTableName. It matches
            ' on the new PhotoFileID that ImageManage was given, so it depends on that insert
            ' having used this ID.
            strUpdate = "Update tblPhotoFiles SET SourceID=" & iSourceID & " WHERE PhotoFileID=" & cImageStruct.PhotoFileID
            cmdUpdate = New OleDb.OleDbCommand(strUpdate, oNewCloozConnect)
            cmdUpdate.ExecuteNonQuery()
            '==================    ====================================


            OSQL = "select * from PeoplePhotoLink where PhotoFileID=?"
            'Add to tblPeoplePhotoLink  
            'Next we have to change the SEl SQL statement for the PeoplePhotoLink tobasked on the photofileid.
            'For New Database
            cmst.CommandText = strSQLt
            ' The new-table command is reset to the original select. The old-table command is
            ' reused for the per-photo link query.
            cmst.Connection = oNewCloozConnect
            daptPF.SelectCommand = cmst

            'For Old Database
            cmstO.CommandText = OSQL
            cmstO.Connection = oOldCloozConnect
            cmstO.Parameters.Clear()
            ' OleDb binds ? placeholders by position, so the parameter name has no effect.
            ' Clearing first matters because the same command object is reused for every photo and
            ' would otherwise collect one extra parameter per row.
            cmstO.Parameters.AddWithValue("@PhotoFileID", rowPF("PhotoFileID"))
            daptO.SelectCommand = cmstO

            ' A fresh DataSet for each photo keeps the previous photo's link rows from being
            ' processed again.
            Dim dstT1 As New DataSet
            daptO.Fill(dstT1, "PeoplePhotoLink")

            Dim mbolFldEnteredExist As Boolean
            mbolFldEnteredExist = IsFieldExists(dstT1.Tables("PeoplePhotoLink"), "Entered")

            Dim rwPPL As DataRow
            Dim rlPhotoActor As CBLImage.ImageDetail
            For Each rwPPL In dstT1.Tables("PeoplePhotoLink").Rows
                ' Each link ID is the current maximum in tblPeoplePhotoLink plus one, read again
                ' for every link, so links must be written one at a time. PersonID is copied
                ' without translation.
                rlPhotoActor.ID = MaxIDGet("tblPeoplePhotoLink", "ID") + 1
                rlPhotoActor.PersonID = rwPPL("PersonID")
                rlPhotoActor.PhotoFileID = cImageStruct.PhotoFileID
                rlPhotoActor.Age = rwPPL("Age") & "" 'Age
                rlPhotoActor.SurnameID = IIf(IsDBNull(rwPPL("SurnameID")), 0, rwPPL("SurnameID"))
                rlPhotoActor.GivenID = IIf(IsDBNull(rwPPL("GivenID")), 0, rwPPL("GivenID"))
                rlPhotoActor.Remarks = rwPPL("Remarks") & ""

                If mbolFldEnteredExist Then
                    ' Links marked Entered get today's date with the time removed and the current
                    ' user name. Unmarked links, and every link when the column is absent, get the
                    ' default date and a blank user.
                    If rwPPL("Entered") = True Then
                        Dim dtNow As Date = Now
                        rlPhotoActor.UpdateDate = dtNow.Date
                        rlPhotoActor.UpdatedBy = gstrUserName
                    Else
                        rlPhotoActor.UpdateDate = GetDefDate()
                        rlPhotoActor.UpdatedBy = ""
                    End If
                Else
                    rlPhotoActor.UpdateDate = GetDefDate()
                    rlPhotoActor.UpdatedBy = ""
                End If
                ' The person is linked to the new photo first, and then the link's details are
                ' written with ImageDetailUpdate.
                cPhotoObj.Link(CBLDoc.DocTypeEnum.dtPhoto, cImageStruct.PhotoFileID, rlPhotoActor.PersonID)
                cPhotoObj.ImageDetailUpdate(CBLDoc.DocTypeEnum.dtPhoto, rlPhotoActor)
            Next

            RaiseEvent EndRowConvertion(index)
        Next

        ' Returns the number of old photo rows processed, as text.
        Return CStr(index)

    End Function
    'Populates NEW tblPeopleFileLinkDocument table with data from Document and PeopleFileLink tables
    Private Function tblPeopleFileLinkDocument(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDb.OleDbConnection, ByVal oNewCloozConnect As OleDb.OleDbConnection) As String

        Dim objDocType As CBLDoc.DocTypeEnum

        Dim dst As DataSet
        Dim rlPFL As DataRelation

        Dim dstC As New OleDb.OleDbCommand
        Dim daptD As New OleDb.OleDbDataAdapter
        Dim SQLP As String
        Dim SQLD As String

        dst = New DataSet

        'List of SQL for old and New DB
        SQLD = "select * from Document"
        SQLP = "select * from PeopleFileLink"
        ' One adapter fills both old tables into the same DataSet, with its select command swapped
        ' between the two fills.
        daptD.SelectCommand = New OleDb.OleDbCommand(SQLD, oOldCloozConnect)
        daptD.Fill(dst, "Document")
        daptD.SelectCommand = New OleDb.OleDbCommand(SQLP, oOldCloozConnect)
        daptD.Fill(dst, "PeopleFileLink")

        'table data relations
        'Between peoplefilelink and document
        rlPFL = New DataRelation("rlDocument", dst.Tables("Document").Columns("PersonalFileID"), dst.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        dst.Relations.Add(rlPFL)

        ' These class-level flags record which optional PeopleFileLink columns exist. They are set
        ' before any row is processed.
        mblnPFLReference = IsFieldExists(dst.Tables("PeopleFileLink"), "Reference")
        mblnPFLDescription = IsFieldExists(dst.Tables("PeopleFileLink"), "Description")
        mblnPFLColor = IsFieldExists(dst.Tables("PeopleFileLink"), "Color")
        mblnPFLEntered = IsFieldExists(dst.Tables("PeopleFileLink"), "Entered")

        'Fill CountriesList for check correct Birth country
        FillCountriesList()

        'Clear New Clooz table otherwise multiple conversion will add same data
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkDocument")

        'Process every row from old Clooz table
        Dim xRows As Integer
        Dim drPFL, drD As DataRow

        'ParentTable = table "Document"
        For Each drPFL In rlPFL.ParentTable.Rows
            For Each drD In drPFL.GetChildRows("rlDocument")
                ' drPFL is a Document row and drD is one of its PeopleFileLink rows. DocInfoGet is
                ' given the Document row and mdsEvent. Only the ten document types listed are
                ' converted; any other type is skipped without raising events.
                objDocType = DocInfoGet(drPFL, mdsEvent, "", "")
                If objDocType = CBLDoc.DocTypeEnum.dtPassengerListEarly Or objDocType = CBLDoc.DocTypeEnum.dtGenericDocument Or _
                    objDocType = CBLDoc.DocTypeEnum.dtBirthRecord Or objDocType = CBLDoc.DocTypeEnum.dtMarriageRecord Or _
                    objDocType = CBLDoc.DocTypeEnum.dtDeathRecord Or objDocType = CBLDoc.DocTypeEnum.dtDeed Or _
                    objDocType = CBLDoc.DocTypeEnum.dtCorrespondence Or objDocType = CBLDoc.DocTypeEnum.dtFuneralRecord Or _
                    objDocType = CBLDoc.DocTypeEnum.dtNaturalization Or objDocType = CBLDoc.DocTypeEnum.dtSSDI Then


                    ' The begin event gets the success count so far, while the insert is given
                    ' that count plus one. xRows rises only when the insert reports success.
                    ' Example: if the first attempt fails, Begin gets 0, the insert gets 1, End
                    ' gets 0, and the next attempt is given 1 again.
                    RaiseEvent BeginRowConvertion(drPFL, xRows)
                    If AddNewRowTo_tblPeopleFileLinkDocument(drPFL, drD, oNewCloozConnect, xRows + 1, objDocType) Then
                        xRows = xRows + 1
                    End If
                    RaiseEvent EndRowConvertion(xRows)
                End If
            Next
        Next

        ' Returns the number of rows successfully added, not the number of rows examined.
        Return CStr(xRows)

    End Function

#End Region

End Class
End Namespace
