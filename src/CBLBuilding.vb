''' <summary>
''' Reads and writes link records that tie a person or a business to a document, running stored
''' queries through the shared gclsDAClooz data-access object. Each Get method runs one query by ID,
''' takes the first row, and fills a details structure, turning database nulls into 0, an empty
''' string or GetDefDate. Each Update method clears the shared mcomCommand parameter collection,
''' fills it through the matching ParametersFill, runs the update query and clears the collection
''' again. The fill methods reverse the read mapping, so 0 and empty strings go back as database
''' nulls and a record read and saved unchanged keeps its nulls.
''' </summary>
Public Class CBLBuilding

    ''' <summary>
    ''' One people link row held in memory. The integer ID fields use 0 for "no value" and the text
    ''' fields use an empty string, matching how PFLDetailsGet reads nulls and how PFLParametersFill
    ''' writes them back.
    ''' </summary>
    Public Structure PeopleFileLinkDetails
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim MonthID As Integer
        Dim CityID As Integer
        Dim TownshipID As Integer
        Dim CountyID As Integer
        Dim CountryID As Integer
        Dim StreetID As Integer
        Dim StateID As Integer
        Dim Page As String
        Dim Day As String
        Dim Year As String
        Dim AptSuite As String
        Dim O_R As String
        Dim DatePurchased As String
        Dim PurchasedInstr As String
        Dim PurchasePrice As String
        Dim PurchasedFrom As String
        Dim DateSold As String
        Dim SalePrice As String
        Dim SoldTo As String
        Dim Improvments As String
        Dim Remarks As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
        ''' <summary>
        ''' Neither PFLDetailsGet nor PFLParametersFill touches Name, so it keeps whatever a caller
        ''' puts there and is not saved by this class.
        ''' </summary>
        Dim Name As String
    End Structure

    ''' <summary>
    ''' Same layout and 0 / empty-string rules as PeopleFileLinkDetails, but with BusinessID in
    ''' place of PersonID and without the Surname and GivenName text fields.
    ''' </summary>
    Public Structure BusinessLinkDetails
        Dim ID As Integer
        Dim BusinessID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim MonthID As Integer
        Dim CityID As Integer
        Dim TownshipID As Integer
        Dim CountyID As Integer
        Dim CountryID As Integer
        Dim StreetID As Integer
        Dim StateID As Integer
        Dim Page As String
        Dim Day As String
        Dim Year As String
        Dim AptSuite As String
        Dim O_R As String
        Dim DatePurchased As String
        Dim PurchasedInstr As String
        Dim PurchasePrice As String
        Dim PurchasedFrom As String
        Dim DateSold As String
        Dim SalePrice As String
        Dim SoldTo As String
        Dim Improvments As String
        Dim Remarks As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
        Dim Name As String
    End Structure

    ''' <summary>
    ''' Loads one people link row by its ID through qryPeopleFileLinkGetByID and returns it as a
    ''' filled structure; the DocumentType argument takes no part in the lookup.
    ''' </summary>
    Public Function PFLDetailsGet(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As PeopleFileLinkDetails
        Try

            Dim arrParams As New ArrayList
            Dim objParam As OleDb.OleDbParameter
            Dim objDS As DataSet
            Dim udtDetail As PeopleFileLinkDetails
            Dim objRow As DataRow

            ' The command's parameter collection is shared by every query in this class, so it is
            ' emptied before this query runs.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' The ID parameter is not added to the command here; it goes into arrParams, which is
            ' handed to SPExecute with the query.
            objParam = New OleDb.OleDbParameter(FieldNameToParamName("ID"), ID)
            arrParams.Add(objParam)

            objDS = gclsDAClooz.SPExecute("qryPeopleFileLinkGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arrParams)

            udtDetail = New PeopleFileLinkDetails

            With udtDetail
                ' Only the first row is used. If no row matches the ID, the indexing throws, and
                ' the caller gets the exception instead of a partly filled structure.
                objRow = objDS.Tables(0).Rows(0)

                ' IIf evaluates both of its branches and returns Object, so each value is
                ' converted to the field's type on assignment; a null column becomes 0, the same
                ' "none" value that PFLParametersFill turns back into a null.
                .ID = IIf(IsDBNull(objRow.Item("ID")), 0, objRow.Item("ID"))
                .PersonID = IIf(IsDBNull(objRow.Item("PersonID")), 0, objRow.Item("PersonID"))
                .DocumentID = IIf(IsDBNull(objRow.Item("DocumentID")), 0, objRow.Item("DocumentID"))
                .DocumentTypeID = IIf(IsDBNull(objRow.Item("DocumentTypeID")), 0, objRow.Item("DocumentTypeID"))
                .SurnameID = IIf(IsDBNull(objRow.Item("SurnameID")), 0, objRow.Item("SurnameID"))
                .GivenID = IIf(IsDBNull(objRow.Item("GivenID")), 0, objRow.Item("GivenID"))
                .MonthID = IIf(IsDBNull(objRow.Item("MonthID")), 0, objRow.Item("MonthID"))
                .CityID = IIf(IsDBNull(objRow.Item("CityID")), 0, objRow.Item("CityID"))
                .TownshipID = IIf(IsDBNull(objRow.Item("TownshipID")), 0, objRow.Item("TownshipID"))
                .CountyID = IIf(IsDBNull(objRow.Item("CountyID")), 0, objRow.Item("CountyID"))
                .CountryID = IIf(IsDBNull(objRow.Item("CountryID")), 0, objRow.Item("CountryID"))
                .StreetID = IIf(IsDBNull(objRow.Item("StreetID")), 0, objRow.Item("StreetID"))
                .StateID = IIf(IsDBNull(objRow.Item("StateID")), 0, objRow.Item("StateID"))

                ' Null text columns become "", which PFLParametersFill treats as empty and saves
                ' as a null again.
                .Page = IIf(IsDBNull(objRow.Item("Page")), "", objRow.Item("Page"))
                .Day = IIf(IsDBNull(objRow.Item("Day")), "", objRow.Item("Day"))
                .Year = IIf(IsDBNull(objRow.Item("Year")), "", objRow.Item("Year"))
                .AptSuite = IIf(IsDBNull(objRow.Item("AptSuite")), "", objRow.Item("AptSuite"))
                .O_R = IIf(IsDBNull(objRow.Item("O_R")), "", objRow.Item("O_R"))
                .DatePurchased = IIf(IsDBNull(objRow.Item("DatePurchased")), "", objRow.Item("DatePurchased"))
                .PurchasedInstr = IIf(IsDBNull(objRow.Item("PurchasedInstr")), "", objRow.Item("PurchasedInstr"))
                .PurchasePrice = IIf(IsDBNull(objRow.Item("PurchasePrice")), "", objRow.Item("PurchasePrice"))
                .PurchasedFrom = IIf(IsDBNull(objRow.Item("PurchasedFrom")), "", objRow.Item("PurchasedFrom"))
                .DateSold = IIf(IsDBNull(objRow.Item("DateSold")), "", objRow.Item("DateSold"))
                .SalePrice = IIf(IsDBNull(objRow.Item("SalePrice")), "", objRow.Item("SalePrice"))
                .SoldTo = IIf(IsDBNull(objRow.Item("SoldTo")), "", objRow.Item("SoldTo"))
                .Improvments = IIf(IsDBNull(objRow.Item("Improvments")), "", objRow.Item("Improvments"))
                .Remarks = IIf(IsDBNull(objRow.Item("Remarks")), "", objRow.Item("Remarks"))
                ' A missing update date is replaced by GetDefDate, so UpdateDate always holds a
                ' Date and is never null.
                .UpdateDate = IIf(IsDBNull(objRow.Item("UpdateDate")), GetDefDate, objRow.Item("UpdateDate"))
                .UpdatedBy = IIf(IsDBNull(objRow.Item("UpdatedBy")), "", objRow.Item("UpdatedBy"))

            End With

            Return udtDetail

        Catch ex As Exception
            ' Any failure from the query, the row lookup or a conversion is passed on to the
            ' caller.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Works like PFLDetailsGet but runs qryBusinessFileLinkDetalGetByID, reads BusinessID instead
    ''' of PersonID, and also fills Name from the AKA column.
    ''' </summary>
    Public Function BLDetailsGet(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As BusinessLinkDetails
        Try

            Dim arrParams As New ArrayList
            Dim objParam As OleDb.OleDbParameter
            Dim objDS As DataSet
            Dim udtDetail As BusinessLinkDetails
            Dim objRow As DataRow

            gclsDAClooz.mcomCommand.Parameters.Clear()

            objParam = New OleDb.OleDbParameter(FieldNameToParamName("ID"), ID)
            arrParams.Add(objParam)

            objDS = gclsDAClooz.SPExecute("qryBusinessFileLinkDetalGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arrParams)

            udtDetail = New BusinessLinkDetails

            With udtDetail
                ' As in PFLDetailsGet, an ID with no matching row throws here instead of returning
                ' an empty structure.
                objRow = objDS.Tables(0).Rows(0)


                .ID = IIf(IsDBNull(objRow.Item("ID")), 0, objRow.Item("ID"))
                .BusinessID = IIf(IsDBNull(objRow.Item("BusinessID")), 0, objRow.Item("BusinessID"))
                .DocumentID = IIf(IsDBNull(objRow.Item("DocumentID")), 0, objRow.Item("DocumentID"))
                .DocumentTypeID = IIf(IsDBNull(objRow.Item("DocumentTypeID")), 0, objRow.Item("DocumentTypeID"))
                .SurnameID = IIf(IsDBNull(objRow.Item("SurnameID")), 0, objRow.Item("SurnameID"))
                .GivenID = IIf(IsDBNull(objRow.Item("GivenID")), 0, objRow.Item("GivenID"))
                .MonthID = IIf(IsDBNull(objRow.Item("MonthID")), 0, objRow.Item("MonthID"))
                .CityID = IIf(IsDBNull(objRow.Item("CityID")), 0, objRow.Item("CityID"))
                .TownshipID = IIf(IsDBNull(objRow.Item("TownshipID")), 0, objRow.Item("TownshipID"))
                .CountyID = IIf(IsDBNull(objRow.Item("CountyID")), 0, objRow.Item("CountyID"))
                .CountryID = IIf(IsDBNull(objRow.Item("CountryID")), 0, objRow.Item("CountryID"))
                .StreetID = IIf(IsDBNull(objRow.Item("StreetID")), 0, objRow.Item("StreetID"))
                .StateID = IIf(IsDBNull(objRow.Item("StateID")), 0, objRow.Item("StateID"))

                .Page = IIf(IsDBNull(objRow.Item("Page")), "", objRow.Item("Page"))
                .Day = IIf(IsDBNull(objRow.Item("Day")), "", objRow.Item("Day"))
                .Year = IIf(IsDBNull(objRow.Item("Year")), "", objRow.Item("Year"))
                .AptSuite = IIf(IsDBNull(objRow.Item("AptSuite")), "", objRow.Item("AptSuite"))
                .O_R = IIf(IsDBNull(objRow.Item("O_R")), "", objRow.Item("O_R"))
                .DatePurchased = IIf(IsDBNull(objRow.Item("DatePurchased")), "", objRow.Item("DatePurchased"))
                .PurchasedInstr = IIf(IsDBNull(objRow.Item("PurchasedInstr")), "", objRow.Item("PurchasedInstr"))
                .PurchasePrice = IIf(IsDBNull(objRow.Item("PurchasePrice")), "", objRow.Item("PurchasePrice"))
                .PurchasedFrom = IIf(IsDBNull(objRow.Item("PurchasedFrom")), "", objRow.Item("PurchasedFrom"))
                .DateSold = IIf(IsDBNull(objRow.Item("DateSold")), "", objRow.Item("DateSold"))
                .SalePrice = IIf(IsDBNull(objRow.Item("SalePrice")), "", objRow.Item("SalePrice"))
                .SoldTo = IIf(IsDBNull(objRow.Item("SoldTo")), "", objRow.Item("SoldTo"))
                .Improvments = IIf(IsDBNull(objRow.Item("Improvments")), "", objRow.Item("Improvments"))
                .Remarks = IIf(IsDBNull(objRow.Item("Remarks")), "", objRow.Item("Remarks"))
                .UpdateDate = IIf(IsDBNull(objRow.Item("UpdateDate")), GetDefDate, objRow.Item("UpdateDate"))
                .UpdatedBy = IIf(IsDBNull(objRow.Item("UpdatedBy")), "", objRow.Item("UpdatedBy"))
                ' The AKA column is the only source of Name; a null gives "".
                .Name = IIf(IsDBNull(objRow.Item("AKA")), "", objRow.Item("AKA"))

            End With

            Return udtDetail

        Catch ex As Exception
            Throw ex
        End Try


    End Function


    ''' <summary>
    ''' Saves a people link row. The order is clear, fill, execute, clear, because the update reads
    ''' its parameters from the shared command rather than from a passed list.
    ''' </summary>
    Public Function PFLDetailUpdate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal Detail As PeopleFileLinkDetails) As Integer
        gclsDAClooz.mcomCommand.Parameters.Clear()
        ' atUpdate makes PFLParametersFill put the ID parameter last, after all the data fields.
        PFLParametersFill(frmMain.enmActionTypes.atUpdate, Detail)
        ' Nothing is passed as the parameter list because PFLParametersFill has already placed
        ' every value on mcomCommand.
        PFLDetailUpdate = gclsDAClooz.SPExecute("qryPeopleFileLinkUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
        'changed to update other lnk tables.
        If Not Detail.PersonID = -1 Then
            ' Once the link row is saved, UpdateAltSurnames is called with the person's ID.
            UpdateAltSurnames(Detail.PersonID)
        End If

        ' Clearing afterwards means the next query in this class does not inherit these
        ' parameters.
        gclsDAClooz.mcomCommand.Parameters.Clear()
    End Function

    ''' <summary>
    ''' Saves a business link row with the same clear, fill, execute, clear order as
    ''' PFLDetailUpdate, but with no follow-up step after the update.
    ''' </summary>
    Public Function BLDetailUpdate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal Detail As BusinessLinkDetails) As Integer
        gclsDAClooz.mcomCommand.Parameters.Clear()
        BLParametersFill(frmMain.enmActionTypes.atUpdate, Detail)
        BLDetailUpdate = gclsDAClooz.SPExecute("qryBusinessFileLinkUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing)
        gclsDAClooz.mcomCommand.Parameters.Clear()

    End Function


    ''' <summary>
    ''' Puts every people link value on the shared command in the order the add or update query
    ''' expects. OleDb binds these parameters by position, not by name, so moving a line changes
    ''' which column gets which value.
    ''' </summary>
    Public Sub PFLParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal udtPFLDetails As PeopleFileLinkDetails)
        With gclsDAClooz.mcomCommand.Parameters
            ' On an add the ID comes first. Together with the atUpdate line at the end, exactly
            ' one ID parameter is added for an add or an update; any other action type adds none.
            If Actiontype = frmMain.enmActionTypes.atAdd Then .Add(FieldNameToParamName("ID"), udtPFLDetails.ID)
            ' An ID field holding 0 is sent as a database null. For example, CityID = 0 sends a
            ' null, while CityID = 12 sends 12.
            .Add("@PersonID", IIf(udtPFLDetails.PersonID = 0, DBNull.Value, udtPFLDetails.PersonID))
            .Add("@DocumentID", IIf(udtPFLDetails.DocumentID = 0, DBNull.Value, udtPFLDetails.DocumentID))
            .Add("@DocumentTypeID", IIf(udtPFLDetails.DocumentTypeID = 0, DBNull.Value, udtPFLDetails.DocumentTypeID))
            .Add("@SurnameID", IIf(udtPFLDetails.SurnameID = 0, DBNull.Value, udtPFLDetails.SurnameID))
            .Add("@GivenID", IIf(udtPFLDetails.GivenID = 0, DBNull.Value, udtPFLDetails.GivenID))
            .Add("@MonthID", IIf(udtPFLDetails.MonthID = 0, DBNull.Value, udtPFLDetails.MonthID))
            .Add("@CityID", IIf(udtPFLDetails.CityID = 0, DBNull.Value, udtPFLDetails.CityID))
            .Add("@TownshipID", IIf(udtPFLDetails.TownshipID = 0, DBNull.Value, udtPFLDetails.TownshipID))
            .Add("@CountyID", IIf(udtPFLDetails.CountyID = 0, DBNull.Value, udtPFLDetails.CountyID))
            .Add("@CountryID", IIf(udtPFLDetails.CountryID = 0, DBNull.Value, udtPFLDetails.CountryID))
            .Add("@StreetID", IIf(udtPFLDetails.StreetID = 0, DBNull.Value, udtPFLDetails.StreetID))
            .Add("@StateID", IIf(udtPFLDetails.StateID = 0, DBNull.Value, udtPFLDetails.StateID))
            ' VB treats Nothing and "" as equal in a string comparison, so both an unset field and
            ' an empty one are sent as a null. A single space is not empty and is sent as it is.
            .Add("@Page", IIf(udtPFLDetails.Page = Nothing, DBNull.Value, udtPFLDetails.Page))
            .Add("@Day", IIf(udtPFLDetails.Day = Nothing, DBNull.Value, udtPFLDetails.Day))
            .Add("@Year", IIf(udtPFLDetails.Year = Nothing, DBNull.Value, udtPFLDetails.Year))
            .Add("@AptSuite", IIf(udtPFLDetails.AptSuite = Nothing, DBNull.Value, udtPFLDetails.AptSuite))
            .Add("@O_R", IIf(udtPFLDetails.O_R = Nothing, DBNull.Value, udtPFLDetails.O_R))
            .Add("@DatePurchased", IIf(udtPFLDetails.DatePurchased = Nothing, DBNull.Value, udtPFLDetails.DatePurchased))
            .Add("@PurchasedInstr", IIf(udtPFLDetails.PurchasedInstr = Nothing, DBNull.Value, udtPFLDetails.PurchasedInstr))
            .Add("@PurchasePrice", IIf(udtPFLDetails.PurchasePrice = Nothing, DBNull.Value, udtPFLDetails.PurchasePrice))
            .Add("@PurchasedFrom", IIf(udtPFLDetails.PurchasedFrom = Nothing, DBNull.Value, udtPFLDetails.PurchasedFrom))
            .Add("@DateSold", IIf(udtPFLDetails.DateSold = Nothing, DBNull.Value, udtPFLDetails.DateSold))
            .Add("@SalePrice", IIf(udtPFLDetails.SalePrice = Nothing, DBNull.Value, udtPFLDetails.SalePrice))
            .Add("@SoldTo", IIf(udtPFLDetails.SoldTo = Nothing, DBNull.Value, udtPFLDetails.SoldTo))
            .Add("@Improvments", IIf(udtPFLDetails.Improvments = Nothing, DBNull.Value, udtPFLDetails.Improvments))
            .Add("@Remarks", IIf(udtPFLDetails.Remarks = Nothing, DBNull.Value, udtPFLDetails.Remarks))
            ' UpdateDate is always sent, as text made by ToString in the current culture's format.
            ' A date that came from GetDefDate on load is therefore saved as that default date,
            ' not as a null.
            .Add("@UpdateDate", udtPFLDetails.UpdateDate.ToString)
            ' UpdatedBy goes through without the empty-to-null check used for the other text
            ' fields.
            .Add("@UpdatedBy", udtPFLDetails.UpdatedBy)

            ' On an update the ID comes last, after all the data values, to fill the query's final
            ' placeholder.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then .Add(FieldNameToParamName("ID"), udtPFLDetails.ID)
        End With

    End Sub

    Public Sub BLParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal udtBLDetails As BusinessLinkDetails)
        With gclsDAClooz.mcomCommand.Parameters
            ' On an add the ID comes first; on an update it comes last. An action that is neither
            ' adds no ID parameter.
            If Actiontype = frmMain.enmActionTypes.atAdd Then .Add(FieldNameToParamName("ID"), udtBLDetails.ID)
            .Add("@BusinessID", IIf(udtBLDetails.BusinessID = 0, DBNull.Value, udtBLDetails.BusinessID))
            .Add("@DocumentID", IIf(udtBLDetails.DocumentID = 0, DBNull.Value, udtBLDetails.DocumentID))
            .Add("@DocumentTypeID", IIf(udtBLDetails.DocumentTypeID = 0, DBNull.Value, udtBLDetails.DocumentTypeID))
            .Add("@SurnameID", IIf(udtBLDetails.SurnameID = 0, DBNull.Value, udtBLDetails.SurnameID))
            .Add("@GivenID", IIf(udtBLDetails.GivenID = 0, DBNull.Value, udtBLDetails.GivenID))
            .Add("@MonthID", IIf(udtBLDetails.MonthID = 0, DBNull.Value, udtBLDetails.MonthID))
            .Add("@CityID", IIf(udtBLDetails.CityID = 0, DBNull.Value, udtBLDetails.CityID))
            .Add("@TownshipID", IIf(udtBLDetails.TownshipID = 0, DBNull.Value, udtBLDetails.TownshipID))
            .Add("@CountyID", IIf(udtBLDetails.CountyID = 0, DBNull.Value, udtBLDetails.CountyID))
            .Add("@CountryID", IIf(udtBLDetails.CountryID = 0, DBNull.Value, udtBLDetails.CountryID))
            .Add("@StreetID", IIf(udtBLDetails.StreetID = 0, DBNull.Value, udtBLDetails.StreetID))
            .Add("@StateID", IIf(udtBLDetails.StateID = 0, DBNull.Value, udtBLDetails.StateID))
            .Add("@Page", IIf(udtBLDetails.Page = Nothing, DBNull.Value, udtBLDetails.Page))
            .Add("@Day", IIf(udtBLDetails.Day = Nothing, DBNull.Value, udtBLDetails.Day))
            .Add("@Year", IIf(udtBLDetails.Year = Nothing, DBNull.Value, udtBLDetails.Year))
            .Add("@AptSuite", IIf(udtBLDetails.AptSuite = Nothing, DBNull.Value, udtBLDetails.AptSuite))
            .Add("@O_R", IIf(udtBLDetails.O_R = Nothing, DBNull.Value, udtBLDetails.O_R))
            .Add("@DatePurchased", IIf(udtBLDetails.DatePurchased = Nothing, DBNull.Value, udtBLDetails.DatePurchased))
            .Add("@PurchasedInstr", IIf(udtBLDetails.PurchasedInstr = Nothing, DBNull.Value, udtBLDetails.PurchasedInstr))
            .Add("@PurchasePrice", IIf(udtBLDetails.PurchasePrice = Nothing, DBNull.Value, udtBLDetails.PurchasePrice))
            .Add("@PurchasedFrom", IIf(udtBLDetails.PurchasedFrom = Nothing, DBNull.Value, udtBLDetails.PurchasedFrom))
            .Add("@DateSold", IIf(udtBLDetails.DateSold = Nothing, DBNull.Value, udtBLDetails.DateSold))
            .Add("@SalePrice", IIf(udtBLDetails.SalePrice = Nothing, DBNull.Value, udtBLDetails.SalePrice))
            .Add("@SoldTo", IIf(udtBLDetails.SoldTo = Nothing, DBNull.Value, udtBLDetails.SoldTo))
            .Add("@Improvments", IIf(udtBLDetails.Improvments = Nothing, DBNull.Value, udtBLDetails.Improvments))
            .Add("@Remarks", IIf(udtBLDetails.Remarks = Nothing, DBNull.Value, udtBLDetails.Remarks))
            ' As in PFLParametersFill, the date is always sent as culture-formatted text and is
            ' never turned into a null.
            .Add("@UpdateDate", udtBLDetails.UpdateDate.ToString)
            .Add("@UpdatedBy", udtBLDetails.UpdatedBy)
            ' Name is sent as @AKA, and an empty Name is saved as a null, matching how
            ' BLDetailsGet reads a null AKA back as "".
            .Add("@AKA", IIf(udtBLDetails.Name = Nothing, DBNull.Value, udtBLDetails.Name))

            ' The ID goes last on an update so it lines up with the update query's final
            ' placeholder under OleDb's positional binding.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then .Add(FieldNameToParamName("ID"), udtBLDetails.ID)
        End With

    End Sub

End Class
