Partial Public Class frm1840Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control is used, because until then every WithEvents
    ''' control field is Nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' These field initializers run before the constructor body, so the data sets, dictionary and
    ''' frmUSCensus instance already exist when InitializeComponent runs. They stay non-null unless
    ''' reassigned.
    ''' </summary>
    Private dsCensus As New DataSet
    Private mbRequireName As Boolean = False
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Every instance of this form constructs its own frmUSCensus and CBLDictionary, so opening
    ''' this screen also pays for creating those objects.
    ''' </summary>
    Private mclsForm As New frmUSCensus
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; on the finalizer path it is
        ' False and they must not be touched, but the base Dispose runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
