''' <summary>
''' Shows a caller-supplied DetailItemCollection in a grid, along with a data mode that is kept and
''' exposed through DataMode. The constructor stores both values, Load binds the grid to the stored
''' collection, and the Close button closes the form.
''' </summary>
Public Class frmDetails

#Region "Declarations"
    Private mDetailItems As DetailItemCollection
    Private mSelectedDataMode As eDataDetailMode
#End Region

    Public Enum eDataDetailMode
        Internal_Person
        Internal_Source
        External_Person
        External_Source
    End Enum


#Region "Properties"
    Public Property Details() As DetailItemCollection
        Get
            Return mDetailItems
        End Get
        Set(ByVal value As DetailItemCollection)
            mDetailItems = value
        End Set
    End Property
    Public Property DataMode() As eDataDetailMode
        Get
            Return mSelectedDataMode
        End Get
        Set(ByVal value As eDataDetailMode)
            mSelectedDataMode = value
        End Set
    End Property
#End Region


#Region "Constructors"
    Public Sub New(ByVal aDataMode As eDataDetailMode, ByVal aDBAccess As DetailItemCollection)
        InitializeComponent()

        mSelectedDataMode = aDataMode
        ' The collection is held by reference, so grid edits change the caller's items.
        mDetailItems = aDBAccess
    End Sub
#End Region


#Region "Form Level Subs/Functions"


#End Region

#Region "Form Events"


    Private Sub frmDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Binding happens once, at Load, so setting Details after the form has loaded does not
        ' rebind the grid. An empty data member binds the grid to the list itself.
        gridDetails.SetDataBinding(mDetailItems, "")
    End Sub


#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
