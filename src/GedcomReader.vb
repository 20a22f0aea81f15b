Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

''' <summary>
''' Reads a GEDCOM file the way an XmlReader reads XML, one node per Read.
''' The whole file is one root element named "GEDCOM". Every GEDCOM line is an Element named by its
''' tag, followed by its sub-lines and then by an EndElement of the same name, so a leaf line also
''' gives an Element and an EndElement. The line's xref (if any) is attribute 0 and its value the
''' next attribute; xrefs and pointers lose their @ signs ("0 @I12@ INDI" gives INDI with "I12",
''' "1 HUSB @I3@" gives HUSB with "I3"), and "@@" in a value becomes "@". CONC and CONT lines right
''' below a line are joined into its value (CONT as a new line) and give no nodes of their own.
''' </summary>
Public Class GedcomReader

    Private Const ROOT_NAME As String = "GEDCOM"

    ''' <summary>One node waiting to be handed out by Read.</summary>
    Private Class GedcomNode
        Public NodeType As XmlNodeType
        Public Name As String
        Public Attributes As List(Of String)
        Public Sub New(ByVal pNodeType As XmlNodeType, ByVal pName As String, ByVal pAttributes As List(Of String))
            NodeType = pNodeType
            Name = pName
            Attributes = pAttributes
        End Sub
    End Class

    ''' <summary>One parsed GEDCOM line.</summary>
    Private Class GedcomLine
        Public Level As Integer
        Public XREF As String
        Public Tag As String
        Public Value As String
    End Class

    ' level, optional @xref@, tag, then the value after one delimiter
    Private Shared ReadOnly rxLine As New Regex("^\s*(\d{1,2})\s+(?:@([^@\s]+)@\s+)?([A-Za-z0-9_]+)(?: (.*))?$")
    Private Shared ReadOnly rxPointer As New Regex("^@([^@#][^@]*)@$")
    Private Shared ReadOnly rxChar As New Regex("^\s*1\s+CHAR\s+(\S+)", RegexOptions.Multiline Or RegexOptions.IgnoreCase)

    Private mFile As StreamReader
    Private mAnsel As Boolean
    Private mLineNumber As Integer
    Private mNextLine As GedcomLine
    Private mState As ReadState = ReadState.Initial
    Private mCurrent As GedcomNode
    Private ReadOnly mPending As New Queue(Of GedcomNode)
    Private ReadOnly mOpen As New Stack(Of String)
    Private mEndQueued As Boolean

    ''' <summary>
    ''' Opens the file and checks that it begins with a "0 HEAD" line. A missing file or any other
    ''' file throws.
    ''' </summary>
    Public Sub New(ByVal pFilePath As String)
        Dim fs As New FileStream(pFilePath, FileMode.Open, FileAccess.Read, FileShare.Read)
        Try
            mFile = New StreamReader(fs, DetectEncoding(fs), True)
            mNextLine = ReadLine()
            If mNextLine Is Nothing OrElse mNextLine.Level <> 0 OrElse mNextLine.Tag <> "HEAD" Then
                Throw New FormatException(String.Format("{0} is not a GEDCOM file: it does not begin with a HEAD record.", pFilePath))
            End If
        Catch
            fs.Close()
            mState = ReadState.Closed
            Throw
        End Try
    End Sub

    Public ReadOnly Property ReadState() As ReadState
        Get
            Return mState
        End Get
    End Property

    Public ReadOnly Property NodeType() As XmlNodeType
        Get
            If mCurrent Is Nothing Then Return XmlNodeType.None
            Return mCurrent.NodeType
        End Get
    End Property

    ''' <summary>The tag of the current element or end element; "GEDCOM" for the root.</summary>
    Public ReadOnly Property Name() As String
        Get
            If mCurrent Is Nothing Then Return ""
            Return mCurrent.Name
        End Get
    End Property

    ''' <summary>0, 1 (xref or value) or 2 (xref and value) for an element; 0 for an end element.</summary>
    Public ReadOnly Property AttributeCount() As Integer
        Get
            If mCurrent Is Nothing OrElse mCurrent.Attributes Is Nothing Then Return 0
            Return mCurrent.Attributes.Count
        End Get
    End Property

    Public Function GetAttribute(ByVal i As Integer) As String
        If i < 0 OrElse i >= AttributeCount Then Throw New ArgumentOutOfRangeException("i")
        Return mCurrent.Attributes(i)
    End Function

    ''' <summary>
    ''' Moves to the next node. Returns False at the end of the file, after the root's end element,
    ''' and once closed. A line that is not GEDCOM throws and leaves the reader in the Error state.
    ''' </summary>
    Public Function Read() As Boolean
        If mState = ReadState.Closed OrElse mState = ReadState.EndOfFile OrElse mState = ReadState.Error Then Return False
        If mState = ReadState.Initial Then
            mState = ReadState.Interactive
            mCurrent = New GedcomNode(XmlNodeType.Element, ROOT_NAME, Nothing)
            Return True
        End If
        If mPending.Count = 0 Then
            Try
                QueueNextLine()
            Catch
                mState = ReadState.Error
                mCurrent = Nothing
                Throw
            End Try
        End If
        If mPending.Count = 0 Then
            mState = ReadState.EndOfFile
            mCurrent = Nothing
            Return False
        End If
        mCurrent = mPending.Dequeue()
        Return True
    End Function

    Public Sub Close()
        If mFile IsNot Nothing Then
            mFile.Close()
            mFile = Nothing
        End If
        mPending.Clear()
        mOpen.Clear()
        mCurrent = Nothing
        mState = ReadState.Closed
    End Sub

    ''' <summary>
    ''' Queues the end elements the next line closes and the element it opens, or at the end of the
    ''' file every end element still open and the root's.
    ''' </summary>
    Private Sub QueueNextLine()
        Dim line As GedcomLine = mNextLine
        If line Is Nothing Then
            If mEndQueued Then Exit Sub
            While mOpen.Count > 0
                mPending.Enqueue(New GedcomNode(XmlNodeType.EndElement, mOpen.Pop(), Nothing))
            End While
            mPending.Enqueue(New GedcomNode(XmlNodeType.EndElement, ROOT_NAME, Nothing))
            mEndQueued = True
            Exit Sub
        End If

        While mOpen.Count > line.Level
            mPending.Enqueue(New GedcomNode(XmlNodeType.EndElement, mOpen.Pop(), Nothing))
        End While

        ' CONC and CONT right below the line continue its value
        Dim value As New StringBuilder(If(line.Value, ""))
        mNextLine = ReadLine()
        While mNextLine IsNot Nothing AndAlso mNextLine.Level = line.Level + 1 AndAlso mNextLine.XREF Is Nothing _
              AndAlso (mNextLine.Tag = "CONC" OrElse mNextLine.Tag = "CONT")
            If mNextLine.Tag = "CONT" Then value.Append(vbCrLf)
            value.Append(If(mNextLine.Value, ""))
            mNextLine = ReadLine()
        End While

        Dim attributes As New List(Of String)
        If line.XREF IsNot Nothing Then attributes.Add(line.XREF)
        If value.Length > 0 Then
            Dim m As Match = rxPointer.Match(value.ToString)
            If m.Success Then
                attributes.Add(m.Groups(1).Value)
            Else
                attributes.Add(value.ToString.Replace("@@", "@"))
            End If
        End If
        mPending.Enqueue(New GedcomNode(XmlNodeType.Element, line.Tag, attributes))
        mOpen.Push(line.Tag)
    End Sub

    ''' <summary>
    ''' Returns the next non-blank line, parsed, or Nothing at the end of the file. A line deeper
    ''' than one below the open lines is taken as one below them.
    ''' </summary>
    Private Function ReadLine() As GedcomLine
        Dim text As String
        Do
            text = mFile.ReadLine()
            If text Is Nothing Then Return Nothing
            mLineNumber += 1
            If mAnsel Then text = AnselToUnicode(text)
        Loop While text.Trim(" "c, ControlChars.Tab, ChrW(26)).Length = 0      ' blank lines and a DOS end-of-file mark

        Dim m As Match = rxLine.Match(text)
        If Not m.Success Then
            Throw New FormatException(String.Format("Line {0} is not a GEDCOM line: {1}", mLineNumber, text))
        End If
        Dim line As New GedcomLine
        line.Level = CInt(m.Groups(1).Value)
        If m.Groups(2).Success Then line.XREF = m.Groups(2).Value
        line.Tag = m.Groups(3).Value.ToUpperInvariant
        If m.Groups(4).Success Then line.Value = m.Groups(4).Value
        Return line
    End Function

    ''' <summary>
    ''' The encoding from the byte order mark, else from the header's CHAR line: UTF-8, UNICODE
    ''' (UTF-16), ANSI and ASCII (Windows-1252), ANSEL (read byte for byte and converted line by
    ''' line). A file that names none is read as UTF-8.
    ''' </summary>
    Private Function DetectEncoding(ByVal fs As FileStream) As Encoding
        Dim head(65535) As Byte
        Dim n As Integer = fs.Read(head, 0, head.Length)
        fs.Position = 0
        If n >= 2 AndAlso head(0) = &HFF AndAlso head(1) = &HFE Then Return Encoding.Unicode
        If n >= 2 AndAlso head(0) = &HFE AndAlso head(1) = &HFF Then Return Encoding.BigEndianUnicode
        If n >= 3 AndAlso head(0) = &HEF AndAlso head(1) = &HBB AndAlso head(2) = &HBF Then Return New UTF8Encoding(False)
        If n >= 2 AndAlso head(0) = AscW("0"c) AndAlso head(1) = 0 Then Return Encoding.Unicode
        If n >= 2 AndAlso head(0) = 0 AndAlso head(1) = AscW("0"c) Then Return Encoding.BigEndianUnicode

        Dim latin1 As Encoding = Encoding.GetEncoding(28591)
        Dim m As Match = rxChar.Match(latin1.GetString(head, 0, n))
        If m.Success Then
            Select Case m.Groups(1).Value.ToUpperInvariant
                Case "ANSEL"
                    mAnsel = True
                    Return latin1
                Case "ANSI", "ASCII", "IBMPC", "IBM", "WINDOWS-1252", "CP1252"
                    Return Encoding.GetEncoding(1252)
                Case "UNICODE"
                    Return Encoding.Unicode
            End Select
        End If
        Return New UTF8Encoding(False)
    End Function

    ''' <summary>
    ''' ANSEL (ANSI Z39.47) to Unicode: the letters and signs above 127 map one to one; a combining
    ''' mark stands before its letter in ANSEL and after it in Unicode.
    ''' </summary>
    Private Shared Function AnselToUnicode(ByVal pText As String) As String
        Dim sb As New StringBuilder(pText.Length)
        Dim marks As New StringBuilder
        For Each c As Char In pText
            Dim code As Integer = AscW(c)
            If code < &H80 Then
                sb.Append(c)
                sb.Append(marks.ToString)
                marks.Length = 0
            ElseIf code >= &HE0 Then
                Dim mark As Char = AnselMark(code)
                If mark <> ChrW(0) Then marks.Append(mark)
            Else
                sb.Append(AnselLetter(code))
                sb.Append(marks.ToString)
                marks.Length = 0
            End If
        Next
        sb.Append(marks.ToString)
        Return sb.ToString.Normalize(NormalizationForm.FormC)
    End Function

    Private Shared Function AnselLetter(ByVal pCode As Integer) As Char
        Select Case pCode
            Case &HA1 : Return ChrW(&H141)
            Case &HA2 : Return ChrW(&HD8)
            Case &HA3 : Return ChrW(&H110)
            Case &HA4 : Return ChrW(&HDE)
            Case &HA5 : Return ChrW(&HC6)
            Case &HA6 : Return ChrW(&H152)
            Case &HA7 : Return ChrW(&H2B9)
            Case &HA8 : Return ChrW(&HB7)
            Case &HA9 : Return ChrW(&H266D)
            Case &HAA : Return ChrW(&HAE)
            Case &HAB : Return ChrW(&HB1)
            Case &HAC : Return ChrW(&H1A0)
            Case &HAD : Return ChrW(&H1AF)
            Case &HAE : Return ChrW(&H2BC)
            Case &HB0 : Return ChrW(&H2BB)
            Case &HB1 : Return ChrW(&H142)
            Case &HB2 : Return ChrW(&HF8)
            Case &HB3 : Return ChrW(&H111)
            Case &HB4 : Return ChrW(&HFE)
            Case &HB5 : Return ChrW(&HE6)
            Case &HB6 : Return ChrW(&H153)
            Case &HB7 : Return ChrW(&H2BA)
            Case &HB8 : Return ChrW(&H131)
            Case &HB9 : Return ChrW(&HA3)
            Case &HBA : Return ChrW(&HF0)
            Case &HBC : Return ChrW(&H1A1)
            Case &HBD : Return ChrW(&H1B0)
            Case &HC0 : Return ChrW(&HB0)
            Case &HC1 : Return ChrW(&H2113)
            Case &HC2 : Return ChrW(&H2117)
            Case &HC3 : Return ChrW(&HA9)
            Case &HC4 : Return ChrW(&H266F)
            Case &HC5 : Return ChrW(&HBF)
            Case &HC6 : Return ChrW(&HA1)
            Case &HC7 : Return ChrW(&HDF)
            Case &HC8 : Return ChrW(&H20AC)
            Case Else : Return "?"c
        End Select
    End Function

    Private Shared Function AnselMark(ByVal pCode As Integer) As Char
        Select Case pCode
            Case &HE0 : Return ChrW(&H309)
            Case &HE1 : Return ChrW(&H300)
            Case &HE2 : Return ChrW(&H301)
            Case &HE3 : Return ChrW(&H302)
            Case &HE4 : Return ChrW(&H303)
            Case &HE5 : Return ChrW(&H304)
            Case &HE6 : Return ChrW(&H306)
            Case &HE7 : Return ChrW(&H307)
            Case &HE8 : Return ChrW(&H308)
            Case &HE9 : Return ChrW(&H30C)
            Case &HEA : Return ChrW(&H30A)
            Case &HEB : Return ChrW(&HFE20)
            Case &HEC : Return ChrW(&HFE21)
            Case &HED : Return ChrW(&H315)
            Case &HEE : Return ChrW(&H30B)
            Case &HEF : Return ChrW(&H310)
            Case &HF0 : Return ChrW(&H327)
            Case &HF1 : Return ChrW(&H328)
            Case &HF2 : Return ChrW(&H323)
            Case &HF3 : Return ChrW(&H324)
            Case &HF4 : Return ChrW(&H325)
            Case &HF5 : Return ChrW(&H333)
            Case &HF6 : Return ChrW(&H332)
            Case &HF7 : Return ChrW(&H326)
            Case &HF8 : Return ChrW(&H31C)
            Case &HF9 : Return ChrW(&H32E)
            Case &HFA : Return ChrW(&HFE22)
            Case &HFB : Return ChrW(&HFE23)
            Case &HFE : Return ChrW(&H313)
            Case Else : Return ChrW(0)
        End Select
    End Function

End Class
