' Holds a two-level tree of families that can be bound to controls: cFamilyLists holds cFamily
' objects, and each cFamily holds cFamilyMember objects. Each insert, remove, replace or clear
' keeps the child's Parent reference matched to the collection holding it. Both collections derive
' from CollectionBase, so Add, Remove, the indexer and AddNew all go through the List hooks, which
' set Parent and raise IBindingList.ListChanged. A member edit committed with EndEdit travels
' upward: the member calls its family's FamilyMemberChanged, which calls the list's FamilyChanged
' before raising its own ItemChanged. Setting data properties such as Name, MRIN or FamilyName
' raises no event.
Imports System.ComponentModel

Public Class cFamilyLists
    Inherits CollectionBase
    Implements IBindingList

    ''' <summary>
    ''' One Reset args instance is shared by every clear, since a reset carries no item index (-1)
    ''' and needs nothing per call.
    ''' </summary>
    Private resetEvent As New ListChangedEventArgs(ListChangedType.Reset, -1)

    Default Public Property Item(ByVal index As Integer) As cFamily
        Get
            ' List(index) throws ArgumentOutOfRangeException for an index outside 0 to Count-1.
            Return CType(List(index), cFamily)
        End Get
        Set(ByVal Value As cFamily)
            ' Goes through CollectionBase, so OnSetComplete detaches the old family, attaches the
            ' new one and raises ItemChanged.
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As cFamily) As Integer
        value.Parent = Me
        ' List.Add returns the new zero-based index and triggers OnInsertComplete, which assigns
        ' Parent again and raises ItemAdded.
        Return (List.Add(value))
    End Function
    Public Function AddNew2() As cFamily
        ' Routes through the IBindingList.AddNew implementation to return a typed cFamily; by the
        ' time it returns, the family is in the list and ItemAdded has been raised.
        Return CType(CType(Me, IBindingList).AddNew(), cFamily)
    End Function

    Public Sub Remove(ByVal value As cFamily)
        ' List.Remove triggers OnRemoveComplete, which clears Parent and raises ItemDeleted;
        ' CollectionBase throws ArgumentException if the family is not in the list.
        List.Remove(value)
    End Sub

    Protected Overridable Sub OnListChanged(ByVal ev As ListChangedEventArgs)
        ' RaiseEvent does nothing when no handler is attached, so an unbound list can be changed
        ' freely.
        RaiseEvent ListChanged(Me, ev)
    End Sub

    ' Detaches all members from the list when cleared.
    Protected Overrides Sub OnClear()
        Dim child As cFamily
        ' Runs before the items are removed, so the list is still populated here; no per-item
        ' ItemDeleted is raised, only the single Reset from OnClearComplete.
        For Each child In List
            child.Parent = Nothing
        Next
    End Sub

    ' Resets the list.
    Protected Overrides Sub OnClearComplete()
        MyBase.OnClearComplete()
        ' One Reset tells bound controls to re-read the whole list instead of handling each
        ' removal.
        OnListChanged(resetEvent)
    End Sub

    ' Attaches a new member and notifies the parent window.
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim member As cFamily = CType(value, cFamily)
        member.Parent = Me
        ' index is the position the family took, e.g. 3 when appended to a list of three.
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemAdded, index))
    End Sub

    ' Notifies the parent window of a removed member.
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim member As cFamily = CType(value, cFamily)
        member.Parent = Nothing
        ' index is where the family was before removal, so it now points at the next item, or past
        ' the end.
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemDeleted, index))
    End Sub

    ' Swaps a member.
    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Putting a family into the slot it already occupies changes nothing and raises no event.
        If (oldValue Is newValue) Then Return
        Dim oldMember As cFamily = CType(oldValue, cFamily)
        Dim newMember As cFamily = CType(newValue, cFamily)
        oldMember.Parent = Nothing
        newMember.Parent = Me
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemChanged, index))
    End Sub

    ' Forwards change notifications of a family as a list change.
    Friend Sub FamilyChanged(ByVal member As cFamily)
        ' cFamily does not override Equals, so IndexOf matches by reference; a family not in this
        ' list gives -1, and the event is raised with that index.
        Dim index As Integer = _
            List.IndexOf(member)
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemChanged, index))
    End Sub

    ' Implements IBindingList to support different data binding scenarios.
    Public ReadOnly Property AllowEdit() As Boolean Implements IBindingList.AllowEdit
        Get
            ' Edit, add and remove are allowed and ListChanged is raised; searching and sorting
            ' are not offered, so the matching members below throw NotSupportedException.
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements IBindingList.AllowNew
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements IBindingList.AllowRemove
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsChangeNotification() As Boolean _
        Implements IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsSearching() As Boolean _
        Implements IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsSorting() As Boolean _
        Implements IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property

    Public Event ListChanged As ListChangedEventHandler _
        Implements IBindingList.ListChanged

    Public Function AddNew() As Object Implements IBindingList.AddNew
        ' A default cFamily is named "Unknown / Unknown [New]" with MRIN -1; List.Add raises
        ' ItemAdded through OnInsertComplete before the family is returned.
        Dim member As New cFamily()
        member.Parent = Me
        List.Add(member)
        Return member
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements IBindingList.IsSorted
        Get
            ' Throws because SupportsSorting is False; binding code checks that flag before asking
            ' for sort state.
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortDirection() As ListSortDirection _
        Implements IBindingList.SortDirection
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortProperty() As PropertyDescriptor _
        Implements IBindingList.SortProperty
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public Sub AddIndex(ByVal prop As PropertyDescriptor) Implements IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub ApplySort(ByVal prop As PropertyDescriptor, ByVal direction As ListSortDirection) Implements IBindingList.ApplySort
        Throw New NotSupportedException()
    End Sub

    Public Function Find(ByVal prop As PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
        Throw New NotSupportedException()
    End Function

    Public Sub RemoveIndex(ByVal prop As PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw New NotSupportedException()
    End Sub
End Class

Public Class cFamily
    Inherits CollectionBase
    Implements IBindingList

    ''' <summary>
    ''' Shared Reset args, reused by OnClearComplete and SetupFamily.
    ''' </summary>
    Private resetEvent As New ListChangedEventArgs(ListChangedType.Reset, -1)

    ''' <summary>
    ''' Family-level values, kept by value in _famdata apart from the member list.
    ''' </summary>
    Public Structure FamilyData
        Friend famName As String
        Friend MRIN As Integer
        Friend ExistingFamily As Boolean
    End Structure

    Public Sub New()
        ' default is to create a single-valued (head-of-house) family
        SetFamName("Unknown", "Unknown", -1)
        ' SetFamName only builds the display name, so the MRIN has to be stored separately here.
        _famdata.MRIN = -1
        _famdata.ExistingFamily = False
    End Sub
    ''' <summary>
    ''' Create a new family with 1 or 2 surnames (ie no more than 2 head-of-house or 1 head-of-house + spouse)
    ''' </summary>
    ''' <param name="HSurname">Surname of head-of-house</param>
    ''' <param name="WSurname">Surname of spouse</param>
    ''' <param name="MRIN">Marriage RIN (if &gt;0) or unmarried/unknown status (&lt;=0)</param>
    Public Sub New(ByVal HSurname As String, ByVal WSurname As String, ByVal MRIN As Integer)
        ' The name is formatted from the surnames and MRIN first; the MRIN itself is stored on the
        ' next line.
        SetFamName(HSurname, WSurname, MRIN)
        _famdata.MRIN = MRIN
        _famdata.ExistingFamily = False
    End Sub
    ''' <summary>
    ''' Builds "Head / Spouse [MRIN]" without changing the stored MRIN and raises no event. For
    ''' example, ("Smith", "", 12) gives "Smith / Unknown [12]", and ("Smith", "Jones", 0) gives
    ''' "Smith / Jones [New]" because any MRIN of 0 or less shows as New.
    ''' </summary>
    Public Sub SetFamName(ByVal HSurname As String, ByVal WSurname As String, ByVal MRIN As Integer)
        If String.IsNullOrEmpty(HSurname) Then HSurname = "Unknown"
        If String.IsNullOrEmpty(WSurname) Then WSurname = "Unknown"
        Dim strMRIN As String
        If MRIN > 0 Then
            strMRIN = MRIN.ToString
        Else
            strMRIN = "New"
        End If
        _famdata.famName = String.Format("{0} / {1} [{2}]", HSurname, WSurname, strMRIN)
    End Sub

    ''' <summary>
    ''' Cause the list to reset, to reflect any MRIN changes
    ''' </summary>
    Public Sub SetupFamily()
        ' Cause list to reset
        Dim collection As IList = Me
        ' A Reset makes bound views re-read every member, which picks up a changed MRIN or family
        ' name that no per-item event reports.
        OnListChanged(resetEvent)
    End Sub

    Default Public Property Item(ByVal index As Integer) As cFamilyMember
        Get
            Return CType(List(index), cFamilyMember)
        End Get
        Set(ByVal Value As cFamilyMember)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As cFamilyMember) As Integer
        ' List.Add fires OnInsertComplete, which sets Parent again and raises ItemAdded for the
        ' member.
        value.Parent = Me
        Return (List.Add(value))
    End Function

    Public Function AddNew2() As cFamilyMember
        ' Returns a default member that is already in this family and has Parent set.
        Return CType(CType(Me, IBindingList).AddNew(), cFamilyMember)
    End Function

    Public Sub Remove(ByVal value As cFamilyMember)
        ' OnRemoveComplete clears the member's Parent, so a later EndEdit on it no longer notifies
        ' this family.
        List.Remove(value)
    End Sub

#Region "family properties"
    Public Property FamilyName() As String
        Get
            Return _famdata.famName
        End Get
        Set(ByVal Value As String)
            ' Overwrites the formatted name directly; a later SetFamName replaces it.
            _famdata.famName = Value
        End Set
    End Property
    Public Property MRIN() As Integer
        Get
            Return _famdata.MRIN
        End Get
        Set(ByVal Value As Integer)
            ' Changing MRIN does not rebuild FamilyName; call SetFamName to refresh the bracketed
            ' part.
            _famdata.MRIN = Value
        End Set
    End Property
    Public Property ExistingFamily() As Boolean
        Get
            Return _famdata.ExistingFamily
        End Get
        Set(ByVal Value As Boolean)
            ' Both constructors start this as False; it changes only through this setter.
            _famdata.ExistingFamily = Value
        End Set
    End Property
#End Region

    Protected Overridable Sub OnListChanged(ByVal ev As ListChangedEventArgs)
        RaiseEvent ListChanged(Me, ev)
    End Sub

    ' Detaches all members from the list when cleared.
    Protected Overrides Sub OnClear()
        Dim child As cFamilyMember
        ' Runs while the members are still in the list; only one Reset follows, from
        ' OnClearComplete.
        For Each child In List
            child.Parent = Nothing
        Next
    End Sub

    ' Resets the list.
    Protected Overrides Sub OnClearComplete()
        MyBase.OnClearComplete()
        OnListChanged(resetEvent)
    End Sub

    ' Attaches a new member and notifies the parent window.
    Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
        Dim member As cFamilyMember = CType(value, cFamilyMember)
        member.Parent = Me
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemAdded, index))
    End Sub

    ' Notifies the parent window of a removed member.
    Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
        Dim member As cFamilyMember = CType(value, cFamilyMember)
        member.Parent = Nothing
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemDeleted, index))
    End Sub

    ' Swaps a member.
    Protected Overrides Sub OnSetComplete(ByVal index As Integer, ByVal oldValue As Object, ByVal newValue As Object)
        ' Reassigning the same member to its own slot raises nothing.
        If (oldValue Is newValue) Then Return
        Dim oldMember As cFamilyMember = CType(oldValue, cFamilyMember)
        Dim newMember As cFamilyMember = CType(newValue, cFamilyMember)
        oldMember.Parent = Nothing
        newMember.Parent = Me
        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemChanged, index))
    End Sub

    ' Forwards list-change notifications to the parent list.
    Friend Sub FamilyMemberChanged(ByVal member As cFamilyMember)
        ' Matches by reference; a member no longer in this family gives -1.
        Dim index As Integer = _
            List.IndexOf(member)
        ' The parent list is notified first, so its ItemChanged for this family fires before this
        ' family's ItemChanged for the member.
        If Not _parent Is Nothing Then
            ' refresh the family if the parent tree has been added
            ' this is necessary so that a new surname in the parent collection is included in the family name
            _parent.FamilyChanged(Me)
        End If

        OnListChanged(New ListChangedEventArgs (ListChangedType.ItemChanged, index))
    End Sub

    ''' <summary>
    ''' Maintained by the cFamilyLists hooks on insert, replace, remove and clear; assigning it
    ''' directly does not add the family to any list.
    ''' </summary>
    Public Property Parent() As cFamilyLists
        Get
            Return _parent
        End Get
        Set(ByVal Value As cFamilyLists)
            _parent = Value
        End Set
    End Property
    Private _parent As cFamilyLists
    Private _famdata As FamilyData

    ' Implements IBindingList to support different data binding scenarios.
    Public ReadOnly Property AllowEdit() As Boolean Implements IBindingList.AllowEdit
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements IBindingList.AllowNew
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements IBindingList.AllowRemove
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsChangeNotification() As Boolean _
        Implements IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsSearching() As Boolean _
        Implements IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsSorting() As Boolean _
        Implements IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property

    Public Event ListChanged As ListChangedEventHandler _
        Implements IBindingList.ListChanged

    Public Function AddNew() As Object Implements IBindingList.AddNew
        ' A new member starts with CloozID -1 and RIN -1; List.Add raises ItemAdded through
        ' OnInsertComplete.
        Dim member As New cFamilyMember()
        member.Parent = Me
        List.Add(member)
        Return member
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements IBindingList.IsSorted
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortDirection() As ListSortDirection _
        Implements IBindingList.SortDirection
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public ReadOnly Property SortProperty() As PropertyDescriptor _
        Implements IBindingList.SortProperty
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    Public Sub AddIndex(ByVal prop As PropertyDescriptor) Implements IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub ApplySort(ByVal prop As PropertyDescriptor, ByVal direction As ListSortDirection) Implements IBindingList.ApplySort
        Throw New NotSupportedException()
    End Sub

    Public Function Find(ByVal prop As PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
        Throw New NotSupportedException()
    End Function

    Public Sub RemoveIndex(ByVal prop As PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw New NotSupportedException()
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw New NotSupportedException()
    End Sub
End Class

Public Class cFamilyMember
    Implements IEditableObject

    ''' <summary>
    ''' Set by cFamily's collection hooks; it is Nothing while the member belongs to no family, and
    ''' then EndEdit notifies no one.
    ''' </summary>
    Private parentfamily As cFamily
    ''' <summary>
    ''' All member values sit in one structure, so BeginEdit and CancelEdit snapshot and restore
    ''' them with a single value copy.
    ''' </summary>
    Public Structure FamilyMemberData
        Friend CloozID As Integer
        Friend Name As String
        Friend RIN As Integer
        Friend BMD As String
        Friend DocRole As String
        Friend FamilyPsn As String
        Friend Sex As String
        Friend Given As String
        Friend Surname As String
        Friend Prefix As String
        Friend Suffix As String
        Friend Locked As Boolean
        Friend ExistingFamMember As Boolean
    End Structure
    Private memberdata As FamilyMemberData
    Private backupdata As FamilyMemberData
    ''' <summary>
    ''' True between BeginEdit and EndEdit or CancelEdit; it also holds back change notification.
    ''' </summary>
    Private inTxn As Boolean = False

    Public Sub BeginEdit() Implements IEditableObject.BeginEdit
        ' A second BeginEdit during an edit is ignored, so the snapshot keeps the values from the
        ' first call.
        If Not inTxn Then
            Me.backupdata = Me.memberdata
            inTxn = True
        End If
    End Sub

    Public Sub CancelEdit() Implements IEditableObject.CancelEdit
        If inTxn Then
            ' Restores every field at once; without a prior BeginEdit this does nothing.
            Me.memberdata = Me.backupdata
            inTxn = False
        End If
    End Sub

    Public Sub EndEdit() Implements IEditableObject.EndEdit
        If inTxn Then
            ' The snapshot is dropped, and inTxn must be False before OnFamilyMemberChanged, which
            ' does nothing while an edit is open.
            Me.backupdata = New FamilyMemberData()
            inTxn = False
            OnFamilyMemberChanged()
        End If
    End Sub

    Public Sub New()
        ' BMD is not assigned here, so it stays Nothing; every other string starts empty and both
        ' ids start at -1.
        memberdata = New FamilyMemberData()
        memberdata.CloozID = -1
        memberdata.Name = ""
        memberdata.RIN = -1
        memberdata.DocRole = ""
        memberdata.FamilyPsn = ""
        memberdata.Sex = ""
        memberdata.Given = ""
        memberdata.Surname = ""
        memberdata.Prefix = ""
        memberdata.Suffix = ""
        memberdata.Locked = False
        memberdata.ExistingFamMember = False
    End Sub

    Public Sub New(ByVal clzID As String, ByVal given As String, ByVal surname As String, ByVal prefix As String, ByVal suffix As String, ByVal RIN As Integer, ByVal role As String, ByVal abmd As String, ByVal fampsn As String, ByVal sex As String, Optional ByVal locked As Boolean = False)
        Dim tmpID As Integer
        ' A non-numeric or empty clzID becomes -1, which strCloozID shows as blank.
        If Not Integer.TryParse(clzID, tmpID) Then tmpID = -1
        memberdata = New FamilyMemberData
        memberdata.CloozID = tmpID
        ' String.Format renders Nothing as empty and Trim strips only the ends: ("", "Ann", "Lee",
        ' "") gives "Ann Lee", while ("Dr", "", "Lee", "") gives "Dr  Lee" with two inner spaces.
        memberdata.Name = String.Format("{0} {1} {2} {3}", prefix, given, surname, suffix).Trim
        memberdata.RIN = RIN
        memberdata.BMD = abmd
        memberdata.DocRole = role
        memberdata.FamilyPsn = fampsn
        memberdata.Sex = sex
        memberdata.Given = given
        memberdata.Surname = surname
        memberdata.Prefix = prefix
        memberdata.Suffix = suffix
        memberdata.Locked = locked
        memberdata.ExistingFamMember = False
    End Sub
    Public Property CloozID() As Integer
        Get
            Return memberdata.CloozID
        End Get
        Set(ByVal Value As Integer)
            memberdata.CloozID = Value
        End Set
    End Property

    Public ReadOnly Property strCloozID() As String
        Get
            ' A positive id shows as digits, 0 shows as "New", and a negative id such as the
            ' default -1 shows as blank.
            If memberdata.CloozID > 0 Then
                Return memberdata.CloozID.ToString
            ElseIf memberdata.CloozID = 0 Then
                Return "New"
            Else
                Return ""
            End If
        End Get
    End Property

    Public Property Name() As String
        Get
            Return memberdata.Name
        End Get
        Set(ByVal Value As String)
            memberdata.Name = Value
        End Set
    End Property

    Public Property RIN() As Integer
        Get
            Return memberdata.RIN
        End Get
        Set(ByVal Value As Integer)
            memberdata.RIN = Value
        End Set
    End Property
    Public ReadOnly Property RINStr() As String
        Get
            ' Only 0 shows blank; the default -1 shows as "-1".
            If memberdata.RIN = 0 Then
                Return ""
            Else
                Return memberdata.RIN.ToString
            End If
        End Get
    End Property
    Public Property DocumentRole() As String
        Get
            Return memberdata.DocRole
        End Get
        Set(ByVal Value As String)
            memberdata.DocRole = Value
        End Set
    End Property

    Public Property Sex() As String
        Get
            Return memberdata.Sex
        End Get
        Set(ByVal Value As String)
            memberdata.Sex = Value
        End Set
    End Property
    Public Property Given() As String
        Get
            Return memberdata.Given
        End Get
        Set(ByVal Value As String)
            memberdata.Given = Value
        End Set
    End Property
    Public Property Surname() As String
        Get
            Return memberdata.Surname
        End Get
        Set(ByVal Value As String)
            memberdata.Surname = Value
        End Set
    End Property
    Public Property Prefix() As String
        Get
            Return memberdata.Prefix
        End Get
        Set(ByVal Value As String)
            memberdata.Prefix = Value
        End Set
    End Property
    Public Property Suffix() As String
        Get
            Return memberdata.Suffix
        End Get
        Set(ByVal Value As String)
            memberdata.Suffix = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only; only the full constructor assigns it.
    ''' </summary>
    Public ReadOnly Property BMD() As String
        Get
            Return memberdata.BMD
        End Get
    End Property
    Public Property FamilyPsn() As String
        Get
            Return memberdata.FamilyPsn
        End Get
        Set(ByVal Value As String)
            memberdata.FamilyPsn = Value
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return memberdata.Locked
        End Get
        Set(ByVal Value As Boolean)
            memberdata.Locked = Value
        End Set
    End Property

    Public Property Parent() As cFamily
        Get
            Return parentfamily
        End Get
        Set(ByVal Value As cFamily)
            parentfamily = Value
        End Set
    End Property
    Public Property ExistingFamMember() As Boolean
        Get
            Return memberdata.ExistingFamMember
        End Get
        Set(ByVal value As Boolean)
            memberdata.ExistingFamMember = value
        End Set
    End Property
    Private Sub OnFamilyMemberChanged()
        ' consider all edits done before notifying parent
        If Not inTxn And Not parentfamily Is Nothing Then
            ' Starts the upward chain: the family re-raises ItemChanged and first tells its
            ' cFamilyLists.
            parentfamily.FamilyMemberChanged(Me)
        End If
    End Sub
    Public Overrides Function ToString() As String
        ' For example, Name "Ann Lee", RIN 5, DocumentRole "Witness" and FamilyPsn "Wife" give
        ' "Ann Lee (5), Witness as Wife".
        Dim builder As New System.IO.StringWriter()
        builder.Write(Me.Name)
        builder.Write(" ")
        builder.Write(String.Format("({0}), {1}", Me.RIN, Me.DocumentRole))
        builder.Write(String.Format(" as {0}", Me.FamilyPsn))
        Return builder.ToString
    End Function

End Class
