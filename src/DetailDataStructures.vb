' Stores detail entries as pairs of strings, a type and its content, and gathers them in a typed
' list built on CollectionBase. Every collection member reads and writes the base class's inner
' List, so items added, inserted or set by index are what the indexer, Contains and FindByID see.
' FindByID finds an entry by matching its Type.
#Region "Collections Base"
Public Class DetailItem
    Private mType As String
    Private mContent As String

#Region "Properties"
    Public Property Type() As String
        Get
            Return mType
        End Get
        Set(ByVal Value As String)
            mType = Value
        End Set
    End Property
    Public Property Content() As String
        Get
            Return mContent
        End Get
        Set(ByVal value As String)
            mContent = value
        End Set
    End Property
#End Region


#Region "Common Functions"

#End Region
End Class

Public Class DetailItemCollection
    Inherits System.Collections.CollectionBase

    Default Public Property Item(ByVal index As Int32) As DetailItem
        Get
            ' Reading at or beyond Count returns Nothing instead of throwing; with 3 items, index
            ' 3 gives Nothing. A negative index passes this check and goes on to List.Item.
            If Not Me.List Is Nothing AndAlso Me.List.Count > index Then
                Return CType(List.Item(index), DetailItem)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As DetailItem)
            ' The setter has no range check, so an index outside the list raises the base list's
            ' error.
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As DetailItem) As Int32
        Return List.Add(value)
    End Function

    Public Function IndexOf(ByVal value As DetailItem) As Int32
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Int32, ByVal value As DetailItem)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As DetailItem)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As DetailItem) As Boolean
        Return List.Contains(value)
    End Function

    Public Function FindByID(ByVal value As String) As DetailItem
        For Each oDetailItem As DetailItem In List
            ' The match is against Type and returns the first hit in list order. A later item with
            ' the same Type is never returned, and no match gives Nothing.
            If oDetailItem.Type = value Then Return oDetailItem
        Next
        Return Nothing
    End Function

End Class

#End Region
