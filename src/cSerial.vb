''' <summary>
''' The serial number check. The serial scheme is not part of these files, so ValidateRegCode
''' stands in for it the way a licence server's stand-in does: it accepts no serial at all.
''' </summary>
Public Class cSerial

    ''' <summary>
    ''' Refuses every serial, empty or not: no serial scheme is known to accept one against.
    ''' </summary>
    Public Shared Function ValidateRegCode(ByVal RegCode As String) As Boolean
        Return False
    End Function

    Public Sub New()

    End Sub
End Class
