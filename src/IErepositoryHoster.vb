''' <summary>
''' Lets a host open a repository given an identifier of any type.
''' </summary>
Public Interface IErepositoryHoster
    Sub OpenRepository(ByVal iID As Object)
End Interface
