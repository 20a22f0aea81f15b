' Fetches one census substitution record by its ID through a stored procedure and copies the first
' returned row into a CensusSubstDetails value, one column at a time. Each column that may hold
' DBNull gets a default: 0 for the integer ID-style columns and Month, an empty string for text
' columns, and GetDefDate for UpdateDate. The caller provides the data-access object. Its command
' parameters are cleared first, and the single ID parameter is handed to SPExecute in a fresh
' list. Any failure reaches the caller as an exception rather than as a partly filled result.
Option Strict Off
Option Explicit On


Partial Public Class CBLCensus
#Region "Substitution"


    ''' <summary>
    ''' Builds the result by running the stored procedure for the given ID and mapping the returned
    ''' columns onto Csd by name. A column missing from the result set makes .Item throw, so the
    ''' procedure's column list and these field names must stay in step.
    ''' </summary>
    Public Function CensusSubstGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer, ByVal daClooz As COLEDBDataAccess) As CensusSubstDetails
        Try
            Dim rs As DataSet
            Dim Csd As CensusSubstDetails, clsParam As OleDb.OleDbParameter, clsprmeters As ArrayList

            ' Clears parameters left on the caller's command object by an earlier call, because
            ' the same data-access object is passed in and reused across calls.
            daClooz.mcomCommand.Parameters.Clear()
            clsprmeters = New ArrayList
            ' FieldNameToParamName turns the column name "ID" into the parameter name the
            ' procedure call uses. The value bound is the ID argument.
            clsParam = New OleDb.OleDbParameter(FieldNameToParamName("ID"), ID)
            clsprmeters.Add(clsParam)

            ' SPExecute's result replaces this empty DataSet on the next statement.
            rs = New DataSet
            ' enmExecuteQuery asks for a result set. The Object returned is cast to DataSet, and
            ' if it is not one, CType throws and the Catch passes the exception on.
            rs = CType(daClooz.SPExecute(PFL_CENSUS_SUBST_GET_BY_ID, _
                                                           COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, clsprmeters), DataSet)

            ' Only the first row of the first table is read, and any extra rows are ignored. If no
            ' row matches the ID, Rows(0) throws instead of returning an empty record.
            With rs.Tables(0).Rows(0)
                ' IIf is a function, so both branches are evaluated and .Item is read even when
                ' the value is DBNull; the IsDBNull test only chooses which value is returned. For
                ' example, a null ID gives 0 and a stored 42 gives 42.
                Csd.ID = CInt(IIf(IsDBNull(.Item("ID")), 0, .Item("ID")))
                Csd.PersonID = CInt(IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID")))
                Csd.DocumentID = CInt(IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID")))
                Csd.DocumentTypeID = CInt(IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID")))
                ' Text columns map DBNull to "". Columns such as Day, Year and Age are kept as
                ' strings, so a blank value survives as "" instead of turning into a number.
                Csd.Page = CStr(IIf(IsDBNull(.Item("Page")), "", .Item("Page")))
                Csd.BusinessName = CStr(IIf(IsDBNull(.Item("BusinessName")), "", .Item("BusinessName")))
                Csd.Day = CStr(IIf(IsDBNull(.Item("Day")), "", .Item("Day")))
                ' Month is converted to Integer, unlike Day and Year, so a null month becomes 0. A
                ' stored value that CInt cannot convert would throw.
                Csd.Month = CInt(IIf(IsDBNull(.Item("Month")), 0, .Item("Month")))
                Csd.Year = CStr(IIf(IsDBNull(.Item("Year")), "", .Item("Year")))
                Csd.Industry = CStr(IIf(IsDBNull(.Item("Industry")), "", .Item("Industry")))
                Csd.Remarks = CStr(IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks")))
                ' These ID columns hold numeric keys. A null key becomes 0, which callers see as
                ' the same value as a stored 0.
                Csd.SurnameID = CInt(IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID")))
                Csd.GivenID = CInt(IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID")))
                Csd.CityID = CInt(IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID")))
                Csd.StateID = CInt(IIf(IsDBNull(.Item("StateID")), 0, .Item("StateID")))
                Csd.StreetID = CInt(IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID")))
                Csd.ParishID = CInt(IIf(IsDBNull(.Item("ParishID")), 0, .Item("ParishID")))
                Csd.CountryID = CInt(IIf(IsDBNull(.Item("CountryID")), 0, .Item("CountryID")))
                Csd.CountyID = CInt(IIf(IsDBNull(.Item("CountyID")), 0, .Item("CountyID")))
                Csd.DistrictID = CInt(IIf(IsDBNull(.Item("DistrictID")), 0, .Item("DistrictID")))
                Csd.RoleID = CInt(IIf(IsDBNull(.Item("RoleID")), 0, .Item("RoleID")))
                Csd.OccupationID = CInt(IIf(IsDBNull(.Item("OccupationID")), 0, .Item("OccupationID")))
                ' The land, section, township and acreage columns are all carried as strings,
                ' whatever they hold, with DBNull becoming "".
                Csd.LandDesc = CStr(IIf(IsDBNull(.Item("LandDesc")), "", .Item("LandDesc")))
                Csd.Section = CStr(IIf(IsDBNull(.Item("Section")), "", .Item("Section")))
                Csd.TownshipNo = CStr(IIf(IsDBNull(.Item("TownshipNo")), "", .Item("TownshipNo")))
                Csd.Range = CStr(IIf(IsDBNull(.Item("Range")), "", .Item("Range")))
                Csd.Acres = CStr(IIf(IsDBNull(.Item("Acres")), "", .Item("Acres")))
                Csd.Employed = CStr(IIf(IsDBNull(.Item("Employed")), "", .Item("Employed")))
                Csd.OwnsHome = CStr(IIf(IsDBNull(.Item("OwnsHome")), "", .Item("OwnsHome")))
                Csd.RentsHome = CStr(IIf(IsDBNull(.Item("RentsHome")), "", .Item("RentsHome")))
                Csd.Boards = CStr(IIf(IsDBNull(.Item("Boards")), "", .Item("Boards")))
                Csd.WardNo = CStr(IIf(IsDBNull(.Item("WardNo")), "", .Item("WardNo")))
                Csd.PostalCode = CStr(IIf(IsDBNull(.Item("PostalCode")), "", .Item("PostalCode")))
                Csd.PlaceNameID = CInt(IIf(IsDBNull(.Item("PlaceNameID")), 0, .Item("PlaceNameID")))
                Csd.PhoneNumber = CStr(IIf(IsDBNull(.Item("PhoneNumber")), "", .Item("PhoneNumber")))
                Csd.BirthYear = CStr(IIf(IsDBNull(.Item("BirthYear")), "", .Item("BirthYear")))
                Csd.Sex = CStr(IIf(IsDBNull(.Item("Sex")), "", .Item("Sex")))
                Csd.Age = CStr(IIf(IsDBNull(.Item("Age")), "", .Item("Age")))
                Csd.OnBallotNo = CStr(IIf(IsDBNull(.Item("OnBallotNo")), "", .Item("OnBallotNo")))
                Csd.PollTax = CStr(IIf(IsDBNull(.Item("PollTax")), "", .Item("PollTax")))
                Csd.Qualification = CStr(IIf(IsDBNull(.Item("Qualification")), "", .Item("Qualification")))
                Csd.LineNo = CStr(IIf(IsDBNull(.Item("LineNo")), "", .Item("LineNo")))
                Csd.Desc = CStr(IIf(IsDBNull(.Item("Desc")), "", .Item("Desc")))
                Csd.LotNo = CStr(IIf(IsDBNull(.Item("LotNo")), "", .Item("LotNo")))
                Csd.BlockNo = CStr(IIf(IsDBNull(.Item("BlockNo")), "", .Item("BlockNo")))
                Csd.LotSize = CStr(IIf(IsDBNull(.Item("LotSize")), "", .Item("LotSize")))
                Csd.RangeNo = CStr(IIf(IsDBNull(.Item("RangeNo")), "", .Item("RangeNo")))
                Csd.SectionNo = CStr(IIf(IsDBNull(.Item("SectionNo")), "", .Item("SectionNo")))
                ' The property and tax amounts are copied as text with no numeric conversion, so
                ' "" marks a missing amount and no totals are checked or recomputed here.
                Csd.PropRealCash = CStr(IIf(IsDBNull(.Item("PropRealCash")), "", .Item("PropRealCash")))
                Csd.PropPersCash = CStr(IIf(IsDBNull(.Item("PropPersCash")), "", .Item("PropPersCash")))
                Csd.PropReal = CStr(IIf(IsDBNull(.Item("PropReal")), "", .Item("PropReal")))
                Csd.PropPers = CStr(IIf(IsDBNull(.Item("PropPers")), "", .Item("PropPers")))
                Csd.TaxGen = CStr(IIf(IsDBNull(.Item("TaxGen")), "", .Item("TaxGen")))
                Csd.TaxHigh = CStr(IIf(IsDBNull(.Item("TaxHigh")), "", .Item("TaxHigh")))
                Csd.TaxElec = CStr(IIf(IsDBNull(.Item("TaxElec")), "", .Item("TaxElec")))
                Csd.TaxOther1 = CStr(IIf(IsDBNull(.Item("TaxOther1")), "", .Item("TaxOther1")))
                Csd.TaxOther2 = CStr(IIf(IsDBNull(.Item("TaxOther2")), "", .Item("TaxOther2")))
                Csd.TaxOther3 = CStr(IIf(IsDBNull(.Item("TaxOther3")), "", .Item("TaxOther3")))
                Csd.TaxTotal = CStr(IIf(IsDBNull(.Item("TaxTotal")), "", .Item("TaxTotal")))
                ' TownlandID and ImmedLessorsID follow the same rule as the other keys: null
                ' becomes 0.
                Csd.TownlandID = CInt(IIf(IsDBNull(.Item("TownlandID")), 0, .Item("TownlandID")))
                Csd.MapNo = CStr(IIf(IsDBNull(.Item("MapNo")), "", .Item("MapNo")))
                Csd.MapRef = CStr(IIf(IsDBNull(.Item("MapRef")), "", .Item("MapRef")))
                Csd.ImmedLessorsID = CInt(IIf(IsDBNull(.Item("ImmedLessorsID")), 0, .Item("ImmedLessorsID")))
                Csd.ContA = CStr(IIf(IsDBNull(.Item("ContA")), "", .Item("ContA")))
                Csd.ContR = CStr(IIf(IsDBNull(.Item("ContR")), "", .Item("ContR")))
                Csd.ContP = CStr(IIf(IsDBNull(.Item("ContP")), "", .Item("ContP")))
                Csd.LandJ = CStr(IIf(IsDBNull(.Item("LandJ")), "", .Item("LandJ")))
                Csd.LandS = CStr(IIf(IsDBNull(.Item("LandS")), "", .Item("LandS")))
                Csd.LandD = CStr(IIf(IsDBNull(.Item("LandD")), "", .Item("LandD")))
                ' The J, S and D columns of each group are copied one by one as strings, and no
                ' arithmetic joins them.
                Csd.BuildJ = CStr(IIf(IsDBNull(.Item("BuildJ")), "", .Item("BuildJ")))
                Csd.BuildS = CStr(IIf(IsDBNull(.Item("BuildS")), "", .Item("BuildS")))
                Csd.BuildD = CStr(IIf(IsDBNull(.Item("BuildD")), "", .Item("BuildD")))
                Csd.RailJ = CStr(IIf(IsDBNull(.Item("RailJ")), "", .Item("RailJ")))
                Csd.RailS = CStr(IIf(IsDBNull(.Item("RailS")), "", .Item("RailS")))
                Csd.RailD = CStr(IIf(IsDBNull(.Item("RailD")), "", .Item("RailD")))
                Csd.TotalJ = CStr(IIf(IsDBNull(.Item("TotalJ")), "", .Item("TotalJ")))
                Csd.TotalS = CStr(IIf(IsDBNull(.Item("TotalS")), "", .Item("TotalS")))
                Csd.TotalD = CStr(IIf(IsDBNull(.Item("TotalD")), "", .Item("TotalD")))
                Csd.TitheAcreS = CStr(IIf(IsDBNull(.Item("TitheAcreS")), "", .Item("TitheAcreS")))
                Csd.TitheAcreD = CStr(IIf(IsDBNull(.Item("TitheAcreD")), "", .Item("TitheAcreD")))
                Csd.TitheAnnJ = CStr(IIf(IsDBNull(.Item("TitheAnnJ")), "", .Item("TitheAnnJ")))
                Csd.TitheAnnS = CStr(IIf(IsDBNull(.Item("TitheAnnS")), "", .Item("TitheAnnS")))
                Csd.TitheAnnD = CStr(IIf(IsDBNull(.Item("TitheAnnD")), "", .Item("TitheAnnD")))
                ' Extra1 to Extra5 are free text columns with the same null-to-"" rule.
                Csd.Extra1 = CStr(IIf(IsDBNull(.Item("Extra1")), "", .Item("Extra1")))
                Csd.Extra2 = CStr(IIf(IsDBNull(.Item("Extra2")), "", .Item("Extra2")))
                Csd.Extra3 = CStr(IIf(IsDBNull(.Item("Extra3")), "", .Item("Extra3")))
                Csd.Extra4 = CStr(IIf(IsDBNull(.Item("Extra4")), "", .Item("Extra4")))
                Csd.Extra5 = CStr(IIf(IsDBNull(.Item("Extra5")), "", .Item("Extra5")))
                ' GetDefDate supplies the fallback when UpdateDate is null, and CDate converts
                ' whichever Object IIf returns into a Date.
                Csd.UpdateDate = CDate(IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate")))
                Csd.UpdatedBy = CStr(IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy")))
            End With
            ' Csd is returned only after every column above has been read, so a failure in any one
            ' column means the caller gets no value at all.
            Return Csd
        Catch ex As Exception
            ' Errors from the procedure call, the row lookup or any conversion go back to the
            ' caller. Nothing is logged and no default record is returned in their place.
            Throw ex
        End Try
    End Function

#End Region 'Substitution
End Class
