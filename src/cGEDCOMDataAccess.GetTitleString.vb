Imports System.IO

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

    ''' <summary>
    ''' Changes Src.SourceTitle in place and returns the new value. Calling it twice on the same
    ''' source appends the edition, date, media and citing parts a second time, so call it once per
    ''' source.
    ''' </summary>
    Public Overridable Function GetTitleString(ByRef Src As CBLDoc.Source) As String Implements IExtDataAccess.GetTitleString
        Dim strTitle As String
        Dim info As New CBLDoc
        Dim strMediaType As String
        Dim strMediaTitle As String
        Dim strLocation As String
        Dim strPubl As String
        Dim strReprintYear As String
        Dim dictionary As New CBLDictionary
        Dim strDate As String
        Dim strPublDate As String
        Dim strPublLocation As String
        Dim strPublName As String
        strTitle = ""


        '***************************************************************************************
        'Get Title String
        '***************************************************************************************
        '    Source Detail Title
        '    Source Type:
        '        Book            {Reprint (year), }[Location: ]Publisher, YearPub
        '    (Edition)
        '    (Volumes) {in [series] or [Volume]}
        '    Page [a] line [y] of [road name]
        '    (Video, DVD or Mapping Leaflet only)
        '    (Article Title)
        '    Source Media Type:
        '         line property
        '    Location property: http://.../..
        '    (Call Number Property)**
        '    {citing [Credit Line] [type of source]}
        '***************************************************************************************
        With Src
            ' Each branch builds strTitle (or edits .SourceTitle directly). The shared step after
            ' End Select appends whatever strTitle still holds.
            Select Case .DocumentTypeID
                Case CBLDoc.DocTypeEnum.dtSourcesBook
                    strReprintYear = ""
                    strLocation = dictionary.GetDictString(.IDLR, CBLDictionary.DictionaryModesEnum.dmLocation)
                    strPubl = dictionary.GetDictString(.PublisherID, CBLDictionary.DictionaryModesEnum.dmName)
                    If .ReprintYear.Length > 0 Then
                        'Reprint Mode
                        strReprintYear = String.Format("{0}; reprint, ", .ReprintYear)
                    End If
                    If strLocation.Length > 0 Then
                        ' Example: reprint "1990", location "London", publisher "Smith", year
                        ' "1850" gives "1990; reprint, London: Smith, 1850". The publisher and
                        ' year are added only when a location exists.
                        strReprintYear = String.Format("{0}{1}: {2}, {3}", strReprintYear, strLocation, strPubl, .Year)
                    End If
                    ' These replacements remove separators left by empty parts. For example, an
                    ' empty publisher turns "London: , 1850" into "London: 1850".
                    strReprintYear = strReprintYear.Replace(", : ", ", ")
                    strReprintYear = strReprintYear.Replace(": , ", ": ")
                    strReprintYear = strReprintYear.Replace(", , ", ", ")
                    If strReprintYear.Length > 0 Then
                        strTitle = String.Format("{0}({1}) ", strTitle, strReprintYear)
                    End If

                    If Not String.IsNullOrEmpty(.EditionNumber) Then
                        strTitle = String.Format("{0}Edition {1}", strTitle, .EditionNumber)
                    End If
                    If Not String.IsNullOrEmpty(.NumberOfVolumes) Then
                        If strTitle.Length > 0 Then
                            strTitle = String.Format("{0}, {1} volumes ", strTitle, .NumberOfVolumes)
                        Else
                            strTitle = String.Format("{0} volumes ", .NumberOfVolumes)
                        End If
                    End If
                    'Move the Edition and Volume info into the Title
                    If strTitle.Length > 0 Then
                        .SourceTitle = .SourceTitle & ", " & strTitle
                        ' Cleared so the shared step after End Select does not append the edition
                        ' and volume text a second time.
                        strTitle = ""
                    Else
                        .SourceTitle = .SourceTitle & strTitle
                    End If

                Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                    If Not String.IsNullOrEmpty(.PersonName) Then
                        .SourceTitle = String.Format("{0}, {1}", .SourceTitle, .PersonName)
                    End If
                    If Not String.IsNullOrEmpty(.CertificateNumber) Then
                        .SourceTitle = String.Format("{0}, {1}", .SourceTitle, .CertificateNumber)
                    End If
                    'Move the source Author (Office Name) to legacy field
                    If .IDAR > 0 Then
                        .LegacySrcAuthor = CType(info.ReposGet(.IDAR), CBLDoc.Repository).AddrName
                    End If

                Case CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtSourcesImage, CBLDoc.DocTypeEnum.dtSourcesRegister
                    ' The item, file and collection text is not added to the title here. The
                    ' shared step after End Select appends it.
                    strTitle = .FileOrCollectionName
                    If .ItemNumber.Length > 0 Then
                        'File Mode
                        strTitle = String.Format("{0}, item: {1}", strTitle, .ItemNumber)
                    End If
                    If .FileNumber.Length > 0 Then
                        'File Mode
                        strTitle = String.Format("{0}, file: {1}", strTitle, .FileNumber)
                    End If
                    If .CollectionNumber.Length > 0 Then
                        'Collection Mode
                        strTitle = String.Format("{0}, collection: {1}", strTitle, .CollectionNumber)
                    End If

                Case CBLDoc.DocTypeEnum.dtSourcesJournal
                    '    Total p.46 "2, Article Title", item 3, the order is:
                    '    "Article Title, (Series): Journal Name, Volume Name"
                    If Not String.IsNullOrEmpty(.ArticleTitle) Then
                        .SourceTitle = String.Format("{0}, {1}", .ArticleTitle, .SourceTitle)
                    End If
                    If .VolumeNumber.Length > 0 Then
                        strTitle = String.Format("volume {0} ", .VolumeNumber)
                    End If
                    strDate = ""
                    If .PublMonth > 0 Then
                        strDate = MGEDCommon.GetMonthNameByNumber(.PublMonth)
                    End If
                    If .Year.Length > 0 Then
                        If strDate.Length > 0 Then
                            strDate = String.Format("{0}, {1}", strDate, .Year)
                        Else
                            strDate = .Year
                        End If
                    End If
                    ' Example: volume "5" and year "1901" with no month give "volume 5 (1901):".
                    ' With no date, the "():" pair is removed, leaving "volume 5 ".
                    strTitle = String.Format("{0}({1}):", strTitle, strDate)
                    strTitle = strTitle.Replace("():", "")

                Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                    '(Series): Article Title to note.  
                    'Newspaper Name, (dateDay Month Year), page pg., col col.
                    If Not String.IsNullOrEmpty(.ArticleTitle) Then
                        .SourceTitle = String.Format("{0}, {1}", .ArticleTitle, .SourceTitle)
                    End If
                    If .VolumeNumber.Length > 0 Then
                        strTitle = String.Format("volume {0} ", .VolumeNumber)
                    End If
                    '(12 July 1999), page 15, col. 3.
                    strDate = ""
                    If .PublDay.Length > 0 Then
                        strDate = .PublDay & " "
                    End If
                    If .PublMonth > 0 Then
                        strDate = String.Format("{0}{1}", strDate, MGEDCommon.GetMonthNameByNumber(.PublMonth))
                    End If
                    If .Year.Length > 0 Then
                        If strDate.Length > 0 Then
                            strDate = String.Format("{0}, {1}", strDate, .Year)
                        Else
                            strDate = .Year
                        End If
                    End If
                    strTitle = String.Format("{0}{1} ", strTitle, strDate)
                    strPublDate = ""
                    strPublLocation = dictionary.GetDictString(.IDLR, CBLDictionary.DictionaryModesEnum.dmLocation)
                    strPublName = dictionary.GetDictString(.PublisherID, CBLDictionary.DictionaryModesEnum.dmName)
                    If strPublLocation.Length > 0 Then
                        If strPublName.Length > 0 Then
                            strPublDate = String.Format("{0}: {1}", strPublLocation, strPublName)
                        Else
                            strPublDate = strPublLocation
                        End If
                    Else
                        strPublDate = strPublName
                    End If
                    If .Year.Length > 0 Then
                        strPublDate = String.Format("{0}, {1}", strPublDate, .Year)
                    End If
                    ' Covers an empty location and publisher, which would leave ", 1999". The
                    ' result becomes "1999", giving "(1999) ".
                    If strPublDate.StartsWith(", ") Then strPublDate = .Year
                    If strPublDate.Length > 0 Then
                        strTitle = String.Format("{0}({1}) ", strTitle, strPublDate)
                    End If

                Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                    'Online (typically) publication, approx months/days/years
                    If Not String.IsNullOrEmpty(.ArticleTitle) Then
                        .SourceTitle = String.Format("{0}, {1}", .SourceTitle, .ArticleTitle)
                    End If
                    If .URL.Length > 0 Then
                        ' strTitle is still empty at this point in the website case, so only the
                        ' URL is used.
                        strTitle = String.Format("online <{1}>", strTitle, .URL)
                    End If
                    strDate = ""
                    If .PublDay.Length > 0 Then
                        strDate = .PublDay & " "
                    End If
                    If .PublMonth > 0 Then
                        strDate = String.Format("{0}{1}", strDate, MGEDCommon.GetMonthNameByNumber(.PublMonth))
                    End If
                    If .Year.Length > 0 Then
                        If strDate.Length > 0 Then
                            strDate = String.Format("{0}, {1}", strDate, .Year)
                        Else
                            strDate = .Year
                        End If
                    End If

                    If strDate.Length > 0 Then
                        ' Without a URL this starts with ", ". The doubled separator is collapsed
                        ' at the end of the method.
                        strTitle = String.Format("{0}, accessed {1} ", strTitle, strDate)
                    End If
            End Select
            'The date and location is included in the publication string.  Don't put it in here, as
            ' we don't consistently add the TITL on export.   Leave the time here just in case we reverse this 
            ' behavior in the future.
            If strTitle.Length > 0 Then
                .SourceTitle = .SourceTitle & ", " & strTitle
                strTitle = ""
            End If


            '  Source Media Type:
            '    Media Type:  Note: Do not put by line under "Source" title field
            '    Caption: same as the media type filed
            '    (Series), Roll and Part Number or Leaflet Number are known as:
            '    Filename and Ext: path

            '***************************************************************************************
            'Get Media Type String
            '***************************************************************************************
            strMediaType = dictionary.GetDictString(.MediaTypeID, CBLDictionary.DictionaryModesEnum.dmMediaType)
            strMediaTitle = strMediaType
            ' With a credit line, series and roll are placed after "citing" further down instead
            ' of with the media type, so they are not written twice.
            If .CreditLine.Length = 0 Then
                If .SrcMPub.Length > 0 Then
                    strMediaTitle = String.Format("{0} series {1}", strMediaTitle, .SrcMPub)
                End If
                If .SrcRollNum.Length > 0 Then
                    strMediaTitle = String.Format("{0} roll/part {1}", strMediaTitle, .SrcRollNum)
                End If
                If strMediaTitle.Length > 0 Then
                    strTitle = strTitle & " " & strMediaTitle
                End If
            End If

            '***************************************************************************************
            'Get Location string
            '***************************************************************************************
            If .Location.Length > 0 Then
                strTitle = String.Format("{0}, online <{1}>", strTitle, .Location)
            End If

            If .CDCallNumber.Length > 0 Then
                'there is no way to tell if it's a FHL number etc, but this will catch them all and is less
                ' confusing to the user
                strTitle = String.Format("{0}, call number {1}", strTitle, .CDCallNumber)
            End If
            If .CDItemNumber.Length > 0 Then
                'there is no way to tell if it's a FHL number etc, but this will catch them all and is less
                ' confusing to the user
                strTitle = String.Format("{0}, item number {1}", strTitle, .CDItemNumber)
            End If

            'Get Credit Line - Readjust Title line to remove approx, and Media string from Title as Media string is replbicated by
            ' Credit Line
            '***************************************************************************************
            'Credit Line
            '***************************************************************************************
            If .CreditLine.Length > 0 Then
                ' The credit line comes after the location and call or item numbers. The series
                ' and roll follow it.
                strTitle = String.Format("{0}, citing {1}", strTitle, .CreditLine)
                strMediaTitle = ""
                If .SrcMPub.Length > 0 Then
                    strMediaTitle = .SrcMPub 'series
                End If
                If .SrcRollNum.Length > 0 Then
                    If strMediaTitle.Length > 0 Then
                        strMediaTitle = String.Format("{0}, roll {1}", strMediaTitle, .SrcRollNum)
                    Else
                        strMediaTitle = String.Format("roll {1}", strMediaTitle, .SrcRollNum)
                    End If
                End If
                If strMediaTitle.Length > 0 Then
                    strTitle = strTitle & " " & strMediaTitle
                End If
            End If

            If strTitle.Length > 0 Then
                If .SourceTitle.Length > 0 Then
                    .SourceTitle = .SourceTitle & ", " & strTitle
                Else
                    .SourceTitle = strTitle
                End If
            End If
            ' Collapses separators doubled by empty parts. For example, "Title, , accessed 1999"
            ' becomes "Title, accessed 1999".
            .SourceTitle = .SourceTitle.Replace(", , ", ", ")
            Return .SourceTitle
        End With

    End Function

    ''' <summary>
    ''' The result has no parentheses. Example: city "Salt Lake City", state "Utah", publisher
    ''' "Deseret", year "1950" give "Salt Lake City, Utah: Deseret, 1950". Website sources always
    ''' give "".
    ''' </summary>
    Public Overridable Function GetPublString(ByRef Src As CBLDoc.Source) As String Implements IExtDataAccess.GetPublString
        ' Source Media Extended Location:
        '  (Removed actor/author data)
        '  [CDCity, ][CDState, ][country]: [CDPublisherName], PublicationYear

        Dim strLocation As String
        Dim strPublYear As String
        Dim strCountry As String
        Dim strCity As String
        Dim strState As String
        Dim strPublName As String
        Dim strCityStateCountry As String
        Dim dictionary As New CBLDictionary
        Dim strPubl As String
        strPubl = ""

        Select Case Src.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtSourcesBook
            Case CBLDoc.DocTypeEnum.dtSourcesCertificate
            Case CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtSourcesImage, CBLDoc.DocTypeEnum.dtSourcesRegister
            Case CBLDoc.DocTypeEnum.dtSourcesJournal
            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
            Case CBLDoc.DocTypeEnum.dtSourcesWebsite

        End Select

        '***************************************************************************************
        'Get Publisher String
        '***************************************************************************************
        strPublYear = Src.CDPublYear
        strPublName = dictionary.GetDictString(Src.CDPublisherID, CBLDictionary.DictionaryModesEnum.dmName)
        strCity = dictionary.GetDictString(Src.CityID, CBLDictionary.DictionaryModesEnum.dmCities)
        strState = dictionary.GetDictString(Src.StateID, CBLDictionary.DictionaryModesEnum.dmState)
        strCountry = dictionary.GetDictString(Src.CountryID, CBLDictionary.DictionaryModesEnum.dmCountry)
        strLocation = ""

        strCityStateCountry = ""
        If strCity.Length > 0 Then strCityStateCountry = String.Format("{0}, ", strCity)
        If strState.Length > 0 Then strCityStateCountry = String.Format("{0}{1}, ", strCityStateCountry, strState)
        If strCountry.Length > 0 Then strCityStateCountry = String.Format("{0}{1}", strCityStateCountry, strCountry)
        ' Removes the trailing separator when the country is empty. For example, "Salt Lake City,
        ' Utah, " becomes "Salt Lake City, Utah".
        If strCityStateCountry.EndsWith(", ") Then
            strCityStateCountry = strCityStateCountry.Substring(0, strCityStateCountry.Length - 2)
        End If

        strLocation = String.Format("({0}: {1}, {2})", strCityStateCountry, strPublName, Src.CDPublYear)
        ' strLocation always has at least its parentheses, so only the document type decides
        ' whether it is used.
        If strLocation.Length > 0 And Src.DocumentTypeID <> CBLDoc.DocTypeEnum.dtSourcesWebsite Then
            strPubl = String.Format("{0} {1}", strPubl, strLocation)
        End If
        ' Don't put Media Extended Location into title until we get GEDCOM reader, as this is extra title clutter
        strPubl = strPubl.Replace("(: ", "(")
        strPubl = strPubl.Replace("  ", " ")
        strPubl = strPubl.Replace(", )", ")")
        strPubl = strPubl.Replace("()", "")
        strPubl = strPubl.Replace("(,", "(")
        strPubl = strPubl.Replace("(", "")
        strPubl = strPubl.Replace(")", "")


        Return strPubl.Trim
    End Function


    Public Overridable Function DestinationName() As String
        Dim strDest As String

        'Return the name of the file type to be exported to
        'Used to report stats after import has been completed.
        If ExtFileType = modOpenDatabase.eFileInterfaceType.GEDCOM Then
            strDest = "GEDCOM"
        ElseIf ExtFileType = modOpenDatabase.eFileInterfaceType.FTM Then
            strDest = "FTM"
        ElseIf ExtFileType = modOpenDatabase.eFileInterfaceType.TMG Then
            strDest = "TMG"
        Else
            strDest = "Unknown"
        End If
        Return strDest
    End Function

    Public Overridable Function SelectGEDCOMFilename() As String
        Dim SaveFileDialog As New SaveFileDialog
        Dim bOK As Boolean = False
        Dim sFileName As String = ""

        ' The dialog asks before an existing file is chosen, which is why the stream below can
        ' truncate without asking again.
        SaveFileDialog.OverwritePrompt = True
        SaveFileDialog.DefaultExt = "ged"
        SaveFileDialog.FileName = "CloozExport.ged"
        SaveFileDialog.Filter = "GEDCOM (*.ged)|*.ged"

        ' Repeats until the user picks a name different from the linked file or cancels. Cancel
        ' returns "".
        While bOK = False
            If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                'save path for next looping in same application session
                sFileName = SaveFileDialog.FileName

                ' Writing over the linked file is refused, so the dialog opens again with the
                ' default name.
                If sFileName = FilePath Then
                    System.Windows.Forms.MessageBox.Show("The file name cannot be the same as the linked file name.  Please choose another name.", "GEDCOM Filename", _
                           System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                    SaveFileDialog.FileName = "CloozExport.ged"
                    sFileName = ""
                Else
                    bOK = True
                End If
            Else
                sFileName = ""
                bOK = True
            End If
        End While

        SelectGEDCOMFilename = sFileName
    End Function

    Public Overridable Function WriteGEDCOM(ByRef GEDFile As cGEDFile) As Boolean
        'returns True if Export successful
        '        False if user cancels.
        Dim strFullFilePath As String
        Dim fs As FileStream

        strFullFilePath = SelectGEDCOMFilename()

        ' An empty name means the user cancelled. Nothing is created or written.
        If String.IsNullOrEmpty(strFullFilePath) Then
            WriteGEDCOM = False
            Exit Function
        End If

        ' Example: "C:\out\family.txt" becomes "C:\out\family.ged". The last four characters are
        ' treated as the extension.
        If Right(strFullFilePath, 4).ToUpper() <> ".GED" Then
            strFullFilePath = Left(strFullFilePath, strFullFilePath.Length - 4) & ".ged"
        End If

        ' The header gets only the file name, without its folder.
        Dim filename As String = Path.GetFileName(strFullFilePath)
        GEDFile.HeaderRecord.Filename = filename

        If File.Exists(strFullFilePath) Then
            ' FileMode.Create truncates an existing file, so both branches replace the whole
            ' content.
            fs = New FileStream(strFullFilePath, FileMode.Create, FileAccess.Write, FileShare.Write)
        Else
            fs = New FileStream(strFullFilePath, FileMode.Create, FileAccess.Write, FileShare.Write)
        End If

        ' Encoding.UTF8 makes StreamWriter write a byte order mark at the start of the file.
        Dim writer As New StreamWriter(fs, System.Text.Encoding.UTF8)

        '****************************************************************************************************
        'Output Family Records
        '****************************************************************************************************
        writer.Write(GEDFile.print().ToString)

        writer.Flush()
        writer.Close()
        fs.Close()
        Return True

    End Function

    ''' <summary>
    ''' Builds a file holding only this source and prompts for its name. Always returns 0, and a
    ''' cancelled dialog is not reported to the caller.
    ''' </summary>
    Public Overridable Function ExportSource(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportSource
        '****************************************************************************************************
        'ExtSource ID is returned.  If the source is to be included, then the source will be created with a new
        ' Legacy ID that is stored in the dictionary in SyncExport
        '   To change the legacy Source ID, change the ID in the SyncExport.Source object and return the altered ID
        '   to this function
        '****************************************************************************************************
        Dim SourceID As Integer = 0
        Dim GEDFile As New cGEDFile
        Dim SOUR As cGedcomSourceRecord
        SourceID = ExportSource(SyncExport, SOUR, GEDFile)
        GEDFile.AddSourRecord(SOUR)
        WriteGEDCOM(GEDFile)
        ExportSource = 0

    End Function

    ''' <summary>
    ''' The base version only links the file. pDictOBJE and GEDFile are passed so overriding classes
    ''' can use them.
    ''' </summary>
    Protected Overridable Sub ExportSourceMedia(ByRef pSource As cGedcomSourceRecord, pTitle As String, pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        pSource.AddMultimediaLink("", pTitle, pFilename)
    End Sub

    ''' <summary>
    ''' Returns -1, leaving SOUR untouched, when the source is not included.
    ''' </summary>
    Public Overridable Function ExportSource(ByRef SyncExport As CSyncExport, ByRef SOUR As cGedcomSourceRecord, ByRef GEDFile As cGEDFile) As Integer
        Dim intSourceExtID As Integer = -1
        Dim strSOURID As String
        Dim strSourceAuthor As String
        Dim udtSource As CBLDoc.Source = SyncExport.Source
        Dim strSourceTitle As String
        Dim strSourceLabel As String
        Dim strSourcePubl As String

        'Dictionary To Track Exported Media that has already been included in the document.
        Dim bMediaIncluded As Boolean = False
        'Dictionary To Track Exported objects that are in media types that are not supported by the export file type (for existing files)
        Dim dictOBJE As New Dictionary(Of String, String)

        '**************************************************************************************************
        'Export Source Content
        '**************************************************************************************************
        If SyncExport.IncSource Then
            ' An existing LegacyID is reused only when UseExternalSource is set. Otherwise a new
            ' number is assigned.
            If Not String.IsNullOrEmpty(CStr(udtSource.LegacyID)) And SyncExport.UseExternalSource Then
                intSourceExtID = udtSource.LegacyID
            Else
                ' Example: MaxSourXREF 40 and offset 0 give S41, and the next new source gets S42.
                ' The offset must be incremented after each use.
                intSourceExtID = MaxSourXREF + MaxSourXREFOffset + 1
                udtSource.LegacyID = intSourceExtID
                MaxSourXREFOffset = MaxSourXREFOffset + 1

                ' Only newly numbered sources are recorded through SyncExportedSource.
                If SyncSources Then SyncExportedSource(udtSource)
            End If

            strSOURID = "S" & CStr(intSourceExtID)

            strSourceAuthor = udtSource.LegacySrcAuthor
            strSourceTitle = udtSource.SourceTitle
            strSourceLabel = udtSource.SourceLabel
            strSourcePubl = udtSource.LegacySrcPubl

            If mbDocumentExportInProgress Then OutputToLog(String.Format("Source added as: {0} -- {1}", strSOURID, strSourceLabel), "", eTypeLogMessage.Information, logfilename)

            SOUR = New cGedcomSourceRecord(0, strSOURID, strSourceAuthor, strSourceTitle, strSourceLabel, strSourcePubl, "")
            If udtSource.IDAR > 0 Then
                ' The "R" prefix matches the repository XREF built in ExportRepository.
                SOUR.AddRepositoryCitation("R" & udtSource.IDAR, udtSource.SrcCallNum, "")
            End If

            If SyncExport.IncSourceMedia Then
                'If Media is to be incuded, then the source is to be incuded
                Dim strMediaFilename As String 'GEDCOM  file path
                Dim strMediaTitle As String 'GEDCOM Title
                Dim Media As MediaRec
                'If SourceMedia detail was included, Sync to File system
                For Each Media In SyncExport.SourceMedia
                    If Media.Include Then
                        ' Example: path "C:\img" and file "a.jpg" give "C:\img\a.jpg". An empty
                        ' path gives the file name alone.
                        strMediaFilename = Media.FilePath.Trim
                        If strMediaFilename.Length > 0 Then
                            strMediaFilename = strMediaFilename & "\" & Media.FileName.Trim
                        Else
                            strMediaFilename = Media.FileName.Trim
                        End If
                        strMediaTitle = Media.Caption.Trim
                        ExportSourceMedia(SOUR, strMediaTitle, strMediaFilename, dictOBJE, GEDFile)
                    End If
                Next
            End If

            If udtSource.SrcNote.Trim.Length > 0 Then
                SOUR.AddNote(udtSource.SrcNote.Trim, "")
            End If

        End If

        ExportSource = intSourceExtID
    End Function

    ''' <summary>
    ''' Builds a file holding only this repository and prompts for its name. Always returns 0.
    ''' </summary>
    Public Overridable Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer Implements IExtDataAccess.ExportRepository
        '****************************************************************************************************
        'ExtRepository ID is returned.  If the source is to be included, then the source will be created with a new
        ' Legacy ID that is stored in the dictionary in SyncExport
        '
        '++++++++++If the source already exists in FTM, then syncExport has already set UseExternalRepository to TRUE
        ' and the Legacy ID field has been set with the external FTM Repos IDAR
        '++++++++++If the Repos is an existing one and is passed forward to the ftmWriter, UseEternalRepos will be set to True
        ' and ExternalRepos.IDAR will be set to the new IDAR.
        '
        '****************************************************************************************************
        Dim GEDFile As New cGEDFile
        Dim REPO As cGedcomRepositoryRecord
        Dim iRepoID As Integer = -1
        iRepoID = ExportRepository(SyncExport, REPO)
        GEDFile.AddRepoRecord(REPO)
        WriteGEDCOM(GEDFile)
        ExportRepository = 0
    End Function

    ''' <summary>
    ''' Returns -1, leaving REPO untouched, when the repository is not included.
    ''' </summary>
    Public Overridable Function ExportRepository(ByRef SyncExport As CSyncExport, ByRef REPO As cGedcomRepositoryRecord) As Integer
        Dim intLegacyIDAR As Integer = -1
        If SyncExport.IncRepos Then
            'get Office ID External
            Dim udtRepos As CBLDoc.Repository = SyncExport.Repository
            If SyncExport.UseExternalRepos Then
                intLegacyIDAR = SyncExport.ExternalRepos.IDAR
                If mbDocumentExportInProgress Then OutputToLog(String.Format("Existing Repository used: {0}", intLegacyIDAR), "", eTypeLogMessage.Information, logfilename)
            Else
                ' Same numbering as sources but with its own counter. For example, MaxRepoXREF 7
                ' and offset 2 give R10.
                intLegacyIDAR = MaxRepoXREF + MaxRepoXREFOffset + 1
                MaxRepoXREFOffset = MaxRepoXREFOffset + 1
                If mbDocumentExportInProgress Then OutputToLog(String.Format("Repository added as: {0}", intLegacyIDAR), "", eTypeLogMessage.Information, logfilename)
            End If
            REPO = New cGedcomRepositoryRecord(0, "R" & intLegacyIDAR, udtRepos.AddrName.Trim)
            ' Level 1 places the address under the level 0 repository record.
            REPO.Address = New cGedcomAddressStructure(1, "")
            REPO.Address.Line1 = udtRepos.Address1.Trim
            REPO.Address.Line2 = udtRepos.Address2.Trim
            REPO.Address.City = udtRepos.City.Trim
            REPO.Address.State = udtRepos.State.Trim
            REPO.Address.Country = udtRepos.Country.Trim
            REPO.Address.PostalCode = udtRepos.ZipCode.Trim
            REPO.Address.Phone1 = udtRepos.Phone1.Trim
            REPO.Address.Phone2 = udtRepos.Phone2.Trim
            REPO.Address.Email1 = udtRepos.Email.Trim
            REPO.Address.Url1 = udtRepos.HomePage.Trim
            If udtRepos.AddrNotes.Length > 0 Then
                REPO.AddNote(udtRepos.AddrNotes.Trim, "")
            End If
        End If
        Return intLegacyIDAR
    End Function

    Public Overridable Function ExportPerson(ByRef udtPerson As CBLPeople.Person, Optional ByVal update As Boolean = True) As Integer Implements IExtDataAccess.ExportPerson
        Dim GEDFile As New cGEDFile
        Dim REC As cGedcomIndividualRecord
        Dim dictOBJE As New Dictionary(Of String, String)

        '****************************************************************************************************
        'ExtIndividual ID is returned
        '****************************************************************************************************
        If Me.mSyncFileID = -1 Then
            OutputToLog(String.Format("Error exporting document, SyncFile not initialized"), "", eTypeLogMessage.Error, logfilename)
            Return -1
        End If
        ' IDSR 0 means no name citation is added, which is why SrcDetail can be Nothing here.
        REC = ExportPerson(udtPerson, 0, Nothing, CStr(0), dictOBJE, GEDFile)
        GEDFile.AddIndiRecord(REC)
        WriteGEDCOM(GEDFile)
        ' Returned whether or not the user cancelled the file dialog in WriteGEDCOM.
        Dim PersonID As Integer = CInt(SyncExportedPerson(udtPerson))
        Return PersonID
    End Function


    ''' <summary>
    ''' Changes the caller's person in place. Excluded fields are blanked, and RefNo or AFN may be
    ''' overwritten, before the record is built. Keep the blanking ahead of the copy from
    ''' AlternatePersonID.
    ''' </summary>
    Public Overridable Function ExportPerson(ByRef person As CBLPeople.Person, ByVal IDSR As Integer, ByVal SrcDetail As SourceDetail, ByVal pPersonalFileID As String, ByVal pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile) As cGedcomIndividualRecord
        Dim REC As cGedcomIndividualRecord
        If person.IncGiven = False Then person.Given = ""
        If person.IncSurname = False Then person.Surname = ""
        If person.IncPrefix = False Then person.Prefix = ""
        If person.IncSuffix = False Then person.Suffix = ""
        If person.IncSex = False Then
            person.Sex = ""
        ElseIf person.Sex.ToUpper <> "M" And person.Sex.ToUpper <> "F" Then
            person.Sex = ""
        End If

        If person.IncBirth = False Then person.BirthYear = ""
        If person.IncDeath = False Then person.DeathYear = ""
        If person.IncRefNo = False Then
            If mAdvancedExport = 1 Then
                person.AlternatePersonID = ""
            Else
                person.RefNo = ""
            End If
        End If
        If person.IncAFN = False Then
            If mAdvancedExport = 2 Then
                person.AlternatePersonID = ""
            Else
                person.AFN = ""
            End If
        End If
        ' This copy must come after the Inc checks above. For example, with mAdvancedExport = 1
        ' and IncRefNo False, AlternatePersonID is blanked first, so RefNo ends up "". Any RefNo
        ' already on the person is replaced.
        If mAdvancedExport = 1 Then
            person.RefNo = person.AlternatePersonID
        ElseIf mAdvancedExport = 2 Then
            person.AFN = person.AlternatePersonID
        End If
        ' An empty value turns its flag off, so no empty REFN or AFN line is written even when the
        ' user asked for it.
        If String.IsNullOrEmpty(person.RefNo) Then person.IncRefNo = False
        If String.IsNullOrEmpty(person.AFN) Then person.IncAFN = False

        If person.IncMarriage = False Then person.MarriageYear = ""


        Dim eventMarr As cGedcomIndividualEventStructure

        Dim strINDIXREF As String
        ' dictINDIXREF must exist before the first call. Keys are PersonID strings, so a person
        ' exported again in the same run gets the same XREF. Pedigree and spouse links rely on
        ' that.
        If dictINDIXREF.ContainsKey(person.PersonID) Then
            strINDIXREF = dictINDIXREF(person.PersonID)
        Else
            'Generate new XREF for person for reference in Pedigree and Spouse Member
            strINDIXREF = CStr(GetINDIXREF(person.LinkedID, CInt(person.PersonID), person))
            dictINDIXREF.Add(person.PersonID, strINDIXREF)
        End If

        If mbDocumentExportInProgress Then OutputToLog(String.Format("---Exporting: {0} {1}, ID={2}", person.Given, person.Surname, strINDIXREF), "", eTypeLogMessage.Information, logfilename)
        REC = New cGedcomIndividualRecord(0, strINDIXREF, FormatName(person.Given, person.Surname, person.Prefix, person.Suffix))
        REC.UID = GetINDIUID(person)
        If REC.UID.StartsWith("I") Then REC.UID = ""

        If person.IncRefNo And Not String.IsNullOrEmpty(person.RefNo) Then
            REC.AddREFN(person.RefNo, "")
        End If
        If person.IncAFN And Not String.IsNullOrEmpty(person.AFN) Then
            REC.AFN = person.AFN
        End If
        ' Relies on the record already holding a first name entry at index 0.
        REC.Names(0).Given = person.Given
        REC.Names(0).Surname = person.Surname
        REC.Names(0).Prefix = person.Prefix
        REC.Names(0).Suffix = person.Suffix
        REC.Sex = person.Sex

        ' SrcDetail is only read inside this block. Passing Nothing is allowed when IDSR is 0 or
        ' IncCiteName is False. The "S" prefix matches the XREF built in ExportSource.
        If IDSR > 0 And person.IncCiteName Then
            Dim iIndex As Integer
            iIndex = REC.Names(0).AddSourceCitation("S" & CStr(IDSR))
            If SrcDetail.IncSrcDetail Then AddCitationDetail(IDSR, REC.Names(0).SourceCitation(iIndex), SrcDetail, pPersonalFileID, pDictOBJE, GEDFile)
        End If

        If person.IncBirth Then
            eventMarr = New cGedcomIndividualEventStructure(1, "BIRT", "", "", person.BirthYear, "", "")
            REC.AddEvent(eventMarr)
        End If

        If person.IncDeath Then
            eventMarr = New cGedcomIndividualEventStructure(1, "DEAT", "", "", person.DeathYear, "", "")
            REC.AddEvent(eventMarr)
        End If


        Return REC
    End Function

    ''' <summary>
    ''' Returns a String inside Object. A linked ID is used as it stands. Otherwise a new number is
    ''' drawn, without an "I" prefix.
    ''' </summary>
    Public Overridable Function GetINDIXREF(ByVal LinkedID As String, ByVal CloozID As Integer, ByRef Person As CBLPeople.Person) As Object
        'Return the LinkedID (normal case) or the next available INDI XREF ID from the DB (for people being added by Clooz)
        '
        Dim strINDIXREF As String
        'Use existing linked ID only
        If Not String.IsNullOrEmpty(LinkedID) Then
            strINDIXREF = LinkedID
        Else
            strINDIXREF = CStr(GetNextINDIXREF())
        End If

        Return strINDIXREF
    End Function

    Public Function GetIndiXrefFromDict(ByVal pCloozID As Integer) As String
        Dim strINDIXREF As String = ""
        ' Returns "" for a person not yet given an XREF in this run.
        If dictINDIXREF.ContainsKey(CStr(pCloozID)) Then strINDIXREF = dictINDIXREF(CStr(pCloozID))
        Return strINDIXREF
    End Function

    ''' <summary>
    ''' Returns 0 when the XREF is unknown. If several people share the XREF, the last one found
    ''' wins. Keys must be numeric for CInt.
    ''' </summary>
    Public Function GetIndiCloozIDFromDict(ByVal pXREF As String) As Integer
        Dim strCloozID As String
        strCloozID = CStr(0)

        If dictINDIXREF.ContainsValue(pXREF) Then
            For Each kvp As KeyValuePair(Of String, String) In dictINDIXREF
                If kvp.Value = pXREF Then strCloozID = kvp.Key
            Next
        End If
        Return CInt(strCloozID)
    End Function

    Protected Overridable Function GetNextINDIXREF() As Object
        'Returns next available INDI XREF unused ID in the selected GEDCOM file
        '
        'This will be different for Clooz sources being added to FTM as they will start numbering at the next available
        'FTM XREF that is not intentionally overwriting a previous XREF.


        Dim iNextXREF As Integer
        ' Example: MaxIndiXREF 120 and offset 0 give 121, then 122. Each call uses up a number
        ' even if the record is never written.
        iNextXREF = MaxIndiXREF + MaxIndiXREFOffset + 1
        MaxIndiXREFOffset = MaxIndiXREFOffset + 1
        Return iNextXREF
    End Function

    Protected Overridable Sub SetFAMXREF()
    End Sub

    Protected Overridable Function GetNextFAMXREF() As Object
        ' SetFAMXREF is called only while MaxFamXREF is 0. The base version does nothing, so
        ' numbering then starts at offset + 1.
        If MaxFamXREF = 0 Then SetFAMXREF()
        Dim iNextXREF As Integer
        iNextXREF = MaxFamXREF + MaxFamXREFOffset + 1
        MaxFamXREFOffset = MaxFamXREFOffset + 1
        Return iNextXREF
    End Function


    ''' <summary>
    ''' TempUniqueID is always reset to "". An empty UniqueID gives "".
    ''' </summary>
    Public Overridable Function GetINDIUID(ByRef udtPerson As CBLPeople.Person) As String
        'Can eventually be overridden to create unique ID from user identifiable data

        'Use the person's unique ID if that exists
        Dim strUID As String = ""
        udtPerson.TempUniqueID = ""

        If String.IsNullOrEmpty(udtPerson.UniqueID) Then
            strUID = ""
            udtPerson.TempUniqueID = strUID
        Else
            strUID = udtPerson.UniqueID
        End If
        Return strUID
    End Function


    ''' <summary>
    ''' Runs its lookup only until mSyncFileID is set, so the sync file row is added or touched once
    ''' per instance.
    ''' </summary>
    Private Sub GetSyncFileID(ByRef db_sync As cDB_Sync)
        If mSyncFileID = -1 Then
            'Test for existence and add if necessary
            Dim udtSyncFile As cDB_Sync.SyncFile = db_sync.SyncFileGet(strFilePath)
            ' FileID -1 means the path is not yet stored.
            If udtSyncFile.FileID = -1 Then
                udtSyncFile.SyncFileType = mExtFileType
                udtSyncFile.SyncFilePath = strFilePath
                udtSyncFile.UpdateDate = Now.Date
                udtSyncFile.UpdatedBy = gstrUserName
                db_sync.SyncFileManage(frmMain.enmActionTypes.atAdd, udtSyncFile)
                ' Read back after adding to get the FileID assigned by the database.
                udtSyncFile = db_sync.SyncFileGet(strFilePath)
            Else
                ' Now.Date keeps only the day. An existing row changes only its update date.
                udtSyncFile.UpdateDate = Now.Date
                db_sync.SyncFileManage(frmMain.enmActionTypes.atUpdate, udtSyncFile)
            End If
            mSyncFileID = udtSyncFile.FileID
        End If

    End Sub

End Class
