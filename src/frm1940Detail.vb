''' <summary>
''' Detail form for one person of the 1940 US population schedule, with the supplementary
''' questions, saved through USCensusDetailParametersFill_C.
''' </summary>
Public Class frm1940Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the save is skipped and an OK close is refused while the surname and given-name
    ''' boxes are both blank after trimming; one filled name is enough.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Dirty flag read by the Closing handler to decide whether to offer a save; within this class
    ''' it is only ever cleared, never set.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' One record per showing: loaded by ID in ShowModal and overwritten in place by FormDataGet
    ''' before every CensusUpdate call.
    ''' </summary>
    Private mudtCensusDetail As CBLCensus.USCensusDetails
    ''' <summary>
    ''' Fixed to the 1940 US census type and passed to both USCensusGet and CensusUpdate, so loading
    ''' and saving address the same kind of document.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtUS1940Census
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' The lookup DataSets below are replaced with fresh DictionaryDataGet results in ControlsInit
    ''' before any combo is bound to them.
    ''' </summary>
    Public mdsStreetName As New DataSet
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsRelation As New DataSet
    Public mdsCity As New DataSet
    Public mdsCounty As New DataSet
    Public mdsState As New DataSet
    ''' <summary>
    ''' Serves both cboOccupation and cboUsualOccupation.
    ''' </summary>
    Public mdsOccupation As New DataSet

    ''' <summary>
    ''' The entry as loaded, or as last saved by FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            ' If the dialog was cancelled this is still the entry as loaded, since only
            ' FormDataGet replaces it.
            Return mudtCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Has to be set before ShowModal, because ShowModal blocks in ShowDialog until the form is
    ''' closed.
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
        ' The handlers attached here are removed in the Closing handler once a close is accepted,
        ' so each showing attaches and detaches them once.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill selects their values.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        ' The Long ID is narrowed with CInt, so an ID beyond the Integer range throws
        ' OverflowException before the form is shown.
        mudtCensusDetail = clsCensus.USCensusGet(menmDocType, CInt(ID), 15)
        FormDataFill(mudtCensusDetail)
        ' -1 means no entry to copy from. The copied values go onto the cleared form, but the save
        ' still writes the entry loaded for ID.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            ' The copy fills only page, address and household fields; Line, given name, relation,
            ' age and the other personal fields stay empty for the new person.
            FormDataFillCopy(clsCensus.USCensusGet(menmDocType, CopyDataID, 15))
        End If
        ' Filling the controls does not count as an edit.
        mblnValueChange = False
        ' Blocks until the form closes; DetailData then returns whatever FormDataGet last
        ' produced, or the loaded entry if nothing was saved.
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        ' Clearing comes before the limits and bindings so that the fill which follows starts from
        ' an empty form.
        MCommon.FormDataClear(Me)
        ' These limits cap typing only; text assigned from code, as in FormDataFill, is not cut to
        ' MaxLength.
        txtPage.MaxLength = 10
        txtSheetNo.MaxLength = 10
        txtDay.MaxLength = 10
        txtLine.MaxLength = 10
        cboStreetName.TextBox.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtFam.MaxLength = 10
        txtOr.MaxLength = 10
        txtValue1.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100
        txtSex.MaxLength = 10
        txtColor.MaxLength = 50
        txtAge.MaxLength = 10
        txtWD.MaxLength = 10
        txtSchools.MaxLength = 10
        txtBirthPlace.MaxLength = 100
        txtNAt.MaxLength = 10
        cboTown1.TextBox.MaxLength = 100
        cboCounty1.TextBox.MaxLength = 100
        cboState1.TextBox.MaxLength = 100
        txtEmplStatus.MaxLength = 10
        txtHours.MaxLength = 10
        txtWeeks.MaxLength = 10
        cboOccupation.TextBox.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtOA.MaxLength = 10
        txtWeeksWorked.MaxLength = 10
        txtWages.MaxLength = 10
        txtUnearnedIncome.MaxLength = 10
        txtFarm.MaxLength = 10
        txtFatherPlace.MaxLength = 100
        txtMotherPlace.MaxLength = 100
        txtMotherTongue.MaxLength = 100
        txtWar.MaxLength = 10
        txtTypeDeduct.MaxLength = 10
        cboUsualOccupation.TextBox.MaxLength = 100
        txtUsualIndustry.MaxLength = 100
        txtUsualOA.MaxLength = 10
        txtAges.MaxLength = 10
        txtChildrenBorn.MaxLength = 10
        ' Remarks may hold up to 65535 characters, against 10 to 100 for every other field.
        txtRemarks.MaxLength = 65535
        ' Dictionaries are read again on each ControlsInit call, so rows added since the dialog
        ' was last shown appear in the lists.
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        ' cboMonth is filled by MonthComboFill rather than from a dictionary; its value 0 stands
        ' for no month in both FormDataFill and FormDataGet.
        MCommon.MonthComboFill(cboMonth)
        ' The ID column named in each ComboInit call must match the stored IDs that FormDataFill
        ' assigns to SelectedValue.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.ComboInit(cboTown1, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboCounty1, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(cboState1, mdsState, "StateID", "State")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' The usual-occupation combo uses the same mdsOccupation data as cboOccupation but is
        ' filled from UsualOccID and saved back to it.
        MCommon.ComboInit(cboUsualOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' FormDataGet copies this label into the Year field, so every entry saved from this form
        ' carries 1940.
        lblDate.Text = "1940"
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.USCensusDetails)
        ' Page and Line are trimmed here and pass through PaddedStr with width 5 in FormDataGet;
        ' no other field gets either treatment.
        txtPage.Text = CensusDetail.Page.Trim
        txtSheetNo.Text = CensusDetail.SheetNo
        txtDay.Text = CensusDetail.Day
        ' A stored ID of 0 means no value, so Nothing goes to SelectedValue instead of a search
        ' for 0; IIf evaluates both branches, which only reads plain fields here.
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        txtLine.Text = CensusDetail.Line.Trim
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.House
        txtFam.Text = CensusDetail.Fam
        txtOr.Text = CensusDetail.ORS
        txtValue1.Text = CensusDetail.Value1
        ' Check boxes take the Boolean fields directly and have no separate no-value state.
        chkFarmB.Checked = CensusDetail.FarmB
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboRelation.SelectedValue = IIf(CensusDetail.RelationID = 0, Nothing, CensusDetail.RelationID)
        txtSex.Text = CensusDetail.Sex
        txtColor.Text = CensusDetail.Color
        txtAge.Text = CensusDetail.Age
        txtWD.Text = CensusDetail.MartialStatus
        chkSchool.Checked = CensusDetail.School
        txtSchools.Text = CensusDetail.Schools
        txtBirthPlace.Text = CensusDetail.BirthPlace
        txtNAt.Text = CensusDetail.Nat
        cboTown1.SelectedValue = IIf(CensusDetail.Town1ID = 0, Nothing, CensusDetail.Town1ID)
        cboCounty1.SelectedValue = IIf(CensusDetail.County1ID = 0, Nothing, CensusDetail.County1ID)
        cboState1.SelectedValue = IIf(CensusDetail.State1ID = 0, Nothing, CensusDetail.State1ID)
        chkFarmB2.Checked = CensusDetail.FarmB2
        chkWork.Checked = CensusDetail.Work
        chkWPA.Checked = CensusDetail.WPA
        chkJob.Checked = CensusDetail.Job
        txtEmplStatus.Text = CensusDetail.EmplStatus
        txtHours.Text = CensusDetail.Hours
        txtWeeks.Text = CensusDetail.Weeks
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        txtIndustry.Text = CensusDetail.Industry
        txtOA.Text = CensusDetail.OA
        txtWeeksWorked.Text = CensusDetail.WeeksWorked
        txtWages.Text = CensusDetail.Wages
        txtUnearnedIncome.Text = CensusDetail.UnearnedIncome
        txtFarm.Text = CensusDetail.Farm
        txtFatherPlace.Text = CensusDetail.FatherPlace
        txtMotherPlace.Text = CensusDetail.MotherPlace
        txtMotherTongue.Text = CensusDetail.MotherTongue
        chkVeteranB.Checked = CensusDetail.VeteranB
        chkChildVetB.Checked = CensusDetail.ChildVetB
        txtWar.Text = CensusDetail.War
        chkSSB.Checked = CensusDetail.SSB
        chkDeductIns.Checked = CensusDetail.DeductIns
        txtTypeDeduct.Text = CensusDetail.TypeDeduct
        cboUsualOccupation.SelectedValue = IIf(CensusDetail.UsualOccID = 0, Nothing, CensusDetail.UsualOccID)
        txtUsualIndustry.Text = CensusDetail.UsualIndustry
        txtUsualOA.Text = CensusDetail.UsualOA
        chkMultipleMarriage.Checked = CensusDetail.MultipleMarriage
        txtAges.Text = CensusDetail.Ages
        txtChildrenBorn.Text = CensusDetail.ChildrenBorn
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Line is not copied, so the new person's line number is entered by hand, while the surname,
    ''' street and family values carry over from the earlier entry.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtSheetNo.Text = CensusDetail.SheetNo
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.House
        txtFam.Text = CensusDetail.Fam
        txtOr.Text = CensusDetail.ORS
        txtValue1.Text = CensusDetail.Value1
        chkFarmB.Checked = CensusDetail.FarmB
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        txtColor.Text = CensusDetail.Color
        txtFarm.Text = CensusDetail.Farm
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Saves, then always closes, so the Closing handler (and its name check) runs even after a
    ''' failed save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' FormDataGet runs even when the save is then skipped, so DetailData always reflects
            ' the form after this line.
            mudtCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' Worked case: with RequireName True and both name boxes blank, CensusUpdate is
            ' skipped but DialogResult still becomes OK; ShowDialog ends, Closing sees an OK close
            ' with no name, warns and cancels, and the user stays on the form with nothing
            ' written. And is used rather than AndAlso, so all parts are evaluated; each is a
            ' plain comparison.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
            ' Cleared so the Closing handler does not offer to save a second time.
            mblnValueChange = False
            ' Setting DialogResult on a modal form ends ShowDialog and raises Closing, so this
            ' path needs no Me.Close.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' TargetSite is the method that threw; its reflected class and its name make up the
            ' Source line.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' If the exception came before mblnValueChange was cleared, the flag is still set and
            ' Closing asks again whether to save.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form into the entry loaded in ShowModal; fields the form does not show keep their
    ''' loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        mudtCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCensusDetail.SheetNo = txtSheetNo.Text
        mudtCensusDetail.Day = txtDay.Text
        ' Worked cases for each combo below: empty text gives 0; a chosen row gives that row's ID
        ' from SelectedValue; text present with no selected row leaves SelectedValue as Nothing,
        ' which CInt turns into 0.
        mudtCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtCensusDetail.Year = lblDate.Text
        mudtCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCensusDetail.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
        mudtCensusDetail.House = txtStreetNumber.Text
        mudtCensusDetail.Fam = txtFam.Text
        mudtCensusDetail.ORS = txtOr.Text
        mudtCensusDetail.Value1 = txtValue1.Text
        mudtCensusDetail.FarmB = chkFarmB.Checked
        ' Both the ID and the typed text are stored for names, so a name typed with no selected
        ' row is still written into Surname with SurnameID 0.
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        mudtCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtCensusDetail.Relationship = cboRelation.Text
        mudtCensusDetail.Relatinship = cboRelation.Text
        mudtCensusDetail.Sex = txtSex.Text
        mudtCensusDetail.Color = txtColor.Text
        mudtCensusDetail.Age = txtAge.Text
        mudtCensusDetail.MartialStatus = txtWD.Text
        mudtCensusDetail.School = chkSchool.Checked
        mudtCensusDetail.Schools = txtSchools.Text
        mudtCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCensusDetail.Nat = txtNAt.Text
        mudtCensusDetail.Town1ID = CInt(IIf(cboTown1.Text.Length = 0, 0, cboTown1.SelectedValue))
        mudtCensusDetail.County1ID = CInt(IIf(cboCounty1.Text.Length = 0, 0, cboCounty1.SelectedValue))
        mudtCensusDetail.State1ID = CInt(IIf(cboState1.Text.Length = 0, 0, cboState1.SelectedValue))
        mudtCensusDetail.FarmB2 = chkFarmB2.Checked
        mudtCensusDetail.Work = chkWork.Checked
        mudtCensusDetail.WPA = chkWPA.Checked
        mudtCensusDetail.Job = chkJob.Checked
        mudtCensusDetail.EmplStatus = txtEmplStatus.Text
        mudtCensusDetail.Hours = txtHours.Text
        mudtCensusDetail.Weeks = txtWeeks.Text
        mudtCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCensusDetail.Industry = txtIndustry.Text
        mudtCensusDetail.OA = txtOA.Text
        mudtCensusDetail.WeeksWorked = txtWeeksWorked.Text
        mudtCensusDetail.Wages = txtWages.Text
        mudtCensusDetail.UnearnedIncome = txtUnearnedIncome.Text
        mudtCensusDetail.Farm = txtFarm.Text
        mudtCensusDetail.FatherPlace = txtFatherPlace.Text
        mudtCensusDetail.MotherPlace = txtMotherPlace.Text
        mudtCensusDetail.MotherTongue = txtMotherTongue.Text
        mudtCensusDetail.VeteranB = chkVeteranB.Checked
        mudtCensusDetail.ChildVetB = chkChildVetB.Checked
        mudtCensusDetail.War = txtWar.Text
        mudtCensusDetail.SSB = chkSSB.Checked
        mudtCensusDetail.DeductIns = chkDeductIns.Checked
        mudtCensusDetail.TypeDeduct = txtTypeDeduct.Text
        mudtCensusDetail.UsualOccID = CInt(IIf(cboUsualOccupation.Text.Length = 0, 0, cboUsualOccupation.SelectedValue))
        mudtCensusDetail.UsualIndustry = txtUsualIndustry.Text
        mudtCensusDetail.UsualOA = txtUsualOA.Text
        mudtCensusDetail.MultipleMarriage = chkMultipleMarriage.Checked
        mudtCensusDetail.Ages = txtAges.Text
        mudtCensusDetail.ChildrenBorn = txtChildrenBorn.Text
        mudtCensusDetail.Remarks = txtRemarks.Text
        ' An entry with nothing filled in gets the default date and no user instead of an update stamp.
        If MCommon.IsFormDataFilled(Me) Then
            ' Now.Date keeps only the date, with the time set to midnight.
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
    Private Sub frm1940Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Also reached after btnExit_Click sets DialogResult; there the flag is already False,
            ' so no prompt appears.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
                    ' Yes makes this an OK close and so brings it under the name check below; No
                    ' leaves DialogResult as it was and closes without saving.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' A close that is not OK, such as Cancel, passes even without a name.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A refused close leaves the dialog open, so its handlers stay attached.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any exception here keeps the form open instead of letting it close partway through a
            ' save.
            e.Cancel = True
        End Try
    End Sub

End Class
