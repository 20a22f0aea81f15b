''' <summary>
''' Holds no state or behaviour beyond a public parameterless constructor.
''' </summary>
Public Class cSerial

    Public Sub New()

    End Sub
End Class
