' Builds readable title and publication text for a Source record according to its document type,
' and looks up or inserts picture-path and picture-use rows in the tblBP and tblBR tables through
' OleDb commands. GetTitleString edits Src.SourceTitle in place, so calling it twice on the same
' source adds the same parts twice. GetPublString builds a part specific to the document type,
' then adds a shared media, place and publisher part, then cleans up the punctuation, then adds
' location, call number, item number and credit line. Names behind the id fields come from
' mcblDict. SetFilePath resolves a path through GetPathID and falls back to AddFilePath, which
' returns the value from LegacyIdentityGet.
Option Strict Off
Option Explicit On

Imports Clooz.CBLDoc
Imports System.IO
Imports System.Data.OleDb
Imports Devart.Data.SQLite

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

#Region "Member Variables"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Because Src is ByRef and SourceTitle is reassigned, the caller sees the changed title. For
    ''' example, a certificate titled "Register" with PersonName "Smith" and CertificateNumber "42"
    ''' becomes "Register, Smith, 42".
    ''' </summary>
    Public Function GetTitleString(ByRef Src As Source) As String Implements IExtDataAccess.GetTitleString
        Dim CBL As New CBLDoc
        Dim rpTemp As Repository

        Select Case Src.DocumentTypeID
            ' VB Select Case branches do not fall through, so empty cases such as book, document,
            ' image and register leave the title unchanged.
            Case CBLDoc.DocTypeEnum.dtSourcesBook
            Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                If Not String.IsNullOrEmpty(Src.PersonName) Then
                    Src.SourceTitle = String.Format("{0}, {1}", Src.SourceTitle, Src.PersonName)
                End If

                If Not String.IsNullOrEmpty(Src.CertificateNumber) Then
                    Src.SourceTitle = String.Format("{0}, {1}", Src.SourceTitle, Src.CertificateNumber)
                End If

                'If this is a certificate, add repository info.
                If Src.IDAR > 0 Then
                    rpTemp = CBL.ReposGet(Src.IDAR)
                    Src.LegacySrcAuthor = rpTemp.AddrName
                End If

            Case CBLDoc.DocTypeEnum.dtSourcesDocument
            Case CBLDoc.DocTypeEnum.dtSourcesImage
            Case CBLDoc.DocTypeEnum.dtSourcesJournal
                ' Journals and newspapers put the article title first: article "Notes" with title
                ' "Gazette" gives "Notes, Gazette".
                If Not String.IsNullOrEmpty(Src.ArticleTitle) Then
                    Src.SourceTitle = String.Format("{0}, {1}", Src.ArticleTitle, Src.SourceTitle)
                End If

            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                If Not String.IsNullOrEmpty(Src.ArticleTitle) Then
                    Src.SourceTitle = String.Format("{0}, {1}", Src.ArticleTitle, Src.SourceTitle)
                End If

            Case CBLDoc.DocTypeEnum.dtSourcesRegister
            Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                ' Websites put the article title after the site title, the reverse of journals and
                ' newspapers.
                If Not String.IsNullOrEmpty(Src.ArticleTitle) Then
                    Src.SourceTitle = String.Format("{0}, {1}", Src.SourceTitle, Src.ArticleTitle)
                End If
        End Select
        GetTitleString = Src.SourceTitle
    End Function

    ''' <summary>
    ''' The result is the trimmed text of str after every branch and the shared tail have run. None
    ''' of the document-type branches assigns to Src; the record is only read.
    ''' </summary>
    Public Function GetPublString(ByRef Src As Source) As String Implements IExtDataAccess.GetPublString
        'This function seams a bit complex, but it is because there are so many different options that 
        'have to be taken in to account.
        Dim str As String = ""
        Dim City, Country, PublName, s3, State, TempStr As String
        Dim BookPublString As String
        Dim mt As String
        Dim MT1 As String
        Select Case Src.DocumentTypeID
            Case CBLDoc.DocTypeEnum.dtSourcesBook
                Dim ext As String = ""
                Dim imp As String = ""
                Dim impt As String = ""
                BookPublString = ""
                impt = ""
                ' Place (imp) and publisher (impt) names are looked up from their ids. If the
                ' place is empty, the publisher and year are never added, even when they are
                ' present.
                imp = mcblDict.GetDictString(Src.IDLR, CBLDictionary.DictionaryModesEnum.dmLocation)
                impt = mcblDict.GetDictString(Src.PublisherID, CBLDictionary.DictionaryModesEnum.dmName)

                If Not String.IsNullOrEmpty(Src.EditionNumber) Then
                    str = String.Format("Edition {0}", Src.EditionNumber)
                End If

                If Not String.IsNullOrEmpty(Src.NumberOfVolumes) Then
                    If str.Length > 0 Then
                        str = String.Format("{0}, {1} volumes ", str, Src.NumberOfVolumes)
                    Else
                        str = String.Format("{0} volumes ", Src.NumberOfVolumes)
                    End If
                End If

                ' Example: Edition "2", 3 volumes, reprint "1990", place "Boston", publisher
                ' "Pub", Year "1950" gives "Edition 2, 3 volumes (1990; reprint, Boston: Pub,
                ' 1950) ".
                If Src.ReprintYear.Length > 0 Then
                    BookPublString = String.Format("{0}; reprint, ", Src.ReprintYear)
                End If

                If imp.Length > 0 Then BookPublString = String.Format("{0}{1}: {2}, {3}", BookPublString, imp, impt, Src.Year)

                'clean up the string...
                BookPublString = BookPublString.Replace(", : ", ", ")
                BookPublString = BookPublString.Replace(": , ", ": ")
                BookPublString = BookPublString.Replace(", , ", ", ")

                If BookPublString.Length > 0 Then
                    str = String.Format("{0}({1}) ", str, BookPublString)
                End If

            Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                ' Certificates add nothing of their own; only the shared tail that follows the
                ' Select can fill the string.
                str = ""

            Case CBLDoc.DocTypeEnum.dtSourcesDocument, CBLDoc.DocTypeEnum.dtSourcesImage, CBLDoc.DocTypeEnum.dtSourcesRegister
                ' For example, collection "Deeds" with item "5" and file "7" gives "Deeds, item:
                ' 5, file: 7".
                str = Src.FileOrCollectionName

                If Src.ItemNumber.Length > 0 Then
                    str = String.Format("{0}, item: {1}", str, Src.ItemNumber)
                End If

                If Src.FileNumber.Length > 0 Then
                    str = String.Format("{0}, file: {1}", str, Src.FileNumber)
                End If

                If Src.CollectionNumber.Length > 0 Then
                    str = String.Format("{0}, collection: {1}", str, Src.CollectionNumber)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesJournal
                If Src.VolumeNumber.Length > 0 Then
                    str = String.Format("volume {0} ", Src.VolumeNumber)
                End If
                Dim PubDateString As String = ""
                If Src.PublMonth > 0 Then PubDateString = GetMonthNameByNumber(Src.PublMonth)
                If Src.Year.Length > 0 Then
                    If PubDateString.Length > 0 Then
                        PubDateString = String.Format("{0}, {1}", PubDateString, Src.Year)
                    Else
                        PubDateString = Src.Year
                    End If
                End If
                ' Produces text such as "volume 4 (March, 1901):". When there is no month and no
                ' year, "():" is removed, leaving only the volume text.
                str = String.Format("{0}({1}):", str, PubDateString)
                str = str.Replace("():", "")
            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                If Src.VolumeNumber.Length > 0 Then
                    str = String.Format("volume {0} ", Src.VolumeNumber)
                End If
                Dim imp, impt As String
                Dim PubDateString As String = ""
                ' Newspaper dates are built as day, month, year: "12 March, 1901".
                If Src.PublDay.Length > 0 Then PubDateString = Src.PublDay & " "
                If Src.PublMonth > 0 Then PubDateString = String.Format("{0}{1}", PubDateString, GetMonthNameByNumber(Src.PublMonth))
                If Src.Year.Length > 0 Then
                    If PubDateString.Length > 0 Then
                        PubDateString = String.Format("{0}, {1}", PubDateString, Src.Year)
                    Else
                        PubDateString = Src.Year
                    End If
                End If

                str = String.Format("{0}{1} ", str, PubDateString)
                ' Only a single space is left when there is neither a volume nor a date, so it is
                ' cleared.
                If str = " " Then str = ""

                Dim nLS As String = "" 'newspaper literary source (city, state, publname)

                imp = mcblDict.GetDictString(Src.IDLR, CBLDictionary.DictionaryModesEnum.dmLocation)
                impt = mcblDict.GetDictString(Src.PublisherID, CBLDictionary.DictionaryModesEnum.dmName)
                If imp.Length > 0 Then
                    If impt.Length > 0 Then
                        nLS = String.Format("{0}: {1}", imp, impt)
                    Else
                        nLS = imp
                    End If

                Else
                    ' nLS becomes "place: publisher", just the place, or just the publisher,
                    ' depending on which names are present.
                    nLS = impt
                End If

                If Src.Year.Length > 0 Then
                    nLS = String.Format("{0}, {1}", nLS, Src.Year)
                End If

                ' When both names are empty but a year exists, nLS is ", 1901"; it is then
                ' replaced with the bare year, giving "(1901) ".
                If nLS.StartsWith(", ") Then
                    nLS = Src.Year
                End If

                If nLS.Length > 0 Then
                    str = String.Format("{0}({1}) ", str, nLS)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                ' Website text looks like "online <url>, accessed 12 March, 2001 ". The place and
                ' publisher parenthesis added below is skipped for websites.
                str = "online"
                If Src.URL.Length > 0 Then
                    str = String.Format("{0} <{1}>", str, Src.URL)
                End If
                Dim PubDateString As String = ""
                If Src.PublDay.Length > 0 Then PubDateString = Src.PublDay & " "
                If Src.PublMonth > 0 Then PubDateString = String.Format("{0}{1}", PubDateString, GetMonthNameByNumber(Src.PublMonth))
                If Src.Year.Length > 0 Then
                    If PubDateString.Length > 0 Then
                        PubDateString = String.Format("{0}, {1}", PubDateString, Src.Year)
                    Else
                        PubDateString = Src.Year
                    End If
                End If
                If PubDateString.Length > 0 Then str = String.Format("{0}, accessed {1} ", str, PubDateString)
        End Select

        ' The shared tail applies to every document type: media type, publisher, city, state and
        ' country names are looked up from the source's ids.
        MT1 = mcblDict.GetDictString(Src.MediaTypeID, CBLDictionary.DictionaryModesEnum.dmMediaType)
        PublName = mcblDict.GetDictString(Src.CDPublisherID, CBLDictionary.DictionaryModesEnum.dmName)

        City = mcblDict.GetDictString(Src.CityID, CBLDictionary.DictionaryModesEnum.dmCities)
        State = mcblDict.GetDictString(Src.StateID, CBLDictionary.DictionaryModesEnum.dmState)
        Country = mcblDict.GetDictString(Src.CountryID, CBLDictionary.DictionaryModesEnum.dmCountry)

        mt = MT1
        TempStr = ""
        s3 = ""
        ' For example, media "Microfilm" with series "M12" and roll "5" gives "Microfilm series
        ' M12 roll/part 5".
        If Src.SrcMPub.Length > 0 Then
            mt = String.Format("{0} series {1}", mt, Src.SrcMPub)
        End If

        If Src.SrcRollNum.Length > 0 Then
            mt = String.Format("{0} roll/part {1}", mt, Src.SrcRollNum)
        End If

        If mt.Length > 0 Then str = str & " " & mt

        ' s3 collects "City, State, Country". A trailing ", " is cut off when the country is
        ' missing, so "Rome, " becomes "Rome".
        If City.Length > 0 Then
            s3 = String.Format("{0}, ", City)
        End If
        If State.Length > 0 Then
            s3 = String.Format("{0}{1}, ", s3, State)
        End If
        If Country.Length > 0 Then
            s3 = String.Format("{0}{1}", s3, Country)
        End If
        If s3.EndsWith(", ") Then
            s3 = s3.Substring(0, s3.Length - 2)
        End If
        ' The literal parentheses make TempStr non-empty every time, so the length test always
        ' passes and only the website type is excluded.
        TempStr = String.Format("({0}: {1}, {2})", s3, PublName, Src.CDPublYear)
        If TempStr.Length > 0 And Not Src.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesWebsite Then
            str = String.Format("{0} {1}", str, TempStr)
        End If

        'clean up the string...
        str = str.Replace("(: ", "(")
        ' The replacements run in order over the whole string. With every field empty, "(: , )"
        ' becomes "(, )", then "()", and is then removed. Each Replace is a single pass, so three
        ' spaces shrink only to two.
        str = str.Replace("  ", " ")
        str = str.Replace(", )", ")")
        str = str.Replace("()", "")
        str = str.Replace("(,", "(")

        'repository location and call number...
        If Src.Location.Length > 0 Then
            ' Location, call number, item number and credit line are added after the cleanup, so
            ' the replacements never touch them.
            str = String.Format("{0}, online <{1}>", str, Src.Location)
        End If

        If Src.CDCallNumber.Length > 0 Then
            str = String.Format("{0}, call number {1}", str, Src.CDCallNumber)
        End If

        If Src.CDItemNumber.Length > 0 Then
            str = String.Format("{0}, item number {1}", str, Src.CDItemNumber)
        End If

        If Src.CreditLine.Length > 0 Then
            ' The credit line follows a full stop and two spaces, as in "... call number 9.
            ' Courtesy of X".
            str = String.Format("{0}.  {1}", str, Src.CreditLine)
        End If

        ' Trim removes leading and trailing spaces, such as the trailing space from "volumes " or
        ' a leading space from an empty type part.
        GetPublString = str.Trim
    End Function

    ''' <summary>
    ''' Returns English month names for 1 to 12. Any other value leaves str unassigned, so the
    ''' result is Nothing.
    ''' </summary>
    Private Function GetMonthNameByNumber(ByVal Month As Integer) As String
        Dim str As String
        Select Case Month
            Case 1 : str = "January"
            Case 2 : str = "February"
            Case 3 : str = "March"
            Case 4 : str = "April"
            Case 5 : str = "May"
            Case 6 : str = "June"
            Case 7 : str = "July"
            Case 8 : str = "August"
            Case 9 : str = "September"
            Case 10 : str = "October"
            Case 11 : str = "November"
            Case 12 : str = "December"
        End Select
        GetMonthNameByNumber = str
    End Function

    ''' <summary>
    ''' The message is always written to "Transfer.txt". LogMessage is then raised with the error
    ''' text for errors and with FullString for information and warnings.
    ''' </summary>
    Private Sub WriteToLog(ByVal FullString As String, Optional ByVal [Error] As String = "", Optional ByVal e As MCommon.eTypeLogMessage = MCommon.eTypeLogMessage.Information)
        MCommon.OutputToLog(FullString, [Error], e, "Transfer.txt")
        Select Case e
            Case MCommon.eTypeLogMessage.Information
                RaiseEvent LogMessage(FullString, e)
            Case MCommon.eTypeLogMessage.Error
                RaiseEvent LogMessage([Error], e)
            Case MCommon.eTypeLogMessage.Warning
                RaiseEvent LogMessage(FullString, e)
        End Select
    End Sub

    ''' <summary>
    ''' Counts tblBR rows that match both ids. The integers are formatted directly into the SQL
    ''' text, and ExecuteScalar's result is converted implicitly because Option Strict is Off.
    ''' </summary>
    Friend Function GetFileCount(ByVal idir As Integer, ByVal idtype As Integer) As Integer
        Dim cnt As Integer
        Dim CMD As OleDbCommand = conMain.CreateCommand

        CMD.CommandText = String.Format("SELECT COUNT(*) FROM tblBR WHERE IDIR={0} and IDTYPE={1}", idir.ToString, idtype.ToString)
        cnt = CMD.ExecuteScalar
        If IsDBNull(cnt) Then cnt = 0
        Return cnt
    End Function

    ''' <summary>
    ''' A file name of "&lt;URL&gt;" means a web file; it is matched by the stored name "lw.jpg"
    ''' plus the URL in FilePath. Other files are matched by name and path id idbp.
    ''' </summary>
    Friend Function GetFileUseCount(ByVal media As MediaRec, ByVal idbp As Integer, ByVal idir As Integer, ByVal idtype As Integer) As Integer
        Dim cnt As Integer
        Dim CMD As OleDbCommand = conMain.CreateCommand

        Dim PicName As String = media.FileName
        Try
            If PicName = "<URL>" Then
                CMD.CommandText = String.Format("SELECT COUNT(*) FROM tblBR WHERE IDIR={0} AND IDType={1} AND PicName=""lw.jpg"" AND PicNameURL=?", idir, idtype)
                ' OleDb binds ? placeholders by position, so the parameter name is ignored and
                ' only its order counts.
                CMD.Parameters.AddWithValue("@PicNameURL", If(media.FilePath, ""))
            Else
                CMD.CommandText = String.Format("SELECT COUNT(*) FROM tblBR WHERE IDIR={0} AND IDType={1} AND PicName=? AND IDBPPic={2}", idir, idtype, idbp.ToString)
                CMD.Parameters.AddWithValue("@PicName", If(PicName, ""))
            End If

            cnt = CMD.ExecuteScalar
            If IsDBNull(cnt) Then cnt = 0
            MCommon.OutputToLog(String.Format("Checking file use for ({0}) in Legacy.  IDIR: {1}  IDType: {2} Cnt:{3}", PicName, idir, idtype, cnt), "", MCommon.eTypeLogMessage.Information, logfilename)
        Catch ex As Exception
            ' On failure the export error flag is set, and cnt is returned at its default of 0,
            ' which looks the same as an unused file.
            mbExportError = True
            MCommon.OutputToLog(String.Format("Error checking file use for ({0}) in Legacy.", PicName), ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
        End Try

        Return cnt
    End Function

    ''' <summary>
    ''' Returns the IDBP of the first tblBP row with an exactly matching path, or -1 when no row
    ''' matches or the query fails.
    ''' </summary>
    Friend Function GetPathID(ByVal PicPath As String) As Integer
        Dim IDBP As Integer = -1
        Try
            Dim RDR As OleDbDataReader
            Dim CMD As OleDbCommand = Connection.CreateCommand

            CMD.CommandText = "SELECT * FROM tblBP WHERE PicPath=?"
            CMD.Parameters.AddWithValue("@PicPath", If(PicPath, ""))
            RDR = CMD.ExecuteReader
            While RDR.Read
                IDBP = RDR("IDBP")
                ' The reader is closed before the early return inside the loop, so the first
                ' matching row ends the search.
                RDR.Close()
                Return IDBP
            End While
            RDR.Close()
        Catch ex As Exception
            mbExportError = True
            MCommon.OutputToLog(String.Format("Error checking file path list ({0}) in Legacy.", PicPath), ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Inserts a path row and returns the value from LegacyIdentityGet, or 0 if the insert throws.
    ''' Callers must therefore treat 0 as failure, not as a row id.
    ''' </summary>
    Friend Function AddFilePath(ByVal PicPath As String) As Integer
        'Insert into file paths.
        LimitStringLength(PicPath, 255)
        Dim sSql As String = "INSERT INTO tblBP(PicPath) VALUES(? )"
        Dim cmd As New OleDbCommand(sSql, conMain)
        cmd.Parameters.AddWithValue("@PicPath", If(PicPath, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' During a document export, errors set the export flag and go to logfilename.
            ' Otherwise they go through WriteToLog, which also raises LogMessage.
            If mbDocumentExportInProgress Then
                mbExportError = True
                MCommon.OutputToLog(String.Format("Adding digital file path.  SQL String: {0}", sSql), ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
            Else
                WriteToLog(String.Format("SQL String: {0}  (Used to add file path to Legacy.)", sSql), ex.Message, MCommon.eTypeLogMessage.Error)
            End If

            Return 0
        End Try
        Return LegacyIdentityGet()
    End Function

    Friend Function SetFilePath(ByVal PicPath As String) As Integer
        ' Web and FTP paths are never stored; the fixed id 1 is returned. The "http" prefix test
        ' also matches "https".
        If PicPath.ToLower.StartsWith("http") Or PicPath.ToLower.StartsWith("ftp:") Then
            Return 1 'return a basic id... nither of these types of files are added.
        Else
            ' The path is tokenised before both the lookup and the insert, so stored and searched
            ' forms match and repeated calls reuse one row instead of adding duplicates.
            Dim MDP As String = AddMyDocsToken(PicPath)
            Dim ID As Integer = -1
            ID = GetPathID(MDP)
            If ID = -1 Then
                Return AddFilePath(MDP)
            Else
                Return ID
            End If
        End If
    End Function

#End Region

End Class
