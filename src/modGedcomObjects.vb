''' <summary>
''' Models GEDCOM-style structures (multimedia records and links, addresses, events, witnesses,
''' notes and personal names) and writes each one as text lines of the form "level TAG value"
''' through an overridden Print that returns a StringBuilder. Each object stores its own _level, and
''' containers build their children at the same level or the next one, so nesting in the output
''' comes from those numbers alone. Every Print writes its own lines first and then appends
''' MyBase.Print, so notes, citations or multimedia from the base classes follow the object's own
''' tags. Events own a cGedcomEventDetail, which in turn owns place, address and witness objects and
''' prints them in a fixed order.
''' </summary>
Public Class cGedcomMultimediaRecord
    Inherits cGedcomObject_NoteCitation

    Public Property XREF As String
    Public Property File As String
    Public Property Form As String
    Public Property Title As String

    Public Sub New(pLevel As Integer, pXREF As String, pFile As String, pForm As String, pTitle As String)
        _level = pLevel
        XREF = pXREF
        File = pFile
        Form = pForm
        Title = pTitle
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        ' With _level 0 and XREF "12" this line reads "0 @O12@ OBJE"; FILE, FORM and TITL follow
        ' one level deeper.
        sb.AppendLine(_level & " @O" & XREF & "@ OBJE")
        sb.Append(_printLabelValue(_level + 1, "FILE", File))
        sb.Append(_printLabelValue(_level + 1, "FORM", Form))
        sb.Append(_printLabelValue(_level + 1, "TITL", Title))

        ' Base-class output (notes and citations) is appended after the record's own tags, so it
        ' stays nested under OBJE.
        sb.Append(MyBase.Print)
        Return sb
    End Function
End Class

''' <summary>
''' Postal and contact data; the address lines sit under an ADDR tag, while the phone, e-mail, fax
''' and web tags are written at the same level as ADDR.
''' </summary>
Public Class cGedcomAddressStructure
    Inherits cGEDObject
    Public Property Line As String = ""
    Public Property Line1 As String = ""
    Public Property Line2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property PostalCode As String = ""
    Public Property Country As String = ""
    Public Property Phone1 As String = ""
    Public Property Phone2 As String = ""
    Public Property Phone3 As String = ""
    Public Property Email1 As String = ""
    Public Property Email2 As String = ""
    Public Property Email3 As String = ""
    Public Property Fax1 As String = ""
    Public Property Fax2 As String = ""
    Public Property Fax3 As String = ""
    Public Property Url1 As String = ""
    Public Property Url2 As String = ""
    Public Property Url3 As String = ""

    Public Sub New(pLevel As Integer, pLine As String)
        _level = pLevel
        Line = pLine
    End Sub

    ''' <summary>
    ''' Writes nothing at all when every field is blank, so a container can append this without
    ''' checking first.
    ''' </summary>
    Public Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        If IsEmpty() Then
            sb.Append("")
        Else

            ' A non-empty Line is written through _printLongText; otherwise a bare "level ADDR"
            ' line still opens the structure, so ADR1 and the other sub-tags have a parent.
            If Line.Length > 0 Then
                sb.Append(_printLongText(_level, "ADDR", Line))
            Else
                sb.AppendLine(_level & " " & "ADDR")
            End If
            ' Sub-fields are trimmed before output and go one level below ADDR; at level 2, for
            ' example, CITY is written at level 3.
            sb.Append(_printLabelValue(_level + 1, "ADR1", Line1.Trim))
            sb.Append(_printLabelValue(_level + 1, "ADR2", Line2.Trim))
            sb.Append(_printLabelValue(_level + 1, "CITY", City.Trim))
            sb.Append(_printLabelValue(_level + 1, "STAE", State.Trim))
            sb.Append(_printLabelValue(_level + 1, "POST", PostalCode.Trim))
            sb.Append(_printLabelValue(_level + 1, "CTRY", Country.Trim))
            ' Contact tags use _level, not _level + 1, which makes them siblings of ADDR; the
            ' three slots of each kind print in slot order.
            sb.Append(_printLabelValue(_level, "PHON", Phone1.Trim))
            sb.Append(_printLabelValue(_level, "PHON", Phone2.Trim))
            sb.Append(_printLabelValue(_level, "PHON", Phone3.Trim))
            sb.Append(_printLabelValue(_level, "EMAIL", Email1.Trim))
            sb.Append(_printLabelValue(_level, "EMAIL", Email2.Trim))
            sb.Append(_printLabelValue(_level, "EMAIL", Email3.Trim))
            sb.Append(_printLabelValue(_level, "FAX", Fax1.Trim))
            sb.Append(_printLabelValue(_level, "FAX", Fax2.Trim))
            sb.Append(_printLabelValue(_level, "FAX", Fax3.Trim))
            sb.Append(_printLabelValue(_level, "WWW", Url1.Trim))
            sb.Append(_printLabelValue(_level, "WWW", Url2.Trim))
            sb.Append(_printLabelValue(_level, "WWW", Url3.Trim))
            sb.Append(MyBase.Print)
        End If

        Return sb
    End Function
    ''' <summary>
    ''' True only when all nineteen fields equal "", which is what lets Print skip the whole block.
    ''' </summary>
    Public Function IsEmpty() As Boolean
        Dim bTemp As Boolean
        ' VB's And does not short-circuit, so every comparison is evaluated; the result is still
        ' true only if all of them are.
        bTemp = Line = "" And Line1 = "" And Line2 = "" And City = "" And _
                State = "" And PostalCode = "" And Country = "" And _
                Phone1 = "" And Phone2 = "" And Phone3 = "" And Email1 = "" And _
                Email2 = "" And Email3 = "" And Fax1 = "" And Fax2 = "" And _
                Fax3 = "" And Url1 = "" And Url2 = "" And Url3 = ""
        Return bTemp
    End Function
End Class

''' <summary>
''' Body shared by family and individual events: TYPE, DATE, place, address, AGE, AGNC, CAUS,
''' witnesses, then the base-class notes, multimedia and citations, in that order.
''' </summary>
Public Class cGedcomEventDetail
    Inherits cGedcomObject_NoteMultimediaCitation

    Public Property EventType As String
    Public Property EventDate As String
    Public Property EventPlace As cGedcomPlaceStructure
    Public Property EventAddress As cGedcomAddressStructure
    Public Property EventAge As String = ""
    Public Property EventAgency As String = ""
    Public Property EventCause As String = ""
    ''' <summary>
    ''' Stays Nothing until an AddWitness call creates it; Print checks for Nothing before looping.
    ''' </summary>
    Public Property EventWitnesses As List(Of cGedcomEventWitness)

    ''' <summary>
    ''' Place and address are built at the detail's own level, so PLAC and ADDR appear as siblings
    ''' of DATE.
    ''' </summary>
    Public Sub New(pLevel As Integer, pEventType As String, pEventDate As String, _
                   pPlaceValue As String, _
                   pAddrLine As String)
        _level = pLevel
        EventType = pEventType
        EventDate = pEventDate
        EventPlace = New cGedcomPlaceStructure(_level, pPlaceValue)
        EventAddress = New cGedcomAddressStructure(_level, pAddrLine)
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.Append(_printLabelValue(_level, "TYPE", EventType.Trim))
        sb.Append(_printLabelValue(_level, "DATE", EventDate.Trim))
        sb.Append(EventPlace.Print)
        sb.Append(EventAddress.Print)
        sb.Append(_printLabelValue(_level, "AGE", EventAge.Trim))
        sb.Append(_printLabelValue(_level, "AGNC", EventAgency.Trim))
        sb.Append(_printLabelValue(_level, "CAUS", EventCause.Trim))
        ' Witnesses print in the order they were added, each through its own Print override.
        If EventWitnesses IsNot Nothing Then
            For Each Witness As cGedcomEventWitness In EventWitnesses
                sb.Append(Witness.Print)
            Next
        End If

        sb.Append(MyBase.Print)

        Return sb
    End Function

    ''' <summary>
    ''' Adds a witness that refers to an existing individual by ID; the list is created on first
    ''' use.
    ''' </summary>
    Public Function AddWitness(pID As String, pRole As String, pIncRemarks As Boolean, pRemarks As String)
        Dim artWitness As New cGedcomWitness(_level, pID, pRole)
        If EventWitnesses Is Nothing Then EventWitnesses = New List(Of cGedcomEventWitness)
        ' A note is attached only when remarks are requested and the text is non-empty; a
        ' requested but blank remark adds nothing.
        If pIncRemarks And Not String.IsNullOrEmpty(pRemarks) Then
            artWitness.AddNote(pRemarks, "")
        End If
        EventWitnesses.Add(artWitness)
    End Function
    ''' <summary>
    ''' Adds a witness known only by name; the output form depends on the target file type.
    ''' </summary>
    Public Function AddWitness(pGiven As String, pSurname As String, pRole As String, _
                               pIncRemarks As Boolean, pRemarks As String, _
                               pExtFileType As modOpenDatabase.eFileInterfaceType)
        If EventWitnesses Is Nothing Then EventWitnesses = New List(Of cGedcomEventWitness)
        ' Only the FHist and RootsMagic cases add anything; for any other file type the list is
        ' created but no witness is added.
        Select Case pExtFileType

            Case modOpenDatabase.eFileInterfaceType.FHist
                Dim artWitness As New cGedcomNamedWitness_FH(_level, pGiven, pSurname, pRole)
                If pIncRemarks And Not String.IsNullOrEmpty(pRemarks) Then
                    artWitness.AddNote(pRemarks, "")
                End If
                EventWitnesses.Add(artWitness)

            Case modOpenDatabase.eFileInterfaceType.RootsMagic
                Dim artWitness As New cGedcomNamedWitness_RM(_level, pGiven, pSurname, pRole)
                If pIncRemarks And Not String.IsNullOrEmpty(pRemarks) Then
                    artWitness.AddNote(pRemarks, "")
                End If
                EventWitnesses.Add(artWitness)

        End Select

    End Function
End Class

''' <summary>
''' Family event: a header line with the tag, then its detail one level deeper.
''' </summary>
Public Class cGedcomFamilyEventStructure
    Inherits cGEDObject

    Public Property EventTag As String
    Public Property EventDetail As cGedcomEventDetail
    Public Property EventDesc As String = ""


    Public Sub New(pLevel As Integer, pEventTag As String, pEventType As String, _
                   pEventDate As String, pEventPlace As String, pEventAddr As String, _
                   pEventDesc As String)
        _level = pLevel
        ' The description is folded into the tag here, so tag "EVEN" with description "Party"
        ' becomes "EVEN Party", and with a blank description just "EVEN".
        EventTag = (pEventTag & " " & pEventDesc).Trim
        EventDetail = New cGedcomEventDetail(pLevel + 1, pEventType, pEventDate, _
                                             pEventPlace, pEventAddr)
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        ' Normalizes EventDesc to either "" or one leading space plus the trimmed text; calling
        ' Print again gives the same value, since " x" trims back to "x".
        If EventDesc.Trim.Length > 0 Then
            EventDesc = " " & EventDesc.Trim
        Else
            EventDesc = ""
        End If
        ' At level 1, with EventTag "MARR" and a blank EventDesc, this writes "1 MARR " including
        ' the trailing space.
        sb.AppendLine(_level & " " & EventTag & EventDesc & " ")
        sb.Append(EventDetail.Print)

        sb.Append(MyBase.Print)

        Return sb
    End Function


End Class

''' <summary>
''' Individual event; unlike the family version, the description is kept apart from the tag and
''' joined to it only when printed.
''' </summary>
Public Class cGedcomIndividualEventStructure
    Inherits cGEDObject

    Public Property EventTag As String
    Public Property EventDesc As String
    Public Property EventDetail As cGedcomEventDetail
    Public Property EventFam As String

    Public Sub New(pLevel As Integer, pEventTag As String, pEventType As String, _
                   pEventDesc As String, pEventDate As String, pEventPlace As String, _
                   pEventAddr As String)
        _level = pLevel
        EventTag = pEventTag
        EventDesc = pEventDesc
        EventDetail = New cGedcomEventDetail(pLevel + 1, pEventType, pEventDate, _
                                             pEventPlace, pEventAddr)
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        ' Same normalization as the family event, so "BIRT" with description "  at home " prints
        ' as "BIRT at home".
        If EventDesc.Trim.Length > 0 Then
            EventDesc = " " & EventDesc.Trim
        Else
            EventDesc = ""
        End If
        sb.AppendLine(_level & " " & EventTag & EventDesc)
        sb.Append(EventDetail.Print)
        ' FAMC is written only when EventFam has been set; the value is wrapped in "@" as given,
        ' with no letter prefix added.
        If Not EventFam Is Nothing Then
            sb.Append(_printLabelValue(_level + 1, "FAMC", "@" & EventFam & "@"))
        End If

        sb.Append(MyBase.Print)

        Return sb
    End Function



End Class

''' <summary>
''' Base for witnesses; writes only the ROLE line, one level below the witness's own header,
''' followed by notes.
''' </summary>
Public Class cGedcomEventWitness
    Inherits cGedcomObject_Note

    Public Property Role As String = ""

    ''' <summary>
    ''' Level 0 is the default here; the subclasses shown set _level from their own constructor
    ''' arguments.
    ''' </summary>
    Public Sub New()
        _level = 0
    End Sub

    Overrides Function Print As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        ' Subclasses write their header at _level before calling this, so ROLE lands one level
        ' under that header.
        sb.AppendLine(_level + 1 & " ROLE " & Role)

        sb.Append(MyBase.Print())

        Return sb
    End Function
End Class

''' <summary>
''' Witness tied to an individual record by ID.
''' </summary>
Public Class cGedcomWitness
    Inherits cGedcomEventWitness

    Public Property ID As String = ""

    Public Sub New(pLevel As String, pID As String, pRole As String)
        _level = pLevel
        ID = pID
        Role = pRole
    End Sub

    Overrides Function Print As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        ' ID "5" at level 2 gives "2 _SHAR @I5@", then "3 ROLE ..." from the base class.
        sb.AppendLine(_level & " _SHAR @I" & ID & "@")

        sb.Append(MyBase.Print())

        Return sb
    End Function

End Class

''' <summary>
''' Witness identified by name rather than by ID; it adds no lines itself and leaves the header to
''' the file-type subclasses.
''' </summary>
Public Class cGedcomNamedWitness
    Inherits cGedcomEventWitness

    Public Property Given As String = ""
    Public Property Surname As String = ""


    Public Sub New(pLevel As String, pGiven As String, pSurname As String, pRole As String)
        _level = pLevel
        Given = pGiven
        Surname = pSurname
        Role = pRole
    End Sub

    Overrides Function Print As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        sb.Append(MyBase.Print())
        Return sb
    End Function

End Class

Public Class cGedcomNamedWitness_FH
    Inherits cGedcomNamedWitness

    Public Sub New(pLevel As String, pGiven As String, pSurname As String, pRole As String)
        MyBase.New(pLevel, pGiven, pSurname, pRole)
    End Sub

    ''' <summary>
    ''' Writes the name as a single trimmed "Given Surname" value on a _SHAN line.
    ''' </summary>
    Overrides Function Print As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        Dim strName As String = ""

        ' Given " John " and Surname "Smith" give "John Smith"; with an empty Given the result is
        ' just "Smith", and with both empty the line ends after "_SHAN ".
        If Given.Trim.Length > 0 Then strName = Given.Trim
        If Surname.Trim.Length > 0 Then
            If strName.Length > 0 Then
                strName = strName & " " & Surname.Trim
            Else
                strName = Surname.Trim
            End If
        End If
        sb.AppendLine(_level & " _SHAN " & strName)

        sb.Append(MyBase.Print())

        Return sb
    End Function

End Class


Public Class cGedcomNamedWitness_RM
    Inherits cGedcomNamedWitness
    Public Sub New(pLevel As String, pGiven As String, pSurname As String, pRole As String)
        MyBase.New(pLevel, pGiven, pSurname, pRole)
    End Sub

    ''' <summary>
    ''' Writes a _SHAR line with no value and puts the name parts beneath it as GIVN and SURN, one
    ''' level deeper.
    ''' </summary>
    Overrides Function Print As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.AppendLine(_level & " _SHAR")

        sb.Append(_printLabelValue(_level + 1, "GIVN", Given.Trim))
        sb.Append(_printLabelValue(_level + 1, "SURN", Surname.Trim))

        sb.Append(MyBase.Print())

        Return sb
    End Function

End Class

''' <summary>
''' Link to multimedia from inside another structure, either by reference or with inline FORM, TITL
''' and FILE.
''' </summary>
Public Class cGedcomMultimediaLink
    Inherits cGedcomObject_Note
    Public Property XREF As String
    Public Property Form As String
    Public Property Title As String
    Public Property File As String

    ''' <summary>
    ''' Inline form; XREF is set to "" so Print takes the inline branch.
    ''' </summary>
    Public Sub New(pLevel As Integer, pForm As String, pTitle As String, pFile As String)
        _level = pLevel
        XREF = ""
        Form = pForm
        Title = pTitle
        File = pFile
    End Sub
    ''' <summary>
    ''' Reference form; the other fields are set to "" so they are not Nothing.
    ''' </summary>
    Public Sub New(pLevel As Integer, pXREF As String)
        _level = pLevel
        XREF = pXREF
        Form = ""
        Title = ""
        File = ""
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        ' A blank or missing XREF selects the inline layout; otherwise a single OBJE pointer line
        ' is written.
        If String.IsNullOrEmpty(XREF) Then
            sb.AppendLine(_level & " OBJE")
            sb.Append(_printLabelValue(_level + 1, "FORM", Form.Trim))
            sb.Append(_printLabelValue(_level + 1, "TITL", Title.Trim))
            sb.Append(_printLabelValue(_level + 1, "FILE", File.Trim))
        Else
            ' XREF " 12 " becomes "@O12@", matching the identifier the multimedia record writes
            ' for itself.
            sb.Append(_printLabelValue(_level, "OBJE", "@O" & XREF.Trim & "@"))
        End If
        sb.Append(MyBase.Print())

        Return sb
    End Function
End Class

''' <summary>
''' Note text followed by any citations from the base class.
''' </summary>
Public Class cGedcomNoteStructure
    Inherits cGedcomObject_Citation

    Public Property Text As String

    Public Sub New(pLevel, pText)
        _level = pLevel
        Text = pText
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        sb.Append(_printLongText(_level, "NOTE", Text))

        sb.Append(MyBase.Print)

        Return sb
    End Function

End Class

''' <summary>
''' Personal name with its parts; unlike the other structures, values are passed on without
''' trimming.
''' </summary>
Public Class cGedcomPersonalNameStructure
    Inherits cGedcomObject_NoteCitation

    Public Property Name As String
    Public Property Prefix As String
    Public Property Given As String
    Public Property Nickname As String
    Public Property SurnamePrefix As String
    Public Property Surname As String
    Public Property Suffix As String

    Public Sub New(pLevel As Integer, pName As String)
        _level = pLevel
        Name = pName
    End Sub

    Overrides Function Print() As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder

        ' The full name sits at _level and each part one level below it, so at level 1 GIVN is
        ' written at level 2.
        sb.Append(_printLabelValue(_level, "NAME", Name))
        sb.Append(_printLabelValue(_level + 1, "NPFX", Prefix))
        sb.Append(_printLabelValue(_level + 1, "GIVN", Given))
        sb.Append(_printLabelValue(_level + 1, "NICK", Nickname))
        sb.Append(_printLabelValue(_level + 1, "SPFX", SurnamePrefix))
        sb.Append(_printLabelValue(_level + 1, "SURN", Surname))
        sb.Append(_printLabelValue(_level + 1, "NSFX", Suffix))

        sb.Append(MyBase.Print)

        Return sb
    End Function

End Class
