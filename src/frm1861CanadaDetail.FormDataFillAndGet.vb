' Loads one 1861 Canada census detail record into this dialog's text boxes, dictionary combos and
' checkbox, then writes the edited values back when the user exits. ShowModal runs the steps in
' order: it wires the combo handlers, runs ControlsInit to clear the fields, set length limits and
' bind the combos, fetches the record by ID and fills the controls. When a copy ID is given, the
' display is cleared and refilled from a second record instead. On exit, btnExit_Click calls
' FormDataGet, which writes every control back into the shared field mudtCANCensusDetail and
' stamps update details, then saves unless the name rule blocks it. DetailData hands that same
' field to the caller after the dialog closes.
Imports System.Windows.Forms
Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX

Partial Public Class frm1861CanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the record the form works on; after exit it holds the edited control values even
    ''' when the save was skipped.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' When True, exit does not save a record whose surname and given name boxes are both blank.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' CopyDataID of -1 (the default) means no copy; any other value fills the controls from that
    ''' record while the loaded record for ID stays the one that is saved.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtCANCensusDetailCopy As CBLCensus.CANCensusDetails

        mclsForm = Form

        Call MComboFly.AddHandlerToComboEditBox(Me, True)
        ' Must run before the fill methods, because they set SelectedValue on combos that only
        ' have data sources after ControlsInit binds them.
        Call ControlsInit()

        Dim clsCensus As New CBLCensus()

        ' This record stays in mudtCANCensusDetail, and FormDataGet later writes into it, so
        ' copied values end up saved over the fields of record ID.
        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861Census, ID)
        Call FormDataFill(mudtCANCensusDetail)

        If CopyDataID <> -1 Then
            ' Clearing first matters because FormDataFillCopy leaves age, sex, M_S, line number
            ' and given name untouched, so without it those would still show the values from
            ' record ID.
            Call MCommon.FormDataClear(Me)
            udtCANCensusDetailCopy = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861Census, CopyDataID)
            Call FormDataFillCopy(udtCANCensusDetailCopy)
        End If

        ' Reset after all programmatic filling so the flag starts False when the user first sees
        ' the dialog.
        mblnValueChange = False
        ' Blocks until the dialog closes, which happens when btnExit_Click sets DialogResult.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears every control, caps input lengths (100 for text, 10 for counts and values, 65535 for
    ''' remarks) and binds the four dictionary combos.
    ''' </summary>
    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        txtCauseofDeath.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtAnnualProdKind.MaxLength = 100
        txtMotive_Kind.MaxLength = 100
        txtRaw_Kind.MaxLength = 100
        txtBusiness.MaxLength = 100
        txtResidence.MaxLength = 100
        txtKind.MaxLength = 100
        txtAnnualProdValue.MaxLength = 10
        txtAnnualProdQty.MaxLength = 10
        txtCostF.MaxLength = 10
        txtCostM.MaxLength = 10
        txtEmployeeF.MaxLength = 10
        txtEmployeeM.MaxLength = 10
        txtRaw_Value.MaxLength = 10
        txtRaw_Quantities.MaxLength = 10
        txtCapital.MaxLength = 10
        txtQty.MaxLength = 10
        txtCarHireValue.MaxLength = 10
        txtCarHire.MaxLength = 10
        txtCarriagesPleasureVal.MaxLength = 10
        txtCarriagesPleasure.MaxLength = 10
        txtCows.MaxLength = 10
        txtPigs.MaxLength = 10
        txtSheeps.MaxLength = 10
        txtValue.MaxLength = 10
        txtHorses.MaxLength = 10
        txtBuilding.MaxLength = 10
        txtVacant.MaxLength = 10
        txtFamilies.MaxLength = 10
        txtStories.MaxLength = 10
        txtBorn.MaxLength = 10
        txtRead.MaxLength = 10
        txtSchool.MaxLength = 10
        txtLunatic.MaxLength = 10
        txtBlind.MaxLength = 10
        txtDeaf.MaxLength = 10
        txtAbsent.MaxLength = 10
        txtNotMember.MaxLength = 10
        txtMember.MaxLength = 10
        txtColor.MaxLength = 10
        txtM_S.MaxLength = 10
        txtAgeAtDeathin1860.MaxLength = 10
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtRemarks.MaxLength = 65535
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100

        ' Each dictionary dataset is kept in a form field so it stays alive as the bound data
        ' source of its combo.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)

        ' Binds each combo with an ID column as the value and a text column as what is shown;
        ' given names show AlternateGiven.
        Call MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        Call MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call MCommon.ComboInit(Me.cboReligion, mdsReligion, "ReligionID", "Religion")
        Call MCommon.ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")

    End Sub

    ''' <summary>
    ''' Fills the controls like FormDataFill but skips age, line number, M_S, sex and given name, so
    ''' a copy carries household and property data without a person's own details.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        txtAbsent.Text = CANCensusDetail.MemberAbsent
        txtAgeAtDeathin1860.Text = CANCensusDetail.AgeAtDeath
        txtAnnualProdKind.Text = CANCensusDetail.AnnProductKinds
        txtAnnualProdQty.Text = CANCensusDetail.AnnProductQty
        txtAnnualProdValue.Text = CANCensusDetail.AnnProductValue
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtBlind.Text = CANCensusDetail.Blind
        txtBorn.Text = CANCensusDetail.BornIn1860
        txtBuilding.Text = CANCensusDetail.Building
        txtBusiness.Text = CANCensusDetail.BusinessName
        txtCapital.Text = CANCensusDetail.Capital
        txtCarriagesPleasure.Text = CANCensusDetail.CarriagePleasure
        txtCarriagesPleasureVal.Text = CANCensusDetail.CarriagePleasureValue
        txtCarHire.Text = CANCensusDetail.CarriageHire
        txtCarHireValue.Text = CANCensusDetail.CarriageHireValue
        txtCauseofDeath.Text = CANCensusDetail.CauseOfDeath
        txtColor.Text = CANCensusDetail.Colored
        txtCostM.Text = CANCensusDetail.CostMale
        txtCostF.Text = CANCensusDetail.CostFemale
        txtCows.Text = CANCensusDetail.Cows
        txtDeaf.Text = CANCensusDetail.Deaf
        txtEmployeeM.Text = CANCensusDetail.EmpM
        txtEmployeeF.Text = CANCensusDetail.EmpF
        txtFamilies.Text = CANCensusDetail.Families
        txtHorses.Text = CANCensusDetail.Horses
        txtKind.Text = CANCensusDetail.KindOfResidence
        txtLunatic.Text = CANCensusDetail.Lunatics
        txtMember.Text = CANCensusDetail.ResMember
        txtMotive_Kind.Text = CANCensusDetail.RawMotive
        txtNotMember.Text = CANCensusDetail.ResNotMember
        ' Trimmed because FormDataGet stores Page padded to width 5; trimming removes that padding
        ' for display.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtPigs.Text = CANCensusDetail.Pigs
        txtQty.Text = CANCensusDetail.QuantityLand
        txtRaw_Kind.Text = CANCensusDetail.RawKinds
        txtRaw_Quantities.Text = CANCensusDetail.RawQty
        txtRaw_Value.Text = CANCensusDetail.RawValue
        txtRead.Text = CANCensusDetail.CannotRead
        txtRemarks.Text = CANCensusDetail.Remarks
        txtResidence.Text = CANCensusDetail.Residence
        txtSchool.Text = CANCensusDetail.School
        txtSheeps.Text = CANCensusDetail.Sheep
        txtStories.Text = CANCensusDetail.Stories
        txtVacant.Text = CANCensusDetail.Vacant
        txtValue.Text = CANCensusDetail.ValueCattle

        ' An ID of 0 means no dictionary entry, so the combo gets Nothing and shows no selection
        ' rather than looking for a row with ID 0.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        chkMarried.Checked = CANCensusDetail.MarriedInYear

    End Sub

    ''' <summary>
    ''' Fills every control from the record, the inverse of FormDataGet field for field.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        txtAbsent.Text = CANCensusDetail.MemberAbsent
        txtAge.Text = CANCensusDetail.Age
        txtAgeAtDeathin1860.Text = CANCensusDetail.AgeAtDeath
        txtAnnualProdKind.Text = CANCensusDetail.AnnProductKinds
        txtAnnualProdQty.Text = CANCensusDetail.AnnProductQty
        txtAnnualProdValue.Text = CANCensusDetail.AnnProductValue
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtBlind.Text = CANCensusDetail.Blind
        txtBorn.Text = CANCensusDetail.BornIn1860
        txtBuilding.Text = CANCensusDetail.Building
        txtBusiness.Text = CANCensusDetail.BusinessName
        txtCapital.Text = CANCensusDetail.Capital
        txtCarriagesPleasure.Text = CANCensusDetail.CarriagePleasure
        txtCarriagesPleasureVal.Text = CANCensusDetail.CarriagePleasureValue
        txtCarHire.Text = CANCensusDetail.CarriageHire
        txtCarHireValue.Text = CANCensusDetail.CarriageHireValue
        txtCauseofDeath.Text = CANCensusDetail.CauseOfDeath
        txtColor.Text = CANCensusDetail.Colored
        txtCostM.Text = CANCensusDetail.CostMale
        txtCostF.Text = CANCensusDetail.CostFemale
        txtCows.Text = CANCensusDetail.Cows
        txtDeaf.Text = CANCensusDetail.Deaf
        txtEmployeeM.Text = CANCensusDetail.EmpM
        txtEmployeeF.Text = CANCensusDetail.EmpF
        txtFamilies.Text = CANCensusDetail.Families
        txtHorses.Text = CANCensusDetail.Horses
        txtKind.Text = CANCensusDetail.KindOfResidence
        ' LineNo is stored padded to width 5 by FormDataGet, so it is trimmed here for display,
        ' like Page.
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtLunatic.Text = CANCensusDetail.Lunatics
        txtM_S.Text = CANCensusDetail.M_S
        txtMember.Text = CANCensusDetail.ResMember
        txtMotive_Kind.Text = CANCensusDetail.RawMotive
        txtNotMember.Text = CANCensusDetail.ResNotMember
        txtPage.Text = CANCensusDetail.Page.Trim
        txtPigs.Text = CANCensusDetail.Pigs
        txtQty.Text = CANCensusDetail.QuantityLand
        txtRaw_Kind.Text = CANCensusDetail.RawKinds
        txtRaw_Quantities.Text = CANCensusDetail.RawQty
        txtRaw_Value.Text = CANCensusDetail.RawValue
        txtRead.Text = CANCensusDetail.CannotRead
        txtRemarks.Text = CANCensusDetail.Remarks
        txtResidence.Text = CANCensusDetail.Residence
        txtSchool.Text = CANCensusDetail.School
        txtSex.Text = CANCensusDetail.Sex
        txtSheeps.Text = CANCensusDetail.Sheep
        txtStories.Text = CANCensusDetail.Stories
        txtVacant.Text = CANCensusDetail.Vacant
        txtValue.Text = CANCensusDetail.ValueCattle

        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        ' The same 0-to-Nothing rule as the other combos; FormDataGet maps empty combo text back
        ' to 0.
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        chkMarried.Checked = CANCensusDetail.MarriedInYear

    End Sub

    ''' <summary>
    ''' Reads the controls back into the record, saves it and closes with OK; any exception shows an
    ''' error box and closes with Cancel.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim clsCensus As CBLCensus

        Try
            mudtCANCensusDetail = Me.FormDataGet
            clsCensus = New CBLCensus
            ' Saving is skipped only when RequireName is True and both name boxes are blank; for
            ' example RequireName True, surname "Smith" and given blank still saves.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Call clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1861Census, mudtCANCensusDetail)
            mblnValueChange = False
            ' Set whether or not the save ran, so the caller sees OK even for a skipped save;
            ' setting DialogResult also closes the modal dialog.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' The source line is built from the method that threw, taken from the exception's
            ' TargetSite.
            Call MsgBox("Project Name: CLOOZ." & vbNewLine & _
                        "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                        "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Writes every control into mudtCANCensusDetail in place and returns that same field, so
    ''' earlier values not covered by a control, such as its ID, are kept.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        mudtCANCensusDetail.MemberAbsent = txtAbsent.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.AgeAtDeath = txtAgeAtDeathin1860.Text
        mudtCANCensusDetail.AnnProductKinds = txtAnnualProdKind.Text
        mudtCANCensusDetail.AnnProductQty = txtAnnualProdQty.Text
        mudtCANCensusDetail.AnnProductValue = txtAnnualProdValue.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.Blind = txtBlind.Text
        mudtCANCensusDetail.BornIn1860 = txtBorn.Text
        mudtCANCensusDetail.Building = txtBuilding.Text
        mudtCANCensusDetail.BusinessName = txtBusiness.Text
        mudtCANCensusDetail.Capital = txtCapital.Text
        mudtCANCensusDetail.CarriagePleasure = txtCarriagesPleasure.Text
        mudtCANCensusDetail.CarriagePleasureValue = txtCarriagesPleasureVal.Text
        mudtCANCensusDetail.CarriageHire = txtCarHire.Text
        mudtCANCensusDetail.CarriageHireValue = txtCarHireValue.Text
        mudtCANCensusDetail.CauseOfDeath = txtCauseofDeath.Text
        mudtCANCensusDetail.Colored = txtColor.Text
        mudtCANCensusDetail.CostMale = txtCostM.Text
        mudtCANCensusDetail.CostFemale = txtCostF.Text
        mudtCANCensusDetail.Cows = txtCows.Text
        mudtCANCensusDetail.Deaf = txtDeaf.Text
        mudtCANCensusDetail.EmpM = txtEmployeeM.Text
        mudtCANCensusDetail.EmpF = txtEmployeeF.Text
        mudtCANCensusDetail.Families = txtFamilies.Text
        mudtCANCensusDetail.Horses = txtHorses.Text
        mudtCANCensusDetail.KindOfResidence = txtKind.Text
        ' Padded to width 5 through MCommon.PaddedStr; FormDataFill and FormDataFillCopy trim this
        ' again when displaying.
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.Lunatics = txtLunatic.Text
        mudtCANCensusDetail.M_S = txtM_S.Text
        mudtCANCensusDetail.ResMember = txtMember.Text
        mudtCANCensusDetail.RawMotive = txtMotive_Kind.Text
        mudtCANCensusDetail.ResNotMember = txtNotMember.Text
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.Pigs = txtPigs.Text
        mudtCANCensusDetail.QuantityLand = txtQty.Text
        mudtCANCensusDetail.RawKinds = txtRaw_Kind.Text
        mudtCANCensusDetail.RawQty = txtRaw_Quantities.Text
        mudtCANCensusDetail.RawValue = txtRaw_Value.Text
        mudtCANCensusDetail.CannotRead = txtRead.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.Residence = txtResidence.Text
        mudtCANCensusDetail.School = txtSchool.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Sheep = txtSheeps.Text
        mudtCANCensusDetail.Stories = txtStories.Text
        mudtCANCensusDetail.Vacant = txtVacant.Text
        mudtCANCensusDetail.ValueCattle = txtValue.Text

        ' Empty combo text stores ID 0, matching the fill methods' 0-means-none rule; otherwise
        ' the combo's bound ID value is stored.
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtCANCensusDetail.MarriedInYear = chkMarried.Checked

        ' Names are stored as typed text too, so a name the user typed is kept along with the ID.
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text

        ' A record with any data gets today's date and the current user; an empty form gets
        ' MCommon's default date and a blank user.
        If MCommon.IsFormDataFilled(Me) = True Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        Return mudtCANCensusDetail

    End Function

End Class
