' Builds three GEDCOM substructures that sit under a record at a level the caller gives: a place
' (PLAC with FORM), a source citation (SOUR with page, event, data and quality lines) and a
' repository citation (REPO with call number and media). Each constructor stores _level, and each
' Print writes its own header at that level and child lines one or two levels deeper. It then adds
' the output of its base class Print.
Imports System.Text

Public Class cGedcomPlaceStructure
    Inherits cGedcomObject_NoteCitation

    Public Property PlaceValue() As String
    Public Property PlaceHierarchy() As String

    Public Sub New(ByVal pLevel As Integer, pPlaceValue As String)
        _level = pLevel
        _PlaceValue = pPlaceValue
        _PlaceHierarchy = ""
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        ' An empty place produces an empty builder, so no PLAC or FORM line is written and no
        ' inherited output is added.
        If IsEmpty() Then
            sb.Append("")
        Else
            sb.Append(_printLabelValue(_level, "PLAC", PlaceValue.Trim()))
            ' FORM goes one level below PLAC: with _level 2, PLAC is written at 2 and FORM at 3.
            sb.Append(_printLabelValue(_level + 1, "FORM", PlaceHierarchy.Trim()))

            sb.Append(MyBase.Print())

        End If

        Return sb

    End Function

    Public Function IsEmpty() As Boolean

        ' VB string equality treats Nothing as equal to an empty string, so unset properties count
        ' as empty. A value made only of spaces does not count as empty.
        If PlaceValue = "" And PlaceHierarchy = "" Then
            Return True
        Else
            Return False
        End If

    End Function

End Class

Public Class cGedcomSourceCitation
    Inherits cGedcomObject_NoteMultimedia

    Private _CitSourceID As String
    Private _CitPage As String = ""
    Private _CitEventType As String = ""
    Private _CitEventRole As String = ""
    Private _CitDate As String = ""
    ''' <summary>
    ''' Each entry becomes its own TEXT line under DATA. The list starts empty.
    ''' </summary>
    Private _CitText As New List(Of String)
    Private _CitQuay As String = ""

    Public Property CitSourceID() As String
        Get
            Return _CitSourceID
        End Get
        Set(ByVal Value As String)
            _CitSourceID = Value
        End Set
    End Property

    Public Property CitPage() As String
        Get
            Return _CitPage
        End Get
        Set(ByVal Value As String)
            _CitPage = Value
        End Set
    End Property

    Public Property CitEventType() As String
        Get
            Return _CitEventType
        End Get
        Set(ByVal Value As String)
            _CitEventType = Value
        End Set
    End Property

    Public Property CitEventRole() As String
        Get
            Return _CitEventRole
        End Get
        Set(ByVal Value As String)
            _CitEventRole = Value
        End Set
    End Property

    Public Property CitDate() As String
        Get
            Return _CitDate
        End Get
        Set(ByVal Value As String)
            _CitDate = Value
        End Set
    End Property

    Public Property CitText() As List(Of String)
        Get
            Return _CitText
        End Get
        Set(ByVal Value As List(Of String))
            _CitText = Value
        End Set
    End Property

    Public Property CitQuay() As String
        Get
            Return _CitQuay
        End Get
        Set(ByVal Value As String)
            _CitQuay = Value
        End Set
    End Property


    Public Sub New(ByVal pLevel As Integer, ByVal pSourceID As String)
        'Constructor for Gedcom SOUR Citation
        _level = pLevel
        _CitSourceID = pSourceID
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        Dim i As Integer

        sb.AppendLine(_level & " SOUR @" & _CitSourceID & "@")
        sb.Append(_printLabelValue(_level + 1, "PAGE", _CitPage))
        sb.Append(_printLabelValue(_level + 1, "EVEN", _CitEventType))
        ' ROLE is nested under EVEN: at _level 1, EVEN is written at 2 and ROLE at 3.
        sb.Append(_printLabelValue(_level + 2, "ROLE", _CitEventRole))

        ' DATA is opened only when a date or at least one text exists, so DATE and TEXT always
        ' have a parent line. Or evaluates both sides, so _CitText must not be Nothing.
        If (_CitDate.Length > 0) Or (_CitText.Count > 0) Then
            sb.AppendLine(_level + 1 & " " & "DATA")
            sb.Append(_printLabelValue(_level + 2, "DATE", _CitDate))
            For i = 0 To _CitText.Count - 1
                sb.Append(_printLongText(_level + 2, "TEXT", _CitText(i)))
            Next
        End If

        ' QUAY goes back to _level + 1, which makes it a sibling of DATA rather than its child.
        sb.Append(_printLabelValue(_level + 1, "QUAY", _CitQuay))

        sb.Append(MyBase.Print())

        Return sb

    End Function


End Class


Public Class cGedcomSourceRepositoryCitation
    Inherits cGedcomObject_Note


    Public Property ID() As String

    Public Property CallNumber() As String
    Public Property MediaType() As String

    Public Sub New(ByVal pLevel As Integer, ByVal pID As String, ByVal pCallNumber As String, ByVal pMediaType As String)
        _level = pLevel
        ID = pID
        CallNumber = pCallNumber
        MediaType = pMediaType
    End Sub

    Public Overrides Function Print() As StringBuilder

        Dim sb As New StringBuilder()

        sb.AppendLine(_level & " REPO @" & ID & "@")

        ' The inherited output comes before CALN here, so its lines appear between REPO and CALN.
        sb.Append(MyBase.Print())
        sb.Append(_printLabelValue(_level + 1, "CALN", CallNumber))
        ' MEDI is written at _level + 2, nested beneath CALN.
        sb.Append(_printLabelValue(_level + 2, "MEDI", MediaType))

        Return sb

    End Function
End Class
