' Forwards to the three-argument CensusSubstGet overload, passing gclsDAClooz so callers supply
' only type and ID.
#Region "Imports"
Imports Devart.Data.SQLite
#End Region

Partial Public Class CBLCensus

    Public Function CensusSubstGet(ByVal CensusType As CBLDoc.DocTypeEnum, _
                                ByVal ID As Integer) As CensusSubstDetails

        Return CensusSubstGet(CensusType, ID, gclsDAClooz)

    End Function

End Class
