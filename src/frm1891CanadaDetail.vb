''' <summary>
''' Edits one person row of the 1891 Canadian census in a modal dialog. ShowModal loads the row by
''' ID through CBLCensus and fills the text boxes, dictionary-bound combos and check boxes from it,
''' then optionally replaces most fields with those of a second row. Saving can start from
''' btnExit_Click or from the Closing prompt. Each path reads the controls back through FormDataGet
''' into the shared mudtCANCensusDetail before calling CensusUpdate. mblnValueChange decides whether
''' Closing asks about unsaved data, and RequireName makes the save and the OK close refuse a row
''' with neither surname nor given name.
''' </summary>
Public Class frm1891CanadaDetail
    ''' <summary>
    ''' When True, a blank surname together with a blank given name blocks the save in btnExit_Click
    ''' and cancels any close whose DialogResult is OK.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Public flag read by the Closing handler; this form only clears it, after loading, saving or
    ''' cancelling.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The row being edited: CANCensusGet loads it in ShowModal, and FormDataGet overwrites its
    ''' mapped members in place, so members the form does not show keep their loaded values.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Replaced by the caller's form in ShowModal and not read elsewhere in this form.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' These five data sets are refetched in ControlsInit on every ShowModal and serve as the
    ''' combos' data sources.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsRelation As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' After a successful btnExit_Click this holds exactly the values passed to CensusUpdate.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            DetailData = mudtCANCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' ID picks the row that is loaded and later saved. With the default CopyDataID of -1 nothing
    ''' is copied; ShowModal(parent, 42, 17) edits row 42 but shows values copied from row 17.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        ' Attached here and detached in Closing only when the close goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Must run before the fills, since setting SelectedValue needs the combos already bound to
        ' their dictionaries.
        ControlsInit()
        With New CBLCensus
            mudtCANCensusDetail = .CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1891Census, ID)
            FormDataFill(mudtCANCensusDetail)
            'Copy Data to new row
            If CopyDataID <> -1 Then
                ' Wipes what FormDataFill just loaded, so age, line, sex, M_S, given name and
                ' relation stay blank while the other fields come from the copied row.
                MCommon.FormDataClear(Me)
                Dim udtOriginalDetails As CBLCensus.CANCensusDetails
                udtOriginalDetails = .CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1891Census, CopyDataID)
                FormDataFillCopy(udtOriginalDetails)
            End If
            ' Reset after every fill, so the dialog opens with no pending edits.
            mblnValueChange = False
        End With
        ' Blocks until the dialog closes; the caller can then read DetailData and DialogResult.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the controls, caps input lengths and binds each combo to its dictionary.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        '*** Set Max Length
        txtMothersPlaceBorn.MaxLength = 100
        txtFatherPlaceBorn.MaxLength = 100
        txtBirthplace.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtEmployees.MaxLength = 10
        txtAge.MaxLength = 10
        txtSex.MaxLength = 10
        txtFamilies.MaxLength = 10
        txtInhabited.MaxLength = 10
        txtUninhabite.MaxLength = 10
        txtConstruction.MaxLength = 10
        txtVessels.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        '*** Set Max Length

        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100


        '*** Fill Combo
        'Add all dictionary items to cbo with ID, Data and Type.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Each combo uses the ID column as its value and the second column as displayed text; the
        ' given-name combo shows AlternateGiven.
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")


    End Sub

    ''' <summary>
    ''' Same as FormDataFill but skips Age, LineNo, M_S, Sex, GivenID and RelationID, which belong
    ''' to the individual rather than the household.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        txtBirthplace.Text = CANCensusDetail.BirthPlace
        txtConstruction.Text = CANCensusDetail.Constraction
        txtEmployees.Text = CANCensusDetail.Employees
        txtFamilies.Text = CANCensusDetail.Families
        txtFatherPlaceBorn.Text = CANCensusDetail.FatherBirthPlace
        txtInhabited.Text = CANCensusDetail.Inhabited
        txtMothersPlaceBorn.Text = CANCensusDetail.MotherBirthPlace
        ' FormDataGet stores Page through PaddedStr at width 5, so the padding is trimmed on
        ' display.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtRemarks.Text = CANCensusDetail.Remarks
        txtVessels.Text = CANCensusDetail.Vessels
        txtUninhabite.Text = CANCensusDetail.Uninhabited

        '*** Combos
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)

        chkBlind.Checked = CANCensusDetail.BlindChk
        chkDeaf.Checked = CANCensusDetail.DeafChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkFrench.Checked = CANCensusDetail.French
        chkMind.Checked = CANCensusDetail.Unsound
        chkRead.Checked = CANCensusDetail.UnableRead
        chkUnemployed.Checked = CANCensusDetail.Unemployed
        chkWrite.Checked = CANCensusDetail.UnableWrite

    End Sub
    ''' <summary>
    ''' Shows every editable member of the row; must run after ControlsInit for the combos to find
    ''' their IDs.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        txtAge.Text = CANCensusDetail.Age
        txtBirthplace.Text = CANCensusDetail.BirthPlace
        txtConstruction.Text = CANCensusDetail.Constraction
        txtEmployees.Text = CANCensusDetail.Employees
        txtFamilies.Text = CANCensusDetail.Families
        txtFatherPlaceBorn.Text = CANCensusDetail.FatherBirthPlace
        txtInhabited.Text = CANCensusDetail.Inhabited
        ' LineNo is trimmed for the same reason as Page: FormDataGet stores it padded to width 5.
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtMothersPlaceBorn.Text = CANCensusDetail.MotherBirthPlace
        txtMW.Text = CANCensusDetail.M_S
        txtPage.Text = CANCensusDetail.Page.Trim
        txtRemarks.Text = CANCensusDetail.Remarks
        txtSex.Text = CANCensusDetail.Sex
        txtVessels.Text = CANCensusDetail.Vessels
        txtUninhabite.Text = CANCensusDetail.Uninhabited

        '*** Combos
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        ' A stored ID of 0 means none, so it becomes Nothing and the combo shows no selection
        ' instead of looking up value 0.
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)

        chkBlind.Checked = CANCensusDetail.BlindChk
        chkDeaf.Checked = CANCensusDetail.DeafChk
        chkEmploer.Checked = CANCensusDetail.Employer
        chkEmployee.Checked = CANCensusDetail.EmployeeChk
        chkFrench.Checked = CANCensusDetail.French
        chkMind.Checked = CANCensusDetail.Unsound
        chkRead.Checked = CANCensusDetail.UnableRead
        chkUnemployed.Checked = CANCensusDetail.Unemployed
        chkWrite.Checked = CANCensusDetail.UnableWrite


    End Sub

    ''' <summary>
    ''' Saves the row and closes with OK; Closing then runs with nothing pending.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The name is checked before anything is saved, and the dialog stays open for it.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            DialogResult = DialogResult.None
            Exit Sub
        End If

        'Save the Detail
        Try
            Dim lngReturnValue As Integer

            'Get the Data
            mudtCANCensusDetail = FormDataGet()

            With New CBLCensus
                lngReturnValue = .CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1891Census, mudtCANCensusDetail)
            End With

            ' Cleared so that the Closing handler, reached when DialogResult is set, does not ask
            ' again about data just saved.
            mblnValueChange = False
            ' Setting DialogResult closes the modal dialog and raises Closing, whose name check
            ' passes because it was already checked above.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Shows the failing method's type and name. mblnValueChange is unchanged on failure,
            ' so the close below may offer the save again.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies every control into mudtCANCensusDetail and returns it, so callers and DetailData see
    ''' the same values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.BirthPlace = txtBirthplace.Text
        mudtCANCensusDetail.Constraction = txtConstruction.Text
        mudtCANCensusDetail.Employees = txtEmployees.Text
        mudtCANCensusDetail.Families = txtFamilies.Text
        mudtCANCensusDetail.FatherBirthPlace = txtFatherPlaceBorn.Text
        mudtCANCensusDetail.Inhabited = txtInhabited.Text
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.MotherBirthPlace = txtMothersPlaceBorn.Text
        mudtCANCensusDetail.M_S = txtMW.Text
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Vessels = txtVessels.Text
        mudtCANCensusDetail.Uninhabited = txtUninhabite.Text

        '*** Combo Data
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        ' An empty combo text gives ID 0, the same value FormDataFill maps back to no selection;
        ' surname and given name also keep their typed text below, religion and occupation only
        ' their IDs.
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        mudtCANCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)


        mudtCANCensusDetail.BlindChk = chkBlind.Checked
        mudtCANCensusDetail.DeafChk = chkDeaf.Checked
        mudtCANCensusDetail.Employer = chkEmploer.Checked
        mudtCANCensusDetail.EmployeeChk = chkEmployee.Checked
        mudtCANCensusDetail.French = chkFrench.Checked
        mudtCANCensusDetail.Unsound = chkMind.Checked
        mudtCANCensusDetail.UnableRead = chkRead.Checked
        mudtCANCensusDetail.Unemployed = chkUnemployed.Checked
        mudtCANCensusDetail.UnableWrite = chkWrite.Checked


        ' Stamps today's date and gstrUserName only when IsFormDataFilled accepts the form;
        ' otherwise it sets GetDefDate and an empty user.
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
    ''' Clearing the flag first means the Closing handler closes without offering to save.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs for every way of closing: the Exit button, Cancel, the title bar and the error path.
    ''' </summary>
    Private Sub frm1891CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'If there is changes made to the data, as for save changes or not.
            If mblnValueChange AndAlso _
               MsgBox("You have got unsaved data in the form." & vbNewLine & _
                      "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                'Get the Data
                mudtCANCensusDetail = FormDataGet()

                With New CBLCensus
                    Dim lngReturnValue As Integer
                    ' The save is skipped when a required name is missing. DialogResult still
                    ' becomes OK below, so the name check that follows warns and keeps the dialog
                    ' open.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngReturnValue = .CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1891Census, mudtCANCensusDetail)
                End With

                DialogResult = DialogResult.OK
            End If

            'Makes sure that the form that called this dialog is updated with data.
            If DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' The check covers an OK coming from either save path, so the caller never
                ' receives OK for an unnamed person when RequireName is set.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If Not e.Cancel Then
                ' Detached only when the form really closes, because a cancelled close leaves it
                ' in use.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' On any error the close is cancelled and the dialog stays open with its data.
            e.Cancel = True
        End Try

    End Sub
End Class
