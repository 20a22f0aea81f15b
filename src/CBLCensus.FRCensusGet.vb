' Reads a single French census record by ID through a stored procedure and copies its row into an
' FRCensusDetails object, putting a default wherever a column is null. The class also has a
' FORCensusGet overload that hands its arguments to the four-argument version, adding the shared
' data access object. Callers of both need a data access object; only the overload supplies one
' itself.
Imports System.Data.OleDb

Partial Public Class CBLCensus
#Region "Constants"
#Region "French"
#Region "Records"
    Public Function FRCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, _
                                ByVal ID As Integer, _
                                ByVal daClooz As COLEDBDataAccess) As FRCensusDetails
        Try


            ' Empties the command's parameter collection first, so parameters added by an earlier
            ' call on this data access object are not sent with this one.
            daClooz.mcomCommand.Parameters.Clear()

            Dim al As New ArrayList

            ' The parameter name comes from MCommon.FieldNameToParamName, so it matches the naming
            ' that helper uses, with the record ID as its value.
            Dim paramID As New OleDbParameter(MCommon.FieldNameToParamName("ID"), ID)

            al.Add(paramID)

            Dim ds As New DataSet

            ' Runs the procedure as a query that returns rows. The DataSet built just above is
            ' replaced by the one returned here.
            ds = daClooz.SPExecute(PFL_FR_CENSUS_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, al)

            'put in the results into an object
            Dim CensusFR As New FRCensusDetails
            ' Only the first row of the first table is read. With no matching record, the index
            ' fails and the exception goes to the Catch.
            With ds.Tables(0).Rows(0)
                ' IIf evaluates both of its branches and returns Object, which is then converted
                ' to the property's type. Null ID and foreign-key columns become 0, and null text
                ' columns become "".
                CensusFR.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                CensusFR.PersonID = IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
                CensusFR.DocumentID = IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                CensusFR.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                CensusFR.Page = IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
                CensusFR.Line = IIf(IsDBNull(.Item("Line")), "", .Item("Line"))
                CensusFR.Day = IIf(IsDBNull(.Item("Day")), "", .Item("Day"))
                ' Month is numeric, so a null month gives 0, not "".
                CensusFR.Month = IIf(IsDBNull(.Item("Month")), 0, .Item("Month"))
                CensusFR.Year = IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
                CensusFR.StreetID = IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID"))
                CensusFR.DwellingNo = IIf(IsDBNull(.Item("DwellingNo")), "", .Item("DwellingNo"))
                CensusFR.FamilyNo = IIf(IsDBNull(.Item("FamilyNo")), "", .Item("FamilyNo"))
                CensusFR.SurnameID = IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
                CensusFR.GivenID = IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
                CensusFR.Age = IIf(IsDBNull(.Item("Age")), "", .Item("Age"))
                CensusFR.MartialStatus = IIf(IsDBNull(.Item("MartialStatus")), "", .Item("MartialStatus"))
                CensusFR.OccupationID = IIf(IsDBNull(.Item("OccupationID")), 0, .Item("OccupationID"))
                CensusFR.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
                CensusFR.Remarks = IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
                CensusFR.Nationality = IIf(IsDBNull(.Item("Nationality")), 0, .Item("Nationality"))
                CensusFR.ReligionID = IIf(IsDBNull(.Item("ReligionID")), 0, .Item("ReligionID"))
                CensusFR.Disability = IIf(IsDBNull(.Item("Disability")), "", .Item("Disability"))
                CensusFR.BirthPlace = IIf(IsDBNull(.Item("BirthPlace")), "", .Item("BirthPlace"))
                CensusFR.Relationship = IIf(IsDBNull(.Item("Relationship")), "", .Item("Relationship"))
                CensusFR.RelationID = IIf(IsDBNull(.Item("RelationID")), 0, .Item("RelationID"))
                CensusFR.EmplType = IIf(IsDBNull(.Item("EmplType")), "", .Item("EmplType"))
                ' A null update date becomes MCommon.GetDefDate instead of 0 or "".
                CensusFR.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), MCommon.GetDefDate, .Item("UpdateDate"))
                CensusFR.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))

                CensusFR.Sex = IIf(IsDBNull(.Item("Sex")), "", .Item("Sex"))

            End With

            Return CensusFR
        Catch ex As Exception
            ' Any failure, including an empty result, is thrown again to the caller. No partial
            ' object is returned.
            Throw ex
        End Try
    End Function

#End Region 'FR Census

#End Region 'Records

#Region "French Old Regime"
    Public Function FORCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, _
                              ByVal ID As Integer, _
                              ByVal CountryType As Integer) As FORCensusDetails
        ' Calls the four-argument overload with the shared MCommon.gclsDAClooz connection object.
        Return Me.FORCensusGet(CensusType, ID, CountryType, MCommon.gclsDAClooz)
    End Function


#End Region 'FOR Census


#End Region 'Constants 
End Class
