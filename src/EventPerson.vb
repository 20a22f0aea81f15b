''' <summary>
''' Holds one person's part in an event record as a flat set of get/set properties: the name as
''' entered, a second "Actual" set of name parts, a role with its ID and lock flag, notes, a filing
''' reference, source detail, page and line, sex, age and occupation. No property validates its
''' value, so any value is stored as given, including Nothing for strings. Clone builds a new
''' instance field by field and replaces the SourceDetail reference with the result of that object's
''' own Clone rather than sharing it.
''' </summary>
Public Class EventPerson
    ''' <summary>
    ''' Starts at -1, as does _RoleID, until a caller assigns an ID, so code that reads either one
    ''' before assignment sees -1 rather than 0.
    ''' </summary>
    Private _CloozPersonID As Integer = -1
    ''' <summary>
    ''' Name parts default to empty strings rather than Nothing, so they can be joined or compared
    ''' without a null check until a caller sets one to Nothing.
    ''' </summary>
    Private _Given As String = ""
    Private _Surname As String = ""
    Private _Prefix As String = ""
    Private _Suffix As String = ""
    ''' <summary>
    ''' A second set of name parts kept beside the ones above; nothing in this class ties the two
    ''' sets together, so each must be set on its own.
    ''' </summary>
    Private _ActualGiven As String = ""
    Private _ActualSurname As String = ""
    Private _ActualPrefix As String = ""
    Private _ActualSuffix As String = ""
    Private _Role As String = ""
    ''' <summary>
    ''' Only stored here; the setter for Role does not consult this flag, so any lock must be
    ''' enforced by the code that uses the object.
    ''' </summary>
    Private _LockRole As Boolean = False
    Private _RoleID As Integer = -1
    Private _RelationalRole As Boolean = False
    Private _AKANote As String = ""
    Private _FilingRef As String = ""
    Private _Remarks As String = ""
    ''' <summary>
    ''' The Inc flags, including _IncFilingRef below, start True, so a new person has alt name, AKA
    ''' note, remarks and filing reference all included until a caller clears them.
    ''' </summary>
    Private _IncAltName As Boolean = True
    Private _IncAKANote As Boolean = True
    Private _IncRemarks As Boolean = True
    ''' <summary>
    ''' Each instance creates its own SourceDetail, so SrcDetail is not Nothing unless a caller sets
    ''' it that way, which Clone depends on.
    ''' </summary>
    Private _SrcDetail As New SourceDetail
    Private _IncFilingRef As Boolean = True
    ''' <summary>
    ''' A new person is included but not primary until a caller changes these.
    ''' </summary>
    Private _Include As Boolean = True
    Private _Primary As Boolean = False
    Private _EventGroup As Integer = 0
    Private _Sex As String = ""
    Private _Page As String = ""
    Private _Line As String = ""
    Private _ActivePerson As Boolean = True
    ''' <summary>
    ''' Held as a string, unlike the integer IDs above, and starts empty.
    ''' </summary>
    Private _OccupationID As String = ""
    Private _Age As String = ""

    Public Property CloozPersonID() As Integer
        Get
            Return _CloozPersonID
        End Get
        Set(ByVal Value As Integer)
            _CloozPersonID = Value
        End Set
    End Property

    Public Property Given() As String
        Get
            Return _Given
        End Get
        Set(ByVal Value As String)
            _Given = Value
        End Set
    End Property

    Public Property Surname() As String
        Get
            Return _Surname
        End Get
        Set(ByVal Value As String)
            _Surname = Value
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Return _Prefix
        End Get
        Set(ByVal Value As String)
            _Prefix = Value
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Return _Suffix
        End Get
        Set(ByVal Value As String)
            _Suffix = Value
        End Set
    End Property

    Public Property ActualGiven() As String
        Get
            Return _ActualGiven
        End Get
        Set(ByVal Value As String)
            _ActualGiven = Value
        End Set
    End Property

    Public Property ActualSurname() As String
        Get
            Return _ActualSurname
        End Get
        Set(ByVal Value As String)
            _ActualSurname = Value
        End Set
    End Property

    Public Property ActualPrefix() As String
        Get
            Return _ActualPrefix
        End Get
        Set(ByVal Value As String)
            _ActualPrefix = Value
        End Set
    End Property

    Public Property ActualSuffix() As String
        Get
            Return _ActualSuffix
        End Get
        Set(ByVal Value As String)
            _ActualSuffix = Value
        End Set
    End Property

    Public Property Role() As String
        Get
            Return _Role
        End Get
        Set(ByVal Value As String)
            _Role = Value
        End Set
    End Property

    Public Property LockRole() As Boolean
        Get
            Return _LockRole
        End Get
        Set(ByVal Value As Boolean)
            _LockRole = Value
        End Set
    End Property

    Public Property RoleID() As Integer
        Get
            Return _RoleID
        End Get
        Set(ByVal Value As Integer)
            _RoleID = Value
        End Set
    End Property

    Public Property RelationalRole() As Boolean
        Get
            Return _RelationalRole
        End Get
        Set(ByVal Value As Boolean)
            _RelationalRole = Value
        End Set
    End Property

    Public Property AKANote() As String
        Get
            Return _AKANote
        End Get
        Set(ByVal Value As String)
            _AKANote = Value
        End Set
    End Property

    Public Property FilingRef() As String
        Get
            Return _FilingRef
        End Get
        Set(ByVal Value As String)
            _FilingRef = Value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal Value As String)
            _Remarks = Value
        End Set
    End Property

    Public Property IncAltName() As Boolean
        Get
            Return _IncAltName
        End Get
        Set(ByVal Value As Boolean)
            _IncAltName = Value
        End Set
    End Property

    Public Property IncAKANote() As Boolean
        Get
            Return _IncAKANote
        End Get
        Set(ByVal Value As Boolean)
            _IncAKANote = Value
        End Set
    End Property

    Public Property IncRemarks() As Boolean
        Get
            Return _IncRemarks
        End Get
        Set(ByVal Value As Boolean)
            _IncRemarks = Value
        End Set
    End Property

    Public Property SrcDetail() As SourceDetail
        Get
            Return _SrcDetail
        End Get
        Set(ByVal Value As SourceDetail)
            _SrcDetail = Value
        End Set
    End Property

    Public Property IncFilingRef() As Boolean
        Get
            Return _IncFilingRef
        End Get
        Set(ByVal Value As Boolean)
            _IncFilingRef = Value
        End Set
    End Property

    Public Property Include() As Boolean
        Get
            Return _Include
        End Get
        Set(ByVal Value As Boolean)
            _Include = Value
        End Set
    End Property

    Public Property Primary() As Boolean
        Get
            Return _Primary
        End Get
        Set(ByVal Value As Boolean)
            _Primary = Value
        End Set
    End Property

    Public Property EventGroup() As Integer
        Get
            Return _EventGroup
        End Get
        Set(ByVal Value As Integer)
            _EventGroup = Value
        End Set
    End Property

    Public Property Sex() As String
        Get
            Return _Sex
        End Get
        Set(ByVal Value As String)
            _Sex = Value
        End Set
    End Property

    Public Property Page() As String
        Get
            Return _Page
        End Get
        Set(ByVal Value As String)
            _Page = Value
        End Set
    End Property

    Public Property Line() As String
        Get
            Return _Line
        End Get
        Set(ByVal Value As String)
            _Line = Value
        End Set
    End Property

    Public Property ActivePerson() As Boolean
        Get
            Return _ActivePerson
        End Get
        Set(ByVal Value As Boolean)
            _ActivePerson = Value
        End Set
    End Property

    Public Property OccupationID() As String
        Get
            Return _OccupationID
        End Get
        Set(ByVal Value As String)
            _OccupationID = Value
        End Set
    End Property

    Public Property Age() As String
        Get
            Return _Age
        End Get
        Set(ByVal Value As String)
            _Age = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies each field through the public properties. Strings are immutable, so sharing them with
    ''' the copy is harmless, and Booleans and Integers are copied by value. A field added to the
    ''' class needs a matching line here, or the copy keeps that field's default.
    ''' </summary>
    Public Function Clone() As EventPerson
        Dim ep As EventPerson
        ep = New EventPerson()
        ep.CloozPersonID = Me.CloozPersonID
        ep.Given = Me.Given
        ep.Surname = Me.Surname
        ep.Prefix = Me.Prefix
        ep.Suffix = Me.Suffix
        ep.FilingRef = Me.FilingRef
        ep.ActualGiven = Me.ActualGiven
        ep.ActualSurname = Me.ActualSurname
        ep.ActualPrefix = Me.ActualPrefix
        ep.ActualSuffix = Me.ActualSuffix
        ep.RoleID = Me.RoleID
        ep.RelationalRole = Me.RelationalRole
        ep.FilingRef = Me.FilingRef
        ' Converts the result of SourceDetail.Clone back to SourceDetail; if SrcDetail is Nothing,
        ' this line throws NullReferenceException before any conversion happens.
        ep.SrcDetail = CType(Me.SrcDetail.Clone, SourceDetail)
        ep.Role = Me.Role
        ep.LockRole = Me.LockRole
        ep.Primary = Me.Primary
        ep.AKANote = Me.AKANote
        ep.Remarks = Me.Remarks
        ep.IncAltName = Me.IncAltName
        ep.IncAKANote = Me.IncAKANote
        ep.IncRemarks = Me.IncRemarks
        ep.IncFilingRef = Me.IncFilingRef
        ep.Include = Me.Include
        ep.EventGroup = Me.EventGroup
        ep.Sex = Me.Sex
        ep.Page = Me.Page
        ep.Line = Me.Line
        ep.ActivePerson = Me.ActivePerson
        ep.OccupationID = Me.OccupationID
        ep.Age = Me.Age
        ' Assigning to the function name sets the return value, so the new instance is returned
        ' and the original is left unchanged.
        Clone = ep
    End Function
End Class
