''' <summary>
''' Keeps DocumentLink records in a typed list built on CollectionBase's inner List, casting on read
''' and scanning linearly for ID lookups.
''' </summary>
Public Class DocumentLinksCollection
    Inherits CollectionBase

    Default Public Overloads Property Item(ByVal index As Integer) As DocumentLink
        Get
            ' DirectCast unboxes nothing; it only retypes the stored reference, and an
            ' out-of-range index throws ArgumentOutOfRangeException.
            Item = DirectCast(List.Item(index), DocumentLink)
        End Get
        Set(ByVal value As DocumentLink)
            List.Item(index) = value
        End Set
    End Property

    Public Overloads Function Add( _
            ByVal value As DocumentLink) As Integer
        Add = List.Add(value)
    End Function

    ''' <summary>
    ''' Returns the position boxed as Object, -1 when absent.
    ''' </summary>
    Public Overloads Function IndexOf( _
            ByVal value As DocumentLink) As Object
        IndexOf = List.IndexOf(value)
    End Function

    Public Overloads Sub Insert( _
            ByVal index As Integer, ByVal value As DocumentLink)
        List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove( _
            ByVal value As DocumentLink)
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' DocumentLink does not override Equals, so matching here and in Remove is by reference, not
    ''' by field values.
    ''' </summary>
    Public Overloads Function Contains( _
            ByVal value As DocumentLink) As Boolean
        Contains = List.Contains(value)
    End Function

    ''' <summary>
    ''' Linear scan that returns the first link whose ID matches, or Nothing when none does; for
    ''' example, with links of IDs 4, 7, 7, asking for 7 returns the second entry.
    ''' </summary>
    Public Overloads Function FindByID(ByVal value As Integer) As DocumentLink
        For Each link As DocumentLink In List()
            If link.ID = value Then
                Return link
            End If
        Next
        Return Nothing
    End Function
End Class
