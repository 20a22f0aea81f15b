''' <summary>
''' Describes one media file attached to a record: its path and name, caption, date and description
''' text, a file reference, and flags for whether it is included and whether the file exists. Each
''' property just stores its value. FileExists is never checked against the disk here, so it is only
''' as current as the last value a caller assigned. Clone returns a field-by-field copy typed as
''' Object.
''' </summary>
Public Class MediaRec
    Private _FilePath As String = ""
    Private _FileName As String = ""
    Private _Caption As String = ""
    ''' <summary>
    ''' The date is held as free text, with no parsing or format check.
    ''' </summary>
    Private _FDate As String = ""
    Private _Description As String = ""
    Private _FileRef As String = ""
    ''' <summary>
    ''' Defaults to included, while FileExists defaults to False until a caller sets it.
    ''' </summary>
    Private _Include As Boolean = True
    Private _FileExists As Boolean = False

    Public Property FilePath() As String
        Get
            Return _FilePath
        End Get
        Set(ByVal Value As String)
            _FilePath = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            _FileName = Value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return _Caption
        End Get
        Set(ByVal Value As String)
            _Caption = Value
        End Set
    End Property

    Public Property FDate() As String
        Get
            Return _FDate
        End Get
        Set(ByVal Value As String)
            _FDate = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property

    Public Property FileRef() As String
        Get
            Return _FileRef
        End Get
        Set(ByVal Value As String)
            _FileRef = Value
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

    Public Property FileExists() As Boolean
        Get
            Return _FileExists
        End Get
        Set(ByVal Value As Boolean)
            _FileExists = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Object, so callers must use CType or DirectCast to reach MediaRec members. Every
    ''' field is a string or a Boolean, so the copy shares nothing mutable with the original.
    ''' </summary>
    Public Function Clone() As Object
        Dim r As MediaRec
        r = New MediaRec
        r.FilePath = Me.FilePath
        r.FileName = Me.FileName
        r.Caption = Me.Caption
        r.FDate = Me.FDate
        r.Description = Me.Description
        r.FileRef = Me.FileRef
        r.Include = Me.Include
        r.FileExists = Me.FileExists

        Clone = r
    End Function
End Class
