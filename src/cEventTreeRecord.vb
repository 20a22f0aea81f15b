''' <summary>
''' Internal class used in Event Linking tree
''' </summary>

Public Class cEventTreeRecord
    ''' <summary>
    ''' Only the identifiers, level, document type, name and record type come from the caller. The
    ''' four columns, error text and tooltip all start empty, Checked, Selectable and Editable2
    ''' start True, and Editable3 and Editable4 start False; SubID and Sub2ID are -1 when omitted.
    ''' </summary>
    Friend Sub New(ByVal rowid As Integer, ByVal id As Integer, ByVal level As Integer, ByVal doctype As Integer, ByVal name As String, ByVal rectype As MTreeLogic.eEventTreeType, Optional ByVal subid As Integer = -1, Optional ByVal sub2id As Integer = -1)
        _rowid = rowid
        _id = id
        _evtname = name
        _level = level
        _doctype = doctype
        _rectype = rectype
        _col1 = ""
        _col2 = ""
        _col3 = ""
        _col4 = ""
        _errorstring = ""
        _tooltip = ""
        ' _select backs the Checked property, so every new record starts checked.
        _select = True
        _editable2 = True
        _editable3 = False
        _editable4 = False
        _selectable = True
        _subid = subid
        _sub2id = sub2id
    End Sub

    ''' <summary>
    ''' All members are Friend, so these records can be read and changed only from inside this
    ''' assembly.
    ''' </summary>
    Friend Property RowID() As Integer
        Get
            Return _rowid
        End Get
        Set(ByVal Value As Integer)
            _rowid = Value
        End Set
    End Property
    Private _rowid As Integer

    Friend Property Level() As Integer
        Get
            Return _level
        End Get
        Set(ByVal Value As Integer)
            _level = Value
        End Set
    End Property
    Private _level As Integer

    Friend Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property
    Private _id As Integer
    Friend Property SubID() As Integer
        Get
            Return _subid
        End Get
        Set(ByVal Value As Integer)
            _subid = Value
        End Set
    End Property
    Private _subid As Integer
    Friend Property Sub2ID() As Integer
        Get
            Return _sub2id
        End Get
        Set(ByVal Value As Integer)
            _sub2id = Value
        End Set
    End Property
    Private _sub2id As Integer

    Friend Property EventName() As String
        Get
            Return _evtname
        End Get
        Set(ByVal Value As String)
            _evtname = Value
        End Set
    End Property
    Private _evtname As String

    Friend Property DocType() As Integer
        Get
            Return _doctype
        End Get
        Set(ByVal Value As Integer)
            _doctype = Value
        End Set
    End Property
    Private _doctype As Integer

    ''' <summary>
    ''' Set once from the constructor argument but writable afterwards, so code reading it must not
    ''' assume it is fixed.
    ''' </summary>
    Friend Property RecType() As MTreeLogic.eEventTreeType
        Get
            Return _rectype
        End Get
        Set(ByVal Value As MTreeLogic.eEventTreeType)
            _rectype = Value
        End Set
    End Property
    Private _rectype As MTreeLogic.eEventTreeType

    ''' <summary>
    ''' The four column texts are set to an empty string rather than Nothing, so they can be read
    ''' without null checks.
    ''' </summary>
    Friend Property Column1() As String
        Get
            Return _col1
        End Get
        Set(ByVal Value As String)
            _col1 = Value
        End Set
    End Property
    Private _col1 As String
    Friend Property Column2() As String
        Get
            Return _col2
        End Get
        Set(ByVal Value As String)
            _col2 = Value
        End Set
    End Property
    Private _col2 As String
    Friend Property Column3() As String
        Get
            Return _col3
        End Get
        Set(ByVal Value As String)
            _col3 = Value
        End Set
    End Property
    Private _col3 As String
    Friend Property Column4() As String
        Get
            Return _col4
        End Get
        Set(ByVal Value As String)
            _col4 = Value
        End Set
    End Property
    Private _col4 As String
    ''' <summary>
    ''' Starts empty; nothing in this class fills it or checks it.
    ''' </summary>
    Friend Property ErrorString() As String
        Get
            Return _errorstring
        End Get
        Set(ByVal Value As String)
            _errorstring = Value
        End Set
    End Property
    Private _errorstring As String
    Friend Property ToolTip() As String
        Get
            Return _tooltip
        End Get
        Set(ByVal Value As String)
            _tooltip = Value
        End Set
    End Property
    Private _tooltip As String
    ''' <summary>
    ''' Reads and writes _select; there is no separate checked field.
    ''' </summary>
    Friend Property Checked() As Boolean
        Get
            Return _select
        End Get
        Set(ByVal Value As Boolean)
            _select = Value
        End Set
    End Property
    Private _select As Boolean

    ''' <summary>
    ''' Editable2, Editable3 and Editable4 are independent flags; only Editable2 starts True, and
    ''' nothing here ties them to the Column2 to Column4 values.
    ''' </summary>
    Friend Property Editable2() As Boolean
        Get
            Return _editable2
        End Get
        Set(ByVal Value As Boolean)
            _editable2 = Value
        End Set
    End Property
    Private _editable2 As Boolean

    Friend Property Editable3() As Boolean
        Get
            Return _editable3
        End Get
        Set(ByVal Value As Boolean)
            _editable3 = Value
        End Set
    End Property
    Private _editable3 As Boolean
    Friend Property Editable4() As Boolean
        Get
            Return _editable4
        End Get
        Set(ByVal Value As Boolean)
            _editable4 = Value
        End Set
    End Property
    Private _editable4 As Boolean

    ''' <summary>
    ''' Separate from Checked; setting one leaves the other unchanged, and both start True.
    ''' </summary>
    Friend Property Selectable() As Boolean
        Get
            Return _selectable
        End Get
        Set(ByVal value As Boolean)
            _selectable = value
        End Set
    End Property
    Private _selectable As Boolean

End Class
