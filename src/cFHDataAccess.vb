''' <summary>
''' Adapts the shared GEDCOM data access to one target program: opening marks the file as syncable,
''' each export entry point sets the same target code and flags before deferring to the base class,
''' and media links are merged into shared multimedia records numbered above MaxObjeXREF.
''' WriteGEDCOM then merges the prepared cGEDFile back into the file on disk. It reads the file
''' once, keeping as text every record it will not rewrite and capturing the records being synced by
''' XREF. It then writes a new file of kept text, copied or merged records, new records and a
''' trailer. The new file replaces the original, which is kept as a backup, only when the original's
''' last-write time did not change during the merge. GetINDIXREF and GetSyncID share the person's
''' TempLinkedID, so an XREF handed out during export is the sync ID used afterwards.
''' </summary>
Public Class cFHDataAccess : Inherits cGEDCOMDataAccess

#Region "Class Declarations"

    Private Const MODULE_NAME As String = "CFamilyHistorianDataAccess."

#End Region

#Region "Overrides"

    ''' <summary>
    ''' The warning is shown on every call, before the base open and whatever its result; the
    ''' properties below are set only when it returns True.
    ''' </summary>
    Public Overrides Function Open(afilepath As String) As Boolean

        Dim sMsg As String = String.Format("Please save the Family Historian project, if open. " & vbNewLine &
                                           "({0})",
                                           System.IO.Path.GetFileNameWithoutExtension(afilepath)
                                           )

        MessageBox.Show(sMsg, "Document Export", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Dim bRet As Boolean = MyBase.Open(afilepath)

        If bRet Then
            Me.AllowSharedEvents = True
            ' FilePath is the file WriteGEDCOM later reads, compares timestamps on and replaces.
            Me.FilePath = afilepath
            Me.Syncable = True
            Me.ExtFileType = modOpenDatabase.eFileInterfaceType.FHist
        End If

        Return bRet

    End Function 'Open


    Public Overrides Function GetDBVersion() As String

        Return sSourceVers

    End Function 'GetDBVersion

    ''' <summary>
    ''' A non-empty LinkedID is reused so an already linked person keeps their record; otherwise a
    ''' fresh XREF comes from GetNextINDIXREF.
    ''' </summary>
    Public Overrides Function GetINDIXREF(LinkedID As String, CloozID As Integer,
                                          ByRef Person As CBLPeople.Person) As Object


        Dim sXREF As String = ""

        If Not String.IsNullOrEmpty(LinkedID) Then
            ''Use cached LinkedID
            sXREF = LinkedID
        Else
            sXREF = GetNextINDIXREF()
        End If

        ' Person may be Nothing, in which case the XREF is only returned; otherwise it is kept in
        ' TempLinkedID, which GetSyncID prefers.
        If Not IsNothing(Person) Then Person.TempLinkedID = sXREF

        Return sXREF

    End Function 'GetINDIXREF


    ''' <summary>
    ''' An empty UniqueID yields an empty result and also sets TempUniqueID to it; a non-empty one
    ''' is returned and TempUniqueID is left untouched.
    ''' </summary>
    Public Overrides Function GetINDIUID(ByRef udtPerson As CBLPeople.Person) As String

        Dim sUID As String = ""

        If String.IsNullOrEmpty(udtPerson.UniqueID) Then
            sUID = ""
            udtPerson.TempUniqueID = sUID
        Else
            sUID = udtPerson.UniqueID
        End If

        Return sUID

    End Function 'GetINDIUID


    ''' <summary>
    ''' The XREF given during this export takes precedence over the stored LinkedID, so a person
    ''' first exported now is synced by the new XREF.
    ''' </summary>
    Protected Overrides Function GetSyncID(ByRef udtPerson As CBLPeople.Person) As String

        If Not String.IsNullOrEmpty(udtPerson.TempLinkedID) Then
            Return udtPerson.TempLinkedID
        Else
            Return udtPerson.LinkedID
        End If

    End Function

    ''' <summary>
    ''' Loads the dataset on first use, then applies the target code and flags that every export
    ''' entry point in this class sets before the base export runs.
    ''' </summary>
    Public Overrides Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean

        If Me.dsDataSet Is Nothing Then FillDTMgrDataSet()

        MGEDCommon.Target = CStr(2)
        Me.SyncSources = True
        Me.IncGedcom551 = True
        Me.IncAllFamIndividuals = True
        Return MyBase.ExportDocument(SyncExport)

    End Function 'ExportDocument

    ''' <summary>
    ''' Same setup as ExportDocument, repeated so a source exported on its own runs with the same
    ''' settings as a full document export.
    ''' </summary>
    Public Overrides Function ExportSource(ByRef SyncExport As CSyncExport, ByRef SOUR As cGedcomSourceRecord, ByRef GEDFile As cGEDFile) As Integer
        If Me.dsDataSet Is Nothing Then FillDTMgrDataSet()

        MGEDCommon.Target = CStr(2)
        Me.SyncSources = True
        Me.IncGedcom551 = True
        Me.IncAllFamIndividuals = True
        Return MyBase.ExportSource(SyncExport, SOUR, GEDFile)

    End Function 'ExportSource


#End Region

#Region "File Export Helper Methods"

    ''' <summary>
    ''' Returns the multimedia XREF for a file and title pair, creating the record at most once per
    ''' pair per dictionary. The key is trimmed and upper-cased, so ' photo.jpg' titled 'Family' and
    ''' 'PHOTO.JPG' titled 'family ' both give '~PHOTO.JPG~FAMILY~' and share one record, which
    ''' keeps the untrimmed values of the first call.
    ''' </summary>
    Private Function GetOBJEXREF(pTitle As String, pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)

        Dim sMakeXREF As String = ""
        Dim sTitle As String
        Dim sFilename As String
        Dim objRecord As cGedcomMultimediaRecord

        sFilename = pFilename.Trim.ToUpper
        sTitle = pTitle.Trim.ToUpper

        sMakeXREF = "~" & sFilename & "~" & sTitle & "~"

        If pDictOBJE.ContainsKey(sMakeXREF) Then
            'Key Found, return from dictionary, do not add a new record
            Return pDictOBJE.Item(sMakeXREF)
        Else
            'Key Not Found, add it to the Multimedia dictionary and add a new record
            Dim XREF As String = Me.GetNextOBJEXREF
            ' Adding the key and the record together keeps pDictOBJE and GEDFile's multimedia
            ' records in step: each key maps to exactly one added record.
            pDictOBJE.Add(sMakeXREF, XREF)
            objRecord = New cGedcomMultimediaRecord(0, XREF, pFilename, "", pTitle)
            GEDFile.AddObjeRecord(objRecord)
            Return XREF
        End If

    End Function 'GetOBJEXREF


    ''' <summary>
    ''' Numbers new multimedia records after the highest found in the file: with MaxObjeXREF 10 and
    ''' MaxObjeXREFOffset 0, the first call returns 11 and the next 12. The offset keeps growing for
    ''' the life of the instance, so numbers are not repeated.
    ''' </summary>
    Private Function GetNextOBJEXREF()
        Dim I As Integer
        I = Me.MaxObjeXREF + Me.MaxObjeXREFOffset + 1
        Me.MaxObjeXREFOffset += 1
        Return I
    End Function 'GetNextObjeXREF


    ''' <summary>
    ''' The three media overrides differ only in which structure receives the link; all go through
    ''' GetOBJEXREF, so a file attached to several sources, events and citations becomes one record
    ''' with several links.
    ''' </summary>
    Protected Overrides Sub ExportSourceMedia(ByRef pSource As cGedcomSourceRecord, pTitle As String, pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        Dim sXREF As String = Me.GetOBJEXREF(pTitle, pFilename, pDictOBJE, GEDFile)
        pSource.AddMultimediaLink(sXREF)

    End Sub 'ExportSourceMedia


    Protected Overrides Sub ExportEventMedia(ByRef pEventDetail As cGedcomEventDetail, pTitle As String, pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        Dim sXREF As String = Me.GetOBJEXREF(pTitle, pFilename, pDictOBJE, GEDFile)
        pEventDetail.AddMultimediaLink(sXREF)

    End Sub 'ExportEventMedia


    Protected Overrides Sub ExportCitationMedia(ByRef pCitation As cGedcomSourceCitation, pTitle As String, pFilename As String, ByRef pDictOBJE As Dictionary(Of String, String), ByRef GEDFile As cGEDFile)
        Dim sXREF As String = Me.GetOBJEXREF(pTitle, pFilename, pDictOBJE, GEDFile)
        pCitation.AddMultimediaLink(sXREF)

    End Sub 'Export Citation Media


    ''' <summary>
    ''' Unlike ExportDocument and ExportSource, this and ExportRepository do not fill the dataset
    ''' first; they only apply the same target code and flags.
    ''' </summary>
    Protected Overrides Function ExportFamily(ByRef family As cFamily, ByRef SyncExport As CSyncExport) As cGedcomFamRecord
        MGEDCommon.Target = CStr(2)
        Me.SyncSources = True
        Me.IncGedcom551 = True
        Me.IncAllFamIndividuals = True
        Return MyBase.ExportFamily(family, SyncExport)

    End Function 'Export Family


    Public Overrides Function ExportRepository(ByRef SyncExport As CSyncExport) As Integer

        MGEDCommon.Target = CStr(2)
        Me.SyncSources = True
        Me.IncGedcom551 = True
        Me.IncAllFamIndividuals = True
        Return MyBase.ExportRepository(SyncExport)

    End Function 'Export Repository


    ''' <summary>
    ''' Merges GEDFile into the file at FilePath in one read pass and one write pass. Existing
    ''' individuals, those not numbered above MaxIndiXREF, and all families are matched to their
    ''' original text by their level-0 header line. A matched record is copied as read if its
    ''' printed form is identical; otherwise its original lines are kept and only missing sex, names
    ''' and family links are added. Returns True only when the original was replaced.
    ''' </summary>
    Public Overrides Function WriteGEDCOM(ByRef GEDFile As cGEDFile) As Boolean

        Dim bSuccess As Object = False
        Dim bWriteName As Boolean

        Dim items As List(Of String)

        Dim IndiSyncLines, FamSyncLines, IndiSyncXREFs, FamSyncXREFs As New List(Of String)
        Dim DictIndi, DictFam As New Dictionary(Of String, String)

        Dim OriginalIndiGedLine As New Text.StringBuilder("")
        Dim NewIndiGedLine As New Text.StringBuilder("")
        Dim LastIndiWasReplaced As Boolean = False
        Dim LastFamWasReplaced As Boolean = False
        Dim XREF1 As String, XREF2 As String, NewOriginalText As String
        Dim I, I2, UB As Integer
        Dim Lines() As String
        Dim NameBuilder As String


        XREF1 = ""
        XREF2 = ""
        NewOriginalText = ""

        I = 0
        Dim FilePath As String = Me.FilePath

        ' Backup the Original File's Timestamp
        Dim FileTimeStamp As Object = GetFileTimestamp(FilePath)

        ' The original is opened read-only and shared for reading, so other readers are not
        ' blocked while it is scanned.
        Dim fsGEDCOM As New System.IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 4096, IO.FileOptions.SequentialScan)
        Dim srGEDCOM As New System.IO.StreamReader(fsGEDCOM)
        Dim fsCloozGEDCOM As System.IO.FileStream = Nothing
        Dim swCloozGEDCOM As System.IO.StreamWriter = Nothing
        Try

        'Check that The record's XREF is less than or equal to current Max
        'So We can Determine if this is a new record or Modified record
        For Each item As cGedcomIndividualRecord In GEDFile.IndiRecords
            ' A record numbered above MaxIndiXREF is new and has no original text, so no header is
            ' searched for it. The header built here must equal the file's line character for
            ' character, e.g. XREF 12 gives '0 @I12@ INDI'.
            If item.XREF > Me.MaxIndiXREF Then
            Else
                IndiSyncXREFs.Add(item.XREF)
                IndiSyncLines.Add("0 @I" & item.XREF & "@ INDI")
            End If
        Next item

        ' Every family is listed, new ones included; a new family's header is simply never found
        ' in the file.
        For Each item As cGedcomFamRecord In GEDFile.FamRecords
            FamSyncXREFs.Add(item.XREF)
            FamSyncLines.Add("0 @F" & item.XREF & "@ FAM")
        Next item

        Do While srGEDCOM.EndOfStream = False
            Dim line As String = srGEDCOM.ReadLine()


            ' Blank lines are dropped from both the kept text and the captured records.
            If String.IsNullOrEmpty(line) Then
                'do nothing
            Else

                ' A level-0 line starts a new record, so it is where a captured record ends and
                ' where matching for the next one is decided.
                If line.Chars(0) = "0" Then

                    ''First:  Check if it's a replacement record and is the replacement record completed
                    If LastIndiWasReplaced Then

                        ' A captured record is stored under its XREF only when the next level-0
                        ' line arrives, and the trailer line normally closes the last one.
                        ' NewIndiGedLine serves individuals and families alike, since at most one
                        ' record is captured at a time.
                        DictIndi.Add(XREF1, NewIndiGedLine.ToString)
                        XREF1 = ""
                        NewIndiGedLine.Remove(0, NewIndiGedLine.Length)
                        LastIndiWasReplaced = False

                    ElseIf LastFamWasReplaced Then


                        DictFam.Add(XREF2, NewIndiGedLine.ToString)
                        XREF2 = ""
                        NewIndiGedLine.Remove(0, NewIndiGedLine.Length)
                        LastFamWasReplaced = False
                    End If
                    ''  Is a replacement * record being added?
                    If line.IndexOf("@ INDI") > 0 And IndiSyncLines.Count > 0 Then
                        'Record line is an INDI
                        For I = 0 To IndiSyncLines.Count - 1
                            ' Each header can match once: the matched XREF and line are removed,
                            ' so the lists shrink as the file is read and a repeated header goes
                            ' to the kept text.
                            If line = IndiSyncLines.Item(I) Then
                                'Found a replacement record
                                NewIndiGedLine.AppendLine(line)
                                LastIndiWasReplaced = True
                                XREF1 = IndiSyncXREFs.Item(I)
                                IndiSyncXREFs.Remove(IndiSyncXREFs.Item(I))
                                IndiSyncLines.Remove(IndiSyncLines.Item(I))
                                Exit For
                            End If
                        Next I
                        ''If No Replacement Record Found?
                        If LastIndiWasReplaced = False Then
                            ' Individuals not being synced stay in the kept text, which is written
                            ' first and unchanged.
                            OriginalIndiGedLine.AppendLine(line)
                        End If
                    ElseIf line.IndexOf("@ FAM") > 0 And FamSyncLines.Count > 0 Then
                        'Record line is a FAM
                        For I = 0 To FamSyncLines.Count - 1
                            If line = FamSyncLines.Item(I) Then
                                'Found a replacement record
                                NewIndiGedLine.AppendLine(line)
                                LastFamWasReplaced = True
                                XREF2 = FamSyncXREFs.Item(I)
                                FamSyncXREFs.Remove(FamSyncXREFs.Item(I))
                                FamSyncLines.Remove(FamSyncLines.Item(I))
                                Exit For
                            End If
                        Next I
                        'No Replacement Record Found
                        If LastFamWasReplaced = False Then
                            OriginalIndiGedLine.AppendLine(line)
                        End If
                    ElseIf line = "0 TRLR" Then
                        'Eliminate TRLR"
                    Else
                        ' Every other level-0 record stays in the kept text; the trailer is
                        ' dropped above so it can be written once at the very end.
                        OriginalIndiGedLine.AppendLine(line)
                    End If
                ElseIf LastIndiWasReplaced Or LastFamWasReplaced Then
                    'Record is inside a previously replaced Individual or Family
                    NewIndiGedLine.AppendLine(line)
                Else
                    OriginalIndiGedLine.AppendLine(line)
                End If

            End If


        Loop

        'Set Encoding Variable to GED Read Encoding for using with Writer

        Dim writeencoding As Text.Encoding = srGEDCOM.CurrentEncoding

        ' The new name cuts the last four characters of FilePath, expecting a four-character
        ' extension such as '.ged', then adds a suffix and a timestamp to the minute. A second
        ' merge in the same minute gets the same name, and FileMode.Create overwrites that file.
        Dim newCloozFilePath As String = FilePath.Substring(0, FilePath.Length - 4) & "-Clooz" & System.DateTime.Now.ToString("yyyy-MMdd-HHmm") & ".ged"

        fsCloozGEDCOM = New System.IO.FileStream(newCloozFilePath, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Write)

        ' The writer reuses the encoding the reader settled on, which is read only after the whole
        ' file has been read.
        swCloozGEDCOM = New System.IO.StreamWriter(fsCloozGEDCOM, writeencoding)
        ' Kept text goes out first, so all synced and new records follow the untouched ones in the
        ' new file.
        swCloozGEDCOM.Write(OriginalIndiGedLine.ToString)
        bWriteName = False

        Dim NewLine, linekey, originalline, newlinetrim, SexTxt, NameTxt As String
        Dim returnvalue As Integer


        ' Individuals are written in GEDFile order; each existing one is looked up in DictIndi by
        ' XREF, so it must have been captured in the read pass.
        For Each item As cGedcomIndividualRecord In GEDFile.IndiRecords
            If item.XREF > Me.MaxIndiXREF Then
                'Record is a new Add Record, no original will be retrieved
                swCloozGEDCOM.Write(item.Print.ToString)
            Else
                newlinetrim = item.Print.ToString
                linekey = item.XREF
                originalline = DictIndi(linekey)
                ' Identical text is copied as read; any difference, even in line ends, sends the
                ' record through the line-by-line merge below.
                If newlinetrim = originalline Then
                    swCloozGEDCOM.Write(originalline)
                Else


                    'Assign Sub Classes
                    Dim sex As String = item.Sex
                    ' These lists serve as to-do lists: the merge removes each entry found already
                    ' in the original, and whatever remains is written after the original lines.
                    Dim names As List(Of cGedcomPersonalNameStructure) = item.Names
                    Dim Spouses As List(Of cGedcomSpouseToFamilyLink) = item.Spouses
                    Dim Children As List(Of cGedcomChildToFamilyLink) = item.Children
                    Dim ged_notes As List(Of cGEDObject) = item.Note
                    Dim multimedia As List(Of cGEDObject) = item.Multimedia
                    Dim sources As List(Of cGedcomSourceCitation) = item.SourceCitation


                    'Sort original line by CR/LF
                    Lines = originalline.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
                    ' The record was gathered with AppendLine, whose line end is the system's (CRLF
                    ' or LF), so both are cut. The piece after the final line end becomes empty.
                    UB = Lines.GetUpperBound(0)
                    ' A NAME line opens a name block; following lines with a level above 1 are
                    ' collected into NameBuilder, and the block ends at the next line of level 1
                    ' or lower, or at the empty piece after the last line end.
                    For I = 0 To UB
                        If Lines(I).StartsWith(vbLf) Then Lines(I) = Lines(I).Substring(1).Trim

                        If bWriteName Then
                            'Prior line was a 1 NAME
                            If String.IsNullOrEmpty(Lines(I)) Then
                                returnvalue = 0
                            Else
                                ' The first character is read as the level number: '2 GIVN Ann'
                                ' gives 2 and extends the name, '1 BIRT' gives 1 and closes it; an
                                ' empty piece counts as level 0.
                                returnvalue = Lines(I).Substring(0, 1)
                            End If


                            If returnvalue > 1 Then
                                NameBuilder = NameBuilder & vbCrLf & Lines(I)
                                Continue For
                            Else

                                bWriteName = False
                                ''Remove matching name from list and write the namebuilder
                                If names.Count > 0 Then
                                    ''Loop Added Classes
                                    For I2 = 0 To names.Count - 1
                                        NameTxt = names.Item(I2).Print.ToString
                                        ' A name already in the record is matched by its printed
                                        ' text with outer white space ignored, and removed so it
                                        ' is not added again; the original block is written either
                                        ' way.
                                        If NameTxt.Trim = NameBuilder.Trim Then
                                            names.RemoveAt(I2)
                                            Exit For
                                        End If
                                    Next

                                End If
                                swCloozGEDCOM.WriteLine(NameBuilder)
                                NameBuilder = ""
                            End If
                        End If

                        ' The sex line is kept as read when the record has no sex or the same one,
                        ' otherwise replaced by PrintSex. Clearing sex marks it done so the
                        ' residual step after the loop skips it.
                        If Lines(I).StartsWith("1 SEX") Then

                            If String.IsNullOrEmpty(sex) Then
                                swCloozGEDCOM.WriteLine(Lines(I))
                            Else
                                'Check if SEX identical to currently listed

                                SexTxt = item.PrintSex
                                If SexTxt = Lines(I) Then
                                    swCloozGEDCOM.WriteLine(Lines(I))
                                Else
                                    swCloozGEDCOM.Write(SexTxt)
                                End If
                                sex = ""

                            End If

                        ElseIf Lines(I).StartsWith("1 NAME") Then

                            bWriteName = True
                            NameBuilder = Lines(I)

                        ElseIf Lines(I).StartsWith("1 FAMC") Then

                            ' Family links are always kept as read; a matching entry is only taken
                            ' off Children so it is not written again below. The match compares
                            ' the printed link with the original line exactly.
                            If Children.Count = 0 Then
                                swCloozGEDCOM.WriteLine(Lines(I))
                            Else
                                '' Check Added FAMC Lines for match and remove from List
                                For I2 = 0 To Children.Count - 1
                                    NewLine = item.PrintFamChildLink(I2)
                                    If NewLine = Lines(I) Then
                                        Children.Remove(Children.Item(I2))
                                        Exit For
                                    End If

                                Next
                                swCloozGEDCOM.WriteLine(Lines(I))
                            End If


                        ElseIf Lines(I).StartsWith("1 FAMS") Then

                            ' Same rule as FAMC, checked against Spouses.
                            If Spouses.Count = 0 Then
                                swCloozGEDCOM.WriteLine(Lines(I))
                            Else
                                For I2 = 0 To Spouses.Count - 1
                                    NewLine = item.PrintFamSpouseLink(I2)
                                    If NewLine = Lines(I) Then
                                        Spouses.Remove(Spouses.Item(I2))
                                        Exit For
                                    End If

                                Next
                                swCloozGEDCOM.WriteLine(Lines(I))
                            End If

                        Else
                            ' Every other original line is kept, and the empty piece after the
                            ' final line end is dropped.
                            If String.IsNullOrEmpty(Lines(I)) Then
                            Else
                                swCloozGEDCOM.WriteLine(Lines(I))
                            End If
                        End If
                    Next

                    ''Write Out Residual Elements
                    If String.IsNullOrEmpty(sex) Then
                    Else
                        ' Sex that did not meet an original SEX line is added after the original
                        ' lines.
                        swCloozGEDCOM.Write(item.PrintSex)

                    End If

                    If names.Count > 0 Then

                        For I2 = 0 To names.Count - 1
                            ' Print ends with its own line end.
                            swCloozGEDCOM.Write(names.Item(I2).Print)
                        Next I2

                    End If

                    ' Links left in Children and Spouses were not found in the original, so they
                    ' are added, each on its own line.
                    If Children.Count > 0 Then
                        For I2 = 0 To Children.Count - 1
                            swCloozGEDCOM.WriteLine(item.PrintFamChildLink(I2))
                        Next I2
                    End If

                    If Spouses.Count > 0 Then
                        For I2 = 0 To Spouses.Count - 1
                            swCloozGEDCOM.WriteLine(item.PrintFamSpouseLink(I2))
                        Next I2
                    End If

                End If

                swCloozGEDCOM.Flush()

                ''Write events not already in original record
                For Each Event2 As cGedcomIndividualEventStructure In item.Events
                    ' Events are written for every existing individual after its record text,
                    ' whether the record was copied or merged.
                    swCloozGEDCOM.Write(Event2.Print.ToString)
                    swCloozGEDCOM.Flush()
                Next

            End If

        Next


        items = New List(Of String)



        ' Families follow the same copy-or-merge rule as individuals, with MaxFamXREF separating
        ' new from existing and DictFam holding the originals.
        For Each family As cGedcomFamRecord In GEDFile.FamRecords
            If family.XREF > Me.MaxFamXREF Then
                swCloozGEDCOM.Write(family.Print.ToString)
            Else
                newlinetrim = family.Print.ToString
                linekey = family.XREF
                originalline = DictFam(linekey)
                If newlinetrim = originalline Then
                    swCloozGEDCOM.Write(originalline)
                Else


                    'Parse Individual IDs
                    Dim XREF_1 As String = family.SpouseID_1
                    Dim XREF_2 As String = family.SpouseID_2


                    ' These flags record which spouse pointers the original already has, so only
                    ' missing ones are added afterwards.
                    Dim XREF1OK As Boolean = False
                    Dim XREF2OK As Boolean = False

                    ' Check if HUSB & WIFE tags are in array
                    'Families may not have a HUSB or WIFE Tag

                    ' Check if CHIL tags are in array
                    items = family.ChildIDs


                    'Sort original line by CR/LF
                    Lines = originalline.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
                    UB = Lines.GetUpperBound(0)
                    For I = 0 To UB
                        If Lines(I).StartsWith(vbLf) Then Lines(I) = Lines(I).Substring(1).Trim
                        'Write Only From SPOUSE / CHILD  Object Collections ; Then Trim Residual with Loops 
                        If Lines(I).StartsWith("1 HUSB") Or Lines(I).StartsWith("1 WIFE") Then
                            ' Substring(7) skips '1 HUSB ' or '1 WIFE ', leaving the pointer. A
                            ' pointer equal to spouse 1's counts as spouse 1; any other HUSB or
                            ' WIFE line counts as spouse 2.
                            NewOriginalText = Lines(I).Substring(7)
                            If NewOriginalText = "@I" & XREF_1 & "@" Then
                                XREF1OK = True
                            Else
                                XREF2OK = True
                            End If
                            swCloozGEDCOM.WriteLine(Lines(I))
                        ElseIf Lines(I).StartsWith("1 CHIL") Then
                            ' The child pointer, with its @ signs removed, is taken out of items
                            ' so that child is not added again; the original line is kept.
                            NewOriginalText = Lines(I).Substring(7)
                            NewOriginalText = NewOriginalText.Replace("@", "")
                            items.Remove(NewOriginalText)
                            swCloozGEDCOM.WriteLine(Lines(I))
                        Else
                            If String.IsNullOrEmpty(Lines(I)) Then
                            Else
                                swCloozGEDCOM.WriteLine(Lines(I))
                            End If
                        End If
                    Next I

                    ''Write Out Residual Elements - > Spouses
                    If XREF1OK Or String.IsNullOrEmpty(XREF_1) Then
                    Else
                        ' A spouse is added only when the family has one in that slot and the
                        ' original had no matching line; the tag comes from the family record.
                        swCloozGEDCOM.WriteLine("1 " & family.SpouseTag_1 & " @I" & XREF_1 & "@")
                    End If

                    If XREF2OK Or String.IsNullOrEmpty(XREF_2) Then
                    Else
                        swCloozGEDCOM.WriteLine("1 " & family.SpouseTag_2 & " @I" & XREF_2 & "@")

                    End If
                    '' -> Children
                    If items.Count > 0 Then
                        For Each child As String In items
                            swCloozGEDCOM.WriteLine("1 CHIL" & " @I" & child & "@")
                        Next
                    End If

                End If
                swCloozGEDCOM.Flush()
                'Write events not already in original record
                For Each Event2 As cGedcomIndividualEventStructure In family.Events
                    ' Every event of an existing family is appended after its text, as for
                    ' individuals.
                    swCloozGEDCOM.Write(Event2.Print.ToString)
                    swCloozGEDCOM.Flush()
                Next

            End If

        Next

        ' Repositories and sources are written only when new, comparing the XREF without its first
        ' character to the file's maximum; existing ones are already in the kept text.
        For Each Repo As cGedcomRepositoryRecord In GEDFile.RepoRecords
            If Repo.XREF.Substring(1) > Me.MaxRepoXREF Then


                swCloozGEDCOM.Write(Repo.Print.ToString)

            End If
        Next

        For Each Sour As cGedcomSourceRecord In GEDFile.SourRecords
            If Sour.XREF.Substring(1) > Me.MaxSourXREF Then

                swCloozGEDCOM.Write(Sour.Print.ToString)

            End If
        Next

        For Each Obje As cGedcomMultimediaRecord In GEDFile.ObjeRecords
            ' Multimedia XREFs are compared as they stand, without dropping a character.
            If Obje.XREF > Me.MaxObjeXREF Then


                swCloozGEDCOM.Write(Obje.Print.ToString)

            End If
        Next

        ' The trailer dropped during the read pass is written once, at the end.
        swCloozGEDCOM.WriteLine("0 TRLR")

        ' Close all the filehandles 

        srGEDCOM.Close()
        ' All handles are closed before the timestamp check, since the original must not be open
        ' when it is moved.
        fsGEDCOM.Close()
        swCloozGEDCOM.Flush()
        swCloozGEDCOM.Close()
        fsCloozGEDCOM.Close()

        '' If the original file is unchanged since it was read:
        '' Close, Rename the original to "-CloozBackup.ged",
        '' Replace the original with the exported "-Clooz" file

        If FileTimeStamp = GetFileTimestamp(FilePath) Then

            Me.Close()
            '' Do The Steps to Remarry the files with the original timestamp
            Dim bakFile As String

            'Delete Old Backup if File Exists
            With My.Computer.FileSystem
                ' The backup name uses the same four-character cut. Any older backup is deleted
                ' first because MoveFile does not overwrite by default; then the original becomes
                ' the backup and the new file takes its path.
                bakFile = FilePath.Substring(0, FilePath.Length - 4) & "-CloozBackup.ged"
                If .FileExists(bakFile) Then
                    .DeleteFile(bakFile)
                End If
                'Rename Original as a Backup 
                .MoveFile(FilePath, bakFile)
                'Replace Original with the new duplicate file.
                .MoveFile(newCloozFilePath, FilePath)
            End With

            ' Reached only when the timestamps matched; otherwise the merged file stays under its
            ' own name and False is returned.
            bSuccess = True

        End If

        Catch
            ' On any failure the handles are closed and the exception rethrown, so the original is
            ' not moved; a partly written new file may remain.
            srGEDCOM.Close()
            fsGEDCOM.Close()
            If swCloozGEDCOM IsNot Nothing Then swCloozGEDCOM.Close()
            If fsCloozGEDCOM IsNot Nothing Then fsCloozGEDCOM.Close()
            Throw
        End Try

        Return bSuccess

    End Function 'WriteGEDCOM

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Returns the last-write time as a string; WriteGEDCOM compares two of these for equality to
    ''' decide whether the original changed while it was merging.
    ''' </summary>
    Private Function GetFileTimestamp(FilePath As Object) As String

        Dim infoReader As System.IO.FileInfo
        infoReader = My.Computer.FileSystem.GetFileInfo(FilePath)
        Return CStr(infoReader.LastWriteTime)

    End Function

#End Region


End Class 'Class cFHDataAccess
