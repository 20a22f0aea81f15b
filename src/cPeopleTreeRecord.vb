''' <summary>
''' This class represents a single level in the people treeview
''' </summary>
Public Class cPeopleTreeRecord
#Region " Declarations "
    ''' <summary>
    ''' Row record for the people and events tree: six columns of text, edit flags for columns 2 to
    ''' 6, a check flag and a selectable flag.
    ''' </summary>
    Private _rowid As Integer
    ''' <summary>
    ''' The three ids are stored exactly as given. Nothing in this class checks them against each
    ''' other or against _rowid, so keeping them unique or consistent is the caller's job.
    ''' </summary>
    Private _id As Integer
    Private _subid As Integer
    Private _sub2id As Integer
    ''' <summary>
    ''' _level and _doctype are plain integers copied from the constructor with no range check, so
    ''' zero or negative values are kept as they are.
    ''' </summary>
    Private _level As Integer
    Private _doctype As Integer
    Private _evtname As String
    ''' <summary>
    ''' The record kind comes from MTreeLogic.eEventTreeType. It is set in the constructor and can
    ''' be changed later through RecType.
    ''' </summary>
    Private _rectype As MTreeLogic.eEventTreeType
    ''' <summary>
    ''' The six column texts start as empty strings rather than Nothing, so callers can compare or
    ''' join them right after construction. A setter can still store Nothing later.
    ''' </summary>
    Private _col1 As String
    Private _col2 As String
    Private _col3 As String
    Private _col4 As String
    Private _col5 As String
    Private _col6 As String
    ''' <summary>
    ''' The error text and tooltip also start empty, so an empty string here means nothing has been
    ''' assigned yet.
    ''' </summary>
    Private _errorstring As String
    Private _tooltip As String
    Private _select As Boolean
    ''' <summary>
    ''' There is one edit flag for each of columns 2 to 6. No Column setter reads them, so they only
    ''' describe the row and never block a write.
    ''' </summary>
    Private _editable2 As Boolean
    Private _editable3 As Boolean
    Private _editable4 As Boolean
    Private _editable5 As Boolean
    Private _editable6 As Boolean
    Private _selectable As Boolean
#End Region
#Region " New "
    ''' <summary>
    ''' A new row starts with every column empty, checked and selectable, and only column 2
    ''' editable. SubID and Sub2ID are -1 when not given, and the name argument is stored as
    ''' EventName.
    ''' </summary>
    Friend Sub New(ByVal rowid As Integer, ByVal id As Integer, ByVal level As Integer, ByVal doctype As Integer, ByVal name As String, ByVal rectype As MTreeLogic.eEventTreeType, Optional ByVal subid As Integer = -1, Optional ByVal sub2id As Integer = -1)
        ' The first six assignments copy the constructor arguments. The lines after them put every
        ' other field into its default state.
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
        _col5 = ""
        _col6 = ""
        _errorstring = ""
        _tooltip = ""
        ' A fresh row is checked and selectable at once. Code that wants an unchecked or
        ' unselectable row must clear the flag after construction.
        _select = True
        _editable2 = True
        _editable3 = False
        _editable4 = False
        _editable5 = False
        _editable6 = False
        _selectable = True
        ' The optional ids are copied last. With both left out, New(1, 7, 0, 2, "x", t) gives ID 7
        ' while SubID and Sub2ID stay -1.
        _subid = subid
        _sub2id = sub2id
    End Sub
#End Region
#Region " Properties "
    ''' <summary>
    ''' RowID and ID are separate values, and setting one never changes the other.
    ''' </summary>
    Friend Property RowID() As Integer
        Get
            Return _rowid
        End Get
        Set(ByVal value As Integer)
            _rowid = value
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
    ''' <summary>
    ''' -1 when the constructor was not given a sub id.
    ''' </summary>
    Friend Property SubID() As Integer
        Get
            Return _subid
        End Get
        Set(ByVal value As Integer)
            _subid = value
        End Set
    End Property
    Friend Property Sub2ID() As Integer
        Get
            Return _sub2id
        End Get
        Set(ByVal value As Integer)
            _sub2id = value
        End Set
    End Property
    ''' <summary>
    ''' EventName returns the constructor's name argument until it is reassigned. It is separate
    ''' from the Column texts, which start empty.
    ''' </summary>
    Friend Property EventName() As String
        Get
            Return _evtname
        End Get
        Set(ByVal value As String)
            _evtname = value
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
    ''' <summary>
    ''' Changing RecType does not reset the columns or flags, so they keep whatever they held for
    ''' the earlier kind.
    ''' </summary>
    Friend Property RecType() As MTreeLogic.eEventTreeType
        Get
            Return _rectype
        End Get
        Set(ByVal value As MTreeLogic.eEventTreeType)
            _rectype = value
        End Set
    End Property
    Friend Property Column1() As String
        Get
            Return _col1
        End Get
        Set(ByVal value As String)
            _col1 = value
        End Set
    End Property
    ''' <summary>
    ''' Each Column setter stores its value without looking at the matching Editable flag. For
    ''' example, Column3 can be written while Editable3 is False.
    ''' </summary>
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
    Friend Property Column5() As String
        Get
            Return _col5
        End Get
        Set(ByVal value As String)
            _col5 = value
        End Set
    End Property
    Friend Property Column6() As String
        Get
            Return _col6
        End Get
        Set(ByVal value As String)
            _col6 = value
        End Set
    End Property
    ''' <summary>
    ''' ErrorString and ToolTip are free text with no link to the columns. Nothing here clears them
    ''' when a column changes.
    ''' </summary>
    Friend Property ErrorString() As String
        Get
            Return _errorstring
        End Get
        Set(ByVal value As String)
            _errorstring = value
        End Set
    End Property
    Friend Property ToolTip() As String
        Get
            Return _tooltip
        End Get
        Set(ByVal value As String)
            _tooltip = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by _select, so new rows start checked.
    ''' </summary>
    Friend Property Checked() As Boolean
        Get
            Return _select
        End Get
        Set(ByVal value As Boolean)
            _select = value
        End Set
    End Property
    ''' <summary>
    ''' Column1 has no edit flag. Column 2 starts editable and columns 3 to 6 start read-only.
    ''' </summary>
    Friend Property Editable2() As Boolean
        Get
            Return _editable2
        End Get
        Set(ByVal value As Boolean)
            _editable2 = value
        End Set
    End Property
    ''' <summary>
    ''' Editable3 to Editable6 start False. They become True only when a caller sets them.
    ''' </summary>
    Friend Property Editable3() As Boolean
        Get
            Return _editable3
        End Get
        Set(ByVal value As Boolean)
            _editable3 = value
        End Set
    End Property
    Friend Property Editable4() As Boolean
        Get
            Return _editable4
        End Get
        Set(ByVal value As Boolean)
            _editable4 = value
        End Set
    End Property
    Friend Property Editable5() As Boolean
        Get
            Return _editable5
        End Get
        Set(ByVal value As Boolean)
            _editable5 = value
        End Set
    End Property
    Friend Property Editable6() As Boolean
        Get
            Return _editable6
        End Get
        Set(ByVal value As Boolean)
            _editable6 = value
        End Set
    End Property
    ''' <summary>
    ''' Selectable and Checked are independent, so a row can be checked yet not selectable. Clearing
    ''' one leaves the other unchanged.
    ''' </summary>
    Friend Property Selectable() As Boolean
        Get
            Return _selectable
        End Get
        Set(ByVal value As Boolean)
            _selectable = value
        End Set
    End Property
#End Region
End Class
