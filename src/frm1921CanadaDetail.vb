' Edits one 1921 Canadian census detail record in a modal dialog. ShowModal wires the combo
' edit-box handlers, sets text limits and dictionary lists through ControlsInit, loads record ID
' and fills the controls, and can then overlay them with fields from a second record before
' showing the dialog. Saving reads the controls back through FormDataGet into the held record and
' passes it to CensusUpdate, either from btnExit or from the save prompt in the Closing handler.
' mblnValueChange is reset after loading and after saving and decides whether Closing prompts.
' RequireName makes saves skip, and OK closes fail, while both name boxes are blank.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data
Public Class frm1921CanadaDetail

#Region "member variables"

    'set when form data has changed; used to ask the user whether to save on closing
    Public mblnValueChange As Boolean

    'class variables
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    ''' <summary>
    ''' Supplies the dictionary datasets that ControlsInit binds to the combo boxes.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' ShowModal replaces this instance with the caller's form; with Option Strict Off the
    ''' assignment converts at run time, so the form passed in must be a frmCanadaCensus.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus

    'used as data source for combo box
    Public mdsGiven As New System.Data.DataSet
    ''' <summary>
    ''' ControlsInit replaces each of these datasets with the result of DictionaryDataGet, so the
    ''' New instances matter only before ShowModal runs.
    ''' </summary>
    Public mdsSurname As New System.Data.DataSet
    Public mdsOccupation As New System.Data.DataSet
    Public mdsReligion As New System.Data.DataSet
    Public mdsNationality As New System.Data.DataSet
    Public mdsPlace As New System.Data.DataSet
    Public mdsRelation As New System.Data.DataSet

    ''' <summary>
    ''' False by default. When True, both save paths skip CensusUpdate if surname and given name are
    ''' blank, and Closing refuses an OK close in that state.
    ''' </summary>
    Private mbRequireName As Boolean = False
#End Region
#Region " properties "

    ''' <summary>
    ''' After a save this holds the values FormDataGet read from the controls, because FormDataGet
    ''' writes into the same field it returns.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Must be set before ShowModal, because ShowModal blocks in ShowDialog until the form closes.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

