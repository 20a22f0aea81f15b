' Loads one 1901 Canadian building census detail record through CBLCensus, shows it in text and
' combo boxes, and writes the edited values back when the exit button is pressed. ShowModal runs
' in a fixed order: it wires combo handlers, clears and sets up the controls, loads the record
' into mudtCANCensusDetail, fills the form, and may then replace the shown values with those of a
' second record. The mudtCANCensusDetail field is shared by every step: ShowModal loads it,
' FormDataGet overwrites its fields from the controls, btnExit_Click saves it, and DetailData
' exposes it. mblnValueChange is cleared after loading, saving and cancelling.
Imports Janus.Windows.GridEX

Partial Public Class frm1901BldgCanadaDetail
    Inherits System.Windows.Forms.Form

#Region "Properties"
    ''' <summary>
    ''' Returns the record object the form holds. FormDataGet writes into this same object before
    ''' saving, so after an OK result it carries the values that were passed to CensusUpdate.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
        Get
            Return mudtCANCensusDetail
        End Get
    End Property
#End Region

#Region "Windows Constructor "

    ''' <summary>
    ''' Entry point for callers. The steps must stay in this order: ControlsInit binds the religion
    ''' and month combos before any fill sets their SelectedValue. The form then blocks in
    ''' ShowDialog until it closes. CInt(ID) throws OverflowException for IDs outside the Integer
    ''' range.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form

        'Add handlers to every combo box 
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        Call ControlsInit()

        Dim clsCensus As New CBLCensus

        Dim udtDefault As CBLCensus.CANCensusDetails_A
        udtDefault = New CBLCensus.CANCensusDetails_A
        ' If() substitutes a new empty CANCensusDetails_A when CANCensusGet returns Nothing, so a
        ' missing record still gives the form an object to fill and later save into.
        mudtCANCensusDetail = If(clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CInt(ID)), udtDefault)
        Call FormDataFill(mudtCANCensusDetail)

        ' -1 is the value meaning "no copy". When another ID is given, the form is cleared and
        ' refilled from that record. mudtCANCensusDetail still holds the record for ID, so saving
        ' stores the copied values under ID's record, not the source's.
        If CopyDataID <> -1 Then
            Call MCommon.FormDataClear(Me)
            Dim udtData As CBLCensus.CANCensusDetails_A
            ' Reuses the same empty fallback object as the first lookup. FormDataFillCopy only
            ' reads from it.
            udtData = If(clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CopyDataID), udtDefault)
            Call FormDataFillCopy(udtData)
        End If

        ' Cleared after all filling so the dialog opens in an unchanged state.
        mblnValueChange = False

        ' Modal. It returns OK only when btnExit_Click completes the update.
        Call Me.ShowDialog()
    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Every control is cleared first, so nothing from an earlier use remains. Count-type fields
    ''' are capped at 10 characters, the name-like fields at 100 or 255, and the remarks at 65535.
    ''' </summary>
    Private Sub ControlsInit()

        'Clear all controls on the form
        Call MCommon.FormDataClear(Me)

        'Set the max text length
        txtHabilitation.MaxLength = 100
        txtReason.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtEnumerated_Year.MaxLength = 10
        cboEnumerated_MonthID.TextBox.MaxLength = 100
        txtEnumerated_Day.MaxLength = 10
        txtPublicSchool_Year.MaxLength = 10
        cboPublicSchool_MonthID.TextBox.MaxLength = 100
        txtPublicSchool_Day.MaxLength = 10
        txtPublicSchool_Scholars.MaxLength = 10
        txtPublicSchool_Teachers.MaxLength = 10
        txtPublicSchool_Rooms.MaxLength = 10
        cboReligion1.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        txtSundaySchool_Scholars.MaxLength = 10
        txtSundaySchool_Officers.MaxLength = 10
        txtChurch_Communicants.MaxLength = 10
        txtChurch_Capacity.MaxLength = 10
        txtREOtherwise_Manufacturing.MaxLength = 10
        txtREOtherwise_Silos.MaxLength = 10
        txtREOtherwise_Barns.MaxLength = 10
        txtREOtherwise_Stores.MaxLength = 10
        txtREOtherwise_Dwelling.MaxLength = 10
        txtREOtherwise_Town.MaxLength = 10
        txtREOtherwise_Total.MaxLength = 10
        txtREOwned_Manifacturing.MaxLength = 10
        txtREOwned_Silos.MaxLength = 10
        txtREOwned_Barns.MaxLength = 10
        txtREOwned_Stores.MaxLength = 10
        txtREOwned_Dwelling.MaxLength = 10
        txtREOwned_Town.MaxLength = 10
        txtREOwned_Total.MaxLength = 10
        txtHouses_Inmates.MaxLength = 10
        txtHouses_Rooms.MaxLength = 10
        txtHouses_Families.MaxLength = 10
        txtHouses_Buildings.MaxLength = 10
        txtCompany.MaxLength = 255
        txtHouses_Inhabited.MaxLength = 10
        txtHouses_Vacant.MaxLength = 10
        txtHouses_InConstruction.MaxLength = 10
        txtPreLine.MaxLength = 10
        txtPrePage.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        'Set the religion ComboBoxes
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        ' Both religion combos are bound to the one mdsReligion data set, passing ReligionID and
        ' Religion as the column names.
        Call MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        Call MCommon.ComboInit(cboReligion1, mdsReligion, "ReligionID", "Religion")

        'Initialize the Public School MonthID ComboBox
        Call MCommon.MonthComboFill(cboPublicSchool_MonthID)
        'Initialize the Enumerated MonthID ComboBox
        Call MCommon.MonthComboFill(cboEnumerated_MonthID)
    End Sub

    ''' <summary>
    ''' Mirrors FormDataFill except that txtLine is never set. After the clear in ShowModal, the
    ''' line number stays empty when copying, while page, reference page/line and all counts come
    ''' from the source record.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        'Set the controls with proper values
        txtPage.Text = CANCensusDetail.Page.Trim
        txtPreLine.Text = CANCensusDetail.RefLineNo.Trim
        txtPrePage.Text = CANCensusDetail.RefPage.Trim
        txtHabilitation.Text = CANCensusDetail.PlaceOfHabitation
        txtHouses_InConstruction.Text = CANCensusDetail.HousesConstruction
        txtHouses_Inhabited.Text = CANCensusDetail.HousesInhabited
        txtHouses_Buildings.Text = CANCensusDetail.Buildings
        txtHouses_Families.Text = CANCensusDetail.Families
        txtHouses_Inmates.Text = CANCensusDetail.Inmates
        txtHouses_Rooms.Text = CANCensusDetail.Rooms
        txtHouses_Vacant.Text = CANCensusDetail.HousesVacant
        txtREOwned_Barns.Text = CANCensusDetail.RealEstateBarns
        txtREOwned_Dwelling.Text = CANCensusDetail.RealEstateHouses
        txtREOwned_Manifacturing.Text = CANCensusDetail.RealEstateMan
        txtREOwned_Silos.Text = CANCensusDetail.RealEstateSilos
        txtREOwned_Stores.Text = CANCensusDetail.RealEstateWarehouses
        txtREOwned_Total.Text = CANCensusDetail.RealEstateTotalAcres
        txtREOwned_Town.Text = CANCensusDetail.RealEstateTown
        txtREOtherwise_Barns.Text = CANCensusDetail.RealEstateOthBarns
        txtREOtherwise_Dwelling.Text = CANCensusDetail.RealEstateOthHouses
        txtREOtherwise_Manufacturing.Text = CANCensusDetail.RealEstateOthMan
        txtREOtherwise_Silos.Text = CANCensusDetail.RealEstateOthSilos
        txtREOtherwise_Stores.Text = CANCensusDetail.RealEstateOthWarehouses
        txtREOtherwise_Total.Text = CANCensusDetail.RealEstateOthTotalAcres
        txtREOtherwise_Town.Text = CANCensusDetail.RealEstateOthTown
        txtChurch_Capacity.Text = CANCensusDetail.ChurchSeats
        txtChurch_Communicants.Text = CANCensusDetail.ChurchCom
        txtSundaySchool_Officers.Text = CANCensusDetail.SunSchoolOffices
        txtSundaySchool_Scholars.Text = CANCensusDetail.SunSchoolScholars
        txtPublicSchool_Day.Text = CANCensusDetail.PubSchoolDay
        txtPublicSchool_Rooms.Text = CANCensusDetail.PubSchoolRooms
        txtPublicSchool_Scholars.Text = CANCensusDetail.PubSchoolScholars
        txtPublicSchool_Teachers.Text = CANCensusDetail.PubSchoolTeachers
        txtPublicSchool_Year.Text = CANCensusDetail.PubSchoolYear
        txtReason.Text = CANCensusDetail.Reason
        txtEnumerated_Day.Text = CANCensusDetail.Day
        txtEnumerated_Year.Text = CANCensusDetail.Year
        txtRemarks.Text = CANCensusDetail.Remarks
        ' A stored ID of 0 means "none chosen" and leaves the combo empty. For example,
        ' ChurchReligionID 0 gives SelectedValue Nothing, while 5 selects the religion whose value
        ' is 5. FormDataGet maps an empty combo back to 0.
        cboReligion.SelectedValue = IIf(CANCensusDetail.ChurchReligionID = 0, Nothing, CANCensusDetail.ChurchReligionID)
        cboReligion1.SelectedValue = IIf(CANCensusDetail.SunSchoolReligionID = 0, Nothing, CANCensusDetail.SunSchoolReligionID)
        cboPublicSchool_MonthID.SelectedValue = IIf(CANCensusDetail.PubSchoolMonthID = 0, Nothing, CANCensusDetail.PubSchoolMonthID)
        cboEnumerated_MonthID.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        txtCompany.Text = CANCensusDetail.Company
    End Sub

    ''' <summary>
    ''' Copies every stored field of the record into its control, including the line number.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        'Set the controls with proper values
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtPreLine.Text = CANCensusDetail.RefLineNo.Trim
        txtPrePage.Text = CANCensusDetail.RefPage.Trim
        txtHabilitation.Text = CANCensusDetail.PlaceOfHabitation
        txtHouses_InConstruction.Text = CANCensusDetail.HousesConstruction
        txtHouses_Inhabited.Text = CANCensusDetail.HousesInhabited
        txtHouses_Buildings.Text = CANCensusDetail.Buildings
        txtHouses_Families.Text = CANCensusDetail.Families
        txtHouses_Inmates.Text = CANCensusDetail.Inmates
        txtHouses_Rooms.Text = CANCensusDetail.Rooms
        txtHouses_Vacant.Text = CANCensusDetail.HousesVacant
        txtREOwned_Barns.Text = CANCensusDetail.RealEstateBarns
        txtREOwned_Dwelling.Text = CANCensusDetail.RealEstateHouses
        txtREOwned_Manifacturing.Text = CANCensusDetail.RealEstateMan
        txtREOwned_Silos.Text = CANCensusDetail.RealEstateSilos
        txtREOwned_Stores.Text = CANCensusDetail.RealEstateWarehouses
        txtREOwned_Total.Text = CANCensusDetail.RealEstateTotalAcres
        txtREOwned_Town.Text = CANCensusDetail.RealEstateTown
        txtREOtherwise_Barns.Text = CANCensusDetail.RealEstateOthBarns
        txtREOtherwise_Dwelling.Text = CANCensusDetail.RealEstateOthHouses
        txtREOtherwise_Manufacturing.Text = CANCensusDetail.RealEstateOthMan
        txtREOtherwise_Silos.Text = CANCensusDetail.RealEstateOthSilos
        txtREOtherwise_Stores.Text = CANCensusDetail.RealEstateOthWarehouses
        txtREOtherwise_Total.Text = CANCensusDetail.RealEstateOthTotalAcres
        txtREOtherwise_Town.Text = CANCensusDetail.RealEstateOthTown
        txtChurch_Capacity.Text = CANCensusDetail.ChurchSeats
        txtChurch_Communicants.Text = CANCensusDetail.ChurchCom
        txtSundaySchool_Officers.Text = CANCensusDetail.SunSchoolOffices
        txtSundaySchool_Scholars.Text = CANCensusDetail.SunSchoolScholars
        txtPublicSchool_Day.Text = CANCensusDetail.PubSchoolDay
        txtPublicSchool_Rooms.Text = CANCensusDetail.PubSchoolRooms
        txtPublicSchool_Scholars.Text = CANCensusDetail.PubSchoolScholars
        txtPublicSchool_Teachers.Text = CANCensusDetail.PubSchoolTeachers
        txtPublicSchool_Year.Text = CANCensusDetail.PubSchoolYear
        txtReason.Text = CANCensusDetail.Reason
        txtEnumerated_Day.Text = CANCensusDetail.Day
        txtEnumerated_Year.Text = CANCensusDetail.Year
        txtRemarks.Text = CANCensusDetail.Remarks
        cboReligion.SelectedValue = IIf(CANCensusDetail.ChurchReligionID = 0, Nothing, CANCensusDetail.ChurchReligionID)
        cboReligion1.SelectedValue = IIf(CANCensusDetail.SunSchoolReligionID = 0, Nothing, CANCensusDetail.SunSchoolReligionID)
        cboPublicSchool_MonthID.SelectedValue = IIf(CANCensusDetail.PubSchoolMonthID = 0, Nothing, CANCensusDetail.PubSchoolMonthID)
        cboEnumerated_MonthID.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        txtCompany.Text = CANCensusDetail.Company
    End Sub


    ''' <summary>
    ''' Saves on exit. FormDataGet rebuilds mudtCANCensusDetail from the controls, and CensusUpdate
    ''' writes it under the 1901 building census document type.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Try
            Dim lngReturn As Integer

            'Update the data 
            mudtCANCensusDetail = FormDataGet()
            ' If CensusUpdate throws, mudtCANCensusDetail has already been overwritten by
            ' FormDataGet. DetailData then returns the unsaved edits even though the dialog does
            ' not end with OK.
            Dim clsCensus As New CBLCensus
            lngReturn = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, mudtCANCensusDetail)

            mblnValueChange = False
            ' Setting DialogResult on a modal form hides it, and ShowDialog returns OK to
            ' ShowModal's caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Exit Sub

        Catch err As Exception
            'Display the error message
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & err.TargetSite.ReflectedType.Name & "." & err.TargetSite.Name & vbCrLf & _
                "Description: " & err.Message, MsgBoxStyle.Critical, "Error")
            ' Closing a modal form without a DialogResult ends it as Cancel, so a failed save is
            ' never reported as OK.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes into the existing mudtCANCensusDetail rather than a new object. Any field of the
    ''' record not assigned below keeps the value loaded in ShowModal.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails_A

        'Assign all user inputed data 
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        ' Page and line values are padded to width 5 by MCommon.PaddedStr before storage.
        ' FormDataFill trims them again for display.
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.RefLineNo = MCommon.PaddedStr(txtPreLine.Text, 5)
        mudtCANCensusDetail.RefPage = MCommon.PaddedStr(txtPrePage.Text, 5)
        mudtCANCensusDetail.PlaceOfHabitation = txtHabilitation.Text
        mudtCANCensusDetail.HousesConstruction = txtHouses_InConstruction.Text
        mudtCANCensusDetail.HousesInhabited = txtHouses_Inhabited.Text
        mudtCANCensusDetail.Buildings = txtHouses_Buildings.Text
        mudtCANCensusDetail.Families = txtHouses_Families.Text
        mudtCANCensusDetail.Inmates = txtHouses_Inmates.Text
        mudtCANCensusDetail.Rooms = txtHouses_Rooms.Text
        mudtCANCensusDetail.HousesVacant = txtHouses_Vacant.Text
        mudtCANCensusDetail.RealEstateBarns = txtREOwned_Barns.Text
        mudtCANCensusDetail.RealEstateHouses = txtREOwned_Dwelling.Text
        mudtCANCensusDetail.RealEstateMan = txtREOwned_Manifacturing.Text
        mudtCANCensusDetail.RealEstateSilos = txtREOwned_Silos.Text
        mudtCANCensusDetail.RealEstateWarehouses = txtREOwned_Stores.Text
        mudtCANCensusDetail.RealEstateTotalAcres = txtREOwned_Total.Text
        mudtCANCensusDetail.RealEstateTown = txtREOwned_Town.Text
        mudtCANCensusDetail.RealEstateOthBarns = txtREOtherwise_Barns.Text
        mudtCANCensusDetail.RealEstateOthHouses = txtREOtherwise_Dwelling.Text
        mudtCANCensusDetail.RealEstateOthMan = txtREOtherwise_Manufacturing.Text
        mudtCANCensusDetail.RealEstateOthSilos = txtREOtherwise_Silos.Text
        mudtCANCensusDetail.RealEstateOthWarehouses = txtREOtherwise_Stores.Text
        mudtCANCensusDetail.RealEstateOthTotalAcres = txtREOtherwise_Total.Text
        mudtCANCensusDetail.RealEstateOthTown = txtREOtherwise_Town.Text
        mudtCANCensusDetail.ChurchSeats = txtChurch_Capacity.Text
        mudtCANCensusDetail.ChurchCom = txtChurch_Communicants.Text
        mudtCANCensusDetail.SunSchoolOffices = txtSundaySchool_Officers.Text
        mudtCANCensusDetail.SunSchoolScholars = txtSundaySchool_Scholars.Text
        mudtCANCensusDetail.PubSchoolDay = txtPublicSchool_Day.Text
        mudtCANCensusDetail.PubSchoolRooms = txtPublicSchool_Rooms.Text
        mudtCANCensusDetail.PubSchoolScholars = txtPublicSchool_Scholars.Text
        mudtCANCensusDetail.PubSchoolTeachers = txtPublicSchool_Teachers.Text
        mudtCANCensusDetail.PubSchoolYear = txtPublicSchool_Year.Text
        mudtCANCensusDetail.Reason = txtReason.Text
        mudtCANCensusDetail.Day = txtEnumerated_Day.Text
        mudtCANCensusDetail.Year = txtEnumerated_Year.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        ' An empty combo text stores 0, the same "none chosen" value FormDataFill turns back into
        ' an empty combo. Otherwise the bound SelectedValue is stored. For example, cleared month
        ' text gives MonthID 0.
        mudtCANCensusDetail.ChurchReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.SunSchoolReligionID = IIf(cboReligion1.Text.Length = 0, 0, cboReligion1.SelectedValue)
        mudtCANCensusDetail.PubSchoolMonthID = IIf(cboPublicSchool_MonthID.Text.Length = 0, 0, cboPublicSchool_MonthID.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(cboEnumerated_MonthID.Text.Length = 0, 0, cboEnumerated_MonthID.SelectedValue)
        mudtCANCensusDetail.Company = txtCompany.Text

        'Assign Update/Create Date
        If (MCommon.IsFormDataFilled(Me)) Then
            ' Now.Date drops the time of day, so only the date is recorded.
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        Return mudtCANCensusDetail

    End Function

    ''' <summary>
    ''' Closes without calling FormDataGet, so mudtCANCensusDetail keeps the values loaded in
    ''' ShowModal and nothing is saved. The dialog ends as Cancel.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

#End Region


End Class
