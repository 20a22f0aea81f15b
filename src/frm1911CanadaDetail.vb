' Edits one Canadian census detail record in a modal dialog. ShowModal loads the record by ID
' through CBLCensus, binds the combo boxes to dictionary data and fills the controls. It can then
' replace the controls with another record's values before showing. FormDataGet writes the
' controls back into the same loaded structure, and both the Exit button and the closing prompt
' pass it to CensusUpdate. When RequireName is set, a record with neither a surname nor a given
' name is not saved and the close is cancelled. mblnValueChange decides whether closing asks to
' save, and every path in this class resets it to False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Public Class frm1911CanadaDetail

    ''' <summary>
    ''' When True, the save is skipped and a close with an OK result is refused unless a surname or
    ''' given name has text.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Read by the Closing handler to decide whether to offer a save. It is set False after
    ''' loading, after a save from Exit and on Cancel.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Holds the record loaded in ShowModal. FormDataGet overwrites only the form-backed fields, so
    ''' any other members loaded with the record keep their values when it is passed to
    ''' CensusUpdate.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmCanadaCensus

    ''' <summary>
    ''' Lookup tables for the combo boxes, replaced in ControlsInit by the dictionary data for each
    ''' mode.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    Public mdsPlace As New DataSet
    Public mdsRelation As New DataSet


#Region "DataAccess"

    ''' <summary>
    ''' Returns the structure as loaded or as last rebuilt by FormDataGet, so after Exit it holds
    ''' the form values from the last save attempt.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            DetailData = mudtCANCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' ControlsInit must bind the combos before FormDataFill sets their SelectedValue. On the copy
    ''' path the controls are cleared and refilled while mudtCANCensusDetail still holds record ID,
    ''' so a save writes the copied values into that record. A CopyDataID of -1 means no copy.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtCANCensusCopy As CBLCensus.CANCensusDetails

        ' The form passed in must be a frmCanadaCensus, or the cast fails.
        mclsForm = CType(Form, frmCanadaCensus)
        MComboFly.AddHandlerToComboEditBox(Me, True)
        Call ControlsInit()
        Dim clsCensus As New CBLCensus
        mudtCANCensusDetail = CType(clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901Census, ID), CBLCensus.CANCensusDetails)
        Call FormDataFill(mudtCANCensusDetail)
        If CopyDataID <> -1 Then
            ' Clearing first leaves blank the controls FormDataFillCopy does not set: line,
            ' marital status, sex, age, given name and relation.
            Call MCommon.FormDataClear(Me)
            udtCANCensusCopy = CType(clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1901Census, CopyDataID), CBLCensus.CANCensusDetails)
            Call FormDataFillCopy(udtCANCensusCopy)
        End If
        ' Reset after filling so that loading the controls does not count as an unsaved change.
        mblnValueChange = False
        Call Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the controls, caps text lengths, loads the lookup datasets and binds the combos. Each
    ''' combo uses an ID column as its value and a name column as its display text, which is what
    ''' the ID-to-SelectedValue mapping in FormDataFill and FormDataGet relies on.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me)

        txtAccident.MaxLength = 100
        txtMotherTongue.MaxLength = 100
        txtOrigin.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtOtherOcc.MaxLength = 100
        txtWhere.MaxLength = 100

        txtEducation.MaxLength = 10
        txtCost.MaxLength = 10
        txtLife.MaxLength = 10
        txtRate.MaxLength = 10
        txtHoursOther.MaxLength = 10

        cboPlace.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100

        txtSM.MaxLength = 10
        ' Remarks accepts up to 65535 characters, far more than any other field.
        txtRemarks.MaxLength = 65535
        txtWeeks.MaxLength = 10
        txtExtraEarnings.MaxLength = 10
        txtEarnings.MaxLength = 10
        txtWeeksOther.MaxLength = 10
        txtHours.MaxLength = 10
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboMonth.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        txtYearNat.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtAge.MaxLength = 10
        txtYear.MaxLength = 10
        txtSex.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        txtLine.MaxLength = 10
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtPage.MaxLength = 10
        txtSchool.MaxLength = 10
        cboRelation.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        Call MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' Given names display from the AlternateGiven column.
        Call MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        Call MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        Call MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        Call MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")

        ' The month combo is filled by MCommon, not from the dictionary.
        Call MCommon.MonthComboFill(cboMonth)
    End Sub

    ''' <summary>
    ''' Copies another record onto the cleared form, skipping LineNo, M_S, Sex, Age, GivenID and
    ''' RelationID, so those stay empty after FormDataClear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        ' Page is saved through MCommon.PaddedStr with width 5 and trimmed on load, so surrounding
        ' spaces do not show in the box.
        txtPage.Text = CANCensusDetail.Page.Trim()
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYear.Text = CANCensusDetail.Year
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtOrigin.Text = CANCensusDetail.Origin
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtExtraEarnings.Text = CANCensusDetail.Extra
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtRemarks.Text = CANCensusDetail.Remarks

        txtWhere.Text = CANCensusDetail.WorkingAtTrade
        txtWeeks.Text = CANCensusDetail.MonthsFactory
        txtWeeksOther.Text = CANCensusDetail.MonthsOther
        txtHours.Text = CANCensusDetail.MonthsHome
        txtHoursOther.Text = CANCensusDetail.MemberAbsent
        txtOtherOcc.Text = CANCensusDetail.BusinessName
        txtRate.Text = CANCensusDetail.ResNotMember
        txtLife.Text = CANCensusDetail.ResMember
        txtAccident.Text = CANCensusDetail.Residence
        txtCost.Text = CANCensusDetail.CostMale
        txtEducation.Text = CANCensusDetail.CostFemale

        ' An ID of 0 means no entry: IIf yields Nothing and the combo is left unselected. Any
        ' other ID selects the row whose value matches. IIf evaluates both branches, which is
        ' harmless here.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        cboPlace.SelectedValue = IIf(CANCensusDetail.OriginID = 0, Nothing, CANCensusDetail.OriginID)

        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc
        chkBlind.Checked = CANCensusDetail.BlindChk
        chkDeaf.Checked = CANCensusDetail.DeafChk
        chkCrazy.Checked = CANCensusDetail.Unsound
        ' chkIdiotic maps to French and chkCrazy to Unsound. FormDataGet reads them back with the
        ' same pairing.
        chkIdiotic.Checked = CANCensusDetail.French

    End Sub

    ''' <summary>
    ''' Loads every form-backed field of the record, including the person fields the copy path
    ''' skips.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)


        txtPage.Text = CANCensusDetail.Page.Trim()
        txtLine.Text = CANCensusDetail.LineNo.Trim()
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtSM.Text = CANCensusDetail.M_S
        txtSex.Text = CANCensusDetail.Sex
        txtAge.Text = CANCensusDetail.Age
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYear.Text = CANCensusDetail.Year
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtOrigin.Text = CANCensusDetail.Origin
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtExtraEarnings.Text = CANCensusDetail.Extra
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtRemarks.Text = CANCensusDetail.Remarks

        txtWhere.Text = CANCensusDetail.WorkingAtTrade
        txtWeeks.Text = CANCensusDetail.MonthsFactory
        txtWeeksOther.Text = CANCensusDetail.MonthsOther
        txtHours.Text = CANCensusDetail.MonthsHome
        txtHoursOther.Text = CANCensusDetail.MemberAbsent
        txtOtherOcc.Text = CANCensusDetail.BusinessName
        txtRate.Text = CANCensusDetail.ResNotMember
        txtLife.Text = CANCensusDetail.ResMember
        txtAccident.Text = CANCensusDetail.Residence
        txtCost.Text = CANCensusDetail.CostMale
        txtEducation.Text = CANCensusDetail.CostFemale

        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        cboPlace.SelectedValue = IIf(CANCensusDetail.OriginID = 0, Nothing, CANCensusDetail.OriginID)
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)

        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc
        chkBlind.Checked = CANCensusDetail.BlindChk
        chkDeaf.Checked = CANCensusDetail.DeafChk
        chkCrazy.Checked = CANCensusDetail.Unsound
        chkIdiotic.Checked = CANCensusDetail.French

    End Sub

    ''' <summary>
    ''' Saves unless the name rule fails, then sets DialogResult to OK, which closes the modal form.
    ''' If the name rule failed, the Closing handler cancels that close so a name can be entered.
    ''' The flag is cleared before DialogResult is set so the Closing prompt does not ask again.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Try
            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' Example: with RequireName True, a blank Surname and Given "Ann", the test is Not
            ' (True And True And False) = True, so the record is saved.
            If Not (mbRequireName = True And cboSurname.Text.Trim() = String.Empty And cboGiven.Text.Trim() = String.Empty) Then Dim lngResult As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901Census, mudtCANCensusDetail)

            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Reports the type and method where the error arose, then closes without setting OK.
            ' The Closing handler still runs and may offer a save if mblnValueChange is set.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes every control into mudtCANCensusDetail and returns it. Combo IDs come from
    ''' SelectedValue, while Surname, GivenName and Relation also keep the typed text.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        ' LineNo uses the same width-5 PaddedStr as Page and is trimmed back in FormDataFill.
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.DwellingNo = txtDw.Text
        mudtCANCensusDetail.Families = txtFam.Text
        mudtCANCensusDetail.M_S = txtSM.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.Year = txtYear.Text
        mudtCANCensusDetail.YearImmi = txtYearImmigrated.Text
        mudtCANCensusDetail.YearNat = txtYearNat.Text
        mudtCANCensusDetail.Origin = txtOrigin.Text
        mudtCANCensusDetail.MosAtSchool = txtSchool.Text
        mudtCANCensusDetail.Earnigs = txtEarnings.Text
        mudtCANCensusDetail.Extra = txtExtraEarnings.Text
        mudtCANCensusDetail.MotherTongue = txtMotherTongue.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.WorkingAtTrade = txtWhere.Text
        mudtCANCensusDetail.MonthsFactory = txtWeeks.Text
        mudtCANCensusDetail.MonthsOther = txtWeeksOther.Text
        mudtCANCensusDetail.MonthsHome = txtHours.Text
        mudtCANCensusDetail.MemberAbsent = txtHoursOther.Text
        mudtCANCensusDetail.BusinessName = txtOtherOcc.Text
        mudtCANCensusDetail.ResNotMember = txtRate.Text
        mudtCANCensusDetail.ResMember = txtLife.Text
        mudtCANCensusDetail.Residence = txtAccident.Text
        mudtCANCensusDetail.CostMale = txtCost.Text
        mudtCANCensusDetail.CostFemale = txtEducation.Text

        ' Empty combo text stores ID 0, the same value FormDataFill treats as no selection.
        ' Otherwise the bound SelectedValue is used.
        mudtCANCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.NationalityID = IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue)
        mudtCANCensusDetail.OriginID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)

        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        mudtCANCensusDetail.Read = chkRead.Checked
        mudtCANCensusDetail.Write = chkWrite.Checked
        mudtCANCensusDetail.EmployeeChk = chkEmployee.Checked
        mudtCANCensusDetail.Employer = chkEmploer.Checked
        mudtCANCensusDetail.OwnAcc = chkOwnAccount.Checked
        mudtCANCensusDetail.BlindChk = chkBlind.Checked
        mudtCANCensusDetail.DeafChk = chkDeaf.Checked
        mudtCANCensusDetail.Unsound = chkCrazy.Checked
        mudtCANCensusDetail.French = chkIdiotic.Checked

        ' Stamps today's date and the current user only when the form holds data. An empty form
        ' gets the default date from GetDefDate and a blank user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        FormDataGet = mudtCANCensusDetail

    End Function

#End Region

#Region "Generic form Procedures"
    ''' <summary>
    ''' Clearing the flag stops the Closing prompt. DialogResult is not set to OK here, so the
    ''' required-name check does not block the close.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Exit, Cancel, an error or the window's close box.
    ''' </summary>
    Private Sub frm1901CanadaDetail_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intResult As Short

        Try
            'Ask whether changed data on the form should be saved
            If mblnValueChange Then
                ' MsgBox returns a MsgBoxResult, which is stored in a Short and compared with Yes.
                intResult = MsgBox("You have got unsaved data in the form." & vbNewLine & _
                      "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                If intResult = MsgBoxResult.Yes Then
                    mudtCANCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    ' Same save rule as btnExit_Click. When the save is skipped, DialogResult
                    ' still becomes OK, so the check below refuses the close.
                    If Not (mbRequireName = True And cboSurname.Text.Trim() = String.Empty And cboGiven.Text.Trim() = String.Empty) Then Dim lngResult As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1901Census, mudtCANCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If


            ' If a name is required and it's not correct data, inform the user and cancel the close
            If (DialogResult = System.Windows.Forms.DialogResult.OK And _
                mbRequireName = True And _
                cboSurname.Text.Trim() = String.Empty And _
                cboGiven.Text.Trim() = String.Empty) Then

                ' Neither btnExit_Click nor the prompt above saves the entry without the name.
                ' Cancelling here keeps the form open so a name can be entered.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                eventArgs.Cancel = True
            End If

            ' The handlers added in ShowModal are removed only when the close goes ahead, so a
            ' cancelled close leaves the combos working.
            If Not eventArgs.Cancel Then
                'Remove the flyweight handlers that manage the comboboxes on the form
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                    ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error here keeps the form open.
            eventArgs.Cancel = True
        End Try
    End Sub
#End Region

End Class
