' Loads the values of a census substitution record into the parameter collection of the shared
' OleDb command held by gclsDAClooz, turning blank values into database NULL. The caller prepares
' the command text, calls this method with the action type, and then runs the command. This method
' only appends parameters: it neither clears the collection nor executes anything. OleDb binds
' parameters by position, not by name, so the order of the Add calls must match the placeholders
' in the SQL text. ID leads the list for an add and trails it for an update.
Imports Clooz.frmMain

Partial Public Class CBLCensus

#Region "Substitution Detail Parameters Fill"
  ''' <summary>
  ''' Actiontype decides only whether ID is added and where it goes. For any value other than atAdd
  ''' or atUpdate, no ID parameter is added at all. Subst must not be Nothing, or the first property
  ''' read throws a NullReferenceException.
  ''' </summary>
  Public Sub CensusSubstDetailParametersFill(ByVal Actiontype As enmActionTypes, _
                                             ByVal Subst As CensusSubstDetails)
    ' Parameters are added straight onto gclsDAClooz.mcomCommand. Anything the collection already
    ' holds stays ahead of these entries and pushes every position back, so the caller has to
    ' start from an empty collection.
    Dim lprms As OleDb.OleDbParameterCollection = gclsDAClooz.mcomCommand.Parameters
    ' For an add, ID fills the first placeholder. A zero ID is sent as NULL, for example ID = 0
    ' sends DBNull and ID = 57 sends 57.
    If Actiontype = enmActionTypes.atAdd Then lprms.Add(FieldNameToParamName("ID"), IIf(Subst.ID = 0, DBNull.Value, Subst.ID))

    ' Numeric keys treat 0 as "not set", so PersonID = 0 stores NULL and a real key value of 0 can
    ' never be written. IIf evaluates both of its branches and returns Object, so the chosen value
    ' is boxed whichever branch wins.
    lprms.Add(FieldNameToParamName("PersonID"), IIf(Subst.PersonID = 0, DBNull.Value, Subst.PersonID))
    lprms.Add(FieldNameToParamName("DocumentID"), IIf(Subst.DocumentID = 0, DBNull.Value, Subst.DocumentID))
    lprms.Add(FieldNameToParamName("DocumentTypeID"), IIf(Subst.DocumentTypeID = 0, DBNull.Value, Subst.DocumentTypeID))

    ' Text fields are tested against "". VB string equality treats Nothing as equal to "", so a
    ' Page that is Nothing and a Page that is empty both become NULL. A Page of "  " is not empty
    ' and is stored as it is.
    lprms.Add(FieldNameToParamName("Page"), IIf(Subst.Page = "", DBNull.Value, Subst.Page))

#Region "Person Information"
    lprms.Add(FieldNameToParamName("BusinessName"), IIf(Subst.BusinessName = "", DBNull.Value, Subst.BusinessName))

    lprms.Add(FieldNameToParamName("Day"), IIf(Subst.Day = "", DBNull.Value, Subst.Day))
    ' Month is compared with 0, while Day and Year are compared with "". So a month of 0 becomes
    ' NULL, and Day and Year become NULL only when their text is blank.
    lprms.Add(FieldNameToParamName("Month"), IIf(Subst.Month = 0, DBNull.Value, Subst.Month))
    lprms.Add(FieldNameToParamName("Year"), IIf(Subst.Year = "", DBNull.Value, Subst.Year))

    lprms.Add(FieldNameToParamName("Industry"), IIf(Subst.Industry = "", DBNull.Value, Subst.Industry))
    lprms.Add(FieldNameToParamName("Remarks"), IIf(Subst.Remarks = "", DBNull.Value, Subst.Remarks))

    ' SurnameID and GivenID follow the zero-to-NULL rule and sit between the text fields. Their
    ' position is part of the placeholder sequence, so they must not be moved.
    lprms.Add(FieldNameToParamName("SurnameID"), IIf(Subst.SurnameID = 0, DBNull.Value, Subst.SurnameID))
    lprms.Add(FieldNameToParamName("GivenID"), IIf(Subst.GivenID = 0, DBNull.Value, Subst.GivenID))

#End Region

    lprms.Add(FieldNameToParamName("CityID"), IIf(Subst.CityID = 0, DBNull.Value, Subst.CityID))
    lprms.Add(FieldNameToParamName("StateID"), IIf(Subst.StateID = 0, DBNull.Value, Subst.StateID))
    lprms.Add(FieldNameToParamName("StreetID"), IIf(Subst.StreetID = 0, DBNull.Value, Subst.StreetID))
    lprms.Add(FieldNameToParamName("ParishID"), IIf(Subst.ParishID = 0, DBNull.Value, Subst.ParishID))
    lprms.Add(FieldNameToParamName("CountryID"), IIf(Subst.CountryID = 0, DBNull.Value, Subst.CountryID))
    lprms.Add(FieldNameToParamName("CountyID"), IIf(Subst.CountyID = 0, DBNull.Value, Subst.CountyID))
    lprms.Add(FieldNameToParamName("DistrictID"), IIf(Subst.DistrictID = 0, DBNull.Value, Subst.DistrictID))
    lprms.Add(FieldNameToParamName("RoleID"), IIf(Subst.RoleID = 0, DBNull.Value, Subst.RoleID))
    lprms.Add(FieldNameToParamName("OccupationID"), IIf(Subst.OccupationID = 0, DBNull.Value, Subst.OccupationID))

#Region "Land and Lot values"
    ' Land description fields are plain text and go in unchanged unless blank. Reordering,
    ' inserting or removing any Add in this method shifts every later parameter onto the wrong
    ' placeholder without raising an error.
    lprms.Add(FieldNameToParamName("LandDesc"), IIf(Subst.LandDesc = "", DBNull.Value, Subst.LandDesc))
    lprms.Add(FieldNameToParamName("Section"), IIf(Subst.Section = "", DBNull.Value, Subst.Section))
    lprms.Add(FieldNameToParamName("TownshipNo"), IIf(Subst.TownshipNo = "", DBNull.Value, Subst.TownshipNo))
    lprms.Add(FieldNameToParamName("Range"), IIf(Subst.Range = "", DBNull.Value, Subst.Range))
    lprms.Add(FieldNameToParamName("Acres"), IIf(Subst.Acres = "", DBNull.Value, Subst.Acres))

    lprms.Add(FieldNameToParamName("Employed"), IIf(Subst.Employed = "", DBNull.Value, Subst.Employed))

#End Region

    lprms.Add(FieldNameToParamName("OwnsHome"), IIf(Subst.OwnsHome = "", DBNull.Value, Subst.OwnsHome))
    lprms.Add(FieldNameToParamName("RentsHome"), IIf(Subst.RentsHome = "", DBNull.Value, Subst.RentsHome))
    lprms.Add(FieldNameToParamName("Boards"), IIf(Subst.Boards = "", DBNull.Value, Subst.Boards))
    lprms.Add(FieldNameToParamName("WardNo"), IIf(Subst.WardNo = "", DBNull.Value, Subst.WardNo))
    lprms.Add(FieldNameToParamName("PostalCode"), IIf(Subst.PostalCode = "", DBNull.Value, Subst.PostalCode))
    lprms.Add(FieldNameToParamName("PlaceNameID"), IIf(Subst.PlaceNameID = 0, DBNull.Value, Subst.PlaceNameID))
    lprms.Add(FieldNameToParamName("PhoneNumber"), IIf(Subst.PhoneNumber = "", DBNull.Value, Subst.PhoneNumber))
    lprms.Add(FieldNameToParamName("BirthYear"), IIf(Subst.BirthYear = "", DBNull.Value, Subst.BirthYear))
    lprms.Add(FieldNameToParamName("Sex"), IIf(Subst.Sex = "", DBNull.Value, Subst.Sex))
    lprms.Add(FieldNameToParamName("Age"), IIf(Subst.Age = "", DBNull.Value, Subst.Age))
    lprms.Add(FieldNameToParamName("OnBallotNo"), IIf(Subst.OnBallotNo = "", DBNull.Value, Subst.OnBallotNo))

    lprms.Add(FieldNameToParamName("PollTax"), IIf(Subst.PollTax = "", DBNull.Value, Subst.PollTax))
    lprms.Add(FieldNameToParamName("Qualification"), IIf(Subst.Qualification = "", DBNull.Value, Subst.Qualification))
    lprms.Add(FieldNameToParamName("LineNo"), IIf(Subst.LineNo = "", DBNull.Value, Subst.LineNo))
    lprms.Add(FieldNameToParamName("Desc"), IIf(Subst.Desc = "", DBNull.Value, Subst.Desc))

    lprms.Add(FieldNameToParamName("LotNo"), IIf(Subst.LotNo = "", DBNull.Value, Subst.LotNo))
    lprms.Add(FieldNameToParamName("BlockNo"), IIf(Subst.BlockNo = "", DBNull.Value, Subst.BlockNo))
    lprms.Add(FieldNameToParamName("LotSize"), IIf(Subst.LotSize = "", DBNull.Value, Subst.LotSize))
    lprms.Add(FieldNameToParamName("RangeNo"), IIf(Subst.RangeNo = "", DBNull.Value, Subst.RangeNo))
    lprms.Add(FieldNameToParamName("SectionNo"), IIf(Subst.SectionNo = "", DBNull.Value, Subst.SectionNo))

    ' Property and tax amounts are held as strings and sent as strings. No parsing happens here:
    ' "" becomes NULL, and any other text, such as "12.50", is passed through unchanged.
    lprms.Add(FieldNameToParamName("PropRealCash"), IIf(Subst.PropRealCash = "", DBNull.Value, Subst.PropRealCash))
    lprms.Add(FieldNameToParamName("PropPersCash"), IIf(Subst.PropPersCash = "", DBNull.Value, Subst.PropPersCash))
    lprms.Add(FieldNameToParamName("PropReal"), IIf(Subst.PropReal = "", DBNull.Value, Subst.PropReal))
    lprms.Add(FieldNameToParamName("PropPers"), IIf(Subst.PropPers = "", DBNull.Value, Subst.PropPers))

    lprms.Add(FieldNameToParamName("TaxGen"), IIf(Subst.TaxGen = "", DBNull.Value, Subst.TaxGen))
    lprms.Add(FieldNameToParamName("TaxHigh"), IIf(Subst.TaxHigh = "", DBNull.Value, Subst.TaxHigh))
    lprms.Add(FieldNameToParamName("TaxElec"), IIf(Subst.TaxElec = "", DBNull.Value, Subst.TaxElec))
    lprms.Add(FieldNameToParamName("TaxOther1"), IIf(Subst.TaxOther1 = "", DBNull.Value, Subst.TaxOther1))
    lprms.Add(FieldNameToParamName("TaxOther2"), IIf(Subst.TaxOther2 = "", DBNull.Value, Subst.TaxOther2))
    lprms.Add(FieldNameToParamName("TaxOther3"), IIf(Subst.TaxOther3 = "", DBNull.Value, Subst.TaxOther3))
    lprms.Add(FieldNameToParamName("TaxTotal"), IIf(Subst.TaxTotal = "", DBNull.Value, Subst.TaxTotal))

#Region "Townland Data"
    ' TownlandID uses the zero test, while MapNo and MapRef use the blank-string test, so the
    ' check for each Add has to follow that property's type.
    lprms.Add(FieldNameToParamName("TownlandID"), IIf(Subst.TownlandID = 0, DBNull.Value, Subst.TownlandID))
    lprms.Add(FieldNameToParamName("MapNo"), IIf(Subst.MapNo = "", DBNull.Value, Subst.MapNo))
    lprms.Add(FieldNameToParamName("MapRef"), IIf(Subst.MapRef = "", DBNull.Value, Subst.MapRef))
#End Region

#Region "OwnerShip"
    ' ImmedLessorsID is the only key in this section. The three-letter groups after it (J, S, D
    ' for each item, and A, R, P for Cont) each follow the same blank-to-NULL rule. Their fixed
    ' order has to match the column order in the command text.
    lprms.Add(FieldNameToParamName("ImmedLessorsID"), IIf(Subst.ImmedLessorsID = 0, DBNull.Value, Subst.ImmedLessorsID))

    lprms.Add(FieldNameToParamName("ContA"), IIf(Subst.ContA = "", DBNull.Value, Subst.ContA))
    lprms.Add(FieldNameToParamName("ContR"), IIf(Subst.ContR = "", DBNull.Value, Subst.ContR))
    lprms.Add(FieldNameToParamName("ContP"), IIf(Subst.ContP = "", DBNull.Value, Subst.ContP))

    lprms.Add(FieldNameToParamName("LandJ"), IIf(Subst.LandJ = "", DBNull.Value, Subst.LandJ))
    lprms.Add(FieldNameToParamName("LandS"), IIf(Subst.LandS = "", DBNull.Value, Subst.LandS))
    lprms.Add(FieldNameToParamName("LandD"), IIf(Subst.LandD = "", DBNull.Value, Subst.LandD))

    lprms.Add(FieldNameToParamName("BuildJ"), IIf(Subst.BuildJ = "", DBNull.Value, Subst.BuildJ))
    lprms.Add(FieldNameToParamName("BuildS"), IIf(Subst.BuildS = "", DBNull.Value, Subst.BuildS))
    lprms.Add(FieldNameToParamName("BuildD"), IIf(Subst.BuildD = "", DBNull.Value, Subst.BuildD))

    lprms.Add(FieldNameToParamName("RailJ"), IIf(Subst.RailJ = "", DBNull.Value, Subst.RailJ))
    lprms.Add(FieldNameToParamName("RailS"), IIf(Subst.RailS = "", DBNull.Value, Subst.RailS))
    lprms.Add(FieldNameToParamName("RailD"), IIf(Subst.RailD = "", DBNull.Value, Subst.RailD))

    lprms.Add(FieldNameToParamName("TotalJ"), IIf(Subst.TotalJ = "", DBNull.Value, Subst.TotalJ))
    lprms.Add(FieldNameToParamName("TotalS"), IIf(Subst.TotalS = "", DBNull.Value, Subst.TotalS))
    lprms.Add(FieldNameToParamName("TotalD"), IIf(Subst.TotalD = "", DBNull.Value, Subst.TotalD))

    lprms.Add(FieldNameToParamName("TitheAcreS"), IIf(Subst.TitheAcreS = "", DBNull.Value, Subst.TitheAcreS))
    lprms.Add(FieldNameToParamName("TitheAcreD"), IIf(Subst.TitheAcreD = "", DBNull.Value, Subst.TitheAcreD))

    lprms.Add(FieldNameToParamName("TitheAnnJ"), IIf(Subst.TitheAnnJ = "", DBNull.Value, Subst.TitheAnnJ))
    lprms.Add(FieldNameToParamName("TitheAnnS"), IIf(Subst.TitheAnnS = "", DBNull.Value, Subst.TitheAnnS))
    lprms.Add(FieldNameToParamName("TitheAnnD"), IIf(Subst.TitheAnnD = "", DBNull.Value, Subst.TitheAnnD))
#End Region


    ' Extra1 to Extra5 follow the same blank-to-NULL rule and are the last record fields before
    ' the audit values.
    lprms.Add(FieldNameToParamName("Extra1"), IIf(Subst.Extra1 = "", DBNull.Value, Subst.Extra1))
    lprms.Add(FieldNameToParamName("Extra2"), IIf(Subst.Extra2 = "", DBNull.Value, Subst.Extra2))
    lprms.Add(FieldNameToParamName("Extra3"), IIf(Subst.Extra3 = "", DBNull.Value, Subst.Extra3))
    lprms.Add(FieldNameToParamName("Extra4"), IIf(Subst.Extra4 = "", DBNull.Value, Subst.Extra4))
    lprms.Add(FieldNameToParamName("Extra5"), IIf(Subst.Extra5 = "", DBNull.Value, Subst.Extra5))

    ' UpdateDate and UpdatedBy are the only values added without a blank or zero check, so they go
    ' to the command exactly as Subst holds them.
    lprms.Add(FieldNameToParamName("UpdateDate"), Subst.UpdateDate)
    lprms.Add(FieldNameToParamName("UpdatedBy"), Subst.UpdatedBy)

    ' For an update, ID is added after every data field. The command text must therefore place its
    ' ID placeholder after all the others. A zero ID becomes NULL here too.
    If Actiontype = enmActionTypes.atUpdate Then lprms.Add(FieldNameToParamName("ID"), IIf(Subst.ID = 0, DBNull.Value, Subst.ID))

    ' Setting the local variable to Nothing only drops this reference. The parameters stay on the
    ' shared command for the caller to execute and later clear.
    lprms = Nothing
  End Sub
#End Region

End Class
