''' <summary>
''' Lets a host open a source given an identifier of any type.
''' </summary>
Public Interface IEsourceHoster
    Sub OpenSource(ByVal iID As Object)
End Interface
