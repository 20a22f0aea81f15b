''' <summary>
''' Edits one person's entry in a 1921 Canadian census document through a modal dialog. ShowModal
''' binds the dictionary combos in ControlsInit, loads the record by ID through CBLCensus and shows
''' it with FormDataFill. If a copy ID is given, it clears the form and shows that second record's
''' household fields instead. FormDataGet writes the controls back into the shared
''' mudtCANCensusDetail, which btnExit_Click and the Closing handler pass to CensusUpdate.
''' mblnValueChange decides whether closing asks to save, and RequireName makes closing refuse when
''' both name combos are blank.
''' </summary>
Public Class frm1921NLCanadaDetail
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object
    ''' <summary>
    ''' When True, saving is skipped and closing is refused if the surname and given name combos are
    ''' both blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' The Closing handler asks to save only while this is True; ShowModal, Exit and Cancel all
    ''' reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal; FormDataGet overwrites fields on it, so any field it
    ''' does not set keeps the value loaded from the database when saved.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' ShowModal replaces this with the caller's form, so the caller must pass a frmCanadaCensus
    ''' for that assignment to succeed.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' The dictionary datasets are reloaded by ControlsInit each time the dialog is shown and
    ''' supply the ID/text pairs behind the combos.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    Public mdsRelation As New DataSet

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' After Exit, or after answering Yes at the close prompt, this returns the values read from
    ''' the form.
    ''' </summary>
    ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property

    Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' ControlsInit must run before FormDataFill, because setting SelectedValue needs the combos
    ''' already bound; CInt(ID) throws OverflowException for IDs outside Integer range.
    ''' </summary>
    Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim objCBL As CBLCensus
        Dim udtCensusCopy As CBLCensus.CANCensusDetails

        'Per Issue 282
        mclsForm = Form
        ' The combo edit handler added here is removed again in the Closing handler, but only once
        ' the close actually goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        objCBL = New CBLCensus
        Me.mudtCANCensusDetail = objCBL.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921Census, CInt(ID))

        FormDataFill(Me.mudtCANCensusDetail)
        ' In copy mode the ID record is wiped from the controls and only household fields from
        ' CopyDataID are shown; mudtCANCensusDetail still holds the ID record. For example,
        ' ShowModal(f, 10, 7) saves record 10 with the page, dwelling and surname of record 7, and
        ' with blank line, sex and age.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            udtCensusCopy = objCBL.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921Census, CopyDataID)
            FormDataFillCopy(udtCensusCopy)
        End If
        ' Cleared after all fills, so the dialog opens as unedited whatever the fills did to the
        ' flag.
        Me.mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The MaxLength values cap what the user can type in each field, and they are set before the
    ''' combos are loaded.
    ''' </summary>
    Private Sub ControlsInit()
        'Initialize form and control values
        MCommon.FormDataClear(Me)

        txtOtherWork.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboBirthMonth.TextBox.MaxLength = 100
        txtBirthYear.MaxLength = 10
        txtStatus.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtYearNat.MaxLength = 10
        txtAge.MaxLength = 10
        txtSex.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        cboNationality.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100

        'Load combobox values
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Each combo is bound with its dataset's ID column as the value and a text column as the
        ' display; the given-name combo shows AlternateGiven.
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.MonthComboFill(cboBirthMonth)
    End Sub

    ''' <summary>
    ''' Copies only household-level fields and leaves line, sex, age, marital status, relation and
    ''' given name as FormDataClear left them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        'Per Issue 282
        'Shows data from DB
        txtPage.Text = CANCensusDetail.Page.Trim()
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtRemarks.Text = CANCensusDetail.Remarks
        txtBirthYear.Text = CANCensusDetail.Year
        txtIndustry.Text = CANCensusDetail.Industry
        txtOtherWork.Text = CANCensusDetail.OtherWork

        ' A stored ID of 0 means no entry and becomes Nothing, so the combo stays unselected; for
        ' example, ReligionID 12 selects item 12 and 0 selects none.
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)

        'Checkboxes (boolean) no need for if statement
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmployer.Checked = CANCensusDetail.Employer
        chkOwnAcccount.Checked = CANCensusDetail.OwnAcc
        chkMician.Checked = CANCensusDetail.Micinac

    End Sub

    ''' <summary>
    ''' Page and line are trimmed because FormDataGet pads them to width 5 before saving.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        'Shows data from DB
        txtPage.Text = CANCensusDetail.Page.Trim()
        txtLine.Text = CANCensusDetail.LineNo.Trim()
        txtDw.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtSex.Text = CANCensusDetail.Sex
        txtAge.Text = CANCensusDetail.Age
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtRemarks.Text = CANCensusDetail.Remarks
        txtStatus.Text = CANCensusDetail.MaritalStatus
        txtBirthYear.Text = CANCensusDetail.Year
        txtIndustry.Text = CANCensusDetail.Industry
        txtOtherWork.Text = CANCensusDetail.OtherWork

        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)

        'Checkboxes (boolean) no need for if statement
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkEmployer.Checked = CANCensusDetail.Employer
        chkOwnAcccount.Checked = CANCensusDetail.OwnAcc
        chkMician.Checked = CANCensusDetail.Micinac
    End Sub

    ''' <summary>
    ''' If the name rule blocks the save, DialogResult is still set to OK, which starts closing. The
    ''' Closing handler then finds no pending change and its name check refuses the close with a
    ''' message. On an error, Close also goes through that handler.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Try
            Dim objCBL As CBLCensus
            mudtCANCensusDetail = FormDataGet()

            objCBL = New CBLCensus
            ' Example: RequireName True, surname "  " and given "" both trim to empty, so
            ' CensusUpdate is not called.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then objCBL.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1921Census, mudtCANCensusDetail)
            Me.mblnValueChange = False
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Text fields are copied as typed; page and line go through MCommon.PaddedStr with width 5.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.DwellingNo = txtDw.Text
        mudtCANCensusDetail.Families = txtFam.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.YearImmi = txtYearImmigrated.Text
        mudtCANCensusDetail.YearNat = txtYearNat.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.MaritalStatus = txtStatus.Text
        mudtCANCensusDetail.Year = txtBirthYear.Text
        mudtCANCensusDetail.Industry = txtIndustry.Text
        mudtCANCensusDetail.OtherWork = txtOtherWork.Text

        ' Empty combo text gives ID 0. Otherwise SelectedValue is converted, and a SelectedValue
        ' of Nothing also becomes 0 through CInt.
        mudtCANCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtCANCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCANCensusDetail.MonthID = CInt(IIf(cboBirthMonth.Text.Length = 0, 0, cboBirthMonth.SelectedValue))
        mudtCANCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCANCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCANCensusDetail.ReligionID = CInt(IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue))
        mudtCANCensusDetail.NationalityID = CInt(IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue))

        ' The typed name text is stored alongside the IDs, so a name not found in the dictionary
        ' still keeps its text.
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        mudtCANCensusDetail.EmployeeChk = chkEmployee.Checked
        mudtCANCensusDetail.Employer = chkEmployer.Checked
        mudtCANCensusDetail.OwnAcc = chkOwnAcccount.Checked
        mudtCANCensusDetail.Micinac = chkMician.Checked

        ' Only a form that MCommon.IsFormDataFilled reports as filled is stamped with today's date
        ' (time dropped) and the current user; otherwise the default date and an empty user are
        ' stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        Return mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from asking to save, so Cancel discards
    ''' the edits.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every way of closing: Cancel, Exit setting DialogResult, or the window's close
    ''' button. The save on Yes uses the same name rule as Exit, and the returned ID is not used
    ''' afterwards.
    ''' </summary>
    Private Sub frm1906CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Dim objCBL As CBLCensus

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                            "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCANCensusDetail = FormDataGet()
                    objCBL = New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim intCensusID As Integer = objCBL.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1921Census, mudtCANCensusDetail)
                    DialogResult = DialogResult.OK
                End If
            End If

            ' Closing is refused when a name is required but both surname and given name are
            ' blank. Nothing above is saved then.
            If DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Unhooking only when the close proceeds keeps combo editing working if the close was
            ' refused.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error during closing keeps the dialog open after the message.
            e.Cancel = True
        End Try

    End Sub

End Class
