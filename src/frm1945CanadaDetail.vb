''' <summary>
''' Detail form for one person of the 1945 Newfoundland census, saved through
''' CANCensusDetailParametersFill_2 like the 1921 and 1935 Newfoundland forms.
''' </summary>
Public Class frm1945CanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set through RequireName before ShowModal; when True, a save is skipped and an OK close
    ''' refused until the surname or given-name box has text after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Read by the Closing handler to decide on the save prompt; this class clears it after
    ''' filling, after a save and on Cancel, but never sets it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Loaded once per showing in ShowModal; FormDataGet writes into it in place, and it is what
    ''' CensusUpdate receives.
    ''' </summary>
    Private mudtCensusDetail As CBLCensus.CANCensusDetails
    ''' <summary>
    ''' Newfoundland 1945 document type, shared by CANCensusGet and CensusUpdate so the read and the
    ''' write target the same census.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtCAN1945CensusNL
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Each lookup DataSet is swapped for the result of DictionaryDataGet in ControlsInit, before
    ''' the combos are bound.
    ''' </summary>
    Public mdsStreetName As New DataSet
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsRelation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    ''' <summary>
    ''' Bound to both cboOccupation and cboOccupation1.
    ''' </summary>
    Public mdsOccupation As New DataSet

    ''' <summary>
    ''' The entry as loaded, or as last saved by FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            ' After a cancelled dialog this still returns the loaded entry unchanged.
            Return mudtCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Must be set before ShowModal, since ShowModal does not return until the dialog closes.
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
    ''' ID is the census detail row; CopyDataID (-1 for none) is an earlier row whose household
    ''' values are copied onto the form.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        ' Attached for the life of the dialog; the Closing handler removes them only when the
        ' close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill selects their values.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        ' Unlike the US form, the load takes just the type and ID; CInt narrows the Long ID and
        ' throws OverflowException if it exceeds the Integer range.
        mudtCensusDetail = clsCensus.CANCensusGet(menmDocType, CInt(ID))
        FormDataFill(mudtCensusDetail)
        ' -1 means no entry to copy from. The copied values go onto the cleared form, but the save
        ' still writes the entry loaded for ID.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            ' LineNo, given name, relation, age and the other personal fields are not copied, so
            ' they stay empty for the person being entered.
            FormDataFillCopy(clsCensus.CANCensusGet(menmDocType, CopyDataID))
        End If
        ' Filling the controls does not count as an edit.
        mblnValueChange = False
        ' Returns only when the form closes; DetailData then holds the entry last produced by
        ' FormDataGet.
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        ' The clear runs before limits and bindings so the coming fill starts from an empty form.
        MCommon.FormDataClear(Me)
        ' MaxLength stops typing past the limit; values assigned from code in FormDataFill are not
        ' cut.
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtDW.MaxLength = 10
        txtFam.MaxLength = 10
        cboStreetName.TextBox.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtKind.MaxLength = 100
        txtOR.MaxLength = 10
        txtAmount.MaxLength = 10
        txtRooms.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtStatus.MaxLength = 10
        txtBirthPlace.MaxLength = 100
        txtRace.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100
        txtYearsResident.MaxLength = 10
        txtResidence1935.MaxLength = 100
        txtReadWrite.MaxLength = 10
        txtYearsSchool.MaxLength = 10
        txtAgeSchool.MaxLength = 10
        cboOccupation.TextBox.MaxLength = 100
        ' cboOccupation1 shows Occupation1935ID while cboOccupation shows OccupationID; both are
        ' bound to mdsOccupation.
        cboOccupation1.TextBox.MaxLength = 100
        txtClassWorker.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtWhereEmployed.MaxLength = 100
        txtWeeksUnemployed.MaxLength = 10
        txtWage.MaxLength = 10
        txtPer.MaxLength = 10
        txtTotalEarnings.MaxLength = 10
        txtMilSvc.MaxLength = 100
        ' Remarks allow 65535 characters; all other fields stop at 10 or 100.
        txtRemarks.MaxLength = 65535
        ' Lists are read again on every showing, so dictionary rows added meanwhile are offered.
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        ' Each ID column given here has to match the IDs that FormDataFill assigns to
        ' SelectedValue.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' No month combo or year label exists on this form, so FormDataGet writes no date fields
        ' besides the update stamp.
        MCommon.ComboInit(cboOccupation1, mdsOccupation, "OccupationID", "Occupation")
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CANCensusDetails)
        ' Only Page and LineNo are trimmed on load, matching the width-5 PaddedStr they get in
        ' FormDataGet.
        txtPage.Text = CensusDetail.Page.Trim
        txtLine.Text = CensusDetail.LineNo.Trim
        txtDW.Text = CensusDetail.DwellingNo
        txtFam.Text = CensusDetail.Families
        ' Worked case: StreetID 0 hands Nothing to SelectedValue, so no row is looked up; any
        ' other value selects the row with that StreetID. Both IIf branches are evaluated, which
        ' is harmless for plain fields.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.HouseNo
        txtKind.Text = CensusDetail.Kind
        txtOR.Text = CensusDetail.O_R
        txtAmount.Text = CensusDetail.Amount
        txtRooms.Text = CensusDetail.Rooms
        ' Check boxes take their Boolean fields directly, with no no-value state.
        chkRadio.Checked = CensusDetail.Radio
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboRelation.SelectedValue = IIf(CensusDetail.RelationID = 0, Nothing, CensusDetail.RelationID)
        txtSex.Text = CensusDetail.Sex
        txtAge.Text = CensusDetail.Age
        txtStatus.Text = CensusDetail.MaritalStatus
        txtBirthPlace.Text = CensusDetail.BirthPlace
        txtRace.Text = CensusDetail.Race
        cboReligion.SelectedValue = IIf(CensusDetail.ReligionID = 0, Nothing, CensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CensusDetail.NationalityID = 0, Nothing, CensusDetail.NationalityID)
        txtYearsResident.Text = CensusDetail.YearsResident
        txtResidence1935.Text = CensusDetail.Residence1935
        txtReadWrite.Text = CensusDetail.Read_Write
        chkSchool.Checked = CensusDetail.SchoolChk
        txtYearsSchool.Text = CensusDetail.YearsSchool
        txtAgeSchool.Text = CensusDetail.AgeSchool
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        cboOccupation1.SelectedValue = IIf(CensusDetail.Occupation1935ID = 0, Nothing, CensusDetail.Occupation1935ID)
        txtClassWorker.Text = CensusDetail.ClassWorker
        txtIndustry.Text = CensusDetail.Industry
        txtWhereEmployed.Text = CensusDetail.WhereEmployed
        txtWeeksUnemployed.Text = CensusDetail.WeeksUnemployed
        txtWage.Text = CensusDetail.Wage
        txtPer.Text = CensusDetail.Per
        txtTotalEarnings.Text = CensusDetail.TotalEarnings
        txtMilSvc.Text = CensusDetail.MilSvc
        chkTB5Years.Checked = CensusDetail.TB5Years
        chkTBNow.Checked = CensusDetail.TBNow
        chkChestXray.Checked = CensusDetail.ChestXray
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Copies page, dwelling number, families, street, house, the kind, O_R, amount and rooms
    ''' values, radio, surname and remarks; LineNo is not among them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDW.Text = CensusDetail.DwellingNo
        txtFam.Text = CensusDetail.Families
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.HouseNo
        txtKind.Text = CensusDetail.Kind
        txtOR.Text = CensusDetail.O_R
        txtAmount.Text = CensusDetail.Amount
        txtRooms.Text = CensusDetail.Rooms
        chkRadio.Checked = CensusDetail.Radio
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Saves, then always closes, so the Closing handler (and its name check) runs even after a
    ''' failed save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' FormDataGet runs before the name test, so DetailData reflects the form even when the
            ' save is skipped.
            mudtCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' Worked case: RequireName True, surname and given boxes both blank: CensusUpdate is
            ' skipped yet DialogResult becomes OK, so Closing runs, finds an OK close with no
            ' name, shows the warning and cancels; the dialog stays open with nothing saved until
            ' a name is typed or Cancel is used.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
            ' Cleared so the Closing handler does not offer to save a second time.
            mblnValueChange = False
            ' On a modal form this ends ShowDialog and raises Closing, whose name check may still
            ' cancel the close.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' If the exception came before mblnValueChange was cleared, the Closing handler asks
            ' to save again.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form into the entry loaded in ShowModal; fields the form does not show keep their
    ''' loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        mudtCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCensusDetail.DwellingNo = txtDW.Text
        mudtCensusDetail.Families = txtFam.Text
        ' Worked cases for every combo here: empty text stores 0; a selected row stores its ID;
        ' text with no selected row leaves SelectedValue as Nothing, which CInt also turns into 0.
        mudtCensusDetail.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
        mudtCensusDetail.HouseNo = txtStreetNumber.Text
        mudtCensusDetail.Kind = txtKind.Text
        mudtCensusDetail.O_R = txtOR.Text
        mudtCensusDetail.Amount = txtAmount.Text
        mudtCensusDetail.Rooms = txtRooms.Text
        mudtCensusDetail.Radio = chkRadio.Checked
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        ' The surname text is stored along with its ID, so typed text that selected no row is
        ' written with SurnameID 0.
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        mudtCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtCensusDetail.Relation = cboRelation.Text
        mudtCensusDetail.Sex = txtSex.Text
        mudtCensusDetail.Age = txtAge.Text
        mudtCensusDetail.MaritalStatus = txtStatus.Text
        mudtCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCensusDetail.Race = txtRace.Text
        mudtCensusDetail.ReligionID = CInt(IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue))
        mudtCensusDetail.NationalityID = CInt(IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue))
        mudtCensusDetail.YearsResident = txtYearsResident.Text
        mudtCensusDetail.Residence1935 = txtResidence1935.Text
        mudtCensusDetail.Read_Write = txtReadWrite.Text
        mudtCensusDetail.SchoolChk = chkSchool.Checked
        mudtCensusDetail.YearsSchool = txtYearsSchool.Text
        mudtCensusDetail.AgeSchool = txtAgeSchool.Text
        mudtCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCensusDetail.Occupation1935ID = CInt(IIf(cboOccupation1.Text.Length = 0, 0, cboOccupation1.SelectedValue))
        mudtCensusDetail.ClassWorker = txtClassWorker.Text
        mudtCensusDetail.Industry = txtIndustry.Text
        mudtCensusDetail.WhereEmployed = txtWhereEmployed.Text
        mudtCensusDetail.WeeksUnemployed = txtWeeksUnemployed.Text
        mudtCensusDetail.Wage = txtWage.Text
        mudtCensusDetail.Per = txtPer.Text
        mudtCensusDetail.TotalEarnings = txtTotalEarnings.Text
        mudtCensusDetail.MilSvc = txtMilSvc.Text
        mudtCensusDetail.TB5Years = chkTB5Years.Checked
        mudtCensusDetail.TBNow = chkTBNow.Checked
        mudtCensusDetail.ChestXray = chkChestXray.Checked
        mudtCensusDetail.Remarks = txtRemarks.Text
        ' An entry with nothing filled in gets the default date and no user instead of an update stamp.
        If MCommon.IsFormDataFilled(Me) Then
            ' Now.Date drops the time part.
            mudtCensusDetail.UpdateDate = Now.Date
            mudtCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCensusDetail.UpdatedBy = ""
        End If
        Return mudtCensusDetail
    End Function

    ''' <summary>
    ''' The button's Cancel result skips the name check in Closing; clearing the flag skips the save
    ''' prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every close: Ok, Cancel or the window's close box. Unsaved edits are offered for
    ''' saving, then an OK close is refused while a required name is missing.
    ''' </summary>
    Private Sub frm1945CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Also reached after btnExit_Click; the flag is False by then, so this prompt is
            ' skipped.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
                    ' Yes turns this into an OK close under the name rule below; No leaves
                    ' DialogResult unchanged and the form closes without saving.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' Only OK closes are checked, so Cancel leaves an unnamed entry without a warning.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A refused close leaves the dialog open, so its handlers stay attached.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' An exception during the prompt or save keeps the form open.
            e.Cancel = True
        End Try
    End Sub

End Class
