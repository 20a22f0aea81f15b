''' <summary>
''' Shows a modal dialog that edits one tax-record entry through CBLCensus: a person's names, place,
''' ballot, poll tax and remarks. ShowModal binds the dictionary-backed combos in ControlsInit,
''' loads the record for ID into mudtSubst and the controls, and can overlay page and location
''' fields from a second record before blocking in ShowDialog. Saving goes through FormDataGet,
''' which copies the controls back into mudtSubst before CensusUpdate, either from the exit button
''' or from the Closing handler when mblnValueChange is set. RequireName makes both save paths
''' refuse an entry whose surname and given name are both blank.
''' </summary>
Public Class frmVoterDetail

    ''' <summary>
    ''' When True, both btnExit_Click and the Closing handler refuse a save whose surname and
    ''' given-name text are both blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Public so other code can mark unsaved edits; this class only resets it to False (after
    ''' loading, after a save, on Cancel), and the Closing handler offers to save only while it is
    ''' True.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded for ShowModal's ID; FormDataGet overwrites its fields from the
    ''' controls, and DetailData and CensusSubstDetail both return it, so after the dialog closes
    ''' they show what was last gathered for saving.
    ''' </summary>
    Private mudtSubst As CBLCensus.CensusSubstDetails
    Private mclsForm As New frmDocument
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Each dictionary DataSet is replaced in ControlsInit and bound to its combo there, so these
    ''' New instances only serve until that call.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsCity As New DataSet
    Public mdsCounty As New DataSet
    Public mdsTownship As New DataSet
    Public mdsState As New DataSet
    Public mdsParish As New DataSet
    Public mdsCountry As New DataSet
    Public mdsRole As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsDistrict As New DataSet

    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form

        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' Must run before FormDataFill, because SelectedValue can only pick an ID once the combos
        ' are bound to their dictionary rows.
        ControlsInit()

        Dim clsCensus As New CBLCensus
        mudtSubst = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, ID)
        FormDataFill(mudtSubst)
        ' With a copy source the form is cleared and only page, surname and the place combos come
        ' from the CopyDataID record; day, year, age, remarks and the rest stay blank, while
        ' mudtSubst still holds the ID record, so a later save writes those blanks into it.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim mdtCensus As CBLCensus.CensusSubstDetails
            mdtCensus = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(mdtCensus)
        End If
        ' Cleared after all filling, so the fill itself never counts as an unsaved edit.
        mblnValueChange = False
        ' ShowDialog blocks until the form closes, so DetailData read after ShowModal returns
        ' reflects any save made in the dialog.
        Me.ShowDialog()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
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

    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'CONTROLS ARE FILLED HERE

        txtDay.Text = CensusDetail.Day
        ' Page is trimmed for display; FormDataGet passes it back through PaddedStr with width 5
        ' on save, so shown and stored forms can differ.
        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtYear.Text = CensusDetail.Year
        txtAge.Text = CensusDetail.Age
        txtBallot.Text = CensusDetail.OnBallotNo
        txtPoll.Text = CensusDetail.PollTax
        txtQualification.Text = CensusDetail.Qualification
        txtSex.Text = CensusDetail.Sex

        ' An ID of 0 means no entry, so the combo gets Nothing and shows no selection; e.g.
        ' StreetID 0 leaves cboStreetName empty, while StreetID 12 selects the row whose StreetID
        ' is 12.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section
        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboCountry.SelectedValue = IIf(CensusDetail.CountryID = 0, Nothing, CensusDetail.CountryID)
        cboCounty.SelectedValue = IIf(CensusDetail.CountyID = 0, Nothing, CensusDetail.CountyID)
        cboDistrict.SelectedValue = IIf(CensusDetail.DistrictID = 0, Nothing, CensusDetail.DistrictID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        ' Month follows the same 0-means-none rule, but its items come from MonthComboFill rather
        ' than a dictionary.
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        cboParish.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)
        cboRole.SelectedValue = IIf(CensusDetail.RoleID = 0, Nothing, CensusDetail.RoleID)
        cboState.SelectedValue = IIf(CensusDetail.StateID = 0, Nothing, CensusDetail.StateID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboTownship.SelectedValue = IIf(CensusDetail.TownlandID = 0, Nothing, CensusDetail.TownlandID)
    End Sub

    ''' <summary>
    ''' Fills only page, surname and the location combos; given name, street, month, role,
    ''' occupation and the text fields keep the blank state left by ShowModal's clear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'CONTROLS ARE FILLED HERE
        txtPage.Text = CensusDetail.Page.Trim
        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboCountry.SelectedValue = IIf(CensusDetail.CountryID = 0, Nothing, CensusDetail.CountryID)
        cboCounty.SelectedValue = IIf(CensusDetail.CountyID = 0, Nothing, CensusDetail.CountyID)
        cboDistrict.SelectedValue = IIf(CensusDetail.DistrictID = 0, Nothing, CensusDetail.DistrictID)
        cboParish.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)
        cboState.SelectedValue = IIf(CensusDetail.StateID = 0, Nothing, CensusDetail.StateID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboTownship.SelectedValue = IIf(CensusDetail.TownlandID = 0, Nothing, CensusDetail.TownlandID)
    End Sub

    ''' <summary>
    ''' Writes into mudtSubst itself and returns it, so the field and the result are the same data
    ''' after this call.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails
        'CONTROLS ARE RETRIVED HERE

        mudtSubst.Day = txtDay.Text
        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.Year = txtYear.Text
        mudtSubst.Age = txtAge.Text
        mudtSubst.OnBallotNo = txtBallot.Text
        mudtSubst.PollTax = txtPoll.Text
        mudtSubst.Qualification = txtQualification.Text
        mudtSubst.Sex = txtSex.Text

        ' Blank combo text, not SelectedValue, decides "no value": if the user erases the text, 0
        ' is stored even when a selection remains; otherwise SelectedValue is taken as the ID.
        mudtSubst.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtSubst.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        ' The typed names are kept as text too, so a name with no matching dictionary row still
        ' reaches CensusUpdate.
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text
        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text
        mudtSubst.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtSubst.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtSubst.CountryID = IIf(cboCountry.Text.Length = 0, 0, cboCountry.SelectedValue)
        mudtSubst.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtSubst.DistrictID = IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue)
        mudtSubst.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtSubst.ParishID = IIf(cboParish.Text.Length = 0, 0, cboParish.SelectedValue)
        mudtSubst.RoleID = IIf(cboRole.Text.Length = 0, 0, cboRole.SelectedValue)
        mudtSubst.StateID = IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue)
        mudtSubst.TownlandID = IIf(cboTownship.Text.Length = 0, 0, cboTownship.SelectedValue)

        ' Stamps today's date and gstrUserName only when MCommon.IsFormDataFilled judges the form
        ' filled; otherwise the record gets MCommon.GetDefDate() and an empty user name.
        If MCommon.IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = gstrUserName
        Else
            mudtSubst.UpdateDate = MCommon.GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If


        Return mudtSubst
    End Function

    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' SET ALL INPUT TEXT BOX MAX LENGTH. 
        txtPage.MaxLength = 100
        ' These caps bound what FormDataGet can copy into the record; txtSex takes a single
        ' character.
        txtRemarks.MaxLength = 65535
        txtStreetNumber.MaxLength = 10
        txtYear.MaxLength = 10
        txtAge.MaxLength = 10
        txtBallot.MaxLength = 10
        txtPoll.MaxLength = 50
        txtQualification.MaxLength = 100
        txtSex.MaxLength = 1

        Me.cboGiven.TextBox.MaxLength = 100
        Me.cboStreetName.TextBox.MaxLength = 100
        Me.cboSurname.TextBox.MaxLength = 100
        Me.cboCity.TextBox.MaxLength = 100
        Me.cboCountry.TextBox.MaxLength = 100
        Me.cboCounty.TextBox.MaxLength = 100
        Me.cboTownship.TextBox.MaxLength = 100
        Me.cboOccupation.TextBox.MaxLength = 100
        Me.cboParish.TextBox.MaxLength = 100
        Me.cboRole.TextBox.MaxLength = 100
        Me.cboState.TextBox.MaxLength = 100
        Me.cboTownship.TextBox.MaxLength = 100

        'FILL ALL COMBO BOXES FROM DICTIONARIES
        '*****************************************************************************************
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)

        MCommon.ComboInit(Me.cboStreetName, mdsStreetName, "StreetID", "Street")
        ' Given names display the AlternateGiven column while still keyed by GivenID.
        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboDistrict, mdsDistrict, "DistrictID", "District")
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(Me.cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(Me.cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(Me.cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(Me.cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(Me.cboParish, mdsParish, "ParishID", "Parish")
        MCommon.ComboInit(Me.cboCountry, mdsCountry, "CountryID", "Country")
        MCommon.ComboInit(Me.cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(Me.cboRole, mdsRole, "RoleID", "Role")
        MCommon.ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")

        ' cboMonth's SelectedValue holds the value stored in Month, with 0 meaning no month.
        MCommon.MonthComboFill(Me.cboMonth)


    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The name check comes before anything is gathered, so a refused save leaves both the
        ' dialog and mudtSubst untouched.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Dim n As Integer
            mudtSubst = FormDataGet()
            Dim clsCensus As New CBLCensus
            n = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
            ' Clearing the flag before closing stops the Closing handler from offering to save a
            ' second time.
            mblnValueChange = False
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs after a failed update too, so the error message is followed by the close.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles every close, whether from the exit button, btnCancel or the window's own close box.
    ''' </summary>
    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'IF NEW VALUE PROMPT THE USER
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    ' Held until the write succeeds, so a failed save keeps the form open.
                    e.Cancel = True
                    Dim n As Integer
                    mudtSubst = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    ' VB's And evaluates all three operands; the update is skipped when a name is
                    ' required and both are blank, and the check below then cancels the close.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then n = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
                    e.Cancel = False
                    DialogResult = DialogResult.OK
                End If
            End If

            ' Without a name nothing was saved above; cancelling the close here keeps the dialog
            ' open.
            If Me.DialogResult = Windows.Forms.DialogResult.OK _
                And mbRequireName _
                And cboSurname.Text.Trim = String.Empty _
                And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True

            End If

            ' The combo edit-box handlers added in ShowModal are removed only when the close goes
            ' ahead, so a cancelled close keeps them attached.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception

            ' Errors are only reported here; e.Cancel keeps whatever value it had when the
            ' exception arose.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the unsaved flag first so the Closing handler closes without offering to save.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub


End Class
