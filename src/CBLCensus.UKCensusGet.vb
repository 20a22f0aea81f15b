' Reads one UK census record by its ID through a stored procedure and copies the first returned
' row into a UKCensusDetails object, putting a fixed default in place of each null column.
' FRCensusGet is a shortcut that hands the shared gclsDAClooz data access object to its
' three-argument overload. The caller's data access object is used for the query, so the command's
' parameter collection is cleared before the procedure runs.
Imports System.Data.OleDb
Imports Devart.Data.SQLite



Partial Public Class CBLCensus
#Region "constants"

    'stored proc for people file link function

#End Region

#Region "methods"

    ''' <summary>
    ''' The record is looked up by ID alone, and CensusType plays no part in the query or the
    ''' mapping. The result always reflects row 0 of table 0 of the returned dataset.
    ''' </summary>
    Public Function UKCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer, ByVal daClooz As COLEDBDataAccess) As UKCensusDetails
        Try

            'holds our sql
            Dim strSQL As String

            'clear any parameters
            daClooz.mcomCommand.Parameters.Clear()

            ' The list holds a single OleDb parameter for the ID and is passed to SPExecute rather
            ' than added to mcomCommand directly.
            Dim Parameters As New ArrayList
            Dim Param As OleDb.OleDbParameter

            ' The parameter name comes from MCommon.FieldNameToParamName, so it must match the
            ' name the stored procedure expects for the ID field.
            Param = New OleDb.OleDbParameter(MCommon.FieldNameToParamName("ID"), ID)
            Parameters.Add(Param)

            'hold our returned dataset
            Dim dsCensus As New DataSet

            'retrieve records
            dsCensus = daClooz.SPExecute(PFL_UK_CENSUS_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Parameters)


            ' new item
            Dim census As New UKCensusDetails
            ' create the object
            With dsCensus.Tables(0).Rows(0)
                ' Each field uses the same pattern: a null column becomes 0 for numeric IDs, ""
                ' for text, False for flags, or MCommon.GetDefDate() for the date. IIf evaluates
                ' both branches, so .Item runs even when the value is null. A column name missing
                ' from the result set therefore throws rather than falling back to the default. If
                ' the result has no rows, Rows(0) throws before any field is set.
                census.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                census.PersonID = IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
                census.DocumentID = IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                census.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                ' Columns such as Page, Age, Rooms and the household counts are held as text, so a
                ' null becomes "" rather than 0.
                census.Page = IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
                census.Order = IIf(IsDBNull(.Item(PFL_UK_CENSUS_ORDER)), "", .Item(PFL_UK_CENSUS_ORDER))
                census.LocationID = IIf(IsDBNull(.Item(PFL_UK_CENSUS_LOCATIONID)), 0, .Item(PFL_UK_CENSUS_LOCATIONID))
                census.HouseInh = IIf(IsDBNull(.Item(PFL_UK_CENSUS_HOUSEINH)), "", .Item(PFL_UK_CENSUS_HOUSEINH))
                census.HouseUnInh = IIf(IsDBNull(.Item(PFL_UK_CENSUS_HOUSEUNINH)), "", .Item(PFL_UK_CENSUS_HOUSEUNINH))
                census.SurnameID = IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
                census.GivenID = IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
                census.Age = IIf(IsDBNull(.Item("Age")), "", .Item("Age"))
                census.AgeF = IIf(IsDBNull(.Item(PFL_UK_CENSUS_AGEF)), "", .Item(PFL_UK_CENSUS_AGEF))
                census.AgeM = IIf(IsDBNull(.Item(PFL_UK_CENSUS_AGEM)), "", .Item(PFL_UK_CENSUS_AGEM))
                census.Sex = IIf(IsDBNull(.Item("Sex")), "", .Item("Sex"))
                census.OccupationID = IIf(IsDBNull(.Item("OccupationID")), 0, .Item("OccupationID"))
                ' Flag columns such as this one, Blind, Employer, Employee, AtHome and NeitherChk
                ' default to False when null. A non-null value is converted on assignment to the
                ' property's type.
                census.BornInSameCountry = IIf(IsDBNull(.Item(PFL_UK_CENSUS_BORNINSAMECOUNTRY)), False, .Item(PFL_UK_CENSUS_BORNINSAMECOUNTRY))
                census.BornPlace = IIf(IsDBNull(.Item(PFL_UK_CENSUS_BORNPLACE)), "", .Item(PFL_UK_CENSUS_BORNPLACE))
                census.Remarks = IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
                census.SheduleNo = IIf(IsDBNull(.Item(PFL_UK_CENSUS_SHEDULENO)), "", .Item(PFL_UK_CENSUS_SHEDULENO))
                census.Relation = IIf(IsDBNull(.Item("Relation")), "", .Item("Relation"))
                census.RelationID = IIf(IsDBNull(.Item("RelationID")), 0, .Item("RelationID"))
                census.Condition = IIf(IsDBNull(.Item(PFL_UK_CENSUS_CONDITION)), "", .Item(PFL_UK_CENSUS_CONDITION))
                census.Blind = IIf(IsDBNull(.Item("Blind")), False, .Item("Blind"))
                census.Status = IIf(IsDBNull(.Item("Status")), "", .Item("Status"))
                census.LineNo = IIf(IsDBNull(.Item("LineNo")), 0, .Item("LineNo"))
                census.BeingBuilt = IIf(IsDBNull(.Item(PFL_UK_CENSUS_BEINGBUILT)), "", .Item(PFL_UK_CENSUS_BEINGBUILT))
                census.Employer = IIf(IsDBNull(.Item(PFL_UK_CENSUS_EMPLOYER)), False, .Item(PFL_UK_CENSUS_EMPLOYER))
                census.Employee = IIf(IsDBNull(.Item("Employee")), False, .Item("Employee"))
                census.AtHome = IIf(IsDBNull(.Item(PFL_UK_CENSUS_ATHOME)), False, .Item(PFL_UK_CENSUS_ATHOME))
                census.NeitherChk = IIf(IsDBNull(.Item(PFL_UK_CENSUS_NEITHERCHK)), False, .Item(PFL_UK_CENSUS_NEITHERCHK))
                census.Rooms = IIf(IsDBNull(.Item("Rooms")), "", .Item("Rooms"))
                census.UnOcc = IIf(IsDBNull(.Item(PFL_UK_CENSUS_UNOCC)), "", .Item(PFL_UK_CENSUS_UNOCC))
                census.UnNotOcc = IIf(IsDBNull(.Item(PFL_UK_CENSUS_UNNOTOCC)), "", .Item(PFL_UK_CENSUS_UNNOTOCC))
                census.EmployerTxt = IIf(IsDBNull(.Item(PFL_UK_CENSUS_EMPLOYERTXT)), "", .Item(PFL_UK_CENSUS_EMPLOYERTXT))
                census.AtHomeTxt = IIf(IsDBNull(.Item(PFL_UK_CENSUS_ATHOMETXT)), "", .Item(PFL_UK_CENSUS_ATHOMETXT))
                census.YearsMarried = IIf(IsDBNull(.Item("YearsMarried")), "", .Item("YearsMarried"))
                census.TotalChildBorn = IIf(IsDBNull(.Item(PFL_UK_CENSUS_TOTALCHILDBORN)), "", .Item(PFL_UK_CENSUS_TOTALCHILDBORN))
                census.TotalStillAlive = IIf(IsDBNull(.Item(PFL_UK_CENSUS_TOTALSTILLALIVE)), "", .Item(PFL_UK_CENSUS_TOTALSTILLALIVE))
                census.TotalDied = IIf(IsDBNull(.Item(PFL_UK_CENSUS_TOTALDIED)), "", .Item(PFL_UK_CENSUS_TOTALDIED))
                census.Industry = IIf(IsDBNull(.Item("Industry")), "", .Item("Industry"))
                census.Nationality = IIf(IsDBNull(.Item("Nationality")), "", .Item("Nationality"))
                census.NumMales = IIf(IsDBNull(.Item(PFL_UK_CENSUS_NUMMALES)), "", .Item(PFL_UK_CENSUS_NUMMALES))
                census.NumFemales = IIf(IsDBNull(.Item(PFL_UK_CENSUS_NUMFEMALES)), "", .Item(PFL_UK_CENSUS_NUMFEMALES))
                census.TotalPersons = IIf(IsDBNull(.Item(PFL_UK_CENSUS_TOTALPERSONS)), "", .Item(PFL_UK_CENSUS_TOTALPERSONS))
                census.PostalAddress = IIf(IsDBNull(.Item(PFL_UK_CENSUS_POSTALADDRESS)), "", .Item(PFL_UK_CENSUS_POSTALADDRESS))
                census.Signature = IIf(IsDBNull(.Item(PFL_UK_CENSUS_SIGNATURE)), "", .Item(PFL_UK_CENSUS_SIGNATURE))
                census.Language = IIf(IsDBNull(.Item("Language")), "", .Item("Language"))
                census.Folio = IIf(IsDBNull(.Item(PFL_UK_CENSUS_FOLIO)), "", .Item(PFL_UK_CENSUS_FOLIO))
                ' A null update date becomes the value of MCommon.GetDefDate() instead of DBNull,
                ' so callers always receive a date.
                census.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), MCommon.GetDefDate(), .Item("UpdateDate"))
                census.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
            End With

            Return census

        Catch ex As Exception

            ' Any failure is passed on to the caller, including a missing row, a missing column or
            ' a failed conversion. No partly filled object is returned.
            Throw ex
        End Try


    End Function

    ''' <summary>
    ''' Uses the shared gclsDAClooz object, so callers that don't manage their own connection can
    ''' look up a French census record by ID.
    ''' </summary>
    Public Function FRCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As FRCensusDetails
        Return FRCensusGet(CensusType, ID, gclsDAClooz)

    End Function

#End Region


End Class
