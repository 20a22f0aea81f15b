' Writes a Document to the database through the shared data-access object MCommon.gclsDAClooz.
' DocumentManage sends an add or update to the insert or update stored procedure, and a delete to
' MDelete.DelectBaseRecords. Before an add or update, ParametersFill loads one parameter per
' Document field into the shared command's Parameters collection. That collection belongs to the
' shared command, so it is cleared before and after each add or update and no earlier call's
' parameters carry into the next.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports DBUtilities

Partial Public Class CBLDoc

    '<summary>Add/Delete/Update to Document table</summary>
    '<param name="Actiontype">Either add, delete or update</param>
    '<param name="Document">Document to be manipulated</param>
    Public Function DocumentManage(ByVal Actiontype As frmMain.enmActionTypes, ByVal Document As Document) As Integer
        ' Holds the result handed back to the caller; it stays 0 when the connection is closed or
        ' when the action type matches no Case.
        Dim nNewID As Integer

        ' Nothing is executed unless the shared connection is already open; this method does not
        ' open it.
        If MCommon.gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
            Try
                Select Case Actiontype
                    Case frmMain.enmActionTypes.atAdd
                        ' must remember to initialize the parameters before use
                        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()

                        ' ParametersFill only appends, so after the clear above the list holds
                        ' exactly this document's values, in the order the insert procedure
                        ' receives them.
                        ParametersFill(frmMain.enmActionTypes.atAdd, Document)

                        ' Whatever SPExecute returns for this non-query call is converted with
                        ' CInt and becomes the method's result.
                        nNewID = CInt(MCommon.gclsDAClooz.SPExecute(DOCUMENT_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing))

                        ' can you really just clear all the parameters or do the individual ones need to be removed?
                        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()

                    Case frmMain.enmActionTypes.atUpdate
                        ' Same clear, fill, execute, clear sequence as the add case; only the
                        ' procedure name and DocumentID's position in the list differ.
                        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()

                        ParametersFill(frmMain.enmActionTypes.atUpdate, Document)

                        nNewID = CInt(MCommon.gclsDAClooz.SPExecute(DOCUMENT_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, Nothing))

                        MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()

                    Case frmMain.enmActionTypes.atDelete
                        ' Delete does not use the parameter collection at all; the document's ID
                        ' and DocumentTypeID go to the shared delete routine, whose return value
                        ' becomes the result.
                        nNewID = MDelete.DelectBaseRecords(MDelete.BaseRecordsEnum.brDocument, Document.ID, Document.DocumentTypeID)

                End Select

            Catch ex As OleDbException
                ' Database and other errors are passed up to the caller, which must report them.
                Throw ex

            Catch exception As System.Exception
                Throw exception

            End Try

        Else
            ' A closed connection is reported with a message box rather than an exception, so the
            ' caller receives 0 and no error.
            MsgBox("Connection to DB is not open", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")

        End If

        Return nNewID

    End Function

    ''' <summary>
    ''' Loads every Document field into the shared command's Parameters collection, one Add per
    ''' field in a fixed order. The caller must clear the collection first, because this method only
    ''' appends.
    ''' </summary>
    Public Sub ParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal NewDocument As Document)
        With MCommon.gclsDAClooz.mcomCommand.Parameters

            ' For an add, DocumentID is the first parameter; for an update it is appended last, so
            ' the two procedures expect the same value in different positions.
            If Actiontype = frmMain.enmActionTypes.atAdd Then .Add(FieldNameToParamName("DocumentID"), NewDocument.ID)

            ' In VB a comparison with Nothing tests for the type's default value: an empty or
            ' Nothing String, or a numeric 0, counts as unset and is sent as DBNull.
            .Add("@PersonalFileID", IIf(NewDocument.PersonalFileID = Nothing, DBNull.Value, NewDocument.PersonalFileID))
            .Add("@Roll", IIf(NewDocument.Roll = Nothing, DBNull.Value, NewDocument.Roll))
            .Add("@MPub", IIf(NewDocument.MPub = Nothing, DBNull.Value, NewDocument.MPub))
            ' Example of the rule above: if Year is numeric and holds 0, the parameter gets
            ' DBNull, not 0.
            .Add("@Year", IIf(NewDocument.Year = Nothing, DBNull.Value, NewDocument.Year))
            ' Month differs from its neighbours: an unset month is sent as the string "0" rather
            ' than DBNull, and a set month is sent as text through ToString.
            .Add("@Month", IIf(NewDocument.Month = Nothing, "0", NewDocument.Month.ToString))
            .Add("@Day", IIf(NewDocument.Day = Nothing, DBNull.Value, NewDocument.Day))
            .Add("@YearPub", IIf(NewDocument.YearPub = Nothing, DBNull.Value, NewDocument.YearPub))

            ' The lookup IDs from here on default to 0 instead of DBNull, so a missing repository,
            ' street or other place is stored as ID 0.
            .Add("@RepositoryID", IIf(NewDocument.RepositoryID = Nothing, 0, NewDocument.RepositoryID))
            .Add("@StreetID", IIf(NewDocument.StreetID = Nothing, 0, NewDocument.StreetID))
            .Add("@CityID", IIf(NewDocument.CityID = Nothing, 0, NewDocument.CityID))
            .Add("@TownshipID", IIf(NewDocument.TownshipID = Nothing, 0, NewDocument.TownshipID))
            .Add("@CountyID", IIf(NewDocument.CountyID = Nothing, 0, NewDocument.CountyID))
            .Add("@StateID", IIf(NewDocument.StateID = Nothing, 0, NewDocument.StateID))
            .Add("@CountryID", IIf(NewDocument.CountryID = Nothing, 0, NewDocument.CountryID))
            'OCR will store a value of 0 (U.S.A.) for CountryID
            .Add("@TypeID", IIf(NewDocument.TypeID = Nothing, 0, NewDocument.TypeID))
            .Add("@TitleID", IIf(NewDocument.TitleID = Nothing, 0, NewDocument.TitleID))
            .Add("@EventID", IIf(NewDocument.EventID = Nothing, 0, NewDocument.EventID))
            .Add("@DocumentTypeID", IIf(NewDocument.DocumentTypeID = Nothing, 0, NewDocument.DocumentTypeID))

            ' The Document property is CallNo, but the parameter name is @Call.
            .Add("@Call", IIf(NewDocument.CallNo = Nothing, DBNull.Value, NewDocument.CallNo))
            .Add("@ED", IIf(NewDocument.ED = Nothing, DBNull.Value, NewDocument.ED))
            .Add("@SD", IIf(NewDocument.SD = Nothing, DBNull.Value, NewDocument.SD))
            .Add("@OS", IIf(NewDocument.OS = Nothing, DBNull.Value, NewDocument.OS))

            .Add("@OnFormB", IIf(NewDocument.OnFormB = Nothing, DBNull.Value, NewDocument.OnFormB))

            ' Head and All are passed as they are, with no substitution, so whatever they hold
            ' reaches the procedure directly.
            .Add("@Head", NewDocument.Head)
            .Add("@All", NewDocument.All)

            ' The five place IDs follow the same 0 default as the other lookup IDs.
            .Add("@Place1ID", IIf(NewDocument.Place1ID = Nothing, 0, NewDocument.Place1ID))
            .Add("@Place2ID", IIf(NewDocument.Place2ID = Nothing, 0, NewDocument.Place2ID))
            .Add("@Place3ID", IIf(NewDocument.Place3ID = Nothing, 0, NewDocument.Place3ID))
            .Add("@Place4ID", IIf(NewDocument.Place4ID = Nothing, 0, NewDocument.Place4ID))
            .Add("@Place5ID", IIf(NewDocument.Place5ID = Nothing, 0, NewDocument.Place5ID))

            ' Extra1 to Extra10 follow the DBNull rule, so an empty or default extra value is
            ' stored as NULL.
            .Add("@Extra1", IIf(NewDocument.Extra1 = Nothing, DBNull.Value, NewDocument.Extra1))
            .Add("@Extra2", IIf(NewDocument.Extra2 = Nothing, DBNull.Value, NewDocument.Extra2))
            .Add("@Extra3", IIf(NewDocument.Extra3 = Nothing, DBNull.Value, NewDocument.Extra3))
            .Add("@Extra4", IIf(NewDocument.Extra4 = Nothing, DBNull.Value, NewDocument.Extra4))
            .Add("@Extra5", IIf(NewDocument.Extra5 = Nothing, DBNull.Value, NewDocument.Extra5))
            .Add("@Extra6", IIf(NewDocument.Extra6 = Nothing, DBNull.Value, NewDocument.Extra6))
            .Add("@Extra7", IIf(NewDocument.Extra7 = Nothing, DBNull.Value, NewDocument.Extra7))
            .Add("@Extra8", IIf(NewDocument.Extra8 = Nothing, DBNull.Value, NewDocument.Extra8))
            .Add("@Extra9", IIf(NewDocument.Extra9 = Nothing, DBNull.Value, NewDocument.Extra9))
            .Add("@Extra10", IIf(NewDocument.Extra10 = Nothing, DBNull.Value, NewDocument.Extra10))

            .Add("@FHL", IIf(NewDocument.FHL = Nothing, DBNull.Value, NewDocument.FHL))

            'OCR
            .Add("@Item", IIf(NewDocument.Item = Nothing, DBNull.Value, NewDocument.Item))
            .Add("@Description", IIf(NewDocument.Description = Nothing, DBNull.Value, NewDocument.Description))
            .Add("@File", IIf(NewDocument.File = Nothing, DBNull.Value, NewDocument.File))
            .Add("@FileType", IIf(NewDocument.FileType = Nothing, DBNull.Value, NewDocument.FileType))
            .Add("@HistoricName", IIf(NewDocument.HistoricName = Nothing, DBNull.Value, NewDocument.HistoricName))
            .Add("@OtherName", IIf(NewDocument.OtherName = Nothing, DBNull.Value, NewDocument.OtherName))
            .Add("@HistoricFunction", IIf(NewDocument.HistoricFunction = Nothing, DBNull.Value, NewDocument.HistoricFunction))
            .Add("@CurrentFunction", IIf(NewDocument.CurrentFunction = Nothing, DBNull.Value, NewDocument.CurrentFunction))
            .Add("@Ownership", IIf(NewDocument.Ownership = Nothing, DBNull.Value, NewDocument.Ownership))
            .Add("@Foundation", IIf(NewDocument.Foundation = Nothing, DBNull.Value, NewDocument.Foundation))
            .Add("@Walls", IIf(NewDocument.Walls = Nothing, DBNull.Value, NewDocument.Walls))
            .Add("@Roof", IIf(NewDocument.Roof = Nothing, DBNull.Value, NewDocument.Roof))
            .Add("@Other", IIf(NewDocument.Other = Nothing, DBNull.Value, NewDocument.Other))
            .Add("@OtherBuildingsFeatures", IIf(NewDocument.OtherBuildingsFeatures = Nothing, DBNull.Value, NewDocument.OtherBuildingsFeatures))
            .Add("@History", IIf(NewDocument.History = Nothing, DBNull.Value, NewDocument.History))
            .Add("@Maps", IIf(NewDocument.Maps = Nothing, DBNull.Value, NewDocument.Maps))
            .Add("@TitleSearch", IIf(NewDocument.TitleSearch = Nothing, DBNull.Value, NewDocument.TitleSearch))
            .Add("@OriginalOwner", IIf(NewDocument.OriginalOwner = Nothing, DBNull.Value, NewDocument.OriginalOwner))
            .Add("@HistoricalSignificance", IIf(NewDocument.HistoricalSignificance = Nothing, DBNull.Value, NewDocument.HistoricalSignificance))
            .Add("@SignificanceStatement", IIf(NewDocument.SignificanceStatement = Nothing, DBNull.Value, NewDocument.SignificanceStatement))
            .Add("@SearchObjective", IIf(NewDocument.SearchObjective = Nothing, DBNull.Value, NewDocument.SearchObjective))
            .Add("@TimePeriod", IIf(NewDocument.TimePeriod = Nothing, DBNull.Value, NewDocument.TimePeriod))
            .Add("@Results", IIf(NewDocument.Results = Nothing, DBNull.Value, NewDocument.Results))

            ' Parish, sub-parish, farm, district and village IDs also default to 0 when unset.
            .Add("@ParishID", IIf(NewDocument.ParishID = Nothing, 0, NewDocument.ParishID))
            .Add("@ParishSubID", IIf(NewDocument.ParishSubID = Nothing, 0, NewDocument.ParishSubID))
            .Add("@FarmID", IIf(NewDocument.FarmID = Nothing, 0, NewDocument.FarmID))
            .Add("@DistrictID", IIf(NewDocument.DistrictID = Nothing, 0, NewDocument.DistrictID))
            .Add("@VillageID", IIf(NewDocument.VillageID = Nothing, 0, NewDocument.VillageID))

            ' Thumbnail is tested with Is Nothing, a reference check, so only a missing Thumbnail
            ' is replaced, here by 0; a present value is passed on whatever its content.
            .Add("@Thumbnail", IIf(NewDocument.Thumbnail Is Nothing, 0, NewDocument.Thumbnail))

            .Add("@ShipName", IIf(NewDocument.ShipName = Nothing, DBNull.Value, NewDocument.ShipName))
            .Add("@DepPort", IIf(NewDocument.DepPort = Nothing, DBNull.Value, NewDocument.DepPort))
            .Add("@ArPort", IIf(NewDocument.ArPort = Nothing, DBNull.Value, NewDocument.ArPort))

            ' UpdateDate is checked with IsDBNull rather than against Nothing, so only a DBNull
            ' value is replaced, by MCommon.GetDefDate.
            .Add("@UpdateDate", IIf(IsDBNull(NewDocument.UpdateDate), MCommon.GetDefDate, NewDocument.UpdateDate))
            ' RegDID and SubRDID are IDs and default to 0, while their companion numbers RegDNo
            ' and SubRDNo default to DBNull.
            .Add("@RegDID", IIf(NewDocument.RegDID = Nothing, 0, NewDocument.RegDID))
            .Add("@RegDNo", IIf(NewDocument.RegDNo = Nothing, DBNull.Value, NewDocument.RegDNo))
            .Add("@SubRDID", IIf(NewDocument.SubRDID = Nothing, 0, NewDocument.SubRDID))
            .Add("@SubRDNo", IIf(NewDocument.SubRDNo = Nothing, DBNull.Value, NewDocument.SubRDNo))
            .Add("@ED2", IIf(NewDocument.ED2 = Nothing, DBNull.Value, NewDocument.ED2))

            .Add("@UpdatedBy", IIf(NewDocument.UpdatedBy = Nothing, DBNull.Value, NewDocument.UpdatedBy))

            ' Appended after every other field, so it is the final parameter for the update
            ' procedure; the add case sets it first instead.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then .Add(FieldNameToParamName("DocumentID"), NewDocument.ID)
        End With

    End Sub

End Class
