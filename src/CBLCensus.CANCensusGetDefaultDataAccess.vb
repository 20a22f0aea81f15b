' Forwards the two-argument CANCensusGet to the three-argument overload, passing gclsDAClooz as
' the third argument.
Partial Public Class CBLCensus

    Public Function CANCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As Object

        CANCensusGet = CANCensusGet(CensusType, ID, gclsDAClooz)

    End Function


End Class
