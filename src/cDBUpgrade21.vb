''' <summary>
''' Declares an empty class with no members, fields or behavior.
''' </summary>
Public Class cDBUpgrade21
End Class
