' Loads a tax-record document by ID into a modal birth-detail form and shows it. ShowModal
' attaches combo handlers, runs ControlsInit to clear the form, set input length limits and bind
' each lookup combo to its dictionary dataset, fetches the record into mudtPFLDocument, and then
' fills the controls through FormDataFill. When a copy ID is given, the form is cleared again and
' filled from a second record through FormDataFillCopy. mudtPFLDocument still holds the first
' record, and DetailData exposes it. mblnValueChange is reset only after all filling, so the
' dialog opens with the flag cleared.
Option Strict Off
Option Explicit On

Partial Public Class frmBirthDetail
    Inherits System.Windows.Forms.Form

#Region "Properties"
	
    'Declarations


    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            ' Returns the record fetched in ShowModal for iID, never the copy source, so callers
            ' see the record being edited even after a copy fill.
            DetailData = mudtPFLDocument
        End Get
    End Property
    ''' <summary>
    ''' Only stores the flag; no code here reads mbRequireName.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' iID is converted with CInt before the lookup, so a value outside the Integer range fails the
    ''' conversion. A CopyDataID of -1, the default, means no copy.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = iForm

        ' Combo handlers are attached before ControlsInit and filling, so they are in place for
        ' every later value set.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' Must run before FormDataFill: the combos need their data sources bound before
        ' SelectedValue can match an ID to a row.
        ControlsInit()

        Dim clsDoc As New CBLDoc

        ' The record is always fetched as a tax-record document type, whatever form the caller
        ' passed.
        mudtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CInt(iID))

        FormDataFill(mudtPFLDocument)
        If CopyDataID <> -1 Then
            ' Clearing removes the values from the first fill, so only the copy's values show.
            ' mudtPFLDocument is left untouched, which keeps DetailData tied to iID.
            MCommon.FormDataClear(Me)
            Dim udtPFLDocument As CBLDoc.PeopleFileLinkDocument
            udtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtPFLDocument)
        End If

        ' Runs after both fills, so any change flag set while controls were being populated is
        ' cleared. ShowDialog then blocks until the form closes.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub





    ''' <summary>
    ''' Runs in a fixed order: clear the form, set length limits, load the dictionary datasets, bind
    ''' the combos, then fill the month list.
    ''' </summary>
    Private Sub ControlsInit()
        'Max lengths

        MCommon.FormDataClear(Me)

        ' Numeric and short code fields are limited to 10 characters, free-text places and
        ' addresses to 100, and remarks to 65535.
        txtMAge.MaxLength = 10
        txtAge.MaxLength = 10

        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtStillborn.MaxLength = 10

        txtDead.MaxLength = 10
        txtMIndustry.MaxLength = 100
        txtMColor.MaxLength = 50
        txtFColor.MaxLength = 50
        txtMotherStreetNo.MaxLength = 10
        txtBirthOrder.MaxLength = 10
        txtNoborn.MaxLength = 10
        txtTime.MaxLength = 10
        txtIndustry.MaxLength = 100
        txtPhysadd.MaxLength = 100
        txtInformantadd.MaxLength = 100
        txtMBirthPlace.MaxLength = 100
        txtFBirthPlace.MaxLength = 100
        txtLiving.MaxLength = 10
        txtColor.MaxLength = 10
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100


        ' For multi-column combos, the limit goes on the embedded TextBox, which caps what the
        ' user can type rather than the list contents.
        cboName6.TextBox.MaxLength = 100
        cboName5.TextBox.MaxLength = 100
        cboOccupation_Mother.TextBox.MaxLength = 100
        cboState_Mather.TextBox.MaxLength = 100
        cboParish_Mather.TextBox.MaxLength = 100
        cboCounty_Mather.TextBox.MaxLength = 100
        cboTownShip_Mather.TextBox.MaxLength = 100
        cboCity_Mather.TextBox.MaxLength = 100
        cboCountry_Mather.TextBox.MaxLength = 100
        cboStreet_Mather.TextBox.MaxLength = 100

        cboStreetName.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        cboSurname.TextBox.MaxLength = 100

        cboCity_Father.TextBox.MaxLength = 100
        cboTownShip_Father.TextBox.MaxLength = 100
        cboCounty_Father.TextBox.MaxLength = 100
        cboCountry_Father.TextBox.MaxLength = 100
        cboName2.TextBox.MaxLength = 100
        cboName1.TextBox.MaxLength = 100
        cboOccupation_Father.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboState_Father.TextBox.MaxLength = 100
        cboParish_Father.TextBox.MaxLength = 100
        'Bind combos to dictionary data
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        ' Each dataset is loaded once and shared. For example, mdsState backs both the father and
        ' mother state combos, and mdsName backs four name combos.
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)

        ' ComboInit takes the ID column as the value member and the second column as the display
        ' text. Both street combos share the street dataset.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboStreet_Mather, mdsStreetName, "StreetID", "Street")

        MCommon.ComboInit(cboOccupation_Mother, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboState_Mather, mdsState, "StateID", "State")
        MCommon.ComboInit(cboParish_Mather, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboCounty_Mather, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboTownShip_Mather, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(cboCity_Mather, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboCountry_Mather, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(cboName5, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboName6, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboName2, mdsName, "NameID", "Name")

        MCommon.ComboInit(cboName1, mdsName, "NameID", "Name")
        MCommon.ComboInit(cboOccupation_Father, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboRole, mdsRole, "RoleID", "Role")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboState_Father, mdsState, "StateID", "State")
        MCommon.ComboInit(cboParish_Father, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(cboCity_Father, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboTownShip_Father, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(cboCounty_Father, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboCountry_Father, mdsCountry, "CountryID", "Country")

        ' The given-name combo shows the AlternateGiven column while matching on GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        ' The month list is filled by its own helper instead of coming from a dictionary dataset.
        MCommon.MonthComboFill(cboMonth)


        txtRemarks.MaxLength = 65535
    End Sub
    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub

    ''' <summary>
    ''' Copies one record into the controls: lookup IDs go to combo SelectedValue, plain values go
    ''' to text boxes, and flags go to check boxes. The combos must already be bound by
    ''' ControlsInit.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        'data
        cboState_Father.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish_Father.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity_Father.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownShip_Father.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty_Father.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry_Father.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)

        cboOccupation_Father.SelectedValue = IIf(iPFLDocument.OccupationID = Nothing, Nothing, iPFLDocument.OccupationID)
        cboOccupation_Mother.SelectedValue = IIf(iPFLDocument.Occupation_MotherID = Nothing, Nothing, iPFLDocument.Occupation_MotherID)
        cboState_Mather.SelectedValue = IIf(iPFLDocument.State_MatherID = Nothing, Nothing, iPFLDocument.State_MatherID)
        cboParish_Mather.SelectedValue = IIf(iPFLDocument.Parish_MatherID = Nothing, Nothing, iPFLDocument.Parish_MatherID)
        cboCounty_Mather.SelectedValue = IIf(iPFLDocument.County_MatherID = Nothing, Nothing, iPFLDocument.County_MatherID)
        cboTownShip_Mather.SelectedValue = IIf(iPFLDocument.TownShip_MatherID = Nothing, Nothing, iPFLDocument.TownShip_MatherID)
        cboCity_Mather.SelectedValue = IIf(iPFLDocument.City_MatherID = Nothing, Nothing, iPFLDocument.City_MatherID)
        cboCountry_Mather.SelectedValue = IIf(iPFLDocument.Country_MatherID = Nothing, Nothing, iPFLDocument.Country_MatherID)
        cboName5.SelectedValue = IIf(iPFLDocument.PhysicianID = Nothing, Nothing, iPFLDocument.PhysicianID)
        cboName6.SelectedValue = IIf(iPFLDocument.InformantID = Nothing, Nothing, iPFLDocument.InformantID)
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = Nothing, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = Nothing, Nothing, iPFLDocument.ParentsID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)

        ' The explicit test against 0 has the same effect as the Nothing test above for numeric
        ' IDs: 0 means no street is selected.
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)
        cboStreet_Mather.SelectedValue = IIf(iPFLDocument.Street_MatherID = 0, Nothing, iPFLDocument.Street_MatherID)

        ' With Option Strict Off, each value is converted to text implicitly, so numeric fields
        ' such as MAge or Year show their string form.
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtStillborn.Text = iPFLDocument.Stillborn
        txtDead.Text = iPFLDocument.Dead
        txtMIndustry.Text = iPFLDocument.MIndustry
        txtMAge.Text = iPFLDocument.MAge
        txtMColor.Text = iPFLDocument.MColor
        txtFColor.Text = iPFLDocument.FColor
        txtMotherStreetNo.Text = iPFLDocument.MotherStreetNo
        txtBirthOrder.Text = iPFLDocument.BirthOrder
        txtNoborn.Text = iPFLDocument.Noborn
        txtTime.Text = iPFLDocument.Time
        txtIndustry.Text = iPFLDocument.Industry
        txtPhysadd.Text = iPFLDocument.Physadd
        txtInformantadd.Text = iPFLDocument.Informantadd
        txtMBirthPlace.Text = iPFLDocument.MBirthPlace
        txtFBirthPlace.Text = iPFLDocument.FBirthPlace
        txtLiving.Text = iPFLDocument.Living
        txtColor.Text = iPFLDocument.Color
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks

        ' Page is the only text value that is trimmed. Because Trim is called on it directly, Page
        ' must not be Nothing.
        txtPage.Text = iPFLDocument.Page.Trim
        ' The check boxes take the record's Legitimate and Primary values directly, so a false
        ' value unchecks them.
        chkLegitimate.Checked = iPFLDocument.Legitimate
        chkPrimary.Checked = iPFLDocument.Primary
    End Sub
End Class
