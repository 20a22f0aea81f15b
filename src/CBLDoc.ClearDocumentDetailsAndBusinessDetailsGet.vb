' Resets a people-file-link document record to empty values, and reads one business document's
' details from the database into a BusinessDocumentDetail. ClearDocumentDetails works on its own
' on the caller's record. The two DocumentBusinessDetailsGet overloads form a chain: the short
' form supplies the shared MCommon.gclsDAClooz data access object, and the long form runs the
' PFL_BUSINESS_GET_BY_ID stored procedure with the document ID. Only the first row of the first
' returned table is read, with each column turned into text by MCommon.SetToString or into a
' number through a "0" prefix.
Imports System.Data.OleDb

Partial Public Class CBLDoc
#Region "Fields Constants"
    ''' <summary>
    ''' Column names used as row indexers in DocumentBusinessDetailsGet; the TownShipID column fills
    ''' the TwspID member, not a member of the same name.
    ''' </summary>
    Public Const PFL_DOCUMENTS_COL_TOWNSHIPID As String = "TownShipID"
    Public Const PFL_DOCUMENTS_COL_REMARKS As String = "Remarks"
#End Region
    ''' <summary>
    ''' Sets each listed member of DDetail to its empty value: 0 for IDs, "" for text and date
    ''' parts, False for flags. The record is passed ByRef, so the caller sees the resets even when
    ''' PeopleFileLinkDocument is a structure.
    ''' </summary>
    Public Sub ClearDocumentDetails(ByRef DDetail As PeopleFileLinkDocument)
        DDetail.ID = 0
        DDetail.PersonID = 0
        DDetail.DocumentID = 0
        DDetail.DocumentTypeID = 0
        DDetail.SpouseID = 0
        DDetail.Parents_MotherID = 0
        DDetail.ParentsID = 0
        DDetail.Otherdate = ""

        DDetail.OccupationID = 0
        DDetail.Primary = False
        DDetail.RoleID = 0
        DDetail.PlaceID = 0
        DDetail.StateID = 0
        DDetail.ParishID = 0
        DDetail.CityID = 0
        DDetail.TownShipID = 0
        DDetail.CountyID = 0
        DDetail.CountryID = 0
        DDetail.StreetNo = ""
        DDetail.StreetID = 0
        DDetail.Year = ""
        DDetail.MonthID = 0
        DDetail.Day = ""
        DDetail.Age = ""
        DDetail.Sex = ""
        DDetail.Remarks = ""
        DDetail.GivenID = 0
        DDetail.SurnameID = 0
        DDetail.Surname = ""
        DDetail.GivenName = ""
        DDetail.Page = ""
        DDetail.Legitimate = False
        DDetail.Stillborn = ""
        DDetail.Dead = ""
        DDetail.MIndustry = ""
        DDetail.Occupation_MotherID = 0
        DDetail.MAge = ""
        DDetail.MColor = ""
        DDetail.FColor = ""
        DDetail.State_MatherID = 0
        DDetail.Parish_MatherID = 0
        DDetail.County_MatherID = 0
        DDetail.TownShip_MatherID = 0
        DDetail.City_MatherID = 0
        DDetail.Country_MatherID = 0
        DDetail.MotherStreetNo = ""
        DDetail.Street_MatherID = 0
        DDetail.BirthOrder = ""
        DDetail.Noborn = ""
        DDetail.Time = ""
        DDetail.Industry = ""
        DDetail.Physadd = ""
        DDetail.PhysicianID = 0
        DDetail.Informantadd = ""
        DDetail.InformantID = 0
        DDetail.MBirthPlace = ""
        DDetail.FBirthPlace = ""
        DDetail.Living = ""
        DDetail.Color = ""
        DDetail.Occupation_FatherID = 0
        DDetail.State_FatherID = 0
        DDetail.Parish_FatherID = 0
        DDetail.City_FatherID = 0
        DDetail.TownShip_FatherID = 0
        DDetail.County_FatherID = 0
        DDetail.Country_FatherID = 0
        DDetail.Street_FatherID = 0
        DDetail.BurialAddress = ""
        DDetail.Cremated = False
        DDetail.Injury = ""
        DDetail.Duration = ""
        DDetail.Contributory = ""
        DDetail.SSN = ""
        DDetail.Uaddress = ""
        DDetail.UndertakerID = 0
        DDetail.BurialDate = ""
        DDetail.BurialID = 0
        DDetail.Cause = ""
        DDetail.BirthPlace = ""
        DDetail.Marital = ""
        DDetail.Birthdate = ""
        DDetail.Description = ""
        DDetail.Range = ""
        DDetail.Section = ""
        DDetail.TownshipNo = ""
        DDetail.Size = ""
        DDetail.Cost = ""
        DDetail.AKA = ""
        DDetail.Residence = ""
        DDetail.KinID = 0
        DDetail.Shipment = False
        DDetail.Grave = ""
        DDetail.LotNo = ""
        DDetail.Funeral = ""
        DDetail.Billadd = ""
        DDetail.BillPayerID = 0
        DDetail.DeathPlace = ""
        DDetail.Deathdate = ""
        DDetail.Rite = ""
        DDetail.MarriageNo = ""
        DDetail.Petition = ""
        DDetail.Certificate = ""
        DDetail.NationalityID = 0
        DDetail.Weight = ""
        DDetail.Height = ""
        DDetail.Hair = ""
        DDetail.Eye = ""
        DDetail.Complexion = ""
        DDetail.Marks = ""
        DDetail.CourtID = 0
        DDetail.Country_2ID = 0
        DDetail.M = ""
        DDetail.Baggage = ""
        DDetail.Died = ""
        DDetail.Line = ""
        DDetail.Cabin = ""
        DDetail.US = False
        DDetail.City_3ID = 0
        DDetail.Mark = ""
        DDetail.Inch = ""
        DDetail.Crippled = ""
        DDetail.PreviouslyDeported = False
        DDetail.Overthrow = False
        DDetail.Citizen = False
        DDetail.Anarchy = False
        DDetail.Poly = False
        DDetail.Prison = False
        DDetail.Joining = ""
        DDetail.City_2ID = 0
        DDetail.Language = ""
        DDetail.Complex = ""
        DDetail.FH = False
        DDetail.Feet = ""
        DDetail.Passage = ""
        DDetail.Write = False
        DDetail.Read = False
        DDetail.Ticket = False
        DDetail.Money = ""
        DDetail.Tax = ""
        DDetail.Home = False
        DDetail.Health = ""
        DDetail.Left = ""
        DDetail.Dyear = ""
        DDetail.Month_DiedID = 0
        DDetail.Dday = ""
        DDetail.Issued = ""
        DDetail.Benefit = ""
        DDetail.Place = ""
        DDetail.AptSuite = ""
        DDetail.O_R = ""
        DDetail.DatePurchased = ""
        DDetail.PurchasedInstr = ""
        DDetail.PurchasePrice = ""
        DDetail.PurchasedFrom = ""
        DDetail.DateSold = ""
        DDetail.SalePrice = ""
        DDetail.SoldTo = ""
        DDetail.Improvments = ""
    End Sub
    ''' <summary>
    ''' Uses the application-wide MCommon.gclsDAClooz, so calls through this overload share one
    ''' command object; any exception from the long form reaches the caller unchanged.
    ''' </summary>
    Public Function DocumentBusinessDetailsGet(ByVal iDocumentDetailType As DocTypeEnum, ByVal iDocumentID As Integer) As BusinessDocumentDetail
        Dim rDoc As BusinessDocumentDetail
        rDoc = DocumentBusinessDetailsGet(iDocumentDetailType, iDocumentID, MCommon.gclsDAClooz)
        Return rDoc
    End Function
    ''' <summary>
    ''' Fills a BusinessDocumentDetail from the single row that the stored procedure returns for
    ''' iDocumentID. Every read indexes Rows(0), so an ID with no matching row makes the first read
    ''' throw, and the catch block passes that on. A result set lacking any named column also
    ''' throws.
    ''' </summary>
    Public Function DocumentBusinessDetailsGet(ByVal iDocumentDetailType As DocTypeEnum, ByVal iDocumentID As Integer, ByVal daClooz As COLEDBDataAccess) As BusinessDocumentDetail
        Dim rDoc As BusinessDocumentDetail
        Try
            Dim arrParameters As New ArrayList()
            Dim prmTemp As OleDbParameter
            Dim oRst As DataSet

            ' The parameter list lives on the data access object's command, which the short
            ' overload shares across calls, so it is emptied before this call's parameter is
            ' supplied.
            daClooz.mcomCommand.Parameters.Clear()
            ' The only parameter is the document ID, named by MCommon.FieldNameToParamName from
            ' the field name "DocumentID".
            prmTemp = New OleDbParameter(MCommon.FieldNameToParamName("DocumentID"), iDocumentID)
            arrParameters.Add(prmTemp)
            ' SPExecute returns an Object; CType fails with an InvalidCastException unless the
            ' query mode hands back a DataSet.
            oRst = CType(daClooz.SPExecute(PFL_BUSINESS_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, arrParameters), DataSet)
            ' Text columns pass through MCommon.SetToString so that database nulls can be stored
            ' in string members.
            rDoc.AKA = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_AKA))
            rDoc.Industry = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_INDUSTRY))
            rDoc.Range = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_RANGE))
            rDoc.Section = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_SECTION))
            rDoc.TownshipNo = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_TOWNSHIPNO))
            rDoc.Size = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_SIZE))
            ' Numeric columns are prefixed with 0 using &, which builds a string: a null column
            ' gives "0" and a value of 12 gives "012". Assigning that to a numeric member converts
            ' it back, so the results are 0 and 12, and nulls never reach the ID fields.
            rDoc.RoleID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_ROLEID)
            rDoc.PlaceID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_PLACEID)
            rDoc.StateID = 0 & oRst.Tables(0).Rows(0)("StateID")
            rDoc.ParishID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_PARISHID)
            rDoc.CityID = 0 & oRst.Tables(0).Rows(0)("CityID")
            ' Township ID is read from the TownShipID column but stored in TwspID.
            rDoc.TwspID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_TOWNSHIPID)
            rDoc.CountyID = 0 & oRst.Tables(0).Rows(0)("CountyID")
            rDoc.CountryID = 0 & oRst.Tables(0).Rows(0)("CountryID")
            ' The street number comes from the StreetNo2 column into Street, while StreetID below
            ' stays a numeric key read with the 0 prefix.
            rDoc.Street = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_STREETNO2))
            rDoc.StreetID = 0 & oRst.Tables(0).Rows(0)("StreetID")
            rDoc.Year = MCommon.SetToString(oRst.Tables(0).Rows(0)("Year"))
            rDoc.MonthID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_MONTHID)
            rDoc.Day = MCommon.SetToString(oRst.Tables(0).Rows(0)("Day"))
            rDoc.Cost = MCommon.SetToString(oRst.Tables(0).Rows(0)("Cost"))
            rDoc.Remarks = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_REMARKS)) & ""
            rDoc.Page = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_PAGE)) & ""
            rDoc.Description = MCommon.SetToString(oRst.Tables(0).Rows(0)("Description")) & ""
            ' The document ID is read as text through SetToString, unlike the other ID columns,
            ' which use the 0 prefix.
            rDoc.ID = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_ID))
            rDoc.LotNo = MCommon.SetToString(oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_LOTNO))
            rDoc.BlockNo = MCommon.SetToString(oRst.Tables(0).Rows(0)("BlockNo"))
            rDoc.LotSize = MCommon.SetToString(oRst.Tables(0).Rows(0)("LotSize"))
            rDoc.RangeNo = MCommon.SetToString(oRst.Tables(0).Rows(0)("RangeNo"))
            rDoc.SectionNo = MCommon.SetToString(oRst.Tables(0).Rows(0)("SectionNo"))
            rDoc.PropRealCash = MCommon.SetToString(oRst.Tables(0).Rows(0)("PropRealCash"))
            rDoc.PropPersCash = MCommon.SetToString(oRst.Tables(0).Rows(0)("PropPersCash"))
            rDoc.PropReal = MCommon.SetToString(oRst.Tables(0).Rows(0)("PropReal"))
            rDoc.PropPers = MCommon.SetToString(oRst.Tables(0).Rows(0)("PropPers"))
            rDoc.TaxGen = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxGen"))
            rDoc.TaxHigh = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxHigh"))
            rDoc.TaxElec = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxElec"))
            rDoc.TaxOther1 = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxOther1"))
            rDoc.TaxOther2 = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxOther2"))
            rDoc.TaxOther3 = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxOther3"))
            rDoc.TaxTotal = MCommon.SetToString(oRst.Tables(0).Rows(0)("TaxTotal"))
            rDoc.UpdatedBy = MCommon.SetToString(oRst.Tables(0).Rows(0)("UpdatedBy"))
            ' Surname and given-name keys use the same 0-prefix conversion as the place IDs, so a
            ' missing name link becomes 0.
            rDoc.SurnameID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_SURNAMEID)
            rDoc.GivenID = 0 & oRst.Tables(0).Rows(0)(PFL_DOCUMENTS_COL_GIVENID)
            rDoc.LineNo = MCommon.SetToString(oRst.Tables(0).Rows(0)("LineNo"))
            rDoc.AptSuite = MCommon.SetToString(oRst.Tables(0).Rows(0)("AptSuite"))
            rDoc.O_R = MCommon.SetToString(oRst.Tables(0).Rows(0)("O_R"))
            rDoc.DatePurchased = MCommon.SetToString(oRst.Tables(0).Rows(0)("DatePurchased"))
            rDoc.PurchasedInstr = MCommon.SetToString(oRst.Tables(0).Rows(0)("PurchasedInstr"))
            rDoc.PurchasePrice = MCommon.SetToString(oRst.Tables(0).Rows(0)("PurchasePrice"))
            rDoc.PurchasedFrom = MCommon.SetToString(oRst.Tables(0).Rows(0)("PurchasedFrom"))
            rDoc.DateSold = MCommon.SetToString(oRst.Tables(0).Rows(0)("DateSold"))
            rDoc.SalePrice = MCommon.SetToString(oRst.Tables(0).Rows(0)("SalePrice"))
            rDoc.SoldTo = MCommon.SetToString(oRst.Tables(0).Rows(0)("SoldTo"))
            rDoc.Improvments = MCommon.SetToString(oRst.Tables(0).Rows(0)("Improvments"))
            ' Members not assigned above keep whatever value rDoc started with.
            Return rDoc
        Catch ex As Exception
            ' The exception is passed on to the caller, so a missing row or column surfaces there
            ' rather than as a partly filled result.
            Throw (ex)
        End Try
    End Function
End Class
