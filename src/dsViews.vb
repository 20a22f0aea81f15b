''' <summary>
''' The data set of the views that CBLCommon imports. Its callers read the tables that
''' ViewDataGet and ViewLinkGet fill at run time, so it declares no tables of its own.
''' </summary>
Public Class dsViews
    Inherits DataSet
End Class
