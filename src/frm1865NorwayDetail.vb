''' <summary>
''' A modal editor for one person's entry in the 1865 Norway census (personal details plus household
''' crops and livestock). ShowModal prepares the controls and dictionary combos, loads the record
''' for the given ID, and can overwrite most fields from a second record. The loaded record stays in
''' mudtFORCensusDetail, FormDataGet writes the edited values back into it, and both the Exit button
''' and the save prompt in the Closing handler persist it through CensusUpdate. The Closing handler
''' also keeps the form open when a name is required but missing, and detaches the combo handlers
''' only once the close really goes ahead.
''' </summary>
Public Class frm1865NorwayDetail
    Inherits System.Windows.Forms.Form
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter

    Private strPerson As Object
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Change flag that the Closing handler checks to decide whether to offer a save; ShowModal,
    ''' Exit, Cancel and a successful save all reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited. Fields the form never touches keep the values FORCensusGet returned
    ''' for the ID, so a save goes back to that record even in copy mode.
    ''' </summary>
    Private mudtFORCensusDetail As CBLCensus.FORCensusDetails
    Private mclsForm As New frmNorwayCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary tables that ControlsInit reloads on each ShowModal and hands to ComboInit as the
    ''' combos' item sources.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsRelation As New DataSet

    Public ReadOnly Property DetailData() As CBLCensus.FORCensusDetails
        Get
            Return mudtFORCensusDetail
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

    ''' <summary>
    ''' Form must be a frmNorwayCensus, or the CType fails before anything is set up. ShowDialog
    ''' blocks until the form closes, so DetailData is current when this returns.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = CType(Form, frmNorwayCensus)
        AddHandlerToComboEditBox(Me, True)
        ' Runs before any fill so the combos already hold their dictionary items when
        ' SelectedValue is assigned below.
        ControlsInit()
        Dim objCensus As New CBLCensus
        mudtFORCensusDetail = objCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1865Census, CInt(ID), 13)
        Call FormDataFill(mudtFORCensusDetail)
        ' Copy mode: the target record is loaded first so its identity stays in
        ' mudtFORCensusDetail, then the form is cleared and refilled from CopyDataID's record.
        If CopyDataID <> -1 Then
            Dim udtDetail As CBLCensus.FORCensusDetails
            Call FormDataClear(Me)
            udtDetail = objCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1865Census, CopyDataID, 13)
            Call FormDataFillCopy(udtDetail)
        End If
        ' Reset just before the dialog opens, so the close prompt reflects only what happens after
        ' this point.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        Call FormDataClear(Me)

        txtPeas.MaxLength = 10
        txtMixture.MaxLength = 10
        txtBarley.MaxLength = 10
        txtRye.MaxLength = 10
        txtWheat.MaxLength = 10
        txtReindeer.MaxLength = 10
        txtGoats.MaxLength = 10
        txtTotal.MaxLength = 10
        txtDisabled.MaxLength = 100
        txtDwelling.MaxLength = 10
        txtNo.MaxLength = 10
        txtPlace.MaxLength = 100
        txtPotatoes.MaxLength = 10
        txtSheep.MaxLength = 10
        txtOats.MaxLength = 10
        txtCattle.MaxLength = 10
        txtPig.MaxLength = 10
        txtHorse.MaxLength = 10
        txtBirthplace.MaxLength = 100
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtMartialStatus.MaxLength = 100
        txtHouse.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        ' 65535 lets remarks hold long free text, while counts and codes are capped at 10
        ' characters and descriptive fields at 100.
        txtRemarks.MaxLength = 65535

        cboReligion.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100

        ' Each dictionary is fetched fresh here, so repeated ShowModal calls rebind the combos to
        ' current data.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        Call ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
    End Sub

    Private Sub FormDataFill(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        txtAge.Text = FORCensusDetail.Age
        txtBarley.Text = FORCensusDetail.Barley
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtCattle.Text = FORCensusDetail.Cattle
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtDwelling.Text = FORCensusDetail.HouseInhabited
        txtGoats.Text = FORCensusDetail.Goats
        txtHorse.Text = FORCensusDetail.Horse
        txtHouse.Text = FORCensusDetail.HouseNumber
        ' Line and Page are trimmed on load because FormDataGet passes them through PaddedStr with
        ' width 5 on save, so padding never shows in the boxes.
        txtLine.Text = FORCensusDetail.Line.Trim
        txtMartialStatus.Text = FORCensusDetail.MartialStatus
        txtMixture.Text = FORCensusDetail.Mixture
        txtNo.Text = FORCensusDetail.Matrikul
        txtOats.Text = FORCensusDetail.Oats
        txtPage.Text = FORCensusDetail.Page.Trim
        txtPeas.Text = FORCensusDetail.Peas
        txtPig.Text = FORCensusDetail.Pig
        txtPlace.Text = FORCensusDetail.PlaceName
        txtPotatoes.Text = FORCensusDetail.Potatoes
        txtReindeer.Text = FORCensusDetail.Reindeer
        txtRye.Text = FORCensusDetail.Rye
        txtRemarks.Text = FORCensusDetail.Remarks
        txtSex.Text = FORCensusDetail.Sex
        txtSheep.Text = FORCensusDetail.Sheep
        txtTotal.Text = FORCensusDetail.TotalPeople
        txtWheat.Text = FORCensusDetail.Wheat

        ' An ID of 0 means no entry, so the combo is given Nothing and shows no selection instead
        ' of looking for a key of 0.
        cboRelation.SelectedValue = IIf(FORCensusDetail.RelationID = 0, Nothing, FORCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
    End Sub

    ''' <summary>
    ''' Takes household, farm and surname-type fields from the source record but leaves age, sex,
    ''' line, marital status, relation and given name blank from the preceding clear, since those
    ''' belong to the individual.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        txtBarley.Text = FORCensusDetail.Barley
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtCattle.Text = FORCensusDetail.Cattle
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtDwelling.Text = FORCensusDetail.HouseInhabited
        txtGoats.Text = FORCensusDetail.Goats
        txtHorse.Text = FORCensusDetail.Horse
        txtHouse.Text = FORCensusDetail.HouseNumber
        txtMixture.Text = FORCensusDetail.Mixture
        txtNo.Text = FORCensusDetail.Matrikul
        txtOats.Text = FORCensusDetail.Oats
        txtPage.Text = FORCensusDetail.Page.Trim
        txtPeas.Text = FORCensusDetail.Peas
        txtPig.Text = FORCensusDetail.Pig
        txtPlace.Text = FORCensusDetail.PlaceName
        txtPotatoes.Text = FORCensusDetail.Potatoes
        txtReindeer.Text = FORCensusDetail.Reindeer
        txtRye.Text = FORCensusDetail.Rye
        txtRemarks.Text = FORCensusDetail.Remarks
        txtSheep.Text = FORCensusDetail.Sheep
        txtTotal.Text = FORCensusDetail.TotalPeople
        txtWheat.Text = FORCensusDetail.Wheat

        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtFORCensusDetail = FormDataGet()
            Dim objCensus As New CBLCensus
            ' With RequireName on and both names blank after trimming, the update is skipped.
            ' DialogResult is still set to OK, and the Closing handler then warns and keeps the
            ' form open. Example: surname "  " and given "" both trim to empty, so nothing is
            ' saved.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1865Census, mudtFORCensusDetail)
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch exError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & exError.TargetSite.ReflectedType.Name & "." & exError.TargetSite.Name & vbCrLf & _
                   "Description: " & exError.Message, _
                   MsgBoxStyle.Critical, "Error")
            ' Closing after an error runs the Closing handler with DialogResult Cancel, so the
            ' missing-name check there does not block it.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    Private Function FormDataGet() As CBLCensus.FORCensusDetails
        mudtFORCensusDetail.Age = txtAge.Text
        mudtFORCensusDetail.Barley = txtBarley.Text
        mudtFORCensusDetail.BirthPlace = txtBirthplace.Text
        mudtFORCensusDetail.Cattle = txtCattle.Text
        mudtFORCensusDetail.MentallyIll = txtDisabled.Text
        mudtFORCensusDetail.HouseInhabited = txtDwelling.Text
        mudtFORCensusDetail.Goats = txtGoats.Text
        mudtFORCensusDetail.Horse = txtHorse.Text
        mudtFORCensusDetail.HouseNumber = txtHouse.Text
        mudtFORCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtFORCensusDetail.MartialStatus = txtMartialStatus.Text
        mudtFORCensusDetail.Mixture = txtMixture.Text
        mudtFORCensusDetail.Matrikul = txtNo.Text
        mudtFORCensusDetail.Oats = txtOats.Text
        mudtFORCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtFORCensusDetail.Peas = txtPeas.Text
        mudtFORCensusDetail.Pig = txtPig.Text
        mudtFORCensusDetail.PlaceName = txtPlace.Text
        mudtFORCensusDetail.Potatoes = txtPotatoes.Text
        mudtFORCensusDetail.Reindeer = txtReindeer.Text
        ' The relation, surname and given name texts are stored alongside their IDs, so typed text
        ' is kept even when the ID comes out 0.
        mudtFORCensusDetail.Relationship = cboRelation.Text
        mudtFORCensusDetail.Rye = txtRye.Text
        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.Sex = txtSex.Text
        mudtFORCensusDetail.Sheep = txtSheep.Text
        mudtFORCensusDetail.TotalPeople = txtTotal.Text
        mudtFORCensusDetail.Wheat = txtWheat.Text

        ' Empty combo text gives 0. Otherwise SelectedValue is converted, and CInt turns Nothing
        ' into 0. So a typed value with no matching item is saved with ID 0 and only its text.
        mudtFORCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtFORCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtFORCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtFORCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtFORCensusDetail.ReligionID = CInt(IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue))

        mudtFORCensusDetail.Surname = cboSurname.Text
        mudtFORCensusDetail.GivenName = cboGiven.Text

        ' Only a form that IsFormDataFilled accepts gets today's date and the current user.
        ' Otherwise the stamp falls back to GetDefDate and an empty user.
        If IsFormDataFilled(Me) Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = GetDefDate()
            mudtFORCensusDetail.UpdatedBy = ""
        End If

        Return mudtFORCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first means Closing won't offer to save. DialogResult is not OK here, so
    ''' the name check does not block the close.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1865NorwayDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                ' Answering No closes the form without saving. Yes saves using the same
                ' RequireName rule as the Exit button.
                If MsgBox("You have got unsaved data in the form." & vbCrLf &
                          "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtFORCensusDetail = FormDataGet()
                    Dim objCensus As New CBLCensus
                    ' Set before the update, so the name check below treats this as an OK close.
                    ' If CensusUpdate throws, the catch cancels the close instead.
                    Me.DialogResult = DialogResult.OK
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1865Census, mudtFORCensusDetail)
                End If
            End If
            ' Runs after both an Exit click and a Yes to the prompt, and holds the form open so
            ' the user can add a name instead of losing the unsaved entry.
            If Me.DialogResult = DialogResult.OK And mbRequireName And
                cboSurname.Text.Trim = String.Empty And
                cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.",
                                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' The combo edit handlers attached in ShowModal are removed only when the form really
            ' closes, so a cancelled close leaves them working.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch exError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & exError.TargetSite.ReflectedType.Name & "." & exError.TargetSite.Name & vbCrLf & _
                   "Description: " & exError.Message, _
                   MsgBoxStyle.Critical, "Error")
            ' Any error while closing keeps the form open, so edits are not lost behind the error
            ' message.
            e.Cancel = True
        End Try
    End Sub

End Class
