' Overload of USCensusGet that forwards all three arguments unchanged, adding gclsDAClooz as the
' fourth.
Partial Public Class CBLCensus
#Region " Public Methods "
#Region " USCensus (Template) "
    Public Function USCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer, ByVal CountryType As Integer) As Object
        ' To use a different fourth argument, call the four-argument overload directly.
        Return USCensusGet(CensusType, ID, CountryType, gclsDAClooz)
    End Function
#End Region
#End Region
End Class
