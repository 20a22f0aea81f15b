''' <summary>
''' This class represents a single level in the media file treeview
''' </summary>
Public Class cMediaTreeRecord
#Region " Declarations "
    ''' <summary>
    ''' Folder records hold child records in the folder list; File records are the leaves that
    ''' InsertTree creates for the last path segment.
    ''' </summary>
    Public Enum MTRecType As Integer
        Folder = 1
        File = 2
    End Enum
    Private _photofileid As Double
    Private _photoid As Integer
    ''' <summary>
    ''' Add sets this field, and the root record keeps it as Nothing. DeleteRec and ClearPath follow
    ''' it upward to remove emptied folders.
    ''' </summary>
    Private _parentrecord As cMediaTreeRecord
    Private _loctype As MTRecType
    ''' <summary>
    ''' Depth in the tree. InsertTree builds children at one level deeper and compares that depth
    ''' with the number of path segments to decide between folder and file.
    ''' </summary>
    Private _level As Integer
    ''' <summary>
    ''' For a folder this holds the accumulated path prefix with a trailing backslash, which
    ''' FindFname matches against. For a file it holds the last path segment.
    ''' </summary>
    Private _fname As String
    Private _filepath As String
    Private _folderlist As List(Of cMediaTreeRecord)
    ''' <summary>
    ''' Display text for the node: the single folder segment or the file name.
    ''' </summary>
    Private _col1 As String
    Private _exists As Boolean
    Private _errorstring As String
    Private _tooltip As String
#End Region
#Region " New "
    Friend Sub New(ByVal aphotoid As Integer, ByVal aphotofileid As Double, ByVal level As Integer, ByVal loctype As MTRecType, ByVal filepath As String, ByVal fname As String, ByVal col1 As String, ByVal exists As Boolean)
        _photoid = aphotoid
        _parentrecord = Nothing
        _photofileid = aphotofileid
        _level = level
        _loctype = loctype
        _fname = fname
        _col1 = col1
        _folderlist = New List(Of cMediaTreeRecord)
        _filepath = filepath
        _exists = exists
        ' Only a File record whose exists flag is False gets an error message. Folders start with
        ' no error whatever the flag says.
        If _exists Or _loctype = MTRecType.Folder Then
            _errorstring = ""
        Else
            _errorstring = "File not found at this location."
        End If
        _tooltip = ""
    End Sub
#End Region
#Region " Properties "
    Friend Property PhotoFileID() As Double
        Get
            Return _photofileid
        End Get
        Set(ByVal value As Double)
            _photofileid = value
        End Set
    End Property
    Friend Property PhotoID() As Integer
        Get
            Return _photoid
        End Get
        Set(ByVal value As Integer)
            _photoid = value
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
    Friend ReadOnly Property FolderList() As List(Of cMediaTreeRecord)
        Get
            Return _folderlist
        End Get
    End Property
    Friend Property ParentRecord() As cMediaTreeRecord
        Get
            Return _parentrecord
        End Get
        Set(ByVal value As cMediaTreeRecord)
            _parentrecord = value
        End Set
    End Property
    Friend Property LocType() As MTRecType
        Get
            Return _loctype
        End Get
        Set(ByVal value As MTRecType)
            _loctype = value
        End Set
    End Property
    Friend Property FName() As String
        Get
            Return _fname
        End Get
        Set(ByVal value As String)
            _fname = value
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
    Friend Property FilePath() As String
        Get
            Return _filepath
        End Get
        Set(ByVal value As String)
            _filepath = value
        End Set
    End Property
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
    Friend Property Exists() As Boolean
        Get
            Return _exists
        End Get
        Set(ByVal value As Boolean)
            _exists = value
        End Set
    End Property
