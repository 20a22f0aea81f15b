''' <summary>
''' One row of the tree display. Every string column starts as "" rather than Nothing, so readers
''' can use them without null checks.
''' </summary>
Friend Class cTreeRecords
    ''' <summary>
    ''' Stored as given and changed only through the Index property; no other member reads it.
    ''' </summary>
    Private _index As Integer
    Private _id As Integer
    Private _level As Integer
    Private _doctype As Integer
    Private _idname As String
    ''' <summary>
    ''' Holds whatever MTreeLogic.eTypeRecord value the caller passes or sets, with no range check,
    ''' so a value cast from an undefined integer is kept as it is.
    ''' </summary>
    Private _rectype As MTreeLogic.eTypeRecord
    ''' <summary>
    ''' This is the only field the constructor leaves untouched, and LinkID is its only reader and
    ''' writer.
    ''' </summary>
    Private _LinkID As Integer
    ''' <summary>
    ''' The four column strings, _altID and the four sync strings begin as "", but their setters
    ''' store any value, including Nothing.
    ''' </summary>
    Private _col1 As String
    Private _col2 As String
    Private _col3 As String
    Private _col4 As String
    Private _altID As String
    Private _sync1 As String
    Private _sync2 As String
    Private _sync3 As String
    Private _sync4 As String
    ''' <summary>
    ''' This has no setter, so it holds the constructor's value for the record's whole life.
    ''' </summary>
    Private _childCount As Integer

    ''' <summary>
    ''' childcount is -1 when the caller passes none. LinkID is not set here and stays 0 until it is
    ''' assigned.
    ''' </summary>
    Friend Sub New(ByVal idx As Integer, ByVal id As Integer, ByVal level As Integer, ByVal doctype As Integer, _
        ByVal name As String, ByVal rectype As MTreeLogic.eTypeRecord, Optional ByVal childcount As Integer = -1)
        _index = idx
        _id = id
        ' Unlike the other string fields, the name is not replaced with "", so IDName returns
        ' Nothing if the caller passed Nothing.
        _idname = name
        _level = level
        _doctype = doctype
        _rectype = rectype
        _childCount = childcount
        ' Only these nine string fields get the "" start value; _idname takes the caller's
        ' argument instead.
        _col1 = ""
        _col2 = ""
        _col3 = ""
        _col4 = ""
        _altID = ""
        _sync1 = ""
        _sync2 = ""
        _sync3 = ""
        _sync4 = ""
    End Sub


    ''' <summary>
    ''' Index, ID and Level are plain stored values. Nothing in this class checks them against each
    ''' other or keeps them unique.
    ''' </summary>
    Friend Property Index() As Integer
        Get
            Return _index
        End Get
        Set(ByVal value As Integer)
            _index = value
        End Set
    End Property

    Friend Property Level() As Integer
        Get
            Return _level
        End Get
        Set(ByVal value As Integer)
            _level = value
        End Set
    End Property


    Friend Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Friend Property IDName() As String
        Get
            Return _idname
        End Get
        Set(ByVal value As String)
            ' Stores the value unchanged, so assigning Nothing makes IDName return Nothing.
            _idname = value
        End Set
    End Property

    Friend Property DocType() As Integer
        Get
            Return _doctype
        End Get
        Set(ByVal value As Integer)
            _doctype = value
        End Set
    End Property

    Friend Property LinkID() As Integer
        Get
            Return _LinkID
        End Get
        Set(ByVal Value As Integer)
            ' This setter is the only way to give LinkID a value other than 0.
            _LinkID = Value
        End Set
    End Property

    Friend Property RecType() As MTreeLogic.eTypeRecord
        Get
            Return _rectype
        End Get
        Set(ByVal value As MTreeLogic.eTypeRecord)
            ' Any value cast to the enum is accepted, even one outside its defined members.
            _rectype = value
        End Set
    End Property

    Friend Property Column1() As String
        Get
            Return _col1
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing here replaces the "" start value, so Column1 would then return
            ' Nothing; the same holds for Column2 to Column4.
            _col1 = value
        End Set
    End Property

    Friend Property Column2() As String
        Get
            Return _col2
        End Get
        Set(ByVal value As String)
            _col2 = value
        End Set
    End Property

    Friend Property Column3() As String
        Get
            Return _col3
        End Get
        Set(ByVal value As String)
            _col3 = value
        End Set
    End Property

    Friend Property Column4() As String
        Get
            Return _col4
        End Get
        Set(ByVal value As String)
            _col4 = value
        End Set
    End Property

    Friend Property AltID() As String
        Get
            Return _altID
        End Get
        Set(ByVal value As String)
            ' AltID has no link to ID; the two are separate fields and neither setter updates the
            ' other.
            _altID = value
        End Set
    End Property

    Friend Property Sync1() As String
        Get
            Return _sync1
        End Get
        Set(ByVal value As String)
            ' Sync1 to Sync4 are plain text stores, and nothing in this class reads them.
            _sync1 = value
        End Set
    End Property

    Friend Property Sync2() As String
        Get
            Return _sync2
        End Get
        Set(ByVal value As String)
            _sync2 = value
        End Set
    End Property

    Friend Property Sync3() As String
        Get
            Return _sync3
        End Get
        Set(ByVal value As String)
            _sync3 = value
        End Set
    End Property

    Friend Property Sync4() As String
        Get
            Return _sync4
        End Get
        Set(ByVal value As String)
            _sync4 = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed at construction with no setter, so a different count needs a new record.
    ''' </summary>
    Friend ReadOnly Property ChildCount() As Integer
        Get
            ' A constructor call without a count leaves -1 here, which is not the same as a record
            ' built with a count of 0.
            Return _childCount
        End Get
    End Property

End Class
