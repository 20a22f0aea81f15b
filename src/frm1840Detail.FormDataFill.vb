' Loads one 1840 census detail record into this modal form and exposes that record and a
' name-required flag to callers. ShowModal runs ControlsInit first, because the surname,
' given-name and month combos must have their lists before FormDataFill can select an item in
' them. It then reads the record for the given ID into mudtUSCensusDetail and shows its fields.
' When a copy ID is passed, the form is cleared and refilled from a second record, but
' mudtUSCensusDetail still holds the first one. The change flag is reset only after all filling is
' done, just before the dialog opens.
Partial Public Class frm1840Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CopyDataID defaults to -1, which means no copy. Any other value replaces what is displayed
    ''' with that record's values. ShowDialog blocks, so this returns only after the form closes.
    ''' Callers read DetailData after this call returns.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim USCensusDetail_Copy As CBLCensus.USCensusDetails

        ' Combo edit-box handling is attached before the controls are initialized and filled
        ' below.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Must come before FormDataFill: it clears the form, sets input limits and binds the
        ' combos, so the SelectedValue assignments that follow can match an item.
        ControlsInit()

        Dim cls As New CBLCensus
        ' The fetched record is kept in mudtUSCensusDetail, which is what DetailData returns,
        ' including in copy mode.
        mudtUSCensusDetail = cls.USCensusGet(CBLDoc.DocTypeEnum.dtUS1840Census, ID, 15)
        FormDataFill(mudtUSCensusDetail)

        'Add data for the Copy Info
        If CopyDataID <> -1 Then
            ' Clearing after the first fill means only the copy record's values remain visible.
            ' For example, ShowModal(f, 42, 7) keeps record 42 in mudtUSCensusDetail but displays
            ' the fields of record 7.
            MCommon.FormDataClear(Me)
            USCensusDetail_Copy = cls.USCensusGet(CBLDoc.DocTypeEnum.dtUS1840Census, CopyDataID, 15)
            ' FormDataFillCopy fills from the second record. mudtUSCensusDetail is not reassigned
            ' here.
            FormDataFillCopy(USCensusDetail_Copy)
        End If

        ' Reset after both fills, so whatever the filling did to this flag is discarded and only
        ' later edits count.
        mblnValueChange = False

        ' Modal: control returns to ShowModal's caller only when the dialog is closed.
        Me.ShowDialog()

    End Sub
    ''' <summary>
    ''' Called once per ShowModal, before any data is shown. It wipes the form, sets input limits,
    ''' loads the name dictionaries into the combos and fills the month list.
    ''' </summary>
    Private Sub ControlsInit()

        'Restrict text lengths
        MCommon.FormDataClear(Me)

        ' Every count box accepts at most 10 characters. The limit applies to typing, not to
        ' values assigned in code.
        txtNumPublic.MaxLength = 10
        txtFemaleSlaves_100P.MaxLength = 10

        txtFemaleSlaves_55100.MaxLength = 10
        txtFemaleSlaves_3655.MaxLength = 10
        txtFemaleSlaves_2436.MaxLength = 10
        txtFemaleSlaves_1024.MaxLength = 10
        txtFemaleSlaves_Under10.MaxLength = 10
        txtMaleSlaves_100P.MaxLength = 10

        txtMaleSlaves_55100.MaxLength = 10
        txtMaleSlaves_3655.MaxLength = 10
        txtMaleSlaves_2436.MaxLength = 10
        txtMaleSlaves_1024.MaxLength = 10
        txtMaleSlaves_Under10.MaxLength = 10

        txtFreeWhiteMales_Under5.MaxLength = 10
        txtFreeWhiteFemales_100.MaxLength = 10
        txtFreeWhiteFemales_90100.MaxLength = 10
        txtFreeWhiteFemales_8090.MaxLength = 10
        txtFreeWhiteFemales_7080.MaxLength = 10
        txtFreeWhiteFemales_6070.MaxLength = 10
        txtFreeWhiteFemales_5060.MaxLength = 10
        txtFreeWhiteFemales_4050.MaxLength = 10
        txtFreeWhiteFemales_3040.MaxLength = 10
        txtFreeWhiteFemales_2030.MaxLength = 10
        txtFreeWhiteFemales_1520.MaxLength = 10
        txtFreeWhiteFemales_1015.MaxLength = 10
        txtFreeWhiteFemales_510.MaxLength = 10
        txtFreeWhiteFemales_Under5.MaxLength = 10

        txtFreeWhiteMales_100.MaxLength = 10
        txtFreeWhiteMales_90100.MaxLength = 10
        txtFreeWhiteMales_8090.MaxLength = 10
        txtFreeWhiteMales_7080.MaxLength = 10
        txtFreeWhiteMales_6070.MaxLength = 10
        txtFreeWhiteMales_5060.MaxLength = 10
        txtFreeWhiteMales_4050.MaxLength = 10
        txtFreeWhiteMales_3040.MaxLength = 10
        txtFreeWhiteMales_2030.MaxLength = 10
        txtFreeWhiteMales_1520.MaxLength = 10
        txtFreeWhiteMales_1015.MaxLength = 10
        txtFreeWhiteMales_510.MaxLength = 10

        txtFreeColoredFemales_100P.MaxLength = 10
        txtFreeColoredFemales_55100.MaxLength = 10
        txtFreeColoredFemales_3655.MaxLength = 10
        txtFreeColoredFemales_2436.MaxLength = 10
        txtFreeColoredFemales_1024.MaxLength = 10
        txtFreeColoredFemales_Under10.MaxLength = 10

        txtFreeColoredMales_100P.MaxLength = 10
        txtFreeColoredMales_55100.MaxLength = 10
        txtFreeColoredMales_3655.MaxLength = 10
        txtFreeColoredMales_2436.MaxLength = 10
        txtFreeColoredMales_1024.MaxLength = 10
        txtFreeColoredMales_Under10.MaxLength = 10

        txtSchools_NumberOver20.MaxLength = 10
        txtSchools_NumberSchool.MaxLength = 10
        txtSchools_PrimarySchool.MaxLength = 10
        txtSchools_Scholars.MaxLength = 10
        txtSchools_Academies.MaxLength = 10
        txtSchools_Students.MaxLength = 10
        txtSchools_Colleges.MaxLength = 10

        txtColoredPersons_Insaneprivate.MaxLength = 10
        txtColoredPersons_Insanepublic.MaxLength = 10
        txtColoredPersons_Blind.MaxLength = 10
        txtWhitePersons_Deafdumb.MaxLength = 10
        txtWhitePersons_Insaneprivate.MaxLength = 10
        txtWhitePersons_Insanepublic.MaxLength = 10
        txtWhitePersons_Blind.MaxLength = 10
        txtWhitePersons_25.MaxLength = 10
        txtWhitePersons_1425.MaxLength = 10
        txtWhitePersons_Under14.MaxLength = 10

        txtAges.MaxLength = 10
        txtEngineers.MaxLength = 10
        txtOtherNavigation.MaxLength = 10
        txtOceanNavigation.MaxLength = 10
        txtManufactured.MaxLength = 10
        txtCommerce.MaxLength = 10
        txtAgricultural.MaxLength = 10
        txtMining.MaxLength = 10
        txtTotal.MaxLength = 10
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtDay.MaxLength = 10
        txtYear.MaxLength = 10
        ' Text fields get wider limits: 100 characters for the pensioner name, 65535 for remarks.
        txtPensionersNam.MaxLength = 100
        txtRemarks.MaxLength = 65535
        ' The combos' editable text parts are limited to 100 characters, like the pensioner name.
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100


        ' Both dictionary data sets are fetched again on every call and kept in mdsSurname and
        ' mdsGiven.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        ' The column names passed here determine which ids FormDataFill can later select through
        ' SurnameID and GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        ' The month list must exist before FormDataFill sets cboMonth.SelectedValue from the
        ' record's Month.
        MCommon.MonthComboFill(cboMonth)
    End Sub

    ''' <summary>
    ''' Copies each record field into its matching control. Numeric fields are assigned to Text
    ''' directly and rely on implicit conversion. Only Page and Line are trimmed.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtLine.Text = USCensusDetail.Line.Trim
        ' A disabled year box always shows 1840, ignoring the stored Year. An enabled box shows
        ' the record's own Year.
        If txtYear.Enabled = False Then
            txtYear.Text = "1840"
        Else
            txtYear.Text = USCensusDetail.Year
        End If
        txtFreeWhiteMales_Under5.Text = USCensusDetail.FreeWhiteMales_Under5
        ' The 5-10 boxes read the properties named FreeWhiteMales_5102 and FreeWhiteFemales_5102.
        txtFreeWhiteMales_510.Text = USCensusDetail.FreeWhiteMales_5102
        txtFreeWhiteMales_1015.Text = USCensusDetail.FreeWhiteMales_1015
        txtFreeWhiteMales_1520.Text = USCensusDetail.FreeWhiteMales_1520
        txtFreeWhiteMales_2030.Text = USCensusDetail.FreeWhiteMales_2030
        txtFreeWhiteMales_3040.Text = USCensusDetail.FreeWhiteMales_3040
        txtFreeWhiteMales_4050.Text = USCensusDetail.FreeWhiteMales_4050
        txtFreeWhiteMales_5060.Text = USCensusDetail.FreeWhiteMales_5060
        txtFreeWhiteMales_6070.Text = USCensusDetail.FreeWhiteMales_6070
        txtFreeWhiteMales_7080.Text = USCensusDetail.FreeWhiteMales_7080
        txtFreeWhiteMales_8090.Text = USCensusDetail.FreeWhiteMales_8090
        txtFreeWhiteMales_90100.Text = USCensusDetail.FreeWhiteMales_90100
        txtFreeWhiteMales_100.Text = USCensusDetail.FreeWhiteMales_100

        txtFreeWhiteFemales_Under5.Text = USCensusDetail.FreeWhiteFemales_Under5
        txtFreeWhiteFemales_510.Text = USCensusDetail.FreeWhiteFemales_5102
        txtFreeWhiteFemales_1015.Text = USCensusDetail.FreeWhiteFemales_1015
        txtFreeWhiteFemales_1520.Text = USCensusDetail.FreeWhiteFemales_1520
        txtFreeWhiteFemales_2030.Text = USCensusDetail.FreeWhiteFemales_2030
        txtFreeWhiteFemales_3040.Text = USCensusDetail.FreeWhiteFemales_3040
        txtFreeWhiteFemales_4050.Text = USCensusDetail.FreeWhiteFemales_4050
        txtFreeWhiteFemales_5060.Text = USCensusDetail.FreeWhiteFemales_5060
        txtFreeWhiteFemales_6070.Text = USCensusDetail.FreeWhiteFemales_6070
        txtFreeWhiteFemales_7080.Text = USCensusDetail.FreeWhiteFemales_7080
        txtFreeWhiteFemales_8090.Text = USCensusDetail.FreeWhiteFemales_8090
        txtFreeWhiteFemales_90100.Text = USCensusDetail.FreeWhiteFemales_90100
        txtFreeWhiteFemales_100.Text = USCensusDetail.FreeWhiteFemales_100

        txtMaleSlaves_Under10.Text = USCensusDetail.MaleSlaves_Under10
        txtMaleSlaves_1024.Text = USCensusDetail.MaleSlaves_1024
        txtMaleSlaves_2436.Text = USCensusDetail.MaleSlaves_2436
        txtMaleSlaves_3655.Text = USCensusDetail.MaleSlaves_3655
        txtMaleSlaves_55100.Text = USCensusDetail.MaleSlaves_55100
        txtMaleSlaves_100P.Text = USCensusDetail.MaleSlaves_100P

        txtFemaleSlaves_Under10.Text = USCensusDetail.FemaleSlaves_Under10
        txtFemaleSlaves_1024.Text = USCensusDetail.FemaleSlaves_1024
        txtFemaleSlaves_2436.Text = USCensusDetail.FemaleSlaves_2436
        txtFemaleSlaves_3655.Text = USCensusDetail.FemaleSlaves_3655
        txtFemaleSlaves_55100.Text = USCensusDetail.FemaleSlaves_55100
        txtFemaleSlaves_100P.Text = USCensusDetail.FemaleSlaves_100P

        txtFreeColoredMales_Under10.Text = USCensusDetail.FreeColoredMales_Under10
        txtFreeColoredMales_1024.Text = USCensusDetail.FreeColoredMales_1024
        txtFreeColoredMales_2436.Text = USCensusDetail.FreeColoredMales_2436
        txtFreeColoredMales_3655.Text = USCensusDetail.FreeColoredMales_3655
        txtFreeColoredMales_55100.Text = USCensusDetail.FreeColoredMales_55100
        txtFreeColoredMales_100P.Text = USCensusDetail.FreeColoredMales_100P

        txtFreeColoredFemales_Under10.Text = USCensusDetail.FreeColoredFemales_Under10
        txtFreeColoredFemales_1024.Text = USCensusDetail.FreeColoredFemales_1024
        txtFreeColoredFemales_2436.Text = USCensusDetail.FreeColoredFemales_2436
        txtFreeColoredFemales_3655.Text = USCensusDetail.FreeColoredFemales_3655
        txtFreeColoredFemales_55100.Text = USCensusDetail.FreeColoredFemales_55100
        txtFreeColoredFemales_100P.Text = USCensusDetail.FreeColoredFemales_100P

        'Totals
        txtTotal.Text = USCensusDetail.Total
        txtMining.Text = USCensusDetail.Mining
        txtAgricultural.Text = USCensusDetail.Agricultural
        txtCommerce.Text = USCensusDetail.Commerce
        txtManufactured.Text = USCensusDetail.Manufactured
        txtOceanNavigation.Text = USCensusDetail.OceanNavigation
        txtOtherNavigation.Text = USCensusDetail.OtherNavigation
        txtEngineers.Text = USCensusDetail.Engineers
        txtPensionersNam.Text = USCensusDetail.PensionersName

        'Ages page
        txtAges.Text = USCensusDetail.Ages

        ' The white and colored person counts and the school counts are filled in the same way as
        ' the age groups above.
        txtWhitePersons_Under14.Text = USCensusDetail.WhitePersons_Under14
        txtWhitePersons_1425.Text = USCensusDetail.WhitePersons_1425
        txtWhitePersons_25.Text = USCensusDetail.WhitePersons_25
        txtWhitePersons_Blind.Text = USCensusDetail.WhitePersons_Blind
        txtWhitePersons_Insanepublic.Text = USCensusDetail.WhitePersons_Insanepublic
        txtWhitePersons_Insaneprivate.Text = USCensusDetail.WhitePersons_Insaneprivate
        txtWhitePersons_Deafdumb.Text = USCensusDetail.WhitePersons_Deafdumb

        txtColoredPersons_Blind.Text = USCensusDetail.ColoredPersons_Blind
        txtColoredPersons_Insanepublic.Text = USCensusDetail.ColoredPersons_Insanepublic
        txtColoredPersons_Insaneprivate.Text = USCensusDetail.ColoredPersons_Insaneprivate

        txtSchools_Colleges.Text = USCensusDetail.Schools_Colleges
        txtSchools_Students.Text = USCensusDetail.Schools_Students
        txtSchools_Academies.Text = USCensusDetail.Schools_Academies
        txtSchools_Scholars.Text = USCensusDetail.Schools_Scholars
        txtSchools_PrimarySchool.Text = USCensusDetail.Schools_PrimarySchool
        txtSchools_NumberSchool.Text = USCensusDetail.Schools_NumberSchool
        txtSchools_NumberOver20.Text = USCensusDetail.Schools_NumberOver20

        ' txtNumPublic displays the record's DwellingNo field.
        txtNumPublic.Text = USCensusDetail.DwellingNo

        txtRemarks.Text = USCensusDetail.Remarks

        ' An id of 0 maps to Nothing, leaving the combo without a selection. Any other id selects
        ' the item with that value. For example, SurnameID 0 leaves the surname blank, while
        ' SurnameID 12 selects the item whose value is 12. IIf evaluates both branches and returns
        ' Object.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        ' Month follows the same rule: 0 shows no month, and 1 through 12 select from the list
        ' built in ControlsInit.
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub

    ''' <summary>
    ''' Returns the record loaded from the ID passed to ShowModal, never the copy record.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            DetailData = mudtUSCensusDetail
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes mbRequireName directly, with no checks.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property


End Class