#End Region
#Region " Method "
    ''' <summary>
    ''' Order matters: ControlsInit must bind the dictionary lists before the fill methods set
    ''' SelectedValue. CopyDataID of -1 means no copy.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtCANCensusCopy As CBLCensus.CANCensusDetails

        'set form
        mclsForm = Form

        ' The Closing handler removes these handlers only when the close is not cancelled, so each
        ' ShowModal adds them once and removes them once.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'set initialization of controls
        ControlsInit()

        ' The record loaded here stays the one both save paths write to, even in copy mode.
        Dim clsCensus As New CBLCensus

        'get CANCensusDetails data
        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921Census, ID)

        'fill form with data
        Call FormDataFill(mudtCANCensusDetail)

        ' Copy mode: the controls are filled from record CopyDataID, but mudtCANCensusDetail still
        ' holds record ID, so a save writes the copied values into record ID. Fields that
        ' FormDataFillCopy does not set keep whatever FormDataClear leaves in them.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            udtCANCensusCopy = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921Census, CopyDataID)
            Call FormDataFillCopy(udtCANCensusCopy)

        End If
        'set value of form changed to false
        'this is used to check whether after operation the user wants to save data
        mblnValueChange = False

        'show form
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Text limits are fixed here. The second half loads the dictionary datasets and binds each one
    ''' to its combo box.
    ''' </summary>
    Private Sub ControlsInit()

        'set maximum length
        'maxlength needs to be set manually
        'because we're not getting these info from sql table
        MCommon.FormDataClear(Me)

        txtConstruction.MaxLength = 20
        txtMotherTongue.MaxLength = 100
        txtOrigin.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtClassHome.MaxLength = 20
        txtNatureOfWork.MaxLength = 100
        txtRentPaid.MaxLength = 10
        txtOwnRent.MaxLength = 10
        txtOccupants.MaxLength = 10
        txtEarnings.MaxLength = 10
        ' This later assignment overrides the earlier limit of 100, so the nature-of-work box
        ' accepts at most 50 characters. The repeated txtSM and txtEarnings limits set the same
        ' value twice.
        txtNatureOfWork.MaxLength = 50
        txtUnemployedIll.MaxLength = 10

        cboPlace.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100

        txtSM.MaxLength = 10
        txtRemarks.MaxLength = 65535

        txtSM.MaxLength = 10
        txtFathersBirthplace.MaxLength = 100
        txtMothersBirthplace.MaxLength = 100
        txtEarnings.MaxLength = 10

        txtUnemployedWeeks.MaxLength = 10
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        txtYearNat.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtAge.MaxLength = 10
        txtSex.MaxLength = 10

        cboSurname.TextBox.MaxLength = 100
        txtLine.MaxLength = 10
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtPage.MaxLength = 10
        txtSchool.MaxLength = 10
        cboRelation.TextBox.MaxLength = 100


        ' The datasets must be loaded before ComboInit binds them below.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        'add items to combo
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The ID column of each pair must match the IDs the fill methods put into SelectedValue
        ' and FormDataGet reads back.
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' The given-name combo displays the AlternateGiven column while keying on GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
    End Sub

    ''' <summary>
    ''' Copies household and background fields from another record. It leaves out line number, sex,
    ''' marital status, age and given name, and it does not append OtherWork or Year to the remarks
    ''' as FormDataFill does.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        'details
        txtPage.Text = CANCensusDetail.Page.Trim
        ' Unlike Page, the dwelling number is copied without trimming.
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtOwnRent.Text = CANCensusDetail.O_R
        txtRentPaid.Text = CANCensusDetail.Amount
        txtClassHome.Text = CANCensusDetail.KindOfResidence
        txtConstruction.Text = CANCensusDetail.Constraction
        txtOccupants.Text = CANCensusDetail.ResMember
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtFathersBirthplace.Text = CANCensusDetail.FatherBirthPlace
        txtMothersBirthplace.Text = CANCensusDetail.MotherBirthPlace
        txtOrigin.Text = CANCensusDetail.Origin
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtNatureOfWork.Text = CANCensusDetail.Industry
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtUnemployedWeeks.Text = CANCensusDetail.WeeksUnemployed
        txtUnemployedIll.Text = CANCensusDetail.Infirmities
        txtRemarks.Text = CANCensusDetail.Remarks

        'dictionary
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        ' The place combo takes the record's OriginID; the same pairing is used in FormDataFill
        ' and FormDataGet.
        cboPlace.SelectedValue = IIf(CANCensusDetail.OriginID = 0, Nothing, CANCensusDetail.OriginID)
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)

        ' Check boxes copy the record's flags directly; no zero-to-Nothing mapping is needed.
        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc
        chkIndian.Checked = CANCensusDetail.Micinac
        chkEnglish.Checked = CANCensusDetail.English
        chkFrench.Checked = CANCensusDetail.French
        chkOutofWork.Checked = CANCensusDetail.Unemployed
    End Sub


    'fill form with data
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        'details
        txtPage.Text = CANCensusDetail.Page.Trim
        ' Page and LineNo are stored padded to five characters by PaddedStr in FormDataGet, so
        ' they are trimmed here before display.
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtOwnRent.Text = CANCensusDetail.O_R
        txtRentPaid.Text = CANCensusDetail.Amount
        txtClassHome.Text = CANCensusDetail.KindOfResidence
        txtConstruction.Text = CANCensusDetail.Constraction
        txtOccupants.Text = CANCensusDetail.ResMember
        txtSex.Text = CANCensusDetail.Sex
        txtSM.Text = CANCensusDetail.MaritalStatus
        txtAge.Text = CANCensusDetail.Age
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtFathersBirthplace.Text = CANCensusDetail.FatherBirthPlace
        txtMothersBirthplace.Text = CANCensusDetail.MotherBirthPlace
        txtOrigin.Text = CANCensusDetail.Origin
        txtMotherTongue.Text = CANCensusDetail.MotherTongue
        txtSchool.Text = CANCensusDetail.MosAtSchool
        txtNatureOfWork.Text = CANCensusDetail.Industry
        txtEarnings.Text = CANCensusDetail.Earnigs
        txtUnemployedWeeks.Text = CANCensusDetail.WeeksUnemployed
        txtUnemployedIll.Text = CANCensusDetail.Infirmities
        txtRemarks.Text = CANCensusDetail.Remarks

        ' OtherWork and Year have no controls of their own, so they are shown as extra remark
        ' lines. For example, Remarks "widow" with Year "1880" displays "widow", a new line, then
        ' "Birth Year: 1880". FormDataGet stores both fields as "" and keeps the combined remarks,
        ' so after a save this text exists only in Remarks.
        If Not String.IsNullOrEmpty(CANCensusDetail.OtherWork) Then
            txtRemarks.Text += vbNewLine + CANCensusDetail.OtherWork
        End If

        If Not String.IsNullOrEmpty(CANCensusDetail.Year) Then
            txtRemarks.Text += vbNewLine + "Birth Year: " + CANCensusDetail.Year
        End If

        'dictionary
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        ' An ID of 0 means no dictionary entry, so it maps to Nothing, which leaves the combo with
        ' no selection instead of looking up a key of 0.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboPlace.SelectedValue = IIf(CANCensusDetail.OriginID = 0, Nothing, CANCensusDetail.OriginID)
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)

        chkRead.Checked = CANCensusDetail.Read
        chkWrite.Checked = CANCensusDetail.Write
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkOwnAccount.Checked = CANCensusDetail.OwnAcc
        chkIndian.Checked = CANCensusDetail.Micinac
        chkEnglish.Checked = CANCensusDetail.English
        chkFrench.Checked = CANCensusDetail.French
        chkOutofWork.Checked = CANCensusDetail.Unemployed
    End Sub
    
    Private Sub btnExit_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles btnExit.Click

        Dim lngRetVal As Integer

        ' The form closes even when saving fails. If that happens before mblnValueChange is
        ' reset, the Closing handler asks again whether to save.
        Try
            'read form data
            mudtCANCensusDetail = FormDataGet()

            ' CensusUpdate is skipped when RequireName is set and both names are blank.
            ' DialogResult is still set to OK, so the Closing handler then refuses the close and
            ' shows its warning.
            Dim clsCensus As New CBLCensus

            'update information
            If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRetVal = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1921Census, mudtCANCensusDetail)

            'set return value
            'set value of form changed to false
            'this is used to check whether after operation the user wants to save data
            mblnValueChange = False
            ' Setting DialogResult on a modal form closes it and raises Closing. The flag was just
            ' cleared, so no save prompt appears, but the RequireName check there still runs.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch exp As Exception
            ' The error text names the exception's method and its class through TargetSite.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                            "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                            "Description: " & exp.Message _
                            , vbCritical, "Error")
            ' mblnValueChange may still be True here, so the Closing handler can ask again whether
            ' to save.
            Me.Close()
        End Try

    End Sub

    'get form data
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        ' Writes the control values into the held record in place and returns it. Both callers
        ' assign the result back to the same field.
        With mudtCANCensusDetail

            'page
            .Page = MCommon.PaddedStr(txtPage.Text, 5)

            'line
            .LineNo = MCommon.PaddedStr(txtLine.Text, 5)

            'dw
            .DwellingNo = txtDw.Text

            'fam
            .Families = txtFam.Text

            'own/rent
            .O_R = txtOwnRent.Text

            'amt
            .Amount = txtRentPaid.Text

            'kind of res
            .KindOfResidence = txtClassHome.Text

            'constraction
            .Constraction = txtConstruction.Text

            'res member
            .ResMember = txtOccupants.Text

            'marital status
            .MaritalStatus = txtSM.Text

            'sex
            .Sex = txtSex.Text

            'age
            .Age = txtAge.Text

            'birth place
            .BirthPlace = txtBirthPlace.Text

            'year
            .Year = ""

            'year immi
            .YearImmi = txtYearImmigrated.Text

            'year nat
            .YearNat = txtYearNat.Text

            'origin
            .Origin = txtOrigin.Text

            'father birthpalce
            .FatherBirthPlace = txtFathersBirthplace.Text

            'mother birthplace
            .MotherBirthPlace = txtMothersBirthplace.Text

            'mos. at school
            .MosAtSchool = txtSchool.Text

            'mother tongue
            .MotherTongue = txtMotherTongue.Text

            'industry
            .Industry = txtNatureOfWork.Text

            'earnings
            .Earnigs = txtEarnings.Text

            'unemployed
            .WeeksUnemployed = txtUnemployedWeeks.Text


            'unemployed
            .Infirmities = txtUnemployedIll.Text

            ' Year and OtherWork are cleared because FormDataFill folded them into the remarks
            ' text stored below.
            .OtherWork = ""

            'remarks
            .Remarks = txtRemarks.Text

            'relation
            .RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))

            'dictionary
            .GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
            ' Empty text gives 0. Otherwise SelectedValue is used, and when typed text matches no
            ' item SelectedValue is Nothing, which CInt turns into 0.
            .SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
            .OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
            .ReligionID = CInt(IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue))
            .NationalityID = CInt(IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue))
            ' The place combo's value goes into OriginID, matching how the fill methods read it.
            .OriginID = CInt(IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue))

            ' Display text is stored next to the IDs, so a typed name with no dictionary entry (ID
            ' 0) is still kept.
            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text
            .Relation = cboRelation.Text

            ' Each flag maps directly from its check box, in the same pairs the fill methods use.
            .Read = chkRead.Checked
            .Write = chkWrite.Checked
            .EmployeeChk = chkEmployee.Checked
            .Employer = chkEmploer.Checked
            .OwnAcc = chkOwnAccount.Checked
            .Micinac = chkIndian.Checked
            .English = chkEnglish.Checked
            .French = chkFrench.Checked
            .Unemployed = chkOutofWork.Checked
            'updated by & updated date
            If MCommon.IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate()
                .UpdatedBy = ""
            End If

            Return mudtCANCensusDetail
        End With

    End Function

    ''' <summary>
    ''' Clearing the flag first keeps the Closing handler from offering to save the discarded edits.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles btnCancel.Click

        mblnValueChange = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs for every close path: Exit, Cancel, an error in btnExit, or the window's close box.
    ''' </summary>
    Private Sub frm1921CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim intRetVal As Integer

        ' Any error cancels the close, so the user stays on the form with the data still entered.
        Try
            'check for changed value
            If mblnValueChange = True Then
                ' Yes saves through the same path as btnExit; No closes without writing and leaves
                ' DialogResult unchanged.
                Select Case MsgBox("You have got unsaved data in the form." & vbNewLine & _
                                            "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                    Case MsgBoxResult.Yes
                        'read form data
                        mudtCANCensusDetail = FormDataGet()

                        ' Same name guard as btnExit: with RequireName set and both names blank
                        ' nothing is written, and the check below keeps the form open.
                        Dim clsCensus As New CBLCensus

                        'update information
                        If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intRetVal = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1921Census, mudtCANCensusDetail)

                        'set return value
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If

            ' This check applies only to an OK close. When both names are blank, the close is
            ' refused and the form stays open. Neither btnExit nor the prompt above has written the
            ' record then.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' Cancelling here keeps the form open so the user can enter a name and try again.
                System.Windows.Forms.MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are removed only when the form really closes, because a cancelled close
            ' leaves the form open and still using them.
            If Not e.Cancel Then
                'remove the handlers added to the combo edit boxes
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                            "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & _
                            "Description: " & exp.Message _
                            , vbCritical, "Error")
            ' Cancelling keeps the form open, and the combo handlers stay attached because the
            ' removal above was skipped or did not finish.
            e.Cancel = True
        End Try
    End Sub

#End Region

End Class
