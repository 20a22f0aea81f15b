' Dialog for editing one person's entry in the 1911 Ireland census document type, with text
' fields, read/write check boxes and dictionary-bound combos for relation, names, occupation,
' religion and street. ShowModal loads the record by ID through CBLCensus, can overlay some values
' from a second record, and shows the form modally. FormDataGet copies the controls back into that
' same held record, which btnExit_Click or the Closing handler save with CensusUpdate. The
' mblnValueChange flag decides whether closing prompts to save, and RequireName blocks an OK close
' when both surname and given name are blank. Combo edit handlers are attached in ShowModal and
' detached when a close goes ahead.
Option Explicit On

Public Class frm1911IrelandDetail

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Member "
    Private dsCensus As New DataSet ' DataSet 
    Private daCensus1 As OleDb.OleDbDataAdapter ' DataAdapter 
    ''' <summary>
    ''' When True, a record whose surname and given name are both blank is not saved, and an OK
    ''' close is cancelled in the Closing handler.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Record loaded by ID in ShowModal. FormDataGet writes the screen values back into it, and it
    ''' is what gets saved and what DetailData returns.
    ''' </summary>
    Private mudtFORCensusDetail As CBLCensus.FORCensusDetails
    Private mclsForm As New frmIrishCensus
    ''' <summary>
    ''' When True, the Closing handler asks whether to save. ShowModal resets it after filling, and
    ''' a successful exit or a cancel clears it.
    ''' </summary>
    Public mblnValueChange As Boolean

    Private mclsDict As New CBLDictionary

    ' Lists for the dropdowns
    Public mdsRelation As New DataSet
    ''' <summary>
    ''' Each dictionary DataSet is replaced in ControlsInit and bound to its combo, so the combo's
    ''' SelectedValue carries that list's ID column.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsStreetname As New DataSet
    Private strPerson


#End Region


