''' <summary>
''' Holds item-use records (ID, PFN, document type ID and name, year, table type, description) as
''' plain property bags, and keeps them in a typed list built on CollectionBase. Callers add records
''' with Add or Insert, read them back by position, and look one up by its ID string with FindByID.
''' Out-of-range reads yield Nothing instead of throwing.
''' </summary>
Public Class ItemUse
    Private mID As String
    Private mPFN As String
    Private mDocTypeID As Integer
    Private mDocType As String
    Private mYear As String
    Private mTableType As String
    Private mDescription As String
    Public Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property
    Public Property PFN() As String
        Get
            Return mPFN
        End Get
        Set(ByVal Value As String)
            mPFN = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the String fields, which stay Nothing until set, this defaults to 0.
    ''' </summary>
    Public Property DocTypeID() As Integer
        Get
            Return mDocTypeID
        End Get
        Set(ByVal Value As Integer)
            mDocTypeID = Value
        End Set
    End Property
    Public Property DocType() As String
        Get
            Return mDocType
        End Get
        Set(ByVal Value As String)
            mDocType = Value
        End Set
    End Property
    Public Property TableType() As String
        Get
            Return mTableType
        End Get
        Set(ByVal Value As String)
            mTableType = Value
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

End Class
Public Class ItemUseageCollection
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As ItemUse
        Get
            ' Negative or too-large indexes fall through to Nothing; with three items, index 3
            ' returns Nothing.
            If MyBase.List IsNot Nothing AndAlso index >= 0 AndAlso MyBase.List.Count > index Then
                Return CType(MyBase.List.Item(index), ItemUse)
            Else
                'Wasn't found (or wasn't added yet)
                Return Nothing
            End If
        End Get
        Set(ByVal value As ItemUse)
            ' The setter has no range guard, so an out-of-range index throws from the underlying
            ' list.
            MyBase.List.Item(index) = value
        End Set
    End Property

    Public Function Add(ByVal value As ItemUse) As Integer
        ' Returns the position the record was stored at, for example 0 for the first add.
        Return (MyBase.List.Add(value))
    End Function
    Public Function IndexOf(ByVal value As ItemUse) As Integer
        ' Gives -1 when the record is not in the list.
        Return (MyBase.List.IndexOf(value))
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As ItemUse)
        MyBase.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As ItemUse)
        ' CollectionBase raises an ArgumentException if the record is not present.
        MyBase.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As ItemUse) As Boolean
        ' If value is not of type ItemUse, this will return false.
        Return (MyBase.List.Contains(value))
    End Function

    Public Function FindByID(ByVal value As String) As ItemUse
        ' Scans in list order, so when IDs repeat the earliest record wins.
        For Each lIU As ItemUse In MyBase.List
            If lIU.ID = value Then Return lIU
        Next
        ' Reached when the list is empty or no ID matches.
        Return Nothing
    End Function


End Class
