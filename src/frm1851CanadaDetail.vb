' Edits one 1851 Canadian census detail record in a modal dialog. ShowModal loads the record by ID
' through CBLCensus, clears the controls and binds the dictionary combos, then fills the controls;
' it can instead fill them from a second record's household data. The record is saved in one of
' two ways. btnExit rebuilds it from the controls with FormDataGet and passes it to CensusUpdate.
' The Closing handler does the same when mblnValueChange is set and the user agrees to save.
' mudtCANCensusDetail holds the record for all of these steps and is what DetailData exposes.
' Combo edit-box handlers are attached before the dialog opens and detached only when a close is
' allowed to go through.
Option Explicit On 

Imports System.Data.OleDb
Imports Clooz.CBLCensus
Imports Clooz.CBLDictionary
Imports Clooz.CBLDoc

Public Class frm1851CanadaDetail
    Dim dsCensus As New DataSet                    'Creates a new dataset object
    Dim daCensus1 As OleDbDataAdapter                'Creates a data adapter which will access the database
    Private strPerson As Object
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Cleared after loading, after saving and on cancel; if it is True when the form closes, the
    ''' Closing handler asks whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited. FormDataGet writes the control values back into this same variable,
    ''' so any field with no control on this form keeps the value loaded in ShowModal.
    ''' </summary>
    Private mudtCANCensusDetail As CANCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Replaced in ShowModal by the calling form, so the caller must actually be a frmCanadaCensus
    ''' or the implicit conversion fails at run time.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus

    ''' <summary>
    ''' Loaded in ControlsInit and used as the data sources of the four combos.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet

    ''' <summary>
    ''' Holds the record as loaded, or as written by the last FormDataGet, so callers can read the
    ''' saved values after the dialog closes.
    ''' </summary>
    Public ReadOnly Property DetailData() As CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' When True, both save paths require a surname or a given name before the form may close with
    ''' OK.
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
    ''' ControlsInit must run before FormDataFill, because setting a combo's SelectedValue only
    ''' finds an item once its data source is bound.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim objCensusCopy As CANCensusDetails

        mclsForm = Form
        AddHandlerToComboEditBox(Me, True)
        Call ControlsInit()
        Dim clsCensus As New CBLCensus

        ' The record for ID is always loaded, even when copying, so a later save still targets
        ' this record and only the controls carry the copied values.
        mudtCANCensusDetail = clsCensus.CANCensusGet(DocTypeEnum.dtCAN1851Census, ID)
        Call FormDataFill(mudtCANCensusDetail)
        ' With the default of -1, nothing is copied. Otherwise the controls are cleared again, and
        ' the fields FormDataFillCopy skips (age, line, M_S, sex and given name) stay blank.
        If CopyDataID <> -1 Then
            'Copy data
            Call MCommon.FormDataClear(Me)
            objCensusCopy = clsCensus.CANCensusGet(DocTypeEnum.dtCAN1851Census, CopyDataID)
            Call FormDataFillCopy(objCensusCopy)
        End If
        ' Reset only after all filling, so that any change flagged while the controls were being
        ' loaded is not treated as unsaved user input.
        mblnValueChange = False 'Reset this field.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps input lengths, and loads and binds the given name, surname, occupation
    ''' and religion dictionaries.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me) 'Reset all the fields on the form

        txtEmployee.MaxLength = 10
        txtBuilding.MaxLength = 10
        txtVacant.MaxLength = 10
        txtFamilies.MaxLength = 10
        txtStories.MaxLength = 10
        txtBirth.MaxLength = 10
        txtSchool.MaxLength = 10
        txtLunatic.MaxLength = 10
        txtBlind.MaxLength = 10
        txtDeaf.MaxLength = 10
        txtMemAbsent.MaxLength = 10
        txtResNotMember.MaxLength = 10
        txtResMember.MaxLength = 10
        txtIndian.MaxLength = 10
        txtColor.MaxLength = 10
        txtAgeDeathin1851.MaxLength = 10
        txtMS.MaxLength = 10
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtMill.MaxLength = 100
        txtWorship.MaxLength = 100
        txtPublic.MaxLength = 100
        txtShops.MaxLength = 100
        txtKind.MaxLength = 100
        txtCauseofDeath.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtResidence.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100


        'Fill the combo
        With mclsDict
            mdsGiven = .DictionaryDataGet(DictionaryModesEnum.dmGiven)
            mdsSurname = .DictionaryDataGet(DictionaryModesEnum.dmSurname)
            mdsOccupation = .DictionaryDataGet(DictionaryModesEnum.dmOccupation)
            mdsReligion = .DictionaryDataGet(DictionaryModesEnum.dmReligion)
        End With

        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' The given name combo displays the AlternateGiven column while its value is GivenID.
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
    End Sub


    ''' <summary>
    ''' Copies the household and dwelling fields plus surname, religion and occupation from another
    ''' record. It leaves out age, line, M_S, sex and given name, which describe the individual
    ''' person.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CANCensusDetails)
        txtAgeDeathin1851.Text = CANCensusDetail.AgeAtDeath
        txtBirth.Text = CANCensusDetail.Birth1851
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtBlind.Text = CANCensusDetail.Blind
        txtBuilding.Text = CANCensusDetail.Building
        txtCauseofDeath.Text = CANCensusDetail.CauseOfDeath
        txtColor.Text = CANCensusDetail.Colored
        txtDeaf.Text = CANCensusDetail.Deaf
        txtEmployee.Text = CANCensusDetail.Employees
        txtFamilies.Text = CANCensusDetail.Families
        txtIndian.Text = CANCensusDetail.Indians
        txtKind.Text = CANCensusDetail.KindOfResidence
        txtLunatic.Text = CANCensusDetail.Lunatics
        txtMemAbsent.Text = CANCensusDetail.MemberAbsent
        txtMill.Text = CANCensusDetail.Mills
        txtPublic.Text = CANCensusDetail.PublicBuilding
        txtPage.Text = CANCensusDetail.Page.Trim
        txtResidence.Text = CANCensusDetail.Residence
        txtRemarks.Text = CANCensusDetail.Remarks
        txtResMember.Text = CANCensusDetail.ResMember
        txtResNotMember.Text = CANCensusDetail.ResNotMember
        txtSchool.Text = CANCensusDetail.School
        txtShops.Text = CANCensusDetail.Shops
        txtStories.Text = CANCensusDetail.Stories
        txtVacant.Text = CANCensusDetail.Vacant
        txtWorship.Text = CANCensusDetail.PlacesWorship

        ' A stored ID of 0 means no dictionary entry, so Nothing is assigned and the combo shows
        ' no selection.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
    End Sub


    Private Sub FormDataFill(ByVal CANCensusDetail As CANCensusDetails)
        txtAge.Text = CANCensusDetail.Age
        txtAgeDeathin1851.Text = CANCensusDetail.AgeAtDeath
        txtBirth.Text = CANCensusDetail.Birth1851
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtBlind.Text = CANCensusDetail.Blind
        txtBuilding.Text = CANCensusDetail.Building
        txtCauseofDeath.Text = CANCensusDetail.CauseOfDeath
        txtColor.Text = CANCensusDetail.Colored
        txtDeaf.Text = CANCensusDetail.Deaf
        txtEmployee.Text = CANCensusDetail.Employees
        txtFamilies.Text = CANCensusDetail.Families
        txtIndian.Text = CANCensusDetail.Indians
        txtKind.Text = CANCensusDetail.KindOfResidence
        ' Line and page are stored through PaddedStr with a width of 5 in FormDataGet, so Trim
        ' removes the surrounding spaces before display.
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtLunatic.Text = CANCensusDetail.Lunatics
        txtMemAbsent.Text = CANCensusDetail.MemberAbsent
        txtMill.Text = CANCensusDetail.Mills
        txtMS.Text = CANCensusDetail.M_S
        txtPublic.Text = CANCensusDetail.PublicBuilding
        txtPage.Text = CANCensusDetail.Page.Trim
        txtResidence.Text = CANCensusDetail.Residence
        txtRemarks.Text = CANCensusDetail.Remarks
        txtResMember.Text = CANCensusDetail.ResMember
        txtResNotMember.Text = CANCensusDetail.ResNotMember
        txtSchool.Text = CANCensusDetail.School
        txtSex.Text = CANCensusDetail.Sex
        txtShops.Text = CANCensusDetail.Shops
        txtStories.Text = CANCensusDetail.Stories
        txtVacant.Text = CANCensusDetail.Vacant
        txtWorship.Text = CANCensusDetail.PlacesWorship

        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
    End Sub

    ''' <summary>
    ''' Validates the name rule, then saves and closes with OK. On any exception it closes with
    ''' Cancel after showing the error.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim lngRecID As Integer

        If mbRequireName = True And _
           cboSurname.Text.Trim = String.Empty And _
           cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Setting None stops the button from closing the form, so the user can correct the
            ' entry.
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If

        Try

            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            lngRecID = clsCensus.CensusUpdate(DocTypeEnum.dtCAN1851Census, mudtCANCensusDetail)
            ' Cleared so the Closing handler that follows does not offer to save the same data a
            ' second time.
            mblnValueChange = False 'Reset this field.
            Me.DialogResult = DialogResult.OK

        Catch exc As Exception
            ' Because the result is Cancel, the name check in the Closing handler does not block
            ' this close.
            Me.DialogResult = DialogResult.Cancel
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                "Source: " & exc.TargetSite.ReflectedType.Name & "." & _
                exc.TargetSite.Name & vbNewLine & _
                "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every control value into mudtCANCensusDetail and returns that same variable, so
    ''' DetailData reflects the values even if the update later fails.
    ''' </summary>
    Private Function FormDataGet() As CANCensusDetails

        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.AgeAtDeath = txtAgeDeathin1851.Text
        mudtCANCensusDetail.Birth1851 = txtBirth.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.Blind = txtBlind.Text
        mudtCANCensusDetail.Building = txtBuilding.Text
        mudtCANCensusDetail.CauseOfDeath = txtCauseofDeath.Text
        mudtCANCensusDetail.Colored = txtColor.Text
        mudtCANCensusDetail.Deaf = txtDeaf.Text
        mudtCANCensusDetail.Employees = txtEmployee.Text
        mudtCANCensusDetail.Families = txtFamilies.Text
        mudtCANCensusDetail.Indians = txtIndian.Text
        mudtCANCensusDetail.KindOfResidence = txtKind.Text
        mudtCANCensusDetail.LineNo = PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.Lunatics = txtLunatic.Text
        mudtCANCensusDetail.MemberAbsent = txtMemAbsent.Text
        mudtCANCensusDetail.Mills = txtMill.Text
        mudtCANCensusDetail.M_S = txtMS.Text
        mudtCANCensusDetail.PublicBuilding = txtPublic.Text
        mudtCANCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.Residence = txtResidence.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.ResMember = txtResMember.Text
        mudtCANCensusDetail.ResNotMember = txtResNotMember.Text
        mudtCANCensusDetail.School = txtSchool.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Shops = txtShops.Text
        mudtCANCensusDetail.Stories = txtStories.Text
        mudtCANCensusDetail.Vacant = txtVacant.Text
        mudtCANCensusDetail.PlacesWorship = txtWorship.Text

        ' An empty combo text maps to 0, the same "no entry" value that FormDataFill turns back
        ' into no selection.
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)

        ' The name text is stored alongside the IDs, so typed names are kept even when they match
        ' no dictionary entry.
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text

        ' A form with data gets today's date and the current user. An empty form gets the default
        ' date and a blank user, so a blank record is not stamped as edited.
        If IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        Return mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first means the Closing handler closes without the save prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps run in order: an optional save of pending changes, then the name rule for an OK
    ''' result, then handler removal if the close is still allowed.
    ''' </summary>
    Private Sub frm1851CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim lngRecID As Integer

        Try

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                       "Would you like to save data?", vbYesNo, "Attention!") = vbYes Then
                    mudtCANCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    ' When the name is required but missing, the update is skipped. DialogResult
                    ' is still set to OK, so the check below warns the user and cancels the close.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRecID = clsCensus.CensusUpdate(DocTypeEnum.dtCAN1851Census, mudtCANCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            ' For example, if the user answers Yes with both name combos blank and RequireName on,
            ' nothing is saved and the form stays open.
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And _
               cboSurname.Text.Trim = String.Empty And _
               cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' Handlers stay attached when the close is cancelled, because the form remains open
            ' for further editing.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
            "Source: " & exc.TargetSite.ReflectedType.Name & "." & _
            exc.TargetSite.Name & vbNewLine & _
            "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            ' Any error during the save keeps the form open so the entered data is not lost.
            e.Cancel = True
        End Try
    End Sub


    Private Sub frm1851CanadaDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
