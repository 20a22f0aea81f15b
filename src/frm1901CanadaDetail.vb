' Edits one 1901 Canadian census detail record in a modal dialog. ShowModal prepares the controls
' and dictionary-backed combos, loads the record by ID, can overlay fields from a second record,
' and then shows the form. The record held in mudtCANCensusDetail is the one saved: FormDataGet
' writes the control values back into it, and CBLCensus.CensusUpdate stores it, either from the
' Exit button or from the save prompt in Closing. Closing also refuses an accepted close when a
' name is required but neither surname nor given name is entered. Once the close goes through, it
' removes the combo handlers added in ShowModal.
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Public Class frm1901CanadaDetail

#Region "Internal Data Storage"
    Dim dsCensus As New DataSet
    ''' <summary>
    ''' When True, saving is skipped and an accepted close is refused while both surname and given
    ''' name are blank. It is set through RequireName.
    ''' </summary>
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' Flag that Closing reads to decide whether to offer a save. It is reset after loading, after
    ''' the save on Exit, and on Cancel.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Record being edited. It is loaded in ShowModal by ID, rewritten in place by FormDataGet and
    ''' returned by DetailData, so fields the form does not show keep their loaded values.
    ''' </summary>
    Dim mudtCANCensusDetail As CBLCensus.CANCensusDetails
    ''' <summary>
    ''' Source of the dictionary tables that ControlsInit binds to the combos.
    ''' </summary>
    Dim mclsDict As New CBLDictionary
    Dim mclsForm As New frmCanadaCensus

    ''' <summary>
    ''' Dictionary tables that ControlsInit loads and binds to the matching combos. They are
    ''' replaced each time ControlsInit runs.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    Public mdsRelation As New DataSet
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' After Exit this holds the values gathered from the form, whether or not the save itself ran.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return Me.mudtCANCensusDetail
        End Get
    End Property
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Order matters here. ControlsInit must bind the combos before FormDataFill sets their
    ''' SelectedValue, and the change flag is cleared only after filling so that the loaded values
    ''' do not count as edits. With CopyDataID, the form is cleared and refilled from the other
    ''' record, but mudtCANCensusDetail still holds the record for ID, so a save writes the copied
    ''' values onto that record. The call returns only after the dialog closes.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtCanCensusDetail As CBLCensus.CANCensusDetails

        ' The cast throws if the caller passes a form that is not a frmCanadaCensus.
        mclsForm = CType(Form, frmCanadaCensus)

        ' Paired with the False call in Closing, which runs only when the close is not cancelled.
        AddHandlerToComboEditBox(Me, True)

        Call ControlsInit()

        Dim clsCensus As New CBLCensus
        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901Census, CInt(ID))

        Call FormDataFill(mudtCANCensusDetail)
        'Fill with copied data.
        If CopyDataID <> -1 Then
            ' Clearing first leaves blank the fields that FormDataFillCopy does not copy: line,
            ' txtSM, sex, age, relation and given name.
            Call FormDataClear(Me)
            udtCanCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901Census, CopyDataID)
            Call FormDataFillCopy(udtCanCensusDetail)
        End If

        mblnValueChange = False
        Me.ShowDialog()

    End Sub
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Clears the form, sets input limits, reloads the six dictionary tables and binds each one to
    ''' its combo with an ID value column and a display column. Because this runs before any record
    ''' is shown, each ShowModal starts from empty controls.
    ''' </summary>
    Private Sub ControlsInit()

        Call FormDataClear(Me)

        txtInfirmiries.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtMotherTongue.MaxLength = 100
        txtSchool.MaxLength = 10
        cboNationality.TextBox.MaxLength = 100
        txtSM.MaxLength = 10
        ' Remarks allow up to 65535 characters. The short numeric-style boxes are limited to 10
        ' characters and the name-like fields to 100.
        txtRemarks.MaxLength = 65535
        txtMonthFactory.MaxLength = 10
        txtWorkingTrade.MaxLength = 10
        txtExtraEarnings.MaxLength = 10
        txtEarnings.MaxLength = 10
        txtMonthsOther.MaxLength = 10
        txtMonthsHome.MaxLength = 10
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboMonth.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        txtOrigin.MaxLength = 10
        txtYearNat.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtAge.MaxLength = 10
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtColor.MaxLength = 10
        txtSex.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        txtLine.MaxLength = 10
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtPage.MaxLength = 10
        cboRelation.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Each combo's value is its ID column, which is what FormDataFill sets and FormDataGet
        ' reads back. The given-name combo displays AlternateGiven.
        Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        Call ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        Call ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")

        ' The month list is filled separately rather than from the dictionary.
        Call MonthComboFill(cboMonth)
    End Sub
    ''' <summary>
    ''' Copies everything FormDataFill shows except line, txtSM, sex, age, relation and given name,
    ''' using the same zero-to-Nothing rule for the combo IDs.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CANCensusDetail.Page.Trim
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtColor.Text = CANCensusDetail.Colored
        txtDay.Text = CANCensusDetail.Day
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYear.Text = CANCensusDetail.Year
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtOrigin.Text = CANCensusDetail.Origin
        txtWorkingTrade.Text = CANCensusDetail.WorkingAtTrade
        txtMonthFactory.Text = CANCensusDetail.MonthsFactory
        txtMonthsHome.Text = CANCensusDetail.MonthsHome
        txtMonthsOther.Text = CANCensusDetail.MonthsOther
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtExtraEarnings.Text = CANCensusDetail.Extra
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtInfirmiries.Text = CANCensusDetail.RawMotive
        txtRemarks.Text = CANCensusDetail.Remarks

        ' An ID of 0 means no entry, so the combo is given no selection instead of a lookup for ID
        ' 0.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        chkOwn.Checked = CANCensusDetail.OwnMeans
        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEnglish.Checked = CANCensusDetail.English
        chkFrench.Checked = CANCensusDetail.French
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc

    End Sub
    ''' <summary>
    ''' Shows every edited field of the record and is the inverse of FormDataGet.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        ' Page and line are trimmed for display, and FormDataGet pads them back to width 5 with
        ' PaddedStr.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtSM.Text = CANCensusDetail.M_S
        txtSex.Text = CANCensusDetail.Sex
        txtColor.Text = CANCensusDetail.Colored
        txtDay.Text = CANCensusDetail.Day
        txtAge.Text = CANCensusDetail.Age
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYear.Text = CANCensusDetail.Year
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtOrigin.Text = CANCensusDetail.Origin
        txtWorkingTrade.Text = CANCensusDetail.WorkingAtTrade
        txtMonthFactory.Text = CANCensusDetail.MonthsFactory
        txtMonthsHome.Text = CANCensusDetail.MonthsHome
        txtMonthsOther.Text = CANCensusDetail.MonthsOther
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtExtraEarnings.Text = CANCensusDetail.Extra
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtInfirmiries.Text = CANCensusDetail.RawMotive
        txtRemarks.Text = CANCensusDetail.Remarks

        ' For example, a RelationID of 0 leaves cboRelation empty, and FormDataGet turns that
        ' empty text back into 0.
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        chkOwn.Checked = CANCensusDetail.OwnMeans
        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEnglish.Checked = CANCensusDetail.English
        chkFrench.Checked = CANCensusDetail.French
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc

    End Sub


    ''' <summary>
    ''' Saves and accepts the dialog. Setting DialogResult closes the modal form, which runs
    ''' Closing. The change flag is already cleared by then, so there is no second prompt, but
    ''' Closing still cancels the close if a name is required and missing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim ReturnID As Integer

        Try

            ' The values are gathered even when the save below is skipped.
            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' The save is skipped only when a name is required and both name boxes are blank. For
            ' example, with RequireName True, surname "Smith" and an empty given name, the record
            ' is still saved.
            If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then ReturnID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901Census, mudtCANCensusDetail)
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception : MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
               "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
               ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Closing still runs after an error here, so if the change flag is still set the user
            ' is asked again whether to save.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the control values into the loaded record rather than a new one, so fields not on the
    ''' form are kept. Relation, Surname and GivenName store the combo text alongside the IDs.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        mudtCANCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = PaddedStr(Me.txtLine.Text, 5)
        mudtCANCensusDetail.DwellingNo = txtDw.Text
        mudtCANCensusDetail.Families = txtFam.Text
        mudtCANCensusDetail.M_S = txtSM.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Colored = txtColor.Text
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.Day = txtDay.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.Year = txtYear.Text
        mudtCANCensusDetail.YearImmi = txtYearImmigrated.Text
        mudtCANCensusDetail.YearNat = txtYearNat.Text
        mudtCANCensusDetail.Origin = txtOrigin.Text
        mudtCANCensusDetail.WorkingAtTrade = txtWorkingTrade.Text
        mudtCANCensusDetail.MonthsFactory = txtMonthFactory.Text
        mudtCANCensusDetail.MonthsHome = txtMonthsHome.Text
        mudtCANCensusDetail.MosAtSchool = txtSchool.Text
        mudtCANCensusDetail.MonthsOther = txtMonthsOther.Text
        mudtCANCensusDetail.Earnigs = txtEarnings.Text
        mudtCANCensusDetail.Extra = txtExtraEarnings.Text
        mudtCANCensusDetail.MotherTongue = txtMotherTongue.Text
        mudtCANCensusDetail.RawMotive = txtInfirmiries.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        ' A combo with empty text stores 0 whatever its SelectedValue is; otherwise its
        ' SelectedValue is stored.
        mudtCANCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.NationalityID = IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue)
        mudtCANCensusDetail.OwnMeans = chkOwn.Checked
        mudtCANCensusDetail.Read = chkRead.Checked
        mudtCANCensusDetail.Write = chkWrite.Checked
        mudtCANCensusDetail.English = chkEnglish.Checked
        mudtCANCensusDetail.French = chkFrench.Checked
        mudtCANCensusDetail.EmployeeChk = chkEmployee.Checked
        mudtCANCensusDetail.Employer = chkEmploer.Checked
        mudtCANCensusDetail.OwnAcc = chkOwnAccount.Checked

        'Updating informations.
        If IsFormDataFilled(Me) = True Then
            ' When IsFormDataFilled reports data on the form, the record is stamped with today's
            ' date and gstrUserName.
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            ' With nothing filled in, the stamp is reset to GetDefDate and an empty user.
            mudtCANCensusDetail.UpdateDate = GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        Return mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag before closing skips the save prompt in Closing.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, whether from Exit, Cancel, an error or the window's close box. It
    ''' offers to save pending changes, then blocks an accepted close while a required name is
    ''' missing, and removes the combo handlers only once the close is allowed.
    ''' </summary>
    Private Sub frm1901CanadaDetail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try

            If mblnValueChange = True Then
                ' Answering No closes without saving and leaves DialogResult unchanged.
                If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & _
                                     "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    Dim ReturnID As Integer

                    mudtCANCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    ' Uses the same name rule as Exit, so a required but missing name skips the
                    ' save.
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then ReturnID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901Census, mudtCANCensusDetail)
                    Me.DialogResult = DialogResult.OK

                End If
            End If
            ' Nothing above is saved without a required name, and a refused close keeps the form
            ' open.
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And _
                                 cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' The check depends on DialogResult being OK, which only Exit or a Yes to the
                ' prompt set in this code. The user stays in the form to enter a name.
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                       "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' When the close is cancelled, the handlers stay attached because the form remains
            ' open.
            If e.Cancel = False Then
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception : MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
            ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' An error while closing keeps the form open.
            e.Cancel = True
        End Try
    End Sub
#End Region
End Class