#End Region
#Region " Methods "
    ''' <summary>
    ''' The parent link is set before appending, so the child can later remove itself through it.
    ''' The new record is at the end, so this returns Count - 1 as an Object.
    ''' </summary>
    Friend Function Add(ByRef mediaRec As cMediaTreeRecord) As Object
        mediaRec.ParentRecord = Me
        _folderlist.Add(mediaRec)
        Return _folderlist.LastIndexOf(mediaRec)
    End Function
    ''' <summary>
    ''' Removal cascades upward. For root &gt; "C:\" &gt; "C:\pics\" &gt; file, removing the file
    ''' empties "C:\pics\", which removes itself from "C:\". That empties "C:\" in turn, and the
    ''' root stops the chain because it has no parent.
    ''' </summary>
    Friend Sub DeleteRec(ByRef mediaRec As cMediaTreeRecord)
        _folderlist.Remove(mediaRec)
        'if there are no more records then we need to delete ourself too (if we're not the main "file" folder)
        If _folderlist.Count = 0 AndAlso ParentRecord IsNot Nothing Then
            ParentRecord.DeleteRec(Me)
        End If
    End Sub
    ''' <summary>
    ''' Only file nodes detach themselves, and DeleteRec then prunes any folders left empty above
    ''' them.
    ''' </summary>
    Friend Sub ClearPath()
        If _loctype = MTRecType.File Then
            If ParentRecord IsNot Nothing Then
                ParentRecord.DeleteRec(Me)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A File record reports zero children whatever its list holds.
    ''' </summary>
    Friend Function FolderCount() As Integer
        If _loctype = MTRecType.Folder Then
            Return _folderlist.Count
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' This is a linear search that returns the first child whose FName equals the argument, or -1
    ''' when none does.
    ''' </summary>
    Friend Function FindFname(ByVal fname As String) As Integer
        For p As Integer = 0 To _folderlist.Count - 1
            If fname = _folderlist(p).FName Then Return p
        Next
        Return -1
    End Function
    ''' <summary>
    ''' This returns Nothing for a negative or too-large index instead of throwing.
    ''' </summary>
    Friend Function GetIndex(ByVal idx As Integer) As cMediaTreeRecord
        If idx >= 0 And idx < _folderlist.Count Then Return _folderlist(idx)
        Return Nothing
    End Function
    ''' <summary>
    ''' Called on the root, this recurses one level per call until the record at the depth of the
    ''' last segment adds the file leaf.
    ''' </summary>
    Friend Sub InsertTree(ByVal aphotoid As Integer, ByVal aphotofileid As Double, ByVal filepath As String, ByVal exists As Boolean)
        Dim cnt As Integer = 0
        Dim col1 As String = ""
        Dim dirline As String = ""
        Dim fname As String
        Dim lvl As Integer
        Dim ra As cMediaTreeRecord
        'we split on the backslash, and on the slash of the paths of this system
        Dim retvals() As String = filepath.Split(New String() {"\", IO.Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
        cnt = retvals.Length
        If cnt = 0 Then
            ' With no segments nothing is inserted and the call just returns.
            MessageBox.Show("Invalid media entry (no filename)." & vbNewLine & "This record will be skipped.", "Invalid Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'this node is the "file"
            Dim locType As MTRecType
            Dim thisLevel As Integer = _level + 1
            ' Worked example with root at level 0 and path "C:\pics\a.jpg": the segments are {C:,
            ' pics, a.jpg}, so cnt is 3. The root builds folder "C:\" at level 1, that folder
            ' builds "C:\pics\" at level 2, and there thisLevel equals 3, so the file leaf "a.jpg"
            ' is added.
            If thisLevel = cnt Then
                locType = MTRecType.File
                fname = retvals(cnt - 1)
                col1 = fname
                ra = New cMediaTreeRecord(aphotoid, aphotofileid, thisLevel, locType, filepath, fname, col1, exists)
                Me.Add(ra)
            Else
                'this node is a folder
                locType = MTRecType.Folder
                ' dirline gets the first thisLevel segments, each followed by a backslash, so
                ' every folder key holds its whole ancestry.
                For p As Integer = 0 To cnt - 2
                    If p < thisLevel Then
                        dirline = dirline & retvals(p) & "\"
                    End If
                Next
                lvl = _level
                ' The clamp keeps the index between 0 and cnt - 2, so col1 always names a folder
                ' segment and never the file name.
                If lvl < 0 Then lvl = 0
                If lvl > cnt - 2 Then lvl = cnt - 2
                col1 = retvals(lvl)
                'make sure fname is unique for this level
                Dim pos As Integer = FindFname(dirline)
                If pos = -1 Then
                    'this folder does not yet exist
                    ra = New cMediaTreeRecord(aphotoid, aphotofileid, thisLevel, locType, filepath, dirline, col1, exists)
                    Me.Add(ra)
                    ra.InsertTree(aphotoid, aphotofileid, filepath, exists)
                Else
                    ' An existing folder is reused, so files that share a directory end up under
                    ' one node.
                    _folderlist(pos).InsertTree(aphotoid, aphotofileid, filepath, exists)
                End If
            End If
        End If
    End Sub
#End Region

End Class
