Public Module MGEDCommon

    Public Const ProductName As String = "Clooz"
    Public Const ProductVersion As String = "3.3"
    Public Const BusinessName As String = "PrilaRo LLC"

    Public Const DefaultDest As String = "Gedcom 5.5"        'Default Target when generating GEDCOM Exports
    Public Const LineLength As Integer = 80                  'Maximum print length of GEDCOM Line

    Public Const GEDCOM_TARGET_55 As Integer = 1
    Public Const GEDCOM_TARGET_FH As Integer = 2
    Public Const GEDCOM_TARGET_RM As Integer = 3
    Public Const GEDCOM_TARGET_AQ As Integer = 4

    'Flag used to determine what Target is being Exported to
    Private _Target As String = CInt(GEDCOM_TARGET_FH)

    ''' <summary>
    ''' Flag used to determine what Target is being Exported to
    ''' </summary>
    Public Property Target() As String
        Get
            Return (_Target)
        End Get
        Set(ByVal Value As String)
            _Target = Value
        End Set
    End Property


    ''' <summary>
    ''' Builds a GEDCOM personal name with the surname between slashes. Nothing in any part is
    ''' treated as empty. Example: "Dr.", "John", "Smith", "Jr." gives "Dr. John /Smith/ Jr."; an
    ''' empty surname still leaves "John //".
    ''' </summary>
    Public Function FormatName(pGiven As String, pSurname As String, pPrefix As String, pSuffix As String) As String
        If pGiven Is Nothing Then
            pGiven = ""
        End If
        If pSurname Is Nothing Then
            pSurname = ""
        End If
        If pPrefix Is Nothing Then
            pPrefix = ""
        End If
        If pSuffix Is Nothing Then
            pSuffix = ""
        End If
        Dim vName As String = Trim(pGiven) & " /" & Trim(pSurname) & "/"
        ' The prefix goes before the given name and the suffix after the closing slash, so the
        ' slashes enclose only the surname.
        If pPrefix.Length > 0 Then
            vName = Trim(pPrefix) & " " & vName
        End If
        If pSuffix.Length > 0 Then
            vName &= " " & Trim(pSuffix)
        End If
        Return (vName)
    End Function

    ''' <summary>
    ''' Returns the English month name for 1 to 12. Any other value falls through the Select and
    ''' returns Nothing, so check the result before calling members on it.
    ''' </summary>
    Public Function GetMonthNameByNumber(ByVal Month As Integer) As String
        Select Case Month
            Case 1
                Return ("January")
            Case 2
                Return ("February")
            Case 3
                Return ("March")
            Case 4
                Return ("April")
            Case 5
                Return ("May")
            Case 6
                Return ("June")
            Case 7
                Return ("July")
            Case 8
                Return ("August")
            Case 9
                Return ("September")
            Case 10
                Return ("October")
            Case 11
                Return ("November")
            Case 12
                Return ("December")
        End Select

    End Function

    'Return a new Version4 Guid but using the Microsoft pattern for a
    ''' <summary>
    ''' Return Version4 Guid
    ''' </summary>
    ''' <returns>String</returns>
    ''' <remarks>Use the Microsoft pattern to calculate two Fletcher checksums and
    ''' return uppercase letters/numbers from 0-9, A-F</remarks>
    Public Function GetNewUID(Optional ByVal bChecksum As Boolean = True) As String

        Dim I As Integer            'Counter
        Dim ChkSum1 As Integer      '8 bit FL checksum
        Dim ChkSum2 As Integer      '8 bit FL checksum+1
        Dim uid As Guid             'Generate the Guid
        Dim vString As String       'The calculated string
        Dim vCheckSumString As String   'The checksum

        ChkSum1 = 0
        ChkSum2 = 0

        uid = Guid.NewGuid
        Dim myByteArray() As Byte = uid.ToByteArray()

        ' ToByteArray stores the first three Guid fields little-endian, so bytes 3-0, 5-4 and 7-6
        ' are read in reverse to match the Guid's own text order. Bytes 8-15 are already in that
        ' order. Changing these ranges changes both the digits and the checksums.
        For I = 3 To 0 Step -1
            ' These are Fletcher-style sums mod 256. ChkSum1 is the running byte sum and ChkSum2
            ' sums every ChkSum1, so ChkSum2 depends on byte order. Example: bytes 01 then 02 give
            ' ChkSum1 01, 03 and ChkSum2 01, 04.
            ChkSum1 = (ChkSum1 + myByteArray(I)) Mod 256
            ChkSum2 = (ChkSum2 + ChkSum1) Mod 256
            ' vString starts as Nothing, which VB concatenation treats as empty.
            vString &= myByteArray(I).ToString("X2")  ' Convert to 2 digit Hex in uppercase
        Next
        For I = 5 To 4 Step -1
            ChkSum1 = (ChkSum1 + myByteArray(I)) Mod 256
            ChkSum2 = (ChkSum2 + ChkSum1) Mod 256
            vString &= myByteArray(I).ToString("X2")  ' Convert to 2 digit Hex in uppercase
        Next
        For I = 7 To 6 Step -1
            ChkSum1 = (ChkSum1 + myByteArray(I)) Mod 256
            ChkSum2 = (ChkSum2 + ChkSum1) Mod 256
            vString &= myByteArray(I).ToString("X2")  ' Convert to 2 digit Hex in uppercase
        Next
        For I = 8 To 15 Step 1
            ChkSum1 = (ChkSum1 + myByteArray(I)) Mod 256
            ChkSum2 = (ChkSum2 + ChkSum1) Mod 256
            vString &= myByteArray(I).ToString("X2")  ' Convert to 2 digit Hex in uppercase
        Next

        'Add Checksum, if required
        If bChecksum Then
            ' Both sums stay under 256, so each adds exactly 2 hex digits, ChkSum1 first.
            vCheckSumString = ChkSum1.ToString("X2")   'Get 2-digit Hex String of check sum1
            vString &= vCheckSumString                 'Add to string
            vCheckSumString = ChkSum2.ToString("X2")   'Get 2-digit Hex String of check sum2
            vString &= vCheckSumString                 'Add to string
        End If

        Return (vString)

    End Function

    '    Routine to get the Originator or the Source of a GED file made by a different SW
    ''' <summary>
    ''' Routine to get the Originator or the Source of a GED file made by a different SW
    ''' </summary>
    ''' <returns>String</returns>
    Public Function GetGedSource(ByVal gedFilePath As String) As String

        Dim elementF As String
        Dim attributeF As String
        Dim I As Integer
        ' -1 means between top-level records. Each start element raises it by one and each end
        ' element lowers it.
        Dim nRecordLevel As Integer = -1
        Dim gReader As GedcomReader
        Dim ReturnValue As String = ""

        Dim _foundIndi As Boolean = False
        Dim _foundFam As Boolean = False
        Dim _foundSourRec As Boolean = False
        Dim _foundRepo As Boolean = False
        Dim _FoundHead As Boolean = False
        Dim _FoundVers As Boolean = False
        Dim _FoundName As Boolean = False
        Dim _FoundDest As Boolean = False
        Dim _FoundChar As Boolean = False
        Dim _FoundPlac As Boolean = False
        Dim _FoundSour As Boolean = False
        Dim _FoundGedc As Boolean = False

        Try
            If String.IsNullOrEmpty(gedFilePath) Then                        ' no gedcom file found so drop it 
                Return ("")
            End If
            Try
                ' If opening fails the user sees a message and gReader stays Nothing, which the
                ' check below turns into an empty result.
                gReader = New GedcomReader(gedFilePath)                             'Read the GEDCOM file
            Catch ex As Exception
                MessageBox.Show("External GEDCOM file is invalid or missing.", "Error while opening external GEDCOM file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            If IsNothing(gReader) Then
                Return ("")
            End If
            Do While gReader.Read   'read next line in gedcom file 
                ' Any node named GEDCOM, start or end, resets the level without counting as one,
                ' so records directly under it are seen at -1.
                If gReader.Name = "GEDCOM" Then                                 'if GEDCOM start new record
                    nRecordLevel = -1
                ElseIf gReader.NodeType = Xml.XmlNodeType.EndElement Then       'If end element then decrement record Level
                    nRecordLevel -= 1
                    ' Back at -1 means a whole top-level record has closed. A closed HEAD only
                    ' clears its flags and scanning goes on. The first closed record of any other
                    ' kind ends the scan with whatever SOUR value HEAD gave.
                    If nRecordLevel = -1 Then                                   'if end of a record
                        If _FoundHead Then
                            _FoundHead = False
                            _FoundDest = False
                            _FoundName = False
                            _FoundVers = False
                        Else  'End of record but nothing found in Head so err on the side of caution
                            If _foundIndi Then                                      'stop record is Individual 
                                gReader.Close()
                                Return ReturnValue
                            End If
                            If _foundFam Then
                                gReader.Close()
                                Return ReturnValue
                            End If
                            If _foundSourRec Then
                                gReader.Close()
                                Return ReturnValue
                            End If
                            If _foundRepo Then
                                gReader.Close()
                                Return ReturnValue
                            End If
                            If _FoundPlac Then
                                gReader.Close()
                                Return ReturnValue
                            End If
                        End If
                    End If
                ElseIf gReader.NodeType = Xml.XmlNodeType.Element Then      'If start record then
                    elementF = gReader.Name                                 'field name
                    attributeF = ""                                         'value of field
                    ' Attribute values are joined with " | " between them and none after the last;
                    ' one attribute gives just its value.
                    For I = 0 To gReader.AttributeCount - 1                 'different fields have attributes
                        attributeF = attributeF & gReader.GetAttribute(I)
                        If I < gReader.AttributeCount - 1 And gReader.AttributeCount > 1 Then
                            attributeF = attributeF & " | "
                        End If
                    Next
                    ' While _FoundHead is set, every element below HEAD passes through here, at
                    ' any depth. A later SOUR overwrites an earlier one.
                    If _FoundHead Then                                          'If inside a head start record then
                        Select Case elementF.ToUpper                            'If element in head is SOUR then return value of field
                            Case "NAME"
                            Case "VERS"
                            Case "SOUR"
                                ReturnValue = attributeF
                                _FoundDest = False
                                _FoundSour = True
                                _FoundChar = False
                            Case "DEST"
                            Case "CHAR"
                                _FoundDest = True
                                _FoundSour = False
                                _FoundChar = False
                            Case "DATE"
                            Case "FORM"                             'not sure of this field but it appeared in a TMG GED file
                            Case "GEDC"
                                _FoundDest = False
                                _FoundSour = False
                                _FoundGedc = True
                        End Select
                    Else
                        ' Only the name of a top-level record matters here. HEAD clears
                        ' ReturnValue so an earlier HEAD's value cannot carry over. Every other
                        ' name, known or not, sets a flag that stops the scan when that record
                        ' closes.
                        If nRecordLevel = -1 Then                            'If not a head record then examine it to see if end of search
                            Select Case gReader.Name
                                Case "HEAD"
                                    _FoundHead = True
                                    ReturnValue = ""
                                Case "INDI"
                                    _foundIndi = True
                                Case "FAM"
                                    _foundFam = True
                                Case "SOUR"
                                    _foundSourRec = True
                                Case "REPO"
                                    _foundRepo = True
                                Case "_PLAC"
                                    _FoundPlac = True
                                Case Else                               'anything else
                                    _FoundPlac = True
                            End Select
                        End If
                    End If
                    nRecordLevel += 1
                End If
            Loop
            gReader.Close()
        Catch ex As Exception
            ' Any read error shows the message, closes the reader and gives an empty result rather
            ' than a partial SOUR value.
            MessageBox.Show(ex.Message & vbCrLf & "GEDCOM Source could not be identified.", "Error while reading external GEDCOM file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If Not gReader Is Nothing Then
                gReader.Close()
            End If
            Return ""
        End Try

        Return ""
    End Function

End Module
