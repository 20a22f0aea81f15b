' PhotoLink holds the fields of one photo link entry, and PhotoLinkCollection is a typed list of
' them built on CollectionBase. Every collection member forwards to the inner List that
' CollectionBase supplies.
Option Strict On
Option Explicit On 

Public Class PhotoLink
    Private mID As Integer
    Private mmRefType As Integer
    Private mYear As String
    Private mFile As String
    Private mFileType As String
    Private mDescription As String
    Private mSplitOut As Boolean

#Region "Properties"
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property

    Public Property RefType() As Integer
        Get
            Return mmRefType
        End Get
        Set(ByVal Value As Integer)
            mmRefType = Value
        End Set
    End Property

    Public Property File() As String
        Get
            Return mFile
        End Get
        Set(ByVal Value As String)
            mFile = Value
        End Set
    End Property

    Public Property FileType() As String
        Get
            Return mFileType
        End Get
        Set(ByVal Value As String)
            mFileType = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property Year() As String
        Get
            Return mYear
        End Get
        Set(ByVal Value As String)
            mYear = Value
        End Set
    End Property

    Public Property SplitOut() As Boolean
        Get
            Return mSplitOut
        End Get
        Set(ByVal Value As Boolean)
            mSplitOut = Value
        End Set
    End Property

#End Region

End Class

Public Class PhotoLinkCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Reading an index outside 0 to Count-1 returns Nothing instead of throwing; writing passes
    ''' the index straight to List, which throws for an out-of-range index.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As PhotoLink
        Get
            If List IsNot Nothing Then
                If index >= 0 AndAlso index < List.Count Then
                    Return CType(List(index), PhotoLink)
                End If
            End If
            Return Nothing
        End Get
        Set(ByVal Value As PhotoLink)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As PhotoLink) As Integer
        Return List.Add(CObj(value))
    End Function

    ''' <summary>
    ''' Returns the zero-based position boxed as Object, or -1 when absent. Matching uses Equals,
    ''' which PhotoLink does not override, so only the same instance matches.
    ''' </summary>
    Public Function IndexOf(ByVal value As PhotoLink) As Object
        Return List.IndexOf(CObj(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As PhotoLink)
        List.Insert(index, CObj(value))
    End Sub

    ''' <summary>
    ''' CollectionBase throws ArgumentException when the instance is not in the list.
    ''' </summary>
    Public Sub Remove(ByVal value As PhotoLink)
        List.Remove(CObj(value))
    End Sub

    Public Function Contains(ByVal value As PhotoLink) As Boolean
        Return List.Contains(CObj(value))
    End Function

    ''' <summary>
    ''' Linear scan that returns the first PhotoLink with a matching ID, so later duplicates are
    ''' never returned. With no match the loop ends and the function returns Nothing.
    ''' </summary>
    Public Function FindByID(ByVal value As Integer) As PhotoLink
        For Each l As PhotoLink In List
            If l.ID = value Then
                Return l
            End If
        Next
    End Function

End Class
