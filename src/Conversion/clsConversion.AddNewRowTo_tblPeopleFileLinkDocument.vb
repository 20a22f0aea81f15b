' Converts one person-to-document link row from the old database into a row of
' tblPeopleFileLinkDocument in the new one. The document ID is resolved in the new database from
' the old PersonalFileID, a census link is registered, and the row's ID comes from
' MCommon.MaxIDGet. Columns shared by all types are then set. A Select Case on DocType maps the
' old row's generic columns onto type-specific fields, looking up place names in the old
' tblLocation table and turning names into dictionary IDs through GetDictID. The filled row is
' saved with CBLDoc.DocumentUpdate, and types not handled return False.
Imports Clooz.Library
Imports System.Data.OleDb
Imports System.Console

Namespace Conversion
    Partial Public Class clsConversion
        ''' <summary>
        ''' Returns True once the row is saved, and False for any DocType not listed in the Select
        ''' Case, including the default of -1. All copied values come from OldRowPFL. The new
        ''' connection is used only to resolve the document ID, while tblLocation lookups go through
        ''' oOldCloozConnect. Failures while saving are rethrown with the PersonalFileID in the
        ''' message, so the caller can tell which old row failed.
        ''' </summary>
        Private Function AddNewRowTo_tblPeopleFileLinkDocument(OldRowD As DataRow, OldRowPFL As DataRow, oNewCloozConnect As OleDbConnection, i As Integer, Optional ByVal DocType As CBLDoc.DocTypeEnum = -1) As Boolean
            Dim oDocRowPFL As CBLDoc.PeopleFileLinkDocument
            ' GetDocumentID resolves the old PersonalFileID to a document ID in the new database,
            ' and the link row then points at that ID.
            Dim DocID As Integer = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)

            ' делаем связку с документом
            Dim oCen As New CBLCensus
            ' CensusLink runs before DocType is checked, so it is called even for types that later
            ' reach Case Else and return False. Its return value is overwritten by DocumentUpdate
            ' below and is never examined.
            Dim iRetVal As Integer = oCen.CensusLink(DocType, DocID, OldRowPFL("PersonID"), "People")
            ' The key comes from MaxIDGet over the ID column of the target table and is assigned
            ' before any other column is copied.
            oDocRowPFL.ID = MCommon.MaxIDGet("tblPeopleFileLinkDocument", "ID")
            oDocRowPFL.DocumentID = DocID
            oDocRowPFL.PersonID = OldRowPFL("PersonID")
            oDocRowPFL.DocumentTypeID = DocType
            ' IIf maps a DBNull foreign key to 0, so SurnameID DBNull gives 0 and SurnameID 17
            ' gives 17. IIf evaluates both branches, which does no harm here because reading a
            ' DBNull column does not throw. The same pattern is used for every ID column below.
            oDocRowPFL.SurnameID = IIf(IsDBNull(OldRowPFL("SurnameID")), 0, OldRowPFL("SurnameID"))
            oDocRowPFL.GivenID = IIf(IsDBNull(OldRowPFL("GivenID")), 0, OldRowPFL("GivenID"))
            ' Concatenating with an empty string turns a DBNull text column into an empty string,
            ' so Page "12" stays "12" and DBNull becomes "". Every text column below uses the same
            ' idiom.
            oDocRowPFL.Page = OldRowPFL("Page") & ""
            oDocRowPFL.Remarks = OldRowPFL("Remarks") & ""
            ' The update stamp is kept only when mblnPFLEntered is set and the old row's Entered
            ' flag is True. In that case the row gets today's date and the current user name.
            ' Every other case gets MCommon.GetDefDate() and an empty user.
            If mblnPFLEntered Then
                If OldRowPFL("Entered") = True Then
                    oDocRowPFL.UpdateDate = Now.Date
                    oDocRowPFL.UpdatedBy = MCommon.gstrUserName
                Else
                    oDocRowPFL.UpdateDate = MCommon.GetDefDate()
                    oDocRowPFL.UpdatedBy = ""
                End If
            Else
                oDocRowPFL.UpdateDate = MCommon.GetDefDate()
                oDocRowPFL.UpdatedBy = ""
            End If
            ' Each case copies the same old generic columns into different target fields, so one
            ' old column can mean different things. For example, Veteran'sWidow becomes SpouseID
            ' for death records but KinID for funeral records.
            Select Case DocType
                ' Correspondence links carry only sex and age on top of the shared fields.
                Case CBLDoc.DocTypeEnum.dtCorrespondence
                    oDocRowPFL.Sex = OldRowPFL("Sex") & ""
                    oDocRowPFL.Age = OldRowPFL("Age") & ""

                Case CBLDoc.DocTypeEnum.dtDeathRecord
                    oDocRowPFL.Day = OldRowPFL("Day") & ""
                    ' GetMonthNumberByName turns the month name stored in the old row into the
                    ' MonthID value.
                    oDocRowPFL.MonthID = GetMonthNumberByName(OldRowPFL("Month"))
                    oDocRowPFL.Year = OldRowPFL("Year") & ""
                    oDocRowPFL.CityID = IIf(IsDBNull(OldRowPFL("CityID")), 0, OldRowPFL("CityID"))
                    oDocRowPFL.TownShipID = IIf(IsDBNull(OldRowPFL("TownShipID")), 0, OldRowPFL("TownShipID"))
                    oDocRowPFL.CountyID = IIf(IsDBNull(OldRowPFL("CountyID")), 0, OldRowPFL("CountyID"))
                    oDocRowPFL.CountryID = IIf(IsDBNull(OldRowPFL("CountryID")), 0, OldRowPFL("CountryID"))
                    oDocRowPFL.StreetID = IIf(IsDBNull(OldRowPFL("StreetID")), 0, OldRowPFL("StreetID"))
                    oDocRowPFL.StateID = IIf(IsDBNull(OldRowPFL("StateID")), 0, OldRowPFL("StateID"))
                    oDocRowPFL.StreetNo = OldRowPFL("Street#") & ""
                    ' Color is copied only when mblnPFLColor is set; otherwise the Color field is
                    ' left unassigned.
                    If mblnPFLColor Then
                        oDocRowPFL.Color = OldRowPFL("Color") & ""
                    End If
                    oDocRowPFL.Sex = OldRowPFL("Sex") & ""
                    oDocRowPFL.Age = OldRowPFL("Age") & ""
                    oDocRowPFL.Marital = OldRowPFL("M/S/Wd") & ""
                    ' Names are stored as text in the old row and are turned into dictionary IDs
                    ' by GetDictID in name mode. The location lookups below use place mode
                    ' instead.
                    oDocRowPFL.ParentsID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Father"))
                    oDocRowPFL.Parents_MotherID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Mother"))
                    oDocRowPFL.BirthPlace = OldRowPFL("BirthPlace") & ""
                    oDocRowPFL.FBirthPlace = OldRowPFL("FTongue") & ""
                    oDocRowPFL.MBirthPlace = OldRowPFL("MTongue") & ""
                    ' Death records reuse the old pension columns: PensionerName holds the
                    ' informant, Veteran'sWidow the spouse, and Disability fills Cause.
                    oDocRowPFL.InformantID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("PensionerName"))
                    oDocRowPFL.SpouseID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Veteran'sWidow"))
                    oDocRowPFL.Cause = OldRowPFL("Disability") & ""
                    oDocRowPFL.OccupationID = IIf(IsDBNull(OldRowPFL("OccupationID")), 0, OldRowPFL("OccupationID"))
                    oDocRowPFL.ParishID = IIf(IsDBNull(OldRowPFL("Place4ID")), 0, OldRowPFL("Place4ID"))
                    oDocRowPFL.RoleID = IIf(IsDBNull(OldRowPFL("Place5ID")), 0, OldRowPFL("Place5ID"))
                    Dim StrPlace As String
                    Dim Valueq As Object
                    ' The location is looked up only for a non-null, non-zero LocationID; a zero
                    ' or DBNull ID gives BurialID 0 without a query. The query runs on
                    ' oOldCloozConnect, the old database, not on the new connection passed in.
                    If Not IsDBNull(OldRowPFL("LocationID")) AndAlso OldRowPFL("LocationID") <> 0 Then
                        Dim oCommand = New OleDbCommand("Select Location from tblLocation Where LocationID=?", oOldCloozConnect)
                        oCommand.Parameters.AddWithValue("LocationID", OldRowPFL("LocationID"))
                        ' ExecuteScalar returns DBNull for a null Location, which is mapped to an
                        ' empty string below. If no tblLocation row matches, it returns Nothing,
                        ' which is not DBNull, so StrPlace is set to Nothing and passed to
                        ' GetDictID as is.
                        Valueq = oCommand.ExecuteScalar()
                        StrPlace = ""
                        If (IsDBNull(Valueq)) Then
                            StrPlace = ""
                        Else
                            StrPlace = Valueq
                        End If
                        ' For death records the resolved place becomes the burial place, not
                        ' PlaceID.
                        oDocRowPFL.BurialID = GetDictID(CBLDictionary.DictionaryModesEnum.dmPlace, StrPlace)
                    Else
                        oDocRowPFL.BurialID = 0
                    End If
                    ' Extra11 to Extra18 are the old row's spare columns. For death records they
                    ' hold, in order, the birth date, informant address, physician, physician
                    ' address, burial date, undertaker, undertaker address and SSN.
                    oDocRowPFL.Birthdate = OldRowPFL("Extra11") & ""
                    oDocRowPFL.Informantadd = OldRowPFL("Extra12") & ""
                    oDocRowPFL.PhysicianID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Extra13"))
                    oDocRowPFL.Physadd = OldRowPFL("Extra14") & ""
                    oDocRowPFL.BurialDate = OldRowPFL("Extra15") & ""
                    oDocRowPFL.UndertakerID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Extra16"))
                    oDocRowPFL.Uaddress = OldRowPFL("Extra17") & ""
                    oDocRowPFL.SSN = OldRowPFL("Extra18") & ""
                    ' Extra20 becomes the Primary flag, with DBNull read as False.
                    oDocRowPFL.Primary = IIf(IsDBNull(OldRowPFL("Extra20")), False, OldRowPFL("Extra20"))
                ' Funeral records map the old columns differently from death records. BirthPlace
                ' fills DeathPlace and Read fills Shipment, while Rank, Company and Reg/Vess hold
                ' the lot, section and grave.
                Case CBLDoc.DocTypeEnum.dtFuneralRecord
                    oDocRowPFL.Day = OldRowPFL("Day") & ""
                    oDocRowPFL.MonthID = GetMonthNumberByName(OldRowPFL("Month"))
                    oDocRowPFL.Year = OldRowPFL("Year") & ""
                    oDocRowPFL.CityID = IIf(IsDBNull(OldRowPFL("CityID")), 0, OldRowPFL("CityID"))
                    oDocRowPFL.TownShipID = IIf(IsDBNull(OldRowPFL("TownShipID")), 0, OldRowPFL("TownShipID"))
                    oDocRowPFL.CountyID = IIf(IsDBNull(OldRowPFL("CountyID")), 0, OldRowPFL("CountyID"))
                    oDocRowPFL.CountryID = IIf(IsDBNull(OldRowPFL("CountryID")), 0, OldRowPFL("CountryID"))
                    oDocRowPFL.StateID = IIf(IsDBNull(OldRowPFL("StateID")), 0, OldRowPFL("StateID"))
                    oDocRowPFL.Sex = OldRowPFL("Sex") & ""
                    oDocRowPFL.Age = OldRowPFL("Age") & ""
                    oDocRowPFL.DeathPlace = OldRowPFL("BirthPlace") & ""
                    oDocRowPFL.Shipment = IIf(IsDBNull(OldRowPFL("Read")), False, OldRowPFL("Read"))
                    oDocRowPFL.BillPayerID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("PensionerName"))
                    oDocRowPFL.KinID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Veteran'sWidow"))
                    oDocRowPFL.Cause = OldRowPFL("Disability") & ""
                    oDocRowPFL.LotNo = OldRowPFL("Rank") & ""
                    oDocRowPFL.Section = OldRowPFL("Company") & ""
                    oDocRowPFL.Grave = OldRowPFL("Reg/Vess") & ""
                    oDocRowPFL.ParishID = IIf(IsDBNull(OldRowPFL("Place4ID")), 0, OldRowPFL("Place4ID"))
                    oDocRowPFL.RoleID = IIf(IsDBNull(OldRowPFL("Place5ID")), 0, OldRowPFL("Place5ID"))
                    oDocRowPFL.Billadd = OldRowPFL("Extra12") & ""
                    oDocRowPFL.PhysicianID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Extra13"))
                    oDocRowPFL.Physadd = OldRowPFL("Extra14") & ""
                    ' Extra15 here is the death date, whereas death records read the same column
                    ' as the burial date.
                    oDocRowPFL.Deathdate = OldRowPFL("Extra15") & ""
                    oDocRowPFL.Residence = OldRowPFL("Extra16") & ""
                    oDocRowPFL.Funeral = OldRowPFL("Extra17") & ""
                    oDocRowPFL.Primary = IIf(IsDBNull(OldRowPFL("Extra20")), False, OldRowPFL("Extra20"))
                    ' This is the same location lookup as for death records, again stored in
                    ' BurialID.
                    If Not IsDBNull(OldRowPFL("LocationID")) AndAlso OldRowPFL("LocationID") <> 0 Then
                        Dim oCommand = New OleDbCommand("Select Location from tblLocation Where LocationID=?", oOldCloozConnect)
                        oCommand.Parameters.AddWithValue("LocationID", OldRowPFL("LocationID"))
                        Dim Value = oCommand.ExecuteScalar()
                        Dim StrPlace = ""
                        If (IsDBNull(Value)) Then
                            StrPlace = ""
                        Else
                            StrPlace = Value
                        End If
                        oDocRowPFL.BurialID = GetDictID(CBLDictionary.DictionaryModesEnum.dmPlace, StrPlace)
                    Else
                        oDocRowPFL.BurialID = 0
                    End If
                ' These six types share one mapping, and the looked-up location goes into PlaceID
                ' rather than BurialID.
                Case CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtMarriageRecord, _
                     CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtGenericDocument
                    oDocRowPFL.Day = OldRowPFL("Day") & ""
                    oDocRowPFL.MonthID = GetMonthNumberByName(OldRowPFL("Month"))
                    oDocRowPFL.Year = OldRowPFL("Year") & ""
                    oDocRowPFL.CityID = IIf(IsDBNull(OldRowPFL("CityID")), 0, OldRowPFL("CityID"))
                    oDocRowPFL.TownShipID = IIf(IsDBNull(OldRowPFL("TownShipID")), 0, OldRowPFL("TownShipID"))
                    oDocRowPFL.CountyID = IIf(IsDBNull(OldRowPFL("CountyID")), 0, OldRowPFL("CountyID"))
                    oDocRowPFL.CountryID = IIf(IsDBNull(OldRowPFL("CountryID")), 0, OldRowPFL("CountryID"))
                    oDocRowPFL.StreetID = IIf(IsDBNull(OldRowPFL("StreetID")), 0, OldRowPFL("StreetID"))
                    oDocRowPFL.StateID = IIf(IsDBNull(OldRowPFL("StateID")), 0, OldRowPFL("StateID"))
                    oDocRowPFL.StreetNo = OldRowPFL("Street#") & ""
                    oDocRowPFL.Sex = OldRowPFL("Sex") & ""
                    oDocRowPFL.Age = OldRowPFL("Age") & ""
                    oDocRowPFL.ParentsID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Father"))
                    oDocRowPFL.Parents_MotherID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Mother"))
                    oDocRowPFL.SpouseID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Veteran'sWidow"))
                    oDocRowPFL.ParishID = IIf(IsDBNull(OldRowPFL("Place4ID")), 0, OldRowPFL("Place4ID"))
                    oDocRowPFL.RoleID = IIf(IsDBNull(OldRowPFL("Place5ID")), 0, OldRowPFL("Place5ID"))
                    Dim StrPlace As String
                    Dim Value
                    If Not IsDBNull(OldRowPFL("LocationID")) AndAlso OldRowPFL("LocationID") <> 0 Then
                        Dim oCommand = New OleDbCommand("Select Location from tblLocation Where LocationID=?", oOldCloozConnect)
                        oCommand.Parameters.AddWithValue("LocationID", OldRowPFL("LocationID"))
                        Value = oCommand.ExecuteScalar()
                        StrPlace = ""
                        If (IsDBNull(Value)) Then
                            StrPlace = ""
                        Else
                            StrPlace = Value
                        End If
                        oDocRowPFL.PlaceID = GetDictID(CBLDictionary.DictionaryModesEnum.dmPlace, StrPlace)
                    Else
                        oDocRowPFL.PlaceID = 0
                    End If
                    oDocRowPFL.Primary = IIf(IsDBNull(OldRowPFL("Extra20")), False, OldRowPFL("Extra20"))
                ' SSDI rows fill Dday, Month_DiedID and Dyear instead of Day, MonthID and Year
                ' from the same old date columns.
                Case CBLDoc.DocTypeEnum.dtSSDI
                    oDocRowPFL.Dday = OldRowPFL("Day") & ""
                    oDocRowPFL.Month_DiedID = GetMonthNumberByName(OldRowPFL("Month"))
                    oDocRowPFL.Dyear = OldRowPFL("Year") & ""
                    oDocRowPFL.CityID = IIf(IsDBNull(OldRowPFL("CityID")), 0, OldRowPFL("CityID"))
                    oDocRowPFL.TownShipID = IIf(IsDBNull(OldRowPFL("TownShipID")), 0, OldRowPFL("TownShipID"))
                    oDocRowPFL.CountyID = IIf(IsDBNull(OldRowPFL("CountyID")), 0, OldRowPFL("CountyID"))
                    oDocRowPFL.CountryID = IIf(IsDBNull(OldRowPFL("CountryID")), 0, OldRowPFL("CountryID"))
                    oDocRowPFL.StreetID = IIf(IsDBNull(OldRowPFL("StreetID")), 0, OldRowPFL("StreetID"))
                    oDocRowPFL.StateID = IIf(IsDBNull(OldRowPFL("StateID")), 0, OldRowPFL("StateID"))
                    oDocRowPFL.Sex = OldRowPFL("Sex") & ""
                    oDocRowPFL.Age = OldRowPFL("Age") & ""
                    oDocRowPFL.ParentsID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Father"))
                    oDocRowPFL.Parents_MotherID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Mother"))
                    oDocRowPFL.SpouseID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("Veteran'sWidow"))
                    oDocRowPFL.ParishID = IIf(IsDBNull(OldRowPFL("Place4ID")), 0, OldRowPFL("Place4ID"))
                    oDocRowPFL.RoleID = IIf(IsDBNull(OldRowPFL("Place5ID")), 0, OldRowPFL("Place5ID"))
                    ' StrPlace is declared outside the If so it is still in scope for the Remarks
                    ' line below. It stays empty when there is no LocationID.
                    Dim StrPlace = ""
                    If Not IsDBNull(OldRowPFL("LocationID")) AndAlso OldRowPFL("LocationID") <> 0 Then
                        Dim oCommand = New OleDbCommand("Select Location from tblLocation Where LocationID=?", oOldCloozConnect)
                        oCommand.Parameters.AddWithValue("LocationID", OldRowPFL("LocationID"))
                        Dim Value = oCommand.ExecuteScalar()
                        StrPlace = ""
                        If (IsDBNull(Value)) Then
                            StrPlace = ""
                        Else
                            StrPlace = Value
                        End If
                        oDocRowPFL.PlaceID = GetDictID(CBLDictionary.DictionaryModesEnum.dmPlace, StrPlace)
                    Else
                        oDocRowPFL.PlaceID = 0
                    End If
                    ' The place name is prepended to the remarks: place "Springfield" and remarks
                    ' "born 1890" give "Springfield", a CRLF, then "born 1890". With no location
                    ' StrPlace is empty, so Remarks still gains a leading line break.
                    oDocRowPFL.Remarks = StrPlace & vbCrLf & oDocRowPFL.Remarks
                    oDocRowPFL.Primary = IIf(IsDBNull(OldRowPFL("Extra20")), False, OldRowPFL("Extra20"))

                    ' Наследники
                    ' не обрабатываем
                Case Else
                    ' Any other DocType, including the default -1, returns False, and no link row
                    ' is saved.
                    Return False
            End Select

            Dim DocDB As CBLDoc
            Try
                DocDB = New CBLDoc
                ' DocumentUpdate writes the filled structure for the given DocType. Its return
                ' value replaces iRetVal but is not checked, so True is returned whenever no
                ' exception is thrown.
                iRetVal = DocDB.DocumentUpdate(DocType, oDocRowPFL)
            Catch ex As Exception
                ' The new exception carries only the original message text, prefixed with the
                ' PersonalFileID of the row being converted. The original exception is not
                ' attached as its InnerException.
                Dim Err As New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & ex.Message & "")
                Throw Err
            End Try
            Return True
        End Function

    End Class
End Namespace
