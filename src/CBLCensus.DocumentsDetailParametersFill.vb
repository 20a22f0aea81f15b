' Copies each field of one DocumentsDetails record into the parameter list of the shared
' gclsDAClooz command, ready for an add or update statement. Every value is appended in a fixed
' order. Zero numeric keys and empty strings become DBNull.Value, so those columns receive a null.
' The record's ID goes first for an add and last for an update, so the command text run afterwards
' must expect its placeholders in that sequence for the chosen action.
Partial Public Class CBLCensus

#Region "Insert/Update related functions for Subroutine"

    '------------------------------------------------------------------
    'Name/Type: DocumentsDetailParametersFill - Subroutine
    'Purpose: To create the OLE Parameters corresponding to the Document Details field
    'Date: 4/4/2007
    'Modification History: Added the LandDesc Fields
    '------------------------------------------------------------------
    Public Sub DocumentsDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal Subst As DocumentsDetails)

        ' Every parameter is appended to the one command object held by gclsDAClooz. Nothing here
        ' clears the collection, so whatever it held before the call stays ahead of these entries.
        With gclsDAClooz.mcomCommand.Parameters

            ' For an add, ID leads the list so it lines up with the first placeholder of the
            ' insert statement. For an update, the ID is added at the very end instead.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                ' An ID of 0 is sent as null: a new record with ID 0 yields DBNull.Value, while ID
                ' 57 yields 57. IIf evaluates both branches, but both are plain values here, so
                ' nothing extra happens.
                .Add(FieldNameToParamName("ID"), IIf(Subst.ID = 0, DBNull.Value, Subst.ID))
            End If
            ' The numeric keys follow one rule from here on: 0 means no value and becomes
            ' DBNull.Value. As a result, a genuine key of 0 can never be stored through this
            ' routine.
            .Add(FieldNameToParamName("PersonID"), IIf(Subst.PersonID = 0, DBNull.Value, Subst.PersonID))
            .Add(FieldNameToParamName("DocumentID"), IIf(Subst.DocumentID = 0, DBNull.Value, Subst.DocumentID))
            .Add(FieldNameToParamName("DocumentTypeID"), IIf(Subst.DocumentTypeID = 0, DBNull.Value, Subst.DocumentTypeID))
            ' Text fields follow the matching rule, where an empty string becomes DBNull.Value.
            ' For a String property, VB's = operator treats Nothing as equal to "", so Nothing
            ' also ends up as null. For example, Page = "" gives DBNull.Value and Page = "14"
            ' gives "14".
            .Add(FieldNameToParamName("Page"), IIf(Subst.Page = "", DBNull.Value, Subst.Page))
            .Add(FieldNameToParamName("BusinessName"), IIf(Subst.BusinessName = "", DBNull.Value, Subst.BusinessName))
            .Add(FieldNameToParamName("Day"), IIf(Subst.Day = "", DBNull.Value, Subst.Day))
            ' The parameter is named Month, but its value comes from MonthID. MonthID is tested
            ' against 0 like the other keys, unlike Day and Year, which are tested against an
            ' empty string.
            .Add(FieldNameToParamName("Month"), IIf(Subst.MonthID = 0, DBNull.Value, Subst.MonthID))
            .Add(FieldNameToParamName("Year"), IIf(Subst.Year = "", DBNull.Value, Subst.Year))
            .Add(FieldNameToParamName("Industry"), IIf(Subst.Industry = "", DBNull.Value, Subst.Industry))
            .Add(FieldNameToParamName("Remarks"), IIf(Subst.Remarks = "", DBNull.Value, Subst.Remarks))
            .Add(FieldNameToParamName("SurnameID"), IIf(Subst.SurnameID = 0, DBNull.Value, Subst.SurnameID))
            .Add(FieldNameToParamName("GivenID"), IIf(Subst.GivenID = 0, DBNull.Value, Subst.GivenID))
            .Add(FieldNameToParamName("CityID"), IIf(Subst.CityID = 0, DBNull.Value, Subst.CityID))
            .Add(FieldNameToParamName("StateID"), IIf(Subst.StateID = 0, DBNull.Value, Subst.StateID))
            .Add(FieldNameToParamName("StreetID"), IIf(Subst.StreetID = 0, DBNull.Value, Subst.StreetID))
            .Add(FieldNameToParamName("ParishID"), IIf(Subst.ParishID = 0, DBNull.Value, Subst.ParishID))
            .Add(FieldNameToParamName("CountryID"), IIf(Subst.CountryID = 0, DBNull.Value, Subst.CountryID))
            .Add(FieldNameToParamName("CountyID"), IIf(Subst.CountyID = 0, DBNull.Value, Subst.CountyID))
            .Add(FieldNameToParamName("DistrictID"), IIf(Subst.DistrictID = 0, DBNull.Value, Subst.DistrictID))
            .Add(FieldNameToParamName("RoleID"), IIf(Subst.RoleID = 0, DBNull.Value, Subst.RoleID))
            .Add(FieldNameToParamName("OccupationID"), IIf(Subst.OccupationID = 0, DBNull.Value, Subst.OccupationID))
            ' The LandDesc group begins here and keeps the empty-string rule. A new field has to
            ' be added at the same position in this list as its placeholder in the command text,
            ' because each later parameter's place in the collection shifts with it.
            .Add(FieldNameToParamName("LandDesc"), IIf(Subst.LandDesc = "", DBNull.Value, Subst.LandDesc))
            .Add(FieldNameToParamName("Section"), IIf(Subst.Section = "", DBNull.Value, Subst.Section))
            .Add(FieldNameToParamName("TownshipNo"), IIf(Subst.TownshipNo = "", DBNull.Value, Subst.TownshipNo))
            .Add(FieldNameToParamName("Range"), IIf(Subst.Range = "", DBNull.Value, Subst.Range))
            .Add(FieldNameToParamName("Acres"), IIf(Subst.Acres = "", DBNull.Value, Subst.Acres))
            .Add(FieldNameToParamName("Employed"), IIf(Subst.Employed = "", DBNull.Value, Subst.Employed))
            .Add(FieldNameToParamName("OwnsHome"), IIf(Subst.OwnsHome = "", DBNull.Value, Subst.OwnsHome))
            .Add(FieldNameToParamName("RentsHome"), IIf(Subst.RentsHome = "", DBNull.Value, Subst.RentsHome))
            .Add(FieldNameToParamName("Boards"), IIf(Subst.Boards = "", DBNull.Value, Subst.Boards))
            .Add(FieldNameToParamName("WardNo"), IIf(Subst.WardNo = "", DBNull.Value, Subst.WardNo))
            .Add(FieldNameToParamName("PostalCode"), IIf(Subst.PostalCode = "", DBNull.Value, Subst.PostalCode))
            ' PlaceNameID, TownlandID and ImmedLessorsID are the only values between LandDesc and
            ' Extra5 tested against 0. Every other value in that stretch is compared with an empty
            ' string.
            .Add(FieldNameToParamName("PlaceNameID"), IIf(Subst.PlaceNameID = 0, DBNull.Value, Subst.PlaceNameID))
            .Add(FieldNameToParamName("PhoneNumber"), IIf(Subst.PhoneNumber = "", DBNull.Value, Subst.PhoneNumber))
            .Add(FieldNameToParamName("BirthYear"), IIf(Subst.BirthYear = "", DBNull.Value, Subst.BirthYear))
            .Add(FieldNameToParamName("Sex"), IIf(Subst.Sex = "", DBNull.Value, Subst.Sex))
            .Add(FieldNameToParamName("Age"), IIf(Subst.Age = "", DBNull.Value, Subst.Age))
            .Add(FieldNameToParamName("OnBallotNo"), IIf(Subst.OnBallotNo = "", DBNull.Value, Subst.OnBallotNo))
            .Add(FieldNameToParamName("PollTax"), IIf(Subst.PollTax = "", DBNull.Value, Subst.PollTax))
            .Add(FieldNameToParamName("Qualification"), IIf(Subst.Qualification = "", DBNull.Value, Subst.Qualification))
            .Add(FieldNameToParamName("LineNo"), IIf(Subst.LineNo = "", DBNull.Value, Subst.LineNo))
            .Add(FieldNameToParamName("Desc"), IIf(Subst.Desc = "", DBNull.Value, Subst.Desc))
            .Add(FieldNameToParamName("LotNo"), IIf(Subst.LotNo = "", DBNull.Value, Subst.LotNo))
            .Add(FieldNameToParamName("BlockNo"), IIf(Subst.BlockNo = "", DBNull.Value, Subst.BlockNo))
            .Add(FieldNameToParamName("LotSize"), IIf(Subst.LotSize = "", DBNull.Value, Subst.LotSize))
            .Add(FieldNameToParamName("RangeNo"), IIf(Subst.RangeNo = "", DBNull.Value, Subst.RangeNo))
            .Add(FieldNameToParamName("SectionNo"), IIf(Subst.SectionNo = "", DBNull.Value, Subst.SectionNo))
            ' The property and tax amounts are passed as the record holds them, with no numeric
            ' conversion. Only a blank value is changed, and it becomes null.
            .Add(FieldNameToParamName("PropRealCash"), IIf(Subst.PropRealCash = "", DBNull.Value, Subst.PropRealCash))
            .Add(FieldNameToParamName("PropPersCash"), IIf(Subst.PropPersCash = "", DBNull.Value, Subst.PropPersCash))
            .Add(FieldNameToParamName("PropReal"), IIf(Subst.PropReal = "", DBNull.Value, Subst.PropReal))
            .Add(FieldNameToParamName("PropPers"), IIf(Subst.PropPers = "", DBNull.Value, Subst.PropPers))
            .Add(FieldNameToParamName("TaxGen"), IIf(Subst.TaxGen = "", DBNull.Value, Subst.TaxGen))
            .Add(FieldNameToParamName("TaxHigh"), IIf(Subst.TaxHigh = "", DBNull.Value, Subst.TaxHigh))
            .Add(FieldNameToParamName("TaxElec"), IIf(Subst.TaxElec = "", DBNull.Value, Subst.TaxElec))
            .Add(FieldNameToParamName("TaxOther1"), IIf(Subst.TaxOther1 = "", DBNull.Value, Subst.TaxOther1))
            .Add(FieldNameToParamName("TaxOther2"), IIf(Subst.TaxOther2 = "", DBNull.Value, Subst.TaxOther2))
            .Add(FieldNameToParamName("TaxOther3"), IIf(Subst.TaxOther3 = "", DBNull.Value, Subst.TaxOther3))
            .Add(FieldNameToParamName("TaxTotal"), IIf(Subst.TaxTotal = "", DBNull.Value, Subst.TaxTotal))
            .Add(FieldNameToParamName("TownlandID"), IIf(Subst.TownlandID = 0, DBNull.Value, Subst.TownlandID))
            .Add(FieldNameToParamName("MapNo"), IIf(Subst.MapNo = "", DBNull.Value, Subst.MapNo))
            .Add(FieldNameToParamName("MapRef"), IIf(Subst.MapRef = "", DBNull.Value, Subst.MapRef))
            .Add(FieldNameToParamName("ImmedLessorsID"), IIf(Subst.ImmedLessorsID = 0, DBNull.Value, Subst.ImmedLessorsID))
            ' Each value in these groups is tested on its own, so a blank in one leaves its
            ' neighbours untouched. For example, LandJ = "3" with LandS = "" stores 3 and null.
            .Add(FieldNameToParamName("ContA"), IIf(Subst.ContA = "", DBNull.Value, Subst.ContA))
            .Add(FieldNameToParamName("ContR"), IIf(Subst.ContR = "", DBNull.Value, Subst.ContR))
            .Add(FieldNameToParamName("ContP"), IIf(Subst.ContP = "", DBNull.Value, Subst.ContP))
            .Add(FieldNameToParamName("LandJ"), IIf(Subst.LandJ = "", DBNull.Value, Subst.LandJ))
            .Add(FieldNameToParamName("LandS"), IIf(Subst.LandS = "", DBNull.Value, Subst.LandS))
            .Add(FieldNameToParamName("LandD"), IIf(Subst.LandD = "", DBNull.Value, Subst.LandD))
            .Add(FieldNameToParamName("BuildJ"), IIf(Subst.BuildJ = "", DBNull.Value, Subst.BuildJ))
            .Add(FieldNameToParamName("BuildS"), IIf(Subst.BuildS = "", DBNull.Value, Subst.BuildS))
            .Add(FieldNameToParamName("BuildD"), IIf(Subst.BuildD = "", DBNull.Value, Subst.BuildD))
            .Add(FieldNameToParamName("RailJ"), IIf(Subst.RailJ = "", DBNull.Value, Subst.RailJ))
            .Add(FieldNameToParamName("RailS"), IIf(Subst.RailS = "", DBNull.Value, Subst.RailS))
            .Add(FieldNameToParamName("RailD"), IIf(Subst.RailD = "", DBNull.Value, Subst.RailD))
            .Add(FieldNameToParamName("TotalJ"), IIf(Subst.TotalJ = "", DBNull.Value, Subst.TotalJ))
            .Add(FieldNameToParamName("TotalS"), IIf(Subst.TotalS = "", DBNull.Value, Subst.TotalS))
            .Add(FieldNameToParamName("TotalD"), IIf(Subst.TotalD = "", DBNull.Value, Subst.TotalD))
            .Add(FieldNameToParamName("TitheAcreS"), IIf(Subst.TitheAcreS = "", DBNull.Value, Subst.TitheAcreS))
            .Add(FieldNameToParamName("TitheAcreD"), IIf(Subst.TitheAcreD = "", DBNull.Value, Subst.TitheAcreD))
            .Add(FieldNameToParamName("TitheAnnJ"), IIf(Subst.TitheAnnJ = "", DBNull.Value, Subst.TitheAnnJ))
            .Add(FieldNameToParamName("TitheAnnS"), IIf(Subst.TitheAnnS = "", DBNull.Value, Subst.TitheAnnS))
            .Add(FieldNameToParamName("TitheAnnD"), IIf(Subst.TitheAnnD = "", DBNull.Value, Subst.TitheAnnD))
            ' The five Extra fields use the same empty-to-null rule as the other text values.
            .Add(FieldNameToParamName("Extra1"), IIf(Subst.Extra1 = "", DBNull.Value, Subst.Extra1))
            .Add(FieldNameToParamName("Extra2"), IIf(Subst.Extra2 = "", DBNull.Value, Subst.Extra2))
            .Add(FieldNameToParamName("Extra3"), IIf(Subst.Extra3 = "", DBNull.Value, Subst.Extra3))
            .Add(FieldNameToParamName("Extra4"), IIf(Subst.Extra4 = "", DBNull.Value, Subst.Extra4))
            .Add(FieldNameToParamName("Extra5"), IIf(Subst.Extra5 = "", DBNull.Value, Subst.Extra5))
            ' UpdateDate and UpdatedBy skip the null mapping entirely. Whatever the record holds
            ' for them, including a default or empty value, is sent unchanged, so the caller must
            ' set both before calling.
            .Add(FieldNameToParamName("UpdateDate"), Subst.UpdateDate)
            .Add(FieldNameToParamName("UpdatedBy"), Subst.UpdatedBy)

            ' For an update, ID is the last parameter, after every data field. An action type that
            ' is neither atAdd nor atUpdate gets no ID parameter at all.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                ' The same 0-to-null rule applies here, so an update of a record whose ID is still
                ' 0 sends null as its key value.
                .Add(FieldNameToParamName("ID"), IIf(Subst.ID = 0, DBNull.Value, Subst.ID))
            End If

        End With

    End Sub

#End Region

End Class
