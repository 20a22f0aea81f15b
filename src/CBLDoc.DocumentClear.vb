' Resets a Document record to blank defaults. Text fields become empty strings, ID fields become
' 0, flags become False, the type becomes dtNothing, the thumbnail is dropped and the update date
' comes from GetDefDate.
Option Strict Off
Option Explicit On

Imports Devart.Data.SQLite
Partial Public Class CBLDoc

    ''' <summary>
    ''' Because the parameter is ByRef, the caller's own variable receives the cleared values.
    ''' </summary>
    Public Sub DocumentClear(ByRef udtDocument As Document)
        With udtDocument
            .ID = 0
            .PersonalFileID = ""
            .Roll = ""
            .MPub = ""
            .Year = ""
            ' Month is numeric and is set to 0, while Year and Day are strings set to empty, so a
            ' cleared record has Month 0 rather than any valid month.
            .Month = 0
            .Day = ""
            .YearPub = ""
            .RepositoryID = 0
            .StreetID = 0
            .CityID = 0
            .TownshipID = 0
            .CountyID = 0
            .StateID = 0
            .CountryID = 0
            .TypeID = 0
            .TitleID = 0
            .EventID = 0
            ' The document type is reset to the enum's dtNothing member rather than to a literal
            ' number.
            .DocumentTypeID = DocTypeEnum.dtNothing
            .CallNo = ""
            .ED = ""
            .SD = ""
            .OS = ""
            .OnFormB = ""
            .Head = False
            .All = False
            .Place1ID = 0
            .Place2ID = 0
            .Place3ID = 0
            .Place4ID = 0
            .Place5ID = 0
            .Extra1 = ""
            .Extra2 = ""
            .Extra3 = ""
            .Extra4 = ""
            .Extra5 = ""
            .Extra6 = ""
            .Extra7 = ""
            .Extra8 = ""
            .Extra9 = ""
            .Extra10 = ""
            .FHL = "" 'MPF
            .Item = "" 'MPF
            .Description = "" 'MPF
            .File = "" 'MPF
            .FileType = "" 'MPF
            .HistoricName = "" 'FCI
            .OtherName = "" 'FCI
            .HistoricFunction = "" 'FCI
            .CurrentFunction = "" 'FCI
            .Ownership = "" 'FCI
            .Foundation = "" 'FCI
            .Walls = "" 'FCI
            .Roof = "" 'FCI
            .Other = "" 'FCI
            .OtherBuildingsFeatures = "" 'FCI
            .History = "" 'FCI
            .Maps = "" 'FCI
            .TitleSearch = "" 'FCI
            .OriginalOwner = "" 'FCI
            .HistoricalSignificance = "" 'FCI
            .SignificanceStatement = "" 'FCI
            .SearchObjective = "" 'AHC
            .TimePeriod = "" 'AHC
            .Results = "" 'AHC
            .ParishID = 0 'MPL
            .ParishSubID = 0 'MPL
            .FarmID = 0 'MPL
            .DistrictID = 0 'MPL
            .VillageID = 0 'MPL
            ' Thumbnail is released by setting it to Nothing rather than to an empty value.
            .Thumbnail = Nothing 'CC
            .ShipName = "" 'BDN
            .DepPort = "" 'BDN
            .ArPort = "" 'BDN
            ' The cleared update date is whatever GetDefDate returns, so changing that function
            ' changes what every cleared record holds.
            .UpdateDate = GetDefDate()
            .UpdatedBy = ""
            .RegDID = 0
            .RegDNo = ""
            .SubRDID = 0
            .SubRDNo = ""
            ' Any field of Document not set in this block keeps its previous value after a clear.
            .ED2 = ""
        End With
    End Sub

End Class