#Region "Properties"
    ''' <summary>
    ''' After the dialog closes, this holds the values last gathered by FormDataGet, or the loaded
    ''' record if nothing was gathered.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.FORCensusDetails
        Get
            DetailData = mudtFORCensusDetail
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

#Region " Methods "

    ''' <summary>
    ''' Blocks until the dialog closes. CopyDataID of -1 means no copy. Even when copying, the
    ''' record loaded for ID stays in mudtFORCensusDetail, so a later save writes to ID, not to
    ''' CopyDataID.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        Dim udtCensusDetail As CBLCensus.FORCensusDetails
        Dim clsCensus As New CBLCensus

        mclsForm = Form

        ' Add events for combo boxes in the form
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Initialize  form
        ControlsInit()

        ' Retrieve main data
        mudtFORCensusDetail = clsCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtIR1911Census, ID, 12)

        ' Fill main data
        FormDataFill(mudtFORCensusDetail)


        ' If this is to be a copy, need to retrieve the original entry and fill in the form with the original data
        If CopyDataID <> -1 Then
            ' Clearing drops everything filled from ID. Line, age, sex, marriage and relation are
            ' not set by FormDataFillCopy, so they stay blank.
            MCommon.FormDataClear(Me)

            ' get data to copy
            udtCensusDetail = clsCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtIR1911Census, CopyDataID, 12)

            ' fill form with data
            FormDataFillCopy(udtCensusDetail)

        End If

        ' Reset after filling so that filling the controls in code is not taken as unsaved edits
        ' when the form closes.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs before any fill, because the combos must be bound first or setting SelectedValue to an
    ''' ID has no list to match.
    ''' </summary>
    Private Sub ControlsInit()
        'Initializes the contents and state of various controls

        MCommon.FormDataClear(Me)

        ' Limit max length 
        Me.txtRemarks.MaxLength = 65535
        Me.txtLine.MaxLength = 10
        Me.txtAge.MaxLength = 10
        Me.txtSex.MaxLength = 10
        Me.txtBirthplace.MaxLength = 100
        Me.txtIrishLanguage.MaxLength = 100
        Me.txtInfirmities.MaxLength = 100
        Me.txtMarriage.MaxLength = 100
        Me.txtChildrenLiving.MaxLength = 10
        Me.txtChildrenBorn.MaxLength = 10
        Me.txtYearsMarried.MaxLength = 10
        Me.txtNumFormB.MaxLength = 10
        Me.txtHouseNo.MaxLength = 10

        ' For the combos, the limit goes on each combo's TextBox member.
        Me.cboSurname.TextBox.MaxLength = 100
        Me.cboOccupation.TextBox.MaxLength = 100
        Me.cboGiven.TextBox.MaxLength = 100
        Me.cboReligion.TextBox.MaxLength = 100
        Me.cboRelation.TextBox.MaxLength = 100
        Me.cboStreetName.TextBox.MaxLength = 100

        ' Populate the lists for the dropdown boxes
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)
        mdsStreetname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ' Value member is the ID column and display member the text column. Given names display
        ' the AlternateGiven column.
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboStreetName, mdsStreetname, "StreetID", "Street")

    End Sub

    ''' <summary>
    ''' Line and Page are trimmed because FormDataGet pads them with PaddedStr to width 5 when
    ''' saving.
    ''' </summary>
    Private Sub FormDataFill(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        Me.txtRemarks.Text = FORCensusDetail.Remarks
        Me.txtLine.Text = FORCensusDetail.Line.Trim
        Me.txtAge.Text = FORCensusDetail.Age
        Me.txtSex.Text = FORCensusDetail.Sex
        Me.txtBirthplace.Text = FORCensusDetail.BirthPlace
        Me.txtRemarks.Text = FORCensusDetail.Remarks
        Me.txtIrishLanguage.Text = FORCensusDetail.IrishLanguage
        Me.txtInfirmities.Text = FORCensusDetail.Infirmities
        Me.txtMarriage.Text = FORCensusDetail.Marriage
        Me.txtChildrenLiving.Text = FORCensusDetail.ChildrenLiving
        Me.txtChildrenBorn.Text = FORCensusDetail.ChildrenBorn
        Me.txtYearsMarried.Text = FORCensusDetail.YearsMarried
        Me.txtNumFormB.Text = FORCensusDetail.Page.Trim
        Me.txtHouseNo.Text = FORCensusDetail.DwellingNo
        Me.chkRead.Checked = FORCensusDetail.Read
        Me.chkWrite.Checked = FORCensusDetail.Write
        ' An ID of 0 means no dictionary entry and is passed as Nothing instead of being looked
        ' up. IIf evaluates both branches and returns Object.
        Me.cboRelation.SelectedValue = IIf(FORCensusDetail.RelationID = 0, Nothing, FORCensusDetail.RelationID)
        Me.cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        Me.cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        Me.cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        Me.cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        Me.cboStreetName.SelectedValue = IIf(FORCensusDetail.StreetID = 0, Nothing, FORCensusDetail.StreetID)

        FORCensusDetail.CountryType = 11

    End Sub
    ''' <summary>
    ''' Sets only a subset of fields, without Line, Age, Sex, Marriage or Relation, on a form that
    ''' ShowModal has just cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        Me.txtRemarks.Text = FORCensusDetail.Remarks

        Me.txtBirthplace.Text = FORCensusDetail.BirthPlace
        Me.txtRemarks.Text = FORCensusDetail.Remarks
        Me.txtIrishLanguage.Text = FORCensusDetail.IrishLanguage
        Me.txtInfirmities.Text = FORCensusDetail.Infirmities

        Me.txtChildrenLiving.Text = FORCensusDetail.ChildrenLiving
        Me.txtChildrenBorn.Text = FORCensusDetail.ChildrenBorn
        Me.txtYearsMarried.Text = FORCensusDetail.YearsMarried
        Me.txtNumFormB.Text = FORCensusDetail.Page.Trim
        Me.txtHouseNo.Text = FORCensusDetail.DwellingNo
        Me.chkRead.Checked = FORCensusDetail.Read
        Me.chkWrite.Checked = FORCensusDetail.Write
        Me.cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        Me.cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        Me.cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        Me.cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        Me.cboStreetName.SelectedValue = IIf(FORCensusDetail.StreetID = 0, Nothing, FORCensusDetail.StreetID)
        FORCensusDetail.CountryType = 11

    End Sub

    ''' <summary>
    ''' Gathers the screen into the held record, saves it unless the name rule blocks it, and closes
    ''' with OK.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Const MsgTitle As String = "Error updating Persons table"
        Dim clsCensus As New CBLCensus
        Dim RetVal As Integer
        Try
            ' Runs even when the save is skipped, so DetailData still reflects the screen.
            mudtFORCensusDetail = FormDataGet()

            ' Update record
            If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then RetVal = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtIR1911Census, mudtFORCensusDetail)

            ' The button also has DialogResult OK in the designer; a failed save sets Cancel.
            ' Cleared so the Closing handler doesn't offer to save again.
            mblnValueChange = False
            ' Setting DialogResult on a modal form closes it and raises Closing. There, the same
            ' name rule cancels the close, so with RequireName and both names blank the form stays
            ' open and nothing is saved.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbCrLf & "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
            ' An exception comes before the flag is cleared, so the Closing handler raised by this
            ' Close may still offer to save.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Changes mudtFORCensusDetail in place and returns it. Members not read from the form, such as
    ''' the record's key, keep their loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.FORCensusDetails
        mudtFORCensusDetail.Remarks = Me.txtRemarks.Text
        mudtFORCensusDetail.CountryType = 12
        mudtFORCensusDetail.Relation = Me.cboRelation.Text
        ' Line and Page are stored padded to width 5; FormDataFill trims them again on load.
        mudtFORCensusDetail.Line = MCommon.PaddedStr(Me.txtLine.Text, 5)
        mudtFORCensusDetail.Age = Me.txtAge.Text
        mudtFORCensusDetail.Sex = Me.txtSex.Text
        mudtFORCensusDetail.Marriage = Me.txtMarriage.Text
        mudtFORCensusDetail.BirthPlace = Me.txtBirthplace.Text
        mudtFORCensusDetail.IrishLanguage = Me.txtIrishLanguage.Text
        mudtFORCensusDetail.Infirmities = Me.txtInfirmities.Text
        mudtFORCensusDetail.Remarks = Me.txtRemarks.Text
        mudtFORCensusDetail.ChildrenLiving = Me.txtChildrenLiving.Text
        mudtFORCensusDetail.ChildrenBorn = Me.txtChildrenBorn.Text
        mudtFORCensusDetail.YearsMarried = Me.txtYearsMarried.Text
        mudtFORCensusDetail.Read = Me.chkRead.Checked
        mudtFORCensusDetail.Write = Me.chkWrite.Checked
        mudtFORCensusDetail.Page = MCommon.PaddedStr(Me.txtNumFormB.Text, 5)
        mudtFORCensusDetail.DwellingNo = Me.txtHouseNo.Text
        ' Empty combo text gives ID 0; otherwise the bound list's SelectedValue is used. For
        ' example, a blank surname gives SurnameID 0 and Surname "".
        mudtFORCensusDetail.RelationID = IIf(Me.cboRelation.Text.Length = 0, 0, Me.cboRelation.SelectedValue)
        mudtFORCensusDetail.GivenID = IIf(Me.cboGiven.Text.Length = 0, 0, Me.cboGiven.SelectedValue)
        mudtFORCensusDetail.SurnameID = IIf(Me.cboSurname.Text.Length = 0, 0, Me.cboSurname.SelectedValue)
        mudtFORCensusDetail.OccupationID = IIf(Me.cboOccupation.Text.Length = 0, 0, Me.cboOccupation.SelectedValue)
        mudtFORCensusDetail.ReligionID = IIf(Me.cboReligion.Text.Length = 0, 0, Me.cboReligion.SelectedValue)
        mudtFORCensusDetail.StreetID = IIf(Me.cboStreetName.Text.Length = 0, 0, Me.cboStreetName.SelectedValue)

        mudtFORCensusDetail.Surname = Me.cboSurname.Text
        mudtFORCensusDetail.GivenName = Me.cboGiven.Text


        ' Fill update info
        If MCommon.IsFormDataFilled(Me) Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtFORCensusDetail.UpdatedBy = ""
        End If

        Return mudtFORCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag skips the save prompt in Closing. The name check there applies only when
    ''' DialogResult is OK.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, whether exit, cancel, the window's close box or Close after an
    ''' error.
    ''' </summary>
    Private Sub frm1819GermanyDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim clsCensus As CBLCensus
        Dim RetVal As Integer

        Const MsgTitle As String = "Error updating Events table"
        Try
            ' If changes have been made then give another chance to save them
            If mblnValueChange Then
                ' Yes gathers and saves under the same name rule as btnExit_Click and sets OK. No
                ' closes without saving. The flag is not cleared here, so if the close is
                ' cancelled below, the prompt returns on the next attempt.
                Select Case MsgBox("You have got unsaved data in the form." & vbCrLf & _
                                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")

                    Case MsgBoxResult.Yes
                        mudtFORCensusDetail = FormDataGet()
                        clsCensus = New CBLCensus

                        ' Update record
                        If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then RetVal = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtIR1911Census, mudtFORCensusDetail)

                        Me.DialogResult = Windows.Forms.DialogResult.OK

                    Case MsgBoxResult.No
                End Select
            End If

            ' This check keeps an OK close from leaving a nameless person when RequireName is set.
            If (Me.DialogResult = Windows.Forms.DialogResult.OK) And _
                    (mbRequireName = True) And _
                    (Me.cboSurname.Text.Trim = String.Empty) And _
                    (Me.cboGiven.Text.Trim = String.Empty) Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True

            End If


            ' Detaching pairs with the attach in ShowModal.
            If e.Cancel = False Then   ' to not call it twice on a cancel close
                ' Remove events for combo boxes in the form
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch oExcept As Exception
            ' Any error keeps the form open.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbCrLf & "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True

        End Try
    End Sub


#End Region


End Class
