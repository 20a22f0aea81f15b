' Builds GEDCOM-style text, one "level TAG value" line at a time, for family, individual,
' repository and source records. The root class holds the nesting level and the line-formatting
' helpers. The intermediate classes add lists of notes, multimedia links and source citations.
' Each Print override writes its own lines and then appends MyBase.Print, so output runs from the
' most derived class down to the root: a record's own fields come first, then citations,
' multimedia and notes. Child structures are created one level below their owner, except when the
' owner's runtime class name is exactly "cGedcomEventDetail", where they share its level.
Imports System.Text

''' <summary>
''' Root of every record and structure; its level becomes the leading number of each line the object
''' prints.
''' </summary>
Public Class cGEDObject
    ''' <summary>
    ''' Protected so that subclass constructors can set it directly; the default 0 is the level of a
    ''' top-level record.
    ''' </summary>
    Protected Property _level As Int32 = 0
    Public ReadOnly Property Level() As Int32
        Get
            Return _level
        End Get
    End Property

    Public Sub New()
    End Sub
    Public Sub New(ByVal pLevel As Int32)
        _level = pLevel
    End Sub

    ''' <summary>
    ''' Ends the Print chain: derived overrides append this last, and it adds nothing.
    ''' </summary>
    Public Overridable Shadows Function Print() As System.Text.StringBuilder
        Dim sb As New StringBuilder()

        Return sb
    End Function

    ''' <summary>
    ''' Returns one CRLF-terminated line, or an empty string when the value is Nothing or empty, so
    ''' callers can append the result unconditionally and absent fields simply vanish. Example: (1,
    ''' "NAME", "Ann") gives "1 NAME Ann" plus CRLF.
    ''' </summary>
    Protected Function _printLabelValue(ByVal pLevel As Int32, ByVal pLabel As String, ByVal pValue As String) As String
        If pValue Is Nothing Then
            Return ""
        ElseIf pValue.Length > 0 Then
            Return pLevel & " " & pLabel & " " & pValue & vbCrLf
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Writes a possibly multi-line, possibly long value. The first source line goes under pLabel
    ''' at pLevel, later lines go under CONT at pLevel+1, and any line over 80 characters is cut
    ''' into 80-character pieces with the rest sent to CONC lines at pLevel+1. Example: a
    ''' 200-character TITL at level 1 gives "1 TITL" with characters 0-79, then "2 CONC" with 80-159
    ''' and "2 CONC" with 160-199. Nothing or whitespace-only input yields an empty builder.
    ''' </summary>
    Protected Function _printLongText(ByVal pLevel As Int32, ByVal pLabel As String, ByVal pValue As String) As System.Text.StringBuilder
        Dim sb As New StringBuilder
        Dim len As Int32, ub As Int32, i As Int32
        Dim label As String
        Dim level As Int32
        If pValue Is Nothing Then
        Else
            Dim value As String = pValue.Trim
            If value.Length > 0 Then
                Dim aValues() As String
                ' Splitting on CR alone handles both CR and CRLF endings; text that uses only LF
                ' stays as one line.
                aValues = value.Split(vbCr)
                ub = aValues.GetUpperBound(0)
                For i = 0 To ub
                    ' Drops the LF left over from a CRLF pair, so the LF does not become the first
                    ' character of the next line.
                    If aValues(i).StartsWith(vbLf) Then
                        aValues(i) = aValues(i).Substring(1)
                    End If
                Next
                label = pLabel
                level = pLevel
                Dim line As String
                For Each line In aValues
                    If line.Length <= 80 Then
                        sb.AppendLine(level & " " & label & " " & line)
                    Else
                        ' Reset for each long line; only the final piece of a line can be shorter
                        ' than 80.
                        len = 80
                        sb.AppendLine(level & " " & label & " " & line.Substring(0, 80))
                        ' Starts at 80 because the first 80 characters already went out on the
                        ' label or CONT line; since the line is longer than 80, this runs at least
                        ' once.
                        For i = 80 To line.Length - 1 Step 80
                            ' Shrinks the last piece to the remaining length so that Substring
                            ' does not run past the end of the line.
                            If (line.Length - i) < 80 Then
                                len = (line.Length - i)
                            End If
                            sb.AppendLine(pLevel + 1 & " CONC " & line.Substring(i, len))
                        Next

                    End If
                    ' From the second source line on, every line is a continuation one level
                    ' deeper than the first.
                    level = pLevel + 1
                    label = "CONT"
                Next
            End If
        End If
        Return sb
    End Function

    ''' <summary>
    ''' Appends each element's Print in list order; a Nothing list yields nothing. The typed loop
    ''' variable converts each element to cGEDObject, so an element of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Protected Function _printList(ByVal pList As System.Collections.IEnumerable) As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        Dim o As cGEDObject
        If Not pList Is Nothing Then
            For Each o In pList
                sb.Append(o.Print)
            Next
        End If
        Return sb
    End Function
    ''' <summary>
    ''' Adds a citation and returns its index. ByRef lets a Nothing list be replaced. When callers
    ''' pass a property, VB writes the new list back through its setter. The level equals the
    ''' owner's for a cGedcomEventDetail and is the owner's plus one otherwise: an owner at level 1
    ''' gives a citation at level 2.
    ''' </summary>
    Protected Function _AddSourceCitation(ByVal pSourceID As String, ByRef SourceCitation As List(Of cGedcomSourceCitation)) As Int32
        If SourceCitation Is Nothing Then
            SourceCitation = New List(Of cGedcomSourceCitation)
        End If
        ' Compares the exact runtime class name, so a subclass of cGedcomEventDetail takes the +1
        ' branch.
        If (Me.GetType.Name = "cGedcomEventDetail") Then
            Call SourceCitation.Add(New cGedcomSourceCitation(Me._level, pSourceID))
        Else
            Call SourceCitation.Add(New cGedcomSourceCitation(Me._level + 1, pSourceID))
        End If
        Return SourceCitation.Count - 1
    End Function
End Class

''' <summary>
''' Adds a list of notes, created on the first AddNote call; Print writes the notes before the
''' root's empty output.
''' </summary>
Public Class cGedcomObject_Note
    Inherits cGEDObject
    Public Note As List(Of cGEDObject)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Creates the list on first use and places the note at the same level rule that citations
    ''' follow.
    ''' </summary>
    Public Sub AddNote(ByVal pText As String, Optional ByVal pSourceID As String = "")
        If Note Is Nothing Then
            Note = New List(Of cGEDObject)
        End If
        If (Me.GetType.Name = "cGedcomEventDetail") Then
            Call Note.Add(New cGedcomNoteStructure(Me._level, pText))
        Else
            Call Note.Add(New cGedcomNoteStructure(Me._level + 1, pText))
        End If
    End Sub
    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(Me._printList(Me.Note))
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class
''' <summary>
''' Adds multimedia links on top of notes; Print writes the links first, then the notes.
''' </summary>
Public Class cGedcomObject_NoteMultimedia
    Inherits cGedcomObject_Note
    Private _Multimedia As List(Of cGEDObject)

    Public Sub New()
    End Sub

    Property Multimedia() As List(Of cGEDObject)
        Get
            Return Me._Multimedia
        End Get
        Set(ByVal Value As List(Of cGEDObject))
            _Multimedia = Value
        End Set
    End Property
    ''' <summary>
    ''' Adds a link built from form, title and file, and returns its index in Multimedia.
    ''' </summary>
    Public Overridable Shadows Function AddMultimediaLink(ByVal pForm As String, ByVal pTitle As String, ByVal pFile As String) As Int32
        If Multimedia Is Nothing Then
            Multimedia = New List(Of cGEDObject)
        End If
        If (Me.GetType.Name = "cGedcomEventDetail") Then
            Call Multimedia.Add(New cGedcomMultimediaLink(Me._level, pForm, pTitle, pFile))
        Else
            Call Multimedia.Add(New cGedcomMultimediaLink(Me._level + 1, pForm, pTitle, pFile))
        End If
        Return Multimedia.Count - 1
    End Function
    ''' <summary>
    ''' Adds a link that only points at a cross-reference id, and returns its index; the level rule
    ''' matches the other overload.
    ''' </summary>
    Public Overridable Shadows Function AddMultimediaLink(ByVal pXREF As String) As Int32
        If Multimedia Is Nothing Then
            Multimedia = New List(Of cGEDObject)
        End If
        If (Me.GetType.Name = "cGedcomEventDetail") Then
            Call Multimedia.Add(New cGedcomMultimediaLink(Me._level, pXREF))
        Else
            Call Multimedia.Add(New cGedcomMultimediaLink(Me._level + 1, pXREF))
        End If
        Return Multimedia.Count - 1
    End Function
    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(Me._printList(Me.Multimedia))
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class
''' <summary>
''' Combines citations, multimedia and notes; Print writes them in that order.
''' </summary>
Public Class cGedcomObject_NoteMultimediaCitation
    Inherits cGedcomObject_NoteMultimedia

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Created at construction, so the Nothing branch in _AddSourceCitation only runs after a
    ''' caller sets this property to Nothing.
    ''' </summary>
    Private _SourceCitation As New List(Of cGedcomSourceCitation)
    Public Property SourceCitation() As List(Of cGedcomSourceCitation)
        Get
            Return Me._SourceCitation
        End Get
        Set(ByVal Value As List(Of cGedcomSourceCitation))
            _SourceCitation = Value
        End Set
    End Property
    Public Function AddSourceCitation(ByVal pSourceID As String) As Int32
        Return Me._AddSourceCitation(pSourceID, Me.SourceCitation)
    End Function

    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(Me._printList(Me.SourceCitation))
        sb.Append(MyBase.Print)
        Return sb
    End Function

End Class

''' <summary>
''' Carries only source citations; Print writes them before the root's empty output.
''' </summary>
Public Class cGedcomObject_Citation
    Inherits cGEDObject

    Public Sub New()
        MyBase.New()
    End Sub

    Private _SourceCitation As New List(Of cGedcomSourceCitation)
    Public Property SourceCitation() As List(Of cGedcomSourceCitation)
        Get
            Return Me._SourceCitation
        End Get
        Set(ByVal Value As List(Of cGedcomSourceCitation))
            _SourceCitation = Value
        End Set
    End Property
    Public Function AddSourceCitation(ByVal pSourceID As String) As Int32
        Return Me._AddSourceCitation(pSourceID, Me.SourceCitation)
    End Function

    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(Me._printList(Me.SourceCitation))
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class

''' <summary>
''' Carries citations and notes; citations print first.
''' </summary>
Public Class cGedcomObject_NoteCitation
    Inherits cGedcomObject_Note
    Public Sub New()
        MyBase.New()
    End Sub

    Private _SourceCitation As New List(Of cGedcomSourceCitation)
    Public Property SourceCitation() As List(Of cGedcomSourceCitation)
        Get
            Return Me._SourceCitation
        End Get
        Set(ByVal Value As List(Of cGedcomSourceCitation))
            _SourceCitation = Value
        End Set
    End Property
    Public Function AddSourceCitation(ByVal pSourceID As String) As Int32
        Return Me._AddSourceCitation(pSourceID, Me.SourceCitation)
    End Function

    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(Me._printList(Me.SourceCitation))
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class

''' <summary>
''' Family record; its level is fixed at 0 by the constructor, whatever the caller intends.
''' </summary>
Public Class cGedcomFamRecord
    Inherits cGedcomObject_NoteMultimediaCitation

    Private _XREF As String
    Property XREF() As String
        Get
            Return (Me._XREF)
        End Get
        Set(ByVal Value As String)
            _XREF = Value
        End Set
    End Property

    Private _Events As New List(Of cGedcomIndividualEventStructure)
    Property Events() As List(Of cGedcomIndividualEventStructure)
        Get
            Return Me._Events
        End Get
        Set(ByVal Value As List(Of cGedcomIndividualEventStructure))
            _Events = Value
        End Set
    End Property

    ''' <summary>
    ''' This tag heads the spouse-age block and also labels the spouse pointer line, so changing it
    ''' changes both; SpouseTag_2 works the same way for the second spouse.
    ''' </summary>
    Private _SpouseTag_1 As String = "HUSB"
    Property SpouseTag_1() As String
        Get
            Return Me._SpouseTag_1
        End Get
        Set(ByVal Value As String)
            _SpouseTag_1 = Value
        End Set
    End Property
    Private _SpouseID_1 As String
    Property SpouseID_1() As String
        Get
            Return Me._SpouseID_1
        End Get
        Set(ByVal Value As String)
            _SpouseID_1 = Value
        End Set
    End Property
    Private _SpouseAge_1 As String
    Property SpouseAge_1() As String
        Get
            Return Me._SpouseAge_1
        End Get
        Set(ByVal Value As String)
            _SpouseAge_1 = Value
        End Set
    End Property

    Private _SpouseTag_2 As String = "WIFE"
    Property SpouseTag_2() As String
        Get
            Return Me._SpouseTag_2
        End Get
        Set(ByVal Value As String)
            _SpouseTag_2 = Value
        End Set
    End Property


    Private _SpouseID_2 As String
    Property SpouseID_2() As String
        Get
            Return Me._SpouseID_2
        End Get
        Set(ByVal Value As String)
            _SpouseID_2 = Value
        End Set
    End Property
    Private _SpouseAge_2 As String
    Property SpouseAge_2() As String
        Get
            Return Me._SpouseAge_2
        End Get
        Set(ByVal Value As String)
            _SpouseAge_2 = Value
        End Set
    End Property

    Private _ChildIDs As New List(Of String)
    Property ChildIDs() As List(Of String)
        Get
            Return Me._ChildIDs
        End Get
        Set(ByVal Value As List(Of String))
            _ChildIDs = Value
        End Set
    End Property

    Private _NumberOfChildren As String
    Property NumberOfChildren() As String
        Get
            Return Me._NumberOfChildren
        End Get
        Set(ByVal Value As String)
            _NumberOfChildren = Value
        End Set
    End Property

    Public Sub New(ByVal pXREF As String, ByVal pSpouseID_1 As String, ByVal pSpouseAge_1 As String, ByVal pSpouseID_2 As String, ByVal pSpouseAge_2 As String, ByVal pNumberOfChildren As String)
        MyBase.New()
        _level = 0

        XREF = pXREF
        SpouseID_1 = pSpouseID_1
        SpouseAge_1 = pSpouseAge_1
        SpouseID_2 = pSpouseID_2
        SpouseAge_2 = pSpouseAge_2
        NumberOfChildren = pNumberOfChildren

    End Sub

    ''' <summary>
    ''' Children keep insertion order; a duplicate id is stored, and later printed, twice.
    ''' </summary>
    Public Sub AddChild(ByVal pChildID As String)
        If ChildIDs Is Nothing Then
            ChildIDs = New List(Of String)
        End If
        ChildIDs.Add(pChildID)
    End Sub

    ''' <summary>
    ''' Stores the caller's event object itself, not a copy, and returns its index; the event keeps
    ''' whatever level it was built with.
    ''' </summary>
    Public Function addevent(ByRef pEvent As cGedcomIndividualEventStructure) As Int32
        Me.Events.Add(pEvent)
        Return Me.Events.Count - 1
    End Function

    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder
        Dim i As Int32, t As Int32

        sb.AppendLine(_level & " @F" & XREF & "@ FAM")
        If Not Events Is Nothing Then
            If Events.Count > 0 Then
                For i = 0 To Events.Count - 1
                    sb.Append(Events(i).Print)
                Next
            End If
        End If
        ' SpouseAge_1 and SpouseAge_2 must not be Nothing, because Length throws on Nothing. Pass
        ' an empty string for no age. These lines are written straight after the events, so at
        ' levels +2 and +3 they fall under the last event line printed. With no events there is
        ' no line to hold them, so they are left out.
        Dim hasEvents As Boolean = Not Events Is Nothing AndAlso Events.Count > 0
        If hasEvents AndAlso Me.SpouseAge_1.Length > 0 Then
            sb.AppendLine(_level + 2 & " " & Me.SpouseTag_1)
            sb.AppendLine(_level + 3 & " AGE " & Me.SpouseAge_1)
        End If
        If hasEvents AndAlso Me.SpouseAge_2.Length > 0 Then
            sb.AppendLine(_level + 2 & " " & Me.SpouseTag_2)
            sb.AppendLine(_level + 3 & " AGE " & Me.SpouseAge_2)
        End If

        ' Example: SpouseID_1 "7" with the default tag gives "1 HUSB @I7@"; with no id, no pointer
        ' line is written.
        If Not String.IsNullOrEmpty(Me.SpouseID_1) Then
            sb.Append(Me._printLabelValue(_level + 1, Me.SpouseTag_1, "@I" & Me.SpouseID_1 & "@"))
        End If
        If Not String.IsNullOrEmpty(Me.SpouseID_2) Then
            sb.Append(Me._printLabelValue(_level + 1, Me.SpouseTag_2, "@I" & Me.SpouseID_2 & "@"))
        End If

        If Not ChildIDs Is Nothing Then
            If ChildIDs.Count > 0 Then
                For t = 0 To ChildIDs.Count - 1
                    ' One CHIL line per stored id, in insertion order.
                    sb.Append(Me._printLabelValue(_level + 1, "CHIL", "@I" & ChildIDs(t) & "@"))
                Next

            End If
        End If
        ' _printLabelValue leaves NCHI out when the count is Nothing or empty.
        sb.Append(Me._printLabelValue(Me._level + 1, "NCHI", Me.NumberOfChildren))
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class

''' <summary>
''' Individual record; its level comes from the constructor, and all its own structures sit one
''' level below it.
''' </summary>
Public Class cGedcomIndividualRecord
    Inherits cGedcomObject_NoteMultimediaCitation

    Private _XREF As String
    Property XREF() As String
        Get
            Return (Me._XREF)
        End Get
        Set(ByVal Value As String)
            _XREF = Value
        End Set
    End Property

    Private _Names As New List(Of cGedcomPersonalNameStructure)
    Property Names() As List(Of cGedcomPersonalNameStructure)
        Get
            Return Me._Names
        End Get
        Set(ByVal Value As List(Of cGedcomPersonalNameStructure))
            _Names = Value
        End Set
    End Property

    Private _Sex As String
    Property Sex() As String
        Get
            Return Me._Sex
        End Get
        Set(ByVal Value As String)
            _Sex = Value
        End Set
    End Property

    Private _Events As New List(Of cGedcomIndividualEventStructure)
    Property Events() As List(Of cGedcomIndividualEventStructure)
        Get
            Return Me._Events
        End Get
        Set(ByVal Value As List(Of cGedcomIndividualEventStructure))
            _Events = Value
        End Set
    End Property

    Private _Spouses As New List(Of cGedcomSpouseToFamilyLink)
    Property Spouses() As List(Of cGedcomSpouseToFamilyLink)
        Get
            Return Me._Spouses
        End Get
        Set(ByVal Value As List(Of cGedcomSpouseToFamilyLink))
            _Spouses = Value
        End Set
    End Property
    Private _Children As New List(Of cGedcomChildToFamilyLink)
    Property Children() As List(Of cGedcomChildToFamilyLink)
        Get
            Return Me._Children
        End Get
        Set(ByVal Value As List(Of cGedcomChildToFamilyLink))
            _Children = Value
        End Set
    End Property

    Private _UID As String
    Property UID() As String
        Get
            Return Me._UID
        End Get
        Set(ByVal Value As String)
            _UID = Value
        End Set
    End Property

    ''' <summary>
    ''' Default tag for the UID line; a different tag can be set here.
    ''' </summary>
    Private _UIDTag As String = "_UID"
    Property UIDTag() As String
        Get
            Return Me._UIDTag
        End Get
        Set(ByVal Value As String)
            _UIDTag = Value
        End Set
    End Property
    Private _AFN As String
    Property AFN() As String
        Get
            Return Me._AFN
        End Get
        Set(ByVal Value As String)
            _AFN = Value
        End Set
    End Property
    Private _REFNs As New List(Of cGedcomUserReferenceNumber)
    Property REFNs() As List(Of cGedcomUserReferenceNumber)
        Get
            Return Me._REFNs
        End Get
        Set(ByVal Value As List(Of cGedcomUserReferenceNumber))
            _REFNs = Value
        End Set
    End Property
    ''' <summary>
    ''' The constructor always creates a first name entry from pName at level+1; AddName appends
    ''' more after it.
    ''' </summary>
    Public Sub New(ByVal pLevel As Int32, ByVal pXREF As String, ByVal pName As String)
        MyBase.New()
        _level = pLevel

        XREF = pXREF
        Names.Add(New cGedcomPersonalNameStructure(pLevel + 1, pName))
    End Sub
    ''' <summary>
    ''' Builds the display text with FormatName, keeps each part on the new structure as well, and
    ''' attaches a note only when pNote is non-empty.
    ''' </summary>
    Public Sub AddName(ByVal pGiven As String, ByVal pSurname As String, ByVal pPrefix As String, ByVal pSuffix As String, ByVal pNote As String)
        Dim n As Int32
        Dim name As String
        name = FormatName(pGiven, pSurname, pPrefix, pSuffix)
        Me.Names.Add(New cGedcomPersonalNameStructure(_level + 1, name))
        n = Me.Names.Count - 1
        Me.Names(n).Given = pGiven
        Me.Names(n).Surname = pSurname
        Me.Names(n).Prefix = pPrefix
        Me.Names(n).Suffix = pSuffix

        If Not String.IsNullOrEmpty(pNote) Then
            Me.Names(n).AddNote(pNote)
        End If

    End Sub
    ''' <summary>
    ''' Stores the caller's object as is, so the caller is responsible for its level; returns its
    ''' index.
    ''' </summary>
    Public Function AddEvent(ByRef pINDIEvent As cGedcomIndividualEventStructure) As Int32
        Me.Events.Add(pINDIEvent)
        Return Me.Events.Count - 1
    End Function

    ''' <summary>
    ''' Builds the event one level below the record and returns its index in Events.
    ''' </summary>
    Public Function AddEvent(ByVal pEventTag As String, ByVal pEventType As String, ByVal pEventDesc As String, ByVal pEventDate As String, ByVal pEventPlace As String, ByVal pEventAddr As String) As Int32
        Me.Events.Add(New cGedcomIndividualEventStructure(_level + 1, pEventTag, pEventType, pEventDesc, pEventDate, pEventPlace, pEventAddr))
        Return Me.Events.Count - 1
    End Function


    ''' <summary>
    ''' Each call adds another reference number entry; earlier ones are kept.
    ''' </summary>
    Public Sub AddREFN(ByVal pID As String, Optional ByVal pType As String = "")
        Me.REFNs.Add(New cGedcomUserReferenceNumber(_level + 1, pID, pType))
    End Sub

    Public Function PrintSex() As String
        Return (Me._printLabelValue(_level + 1, "SEX", Sex))
    End Function

    ''' <summary>
    ''' Returns the line without a line ending, because Print adds one with AppendLine. An index
    ''' outside Children throws ArgumentOutOfRangeException; PrintFamSpouseLink behaves the same for
    ''' Spouses.
    ''' </summary>
    Public Function PrintFamChildLink(ByVal pIdx As Int32) As String
        Return _level + 1 & " FAMC @F" & Children(pIdx).FamilyID & "@"
    End Function
    Public Function PrintFamSpouseLink(ByVal pIdx As Int32) As String
        Return _level + 1 & " FAMS @F" & Spouses(pIdx).FamilyID & "@"
    End Function
    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder

        Dim n As cGedcomPersonalNameStructure
        Dim i As Int32, c As Int32
        Dim s As Int32

        sb.AppendLine(_level & " @I" & XREF & "@ INDI")
        For Each n In Names
            sb.Append(n.Print)
        Next
        sb.Append(Me.PrintSex())

        If Me.Events.Count > 0 Then
            For i = 0 To Me.Events.Count - 1
                sb.Append(Events(i).Print)
            Next
        End If

        If Me.Children.Count > 0 Then
            For c = 0 To Me.Children.Count - 1
                sb.AppendLine(Me.PrintFamChildLink(c))
            Next
        End If

        If Me.Spouses.Count > 0 Then
            For s = 0 To Me.Spouses.Count - 1
                sb.AppendLine(Me.PrintFamSpouseLink(s))
            Next
        End If
        If Not String.IsNullOrEmpty(Me.UID) Then
            sb.Append(Me._printLabelValue(Me._level + 1, Me.UIDTag, Me.UID))
        End If

        If Not String.IsNullOrEmpty(Me.AFN) Then
            sb.Append(Me._printLabelValue(Me._level + 1, "AFN", Me.AFN))
        End If

        If Me.REFNs.Count > 0 Then
            For i = 0 To Me.REFNs.Count - 1
                sb.Append(Me.REFNs(i).Print)
            Next

        End If

        sb.Append(MyBase.Print)


        Return sb
    End Function

End Class

''' <summary>
''' Repository record; its header uses the XREF without a letter prefix, unlike the FAM and INDI
''' records.
''' </summary>
Public Class cGedcomRepositoryRecord
    Inherits cGedcomObject_Note

    Private _XREF As String
    Property XREF() As String
        Get
            Return (Me._XREF)
        End Get
        Set(ByVal Value As String)
            _XREF = Value
        End Set
    End Property

    Private _Name As String
    Property Name() As String
        Get
            Return (Me._Name)
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Private _Address As cGedcomAddressStructure
    Property Address() As cGedcomAddressStructure
        Get
            Return Me._Address
        End Get
        Set(ByVal Value As cGedcomAddressStructure)
            _Address = Value
        End Set
    End Property

    ''' <summary>
    ''' Address is left Nothing here and has to be assigned before Print, which calls Address.Print
    ''' without a check.
    ''' </summary>
    Public Sub New(ByVal pLevel As Int32, ByVal pXREF As String, ByVal pName As String)
        _level = pLevel

        XREF = pXREF
        Name = pName

    End Sub

    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.AppendLine(_level & " @" & XREF & "@ REPO")
        sb.Append(Me._printLabelValue(_level + 1, "NAME", Name))

        sb.Append(Me.Address.Print)
        sb.Append(MyBase.Print)
        Return sb

    End Function

End Class

''' <summary>
''' Source record; its text fields go through _printLongText, so multi-line or long values come out
''' as CONT and CONC lines.
''' </summary>
Public Class cGedcomSourceRecord
    Inherits cGedcomObject_NoteMultimedia

    Private _XREF As String
    Property XREF() As String
        Get
            Return (Me._XREF)
        End Get
        Set(ByVal Value As String)
            _XREF = Value
        End Set
    End Property

    Private _Author As String
    Property Author() As String
        Get
            Return Me._Author
        End Get
        Set(ByVal Value As String)
            _Author = Value
        End Set
    End Property

    Private _Title As String
    Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal Value As String)
            _Title = Value
        End Set
    End Property

    Private _Abbreviation As String
    Property Abbreviation() As String
        Get
            Return Me._Abbreviation
        End Get
        Set(ByVal Value As String)
            _Abbreviation = Value
        End Set
    End Property

    Private _PublicationFacts As String
    Property PublicationFacts() As String
        Get
            Return Me._PublicationFacts
        End Get
        Set(ByVal Value As String)
            _PublicationFacts = Value
        End Set
    End Property

    Private _TextFromSource As String
    Property TextFromSource() As String
        Get
            Return Me._TextFromSource
        End Get
        Set(ByVal Value As String)
            _TextFromSource = Value
        End Set
    End Property

    Private _RepositoryCitation As cGedcomSourceRepositoryCitation
    Public Property RepositoryCitation() As cGedcomSourceRepositoryCitation
        Get
            Return Me._RepositoryCitation
        End Get
        Set(ByVal Value As cGedcomSourceRepositoryCitation)
            _RepositoryCitation = Value
        End Set
    End Property

    ''' <summary>
    ''' Any of the text fields may be Nothing or empty; Print then writes no line for that field.
    ''' </summary>
    Public Sub New(ByVal pLevel As Int32, ByVal pXREF As String, ByVal pAuthor As String, ByVal pTitle As String, ByVal pAbbreviation As String, ByVal pPublicationFacts As String, ByVal pTextFromSource As String)
        _level = pLevel

        XREF = pXREF
        Author = pAuthor
        Title = pTitle
        Abbreviation = pAbbreviation
        PublicationFacts = pPublicationFacts
        TextFromSource = pTextFromSource

    End Sub

    ''' <summary>
    ''' Replaces any earlier repository citation, so only the last one is kept and printed.
    ''' </summary>
    Public Sub AddRepositoryCitation(ByVal pID As String, ByVal pCallNumber As String, ByVal pMediaType As String)
        Me.RepositoryCitation = New cGedcomSourceRepositoryCitation(Me._level + 1, pID, pCallNumber, pMediaType)
    End Sub


    ''' <summary>
    ''' Order of output: the header, AUTH, TITL, ABBR, PUBL, TEXT, the repository citation if one is
    ''' set, then multimedia and notes from the base chain.
    ''' </summary>
    Public Overrides Function Print() As StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.AppendLine(_level & " @" & XREF & "@ SOUR")
        sb.Append(Me._printLongText(_level + 1, "AUTH", Author))
        sb.Append(Me._printLongText(_level + 1, "TITL", Title))
        sb.Append(Me._printLongText(_level + 1, "ABBR", Abbreviation))
        sb.Append(Me._printLongText(_level + 1, "PUBL", PublicationFacts))
        sb.Append(Me._printLongText(_level + 1, "TEXT", TextFromSource))

        If Not RepositoryCitation Is Nothing Then
            sb.Append(Me.RepositoryCitation.Print)
        End If

        sb.Append(MyBase.Print)
        Return sb

    End Function

End Class
