''' <summary>
''' A modal dialog for editing one tax-record census substitute entry. ShowModal loads the record by
''' ID into text boxes and dictionary-backed combos, and can then blank the form and pre-fill map,
''' page, surname and place fields from a second record before showing it. Saving runs FormDataGet,
''' which copies the controls back into the held record, and then writes it with CensusUpdate. The
''' RequireName rule is checked both on the save button and in the Closing handler. Combo edit
''' handlers are attached in ShowModal and detached only when a close is not cancelled.
''' </summary>
Public Class frmValuationDetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Defaults to False. When True, a surname or given name must be present before the save button
    ''' or the Closing handler will accept the record.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Cleared after loading, after a successful save and on cancel. If it is still True when the
    ''' form closes, the user is asked whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal. FormDataGet writes the control values into it and
    ''' returns it, so DetailData and CensusSubstDetail both expose the edited values after a save.
    ''' </summary>
    Private mudtSubst As CBLCensus.CensusSubstDetails
    ''' <summary>
    ''' Overwritten by the caller's form in ShowModal, so the instance created here is only used
    ''' until then.
    ''' </summary>
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As CBLDictionary = New CBLDictionary
    ''' <summary>
    ''' Each dataset is replaced in ControlsInit by a dictionary lookup and bound as the item list
    ''' of one combo.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsCity As New DataSet
    Public mdsName As New DataSet
    Public mdsTownship As New DataSet
    Public mdsCounty As New DataSet
    Public mdsDistrict As New DataSet
    Public mdsVillage As New DataSet
   
    ''' <summary>
    ''' Returns the same field as CensusSubstDetail.
    ''' </summary>
    ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property
    ''' <summary>
    ''' Gets or sets value for RequireName property.
    ''' </summary>
    ''' <value>True if Name is required; False if not</value>
    ''' <returns>Boolean</returns>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' ControlsInit must run before FormDataFill, because SelectedValue only resolves once the
    ''' combo lists are bound. A CopyDataID of -1 means no copy. For example, ShowModal(f, 12, 7)
    ''' keeps record 12 as the held record but shows only record 7's copied fields, so a save writes
    ''' those values under record 12.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()

        Dim udtCensusSubst As New CBLCensus
        mudtSubst = udtCensusSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, ID)
        FormDataFill(mudtSubst)
        If CopyDataID <> -1 Then
            ' Clearing after the fill removes record ID's values from the controls. Amounts,
            ' description, remarks, given name and lessor are left blank and are saved blank.
            MCommon.FormDataClear(Me)
            Dim udtCensusSubstCopy As CBLCensus.CensusSubstDetails = udtCensusSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtCensusSubstCopy)
        End If
        ' Reset so that filling the controls does not count as an unsaved change.
        mblnValueChange = False
        ShowDialog()
    End Sub

    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        With CensusDetail
            txtBldD.Text = .BuildD
            txtBldJ.Text = .BuildJ
            txtBldS.Text = .BuildS
            txtContA.Text = .ContA
            txtContP.Text = .ContP
            txtContR.Text = .ContR
            txtDescription.Text = .Desc
            txtLandD.Text = .LandD
            txtLandJ.Text = .LandJ
            txtLandS.Text = .LandS
            txtMapNo.Text = .MapNo
            txtMapRef.Text = .MapRef
            ' Page is trimmed here because FormDataGet passes it through MCommon.PaddedStr with
            ' width 5 before storing it.
            txtPage.Text = .Page.Trim
            txtRailD.Text = .RailD
            txtRailJ.Text = .RailJ
            txtRailS.Text = .RailS
            txtRemarks.Text = .Remarks
            txtTotalD.Text = .TotalD
            ' The P total box pairs with the TotalJ field, both here and in FormDataGet.
            txtTotalP.Text = .TotalJ
            txtTotalS.Text = .TotalS
            ' An ID of 0 means no entry and becomes Nothing, so the combo shows no selection.
            cboGiven.SelectedValue = IIf(.GivenID = 0, Nothing, .GivenID)
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            cboCity.SelectedValue = IIf(.CityID = 0, Nothing, .CityID)
            cboName2.SelectedValue = IIf(.ImmedLessorsID = 0, Nothing, .ImmedLessorsID)
            cboTownship.SelectedValue = IIf(.TownlandID = 0, Nothing, .TownlandID)
            cboCounty.SelectedValue = IIf(.CountyID = 0, Nothing, .CountyID)
            cboDistrict.SelectedValue = IIf(.DistrictID = 0, Nothing, .DistrictID)
            cboVillage.SelectedValue = IIf(.ParishID = 0, Nothing, .ParishID)
        End With
    End Sub
    ''' <summary>
    ''' Copies only location, map, page and surname. Given name, lessor and all amounts are left as
    ''' cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        With CensusDetail
            txtMapNo.Text = .MapNo
            txtMapRef.Text = .MapRef
            txtPage.Text = .Page.Trim
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            cboCity.SelectedValue = IIf(.CityID = 0, Nothing, .CityID)
            cboTownship.SelectedValue = IIf(.TownlandID = 0, Nothing, .TownlandID)
            cboCounty.SelectedValue = IIf(.CountyID = 0, Nothing, .CountyID)
            cboDistrict.SelectedValue = IIf(.DistrictID = 0, Nothing, .DistrictID)
            cboVillage.SelectedValue = IIf(.ParishID = 0, Nothing, .ParishID)
        End With
    End Sub
    ''' <summary>
    ''' Updates mudtSubst in place and returns that same structure, so the held record changes even
    ''' if the later CensusUpdate fails.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails
        With mudtSubst
            .BuildD = txtBldD.Text
            .BuildJ = txtBldJ.Text
            .BuildS = txtBldS.Text
            .ContA = txtContA.Text
            .ContP = txtContP.Text
            .ContR = txtContR.Text
            .Desc = txtDescription.Text
            .LandD = txtLandD.Text
            .LandJ = txtLandJ.Text
            .LandS = txtLandS.Text
            .MapNo = txtMapNo.Text
            .MapRef = txtMapRef.Text
            .Page = MCommon.PaddedStr(txtPage.Text, 5)
            .RailD = txtRailD.Text
            .RailJ = txtRailJ.Text
            .RailS = txtRailS.Text
            .Remarks = txtRemarks.Text
            .TotalD = txtTotalD.Text
            .TotalJ = txtTotalP.Text
            .TotalS = txtTotalS.Text
            ' An empty combo text stores 0, the value FormDataFill maps back to Nothing. IIf
            ' evaluates both branches, so SelectedValue is read even when the text is empty.
            .SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
            .GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text
            .CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
            .ImmedLessorsID = IIf(cboName2.Text.Length = 0, 0, cboName2.SelectedValue)
            .TownlandID = IIf(cboTownship.Text.Length = 0, 0, cboTownship.SelectedValue)
            .CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
            .DistrictID = IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue)
            .ParishID = IIf(cboVillage.Text.Length = 0, 0, cboVillage.SelectedValue)
            ' If IsFormDataFilled reports data, the record is stamped with today's date and
            ' gstrUserName. Otherwise it gets GetDefDate and an empty user.
            If IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = gstrUserName
            Else
                .UpdateDate = GetDefDate()
                .UpdatedBy = ""
            End If
        End With
        Return mudtSubst
    End Function

    ''' <summary>
    ''' Clears the form, sets input length limits, then loads eight dictionary datasets and binds
    ''' each to its combo using the given value-column and display-column names.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        'Set maxlength for certain combos and text boxes
        txtDescription.MaxLength = 255
        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtBldD.MaxLength = 10
        txtBldJ.MaxLength = 10
        txtBldS.MaxLength = 10
        txtContA.MaxLength = 10
        txtContP.MaxLength = 10
        txtContR.MaxLength = 10
        txtLandD.MaxLength = 10
        txtLandJ.MaxLength = 10
        txtLandS.MaxLength = 10
        txtMapNo.MaxLength = 10
        txtMapRef.MaxLength = 10
        txtRailD.MaxLength = 10
        txtRailJ.MaxLength = 10
        txtRailS.MaxLength = 10
        txtTotalD.MaxLength = 10
        txtTotalP.MaxLength = 10
        txtTotalS.MaxLength = 10
        ' The combos' length limits are set through their inner TextBox.
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboName2.TextBox.MaxLength = 100
        'Set combo ItemLists
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsVillage = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmVillage)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboName2, mdsName, "NameID", "Name")
        ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        ComboInit(cboDistrict, mdsDistrict, "DistrictID", "District")
        ComboInit(cboVillage, mdsVillage, "VillageID", "Village")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Blocks the save only when a name is required and both names are blank after trimming.
        ' With And, rather than AndAlso, every part is evaluated.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Try
            ' If anything here throws, the error is shown and DialogResult stays unset.
            ' mblnValueChange may then still be True, so the Closing handler can offer to save
            ' again.
            mudtSubst = FormDataGet()
            Dim udtCB As CBLCensus = New CBLCensus
            Dim lngResult As Integer
            lngResult = udtCB.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
            ' Cleared before Close so the Closing handler does not ask to save a second time.
            mblnValueChange = False
            DialogResult = Windows.Forms.DialogResult.OK
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & exc.TargetSite.ReflectedType.Name & "." & _
                   exc.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs after both success and failure, so the Closing handler always follows the save
            ' button.
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path: save, cancel and the window's own close box.
    ''' </summary>
    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf _
                    & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then


                    mudtSubst = FormDataGet()
                    Dim udtCB As CBLCensus = New CBLCensus
                    Dim lngResult As Integer
                    ' When the name is required but missing, the update is skipped yet
                    ' DialogResult is still set to OK. The check below then cancels the close.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngResult = udtCB.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)

                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' The save above is skipped without a name. Cancelling here keeps the dialog open.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
            ' Detaches the handlers attached in ShowModal only when the form really closes. A
            ' cancelled close keeps them for continued editing.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)


        Catch exc As Exception
            ' After an error the close proceeds, unless e.Cancel was already set above.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Source: " & exc.TargetSite.ReflectedType.Name & "." & _
                   exc.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag stops the Closing handler from prompting, so any edits are discarded.
        mblnValueChange = False
        Me.Close()
    End Sub

End Class
