' Fetches one document record by its ID through a stored procedure and copies the columns of the
' first result row into a new Document object. Null numeric columns become 0, text columns go
' through SetToString, a null update date falls back to GetDefDate and a null thumbnail to
' Nothing. The call relies on the shared data-access object in MCommon, whose command parameters
' are cleared before each use. With Option Strict Off, the Object results of IIf are converted to
' the typed Document properties at run time.
Option Strict Off
Option Explicit On 
Imports System.IO

Partial Public Class CBLDoc
    Public Function DocumentGet(ByVal DocumentType As DocTypeEnum, ByVal DocumentID As Integer) As Document

        'Returns a Document object for
        'the Document ID provided

        Try
            ' The parameters are collected in an ArrayList and handed to SPExecute together,
            ' rather than added to the command directly.
            Dim oParams As New ArrayList
            Dim oParam As OleDb.OleDbParameter
            Dim oDS As DataSet

            ' The command object is shared through MCommon, so any parameters left on it by an
            ' earlier call are removed before this query's parameter is built.
            MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()

            ' The parameter name is derived from the column name by FieldNameToParamName rather
            ' than written out here.
            oParam = New OleDb.OleDbParameter(FieldNameToParamName("DocumentID"), DocumentID)
            oParams.Add(oParam)

            ' Only the first table of the returned DataSet is read below.
            oDS = MCommon.gclsDAClooz.SPExecute(DOCUMENT_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, oParams)

            Dim oDoc As New Document

            ' Only the first row is read. If no record matches the ID, Rows(0) throws, and the
            ' Catch block passes that exception on to the caller, so no empty Document is
            ' returned.
            With oDS.Tables(0).Rows(0)


                ' IIf evaluates both branches, so the column is read even when it is DBNull. The
                ' test only picks the result, so a null All column gives 0 and any other value is
                ' kept.
                oDoc.All = IIf(IsDBNull(.Item(DOCUMENT_COL_ALL)), 0, .Item(DOCUMENT_COL_ALL))
                ' Text columns go through SetToString instead of the IIf pattern used for the
                ' numeric IDs.
                oDoc.CallNo = SetToString(.Item(DOCUMENT_COL_CALL_NO))
                oDoc.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
                oDoc.CountryID = IIf(IsDBNull(.Item("CountryID")), 0, .Item("CountryID"))
                oDoc.CountyID = IIf(IsDBNull(.Item("CountyID")), 0, .Item("CountyID"))
                oDoc.CurrentFunction = SetToString(.Item(DOCUMENT_COL_CURR_FUNC))
                ' Day is stored as a string, while Month further down uses the numeric DBNull-to-0
                ' pattern.
                oDoc.Day = SetToString(.Item("Day"))
                oDoc.Description = SetToString(.Item("Description"))
                oDoc.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                oDoc.ED = SetToString(.Item(DOCUMENT_COL_ED))
                oDoc.EventID = IIf(IsDBNull(.Item(DOCUMENT_COL_EVENT_ID)), 0, .Item(DOCUMENT_COL_EVENT_ID))
                oDoc.Extra1 = SetToString(.Item(DOCUMENT_COL_EXTRA_1))
                oDoc.Extra2 = SetToString(.Item(DOCUMENT_COL_EXTRA_2))
                oDoc.Extra3 = SetToString(.Item(DOCUMENT_COL_EXTRA_3))
                oDoc.Extra4 = SetToString(.Item(DOCUMENT_COL_EXTRA_4))
                oDoc.Extra5 = SetToString(.Item(DOCUMENT_COL_EXTRA_5))
                oDoc.Extra6 = SetToString(.Item(DOCUMENT_COL_EXTRA_6))
                oDoc.Extra7 = SetToString(.Item(DOCUMENT_COL_EXTRA_7))
                oDoc.Extra8 = SetToString(.Item(DOCUMENT_COL_EXTRA_8))
                oDoc.Extra9 = SetToString(.Item(DOCUMENT_COL_EXTRA_9))
                oDoc.Extra10 = SetToString(.Item(DOCUMENT_COL_EXTRA_10))
                oDoc.FHL = SetToString(.Item(DOCUMENT_COL_FHL))
                oDoc.File = SetToString(.Item(DOCUMENT_COL_FILE))
                oDoc.FileType = SetToString(.Item(DOCUMENT_COL_FILE_TYPE))
                oDoc.Foundation = SetToString(.Item(DOCUMENT_COL_FOUNDATION))
                oDoc.Head = IIf(IsDBNull(.Item(DOCUMENT_COL_HEAD)), 0, .Item(DOCUMENT_COL_HEAD))
                oDoc.HistoricalSignificance = SetToString(.Item(DOCUMENT_COL_HIST_SIGN))
                oDoc.HistoricFunction = SetToString(.Item(DOCUMENT_COL_HIST_FUNC))
                oDoc.HistoricName = SetToString(.Item(DOCUMENT_COL_HIST_NAME))
                oDoc.History = SetToString(.Item(DOCUMENT_COL_HISTORY))
                ' The document's own ID comes from the "DocumentID" column, so a null there yields
                ' 0.
                oDoc.ID = IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                oDoc.Item = SetToString(.Item(DOCUMENT_COL_ITEM))
                oDoc.Maps = SetToString(.Item(DOCUMENT_COL_MAPS))
                oDoc.Month = IIf(IsDBNull(.Item(DOCUMENT_COL_MONTH)), 0, .Item(DOCUMENT_COL_MONTH))
                oDoc.MPub = SetToString(.Item(DOCUMENT_COL_MPUB))
                oDoc.OnFormB = SetToString(.Item(DOCUMENT_COL_ON_FORM_B))
                oDoc.OriginalOwner = SetToString(.Item(DOCUMENT_COL_ORIGINAL_OWNER))
                oDoc.OS = SetToString(.Item(DOCUMENT_COL_OS))
                oDoc.Other = SetToString(.Item(DOCUMENT_COL_OTHER))
                oDoc.OtherBuildingsFeatures = SetToString(.Item(DOCUMENT_COL_OTHER_FEATURES))
                oDoc.OtherName = SetToString(.Item(DOCUMENT_COL_OTHER_NAME))
                oDoc.Ownership = SetToString(.Item(DOCUMENT_COL_OWNERSHIP))
                oDoc.PersonalFileID = SetToString(.Item(DOCUMENT_COL_PERSONAL_FILE_ID))
                oDoc.Place1ID = IIf(IsDBNull(.Item(DOCUMENT_COL_PLACE_1)), 0, .Item(DOCUMENT_COL_PLACE_1))
                oDoc.Place2ID = IIf(IsDBNull(.Item(DOCUMENT_COL_PLACE_2)), 0, .Item(DOCUMENT_COL_PLACE_2))
                oDoc.Place3ID = IIf(IsDBNull(.Item(DOCUMENT_COL_PLACE_3)), 0, .Item(DOCUMENT_COL_PLACE_3))
                oDoc.Place4ID = IIf(IsDBNull(.Item(DOCUMENT_COL_PLACE_4)), 0, .Item(DOCUMENT_COL_PLACE_4))
                oDoc.Place5ID = IIf(IsDBNull(.Item(DOCUMENT_COL_PLACE_5)), 0, .Item(DOCUMENT_COL_PLACE_5))
                oDoc.RepositoryID = IIf(IsDBNull(.Item(DOCUMENT_COL_REPOS_ID)), 0, .Item(DOCUMENT_COL_REPOS_ID))
                oDoc.Roll = SetToString(.Item(DOCUMENT_COL_ROLL))
                oDoc.Roof = SetToString(.Item(DOCUMENT_COL_ROOF))
                oDoc.SD = SetToString(.Item(DOCUMENT_COL_SD))
                ' SignificanceStatement uses IIf with an empty-string fallback instead of
                ' SetToString.
                oDoc.SignificanceStatement = IIf(IsDBNull(.Item(DOCUMENT_COL_SIGN_STATEMENT)), "", .Item(DOCUMENT_COL_SIGN_STATEMENT))
                oDoc.StateID = IIf(IsDBNull(.Item("StateID")), 0, .Item("StateID"))
                oDoc.StreetID = IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID"))
                oDoc.TitleID = IIf(IsDBNull(.Item(DOCUMENT_COL_TITLE_ID)), 0, .Item(DOCUMENT_COL_TITLE_ID))
                oDoc.TitleSearch = SetToString(.Item(DOCUMENT_COL_TITLE_SEARCH))
                oDoc.TownshipID = IIf(IsDBNull(.Item(DOCUMENT_COL_TOWNSHIP_ID)), 0, .Item(DOCUMENT_COL_TOWNSHIP_ID))
                oDoc.TypeID = IIf(IsDBNull(.Item(DOCUMENT_COL_TYPE_ID)), 0, .Item(DOCUMENT_COL_TYPE_ID))
                ' A null UpdateDate is replaced by whatever GetDefDate returns, so the property is
                ' always given a value.
                oDoc.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate(), .Item("UpdateDate"))
                oDoc.UpdatedBy = SetToString(.Item("UpdatedBy"))
                oDoc.Walls = SetToString(.Item(DOCUMENT_COL_WALLS))
                oDoc.Year = SetToString(.Item("Year"))
                oDoc.YearPub = SetToString(.Item(DOCUMENT_COL_YEAR_PUB))
                ' ParishID is read through a column constant from the PFL_DOCUMENTS set rather
                ' than the DOCUMENT_COL constants used elsewhere.
                oDoc.ParishID = IIf(IsDBNull(.Item(PFL_DOCUMENTS_COL_PARISHID)), 0, .Item(PFL_DOCUMENTS_COL_PARISHID))
                oDoc.ParishSubID = IIf(IsDBNull(.Item("ParishSubID")), 0, .Item("ParishSubID"))
                oDoc.FarmID = IIf(IsDBNull(.Item("FarmID")), 0, .Item("FarmID"))
                oDoc.DistrictID = IIf(IsDBNull(.Item("DistrictID")), 0, .Item("DistrictID"))
                oDoc.VillageID = IIf(IsDBNull(.Item("VillageID")), 0, .Item("VillageID"))
                ' A null thumbnail leaves the property as Nothing rather than a default value, so
                ' callers must check for Nothing.
                oDoc.Thumbnail = IIf(IsDBNull(.Item("Thumbnail")), Nothing, .Item("Thumbnail"))

                ' These search columns, like the ship and port columns that follow, are copied
                ' with the same null handling as the fields above.
                oDoc.SearchObjective = SetToString(.Item(DOCUMENT_COL_SEARCH_OBJECTIVE))
                oDoc.TimePeriod = SetToString(.Item(DOCUMENT_COL_TIME_PERIOD))
                oDoc.Results = SetToString(.Item(DOCUMENT_COL_RESULTS))
                oDoc.ShipName = SetToString(.Item("ShipName"))
                oDoc.DepPort = SetToString(.Item("DepPort"))
                oDoc.ArPort = SetToString(.Item("ArPort"))
                ' Registration and sub-registration pairs keep an ID as a number (0 when null) and
                ' the matching number as a string.
                oDoc.RegDID = IIf(IsDBNull(.Item("RegDID")), 0, .Item("RegDID"))
                oDoc.RegDNo = SetToString(.Item("RegDNo"))
                oDoc.SubRDID = IIf(IsDBNull(.Item("SubRDID")), 0, .Item("SubRDID"))
                oDoc.SubRDNo = SetToString(.Item("SubRDNo"))

                ' ED2 is read by its literal column name, while ED above uses a constant.
                oDoc.ED2 = SetToString(.Item("ED2"))
            End With

            ' The filled Document is returned only when every column read succeeds; a missing
            ' column name raises an exception instead.
            Return oDoc
        Catch ex As Exception
            ' Every exception, from the query or from any column read, is thrown again to the
            ' caller.
            Throw (ex)
        End Try

    End Function

End Class
