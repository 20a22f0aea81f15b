' A modal data-entry form for one 1875 Norway census detail record. ShowModal runs a fixed
' sequence: ControlsInit clears the controls, sets their length limits and binds the name
' dictionaries to the combos. Then FormDataFill loads the record fetched by ID, FormDataFillCopy
' optionally overwrites it from a second record, and ShowDialog opens the form. On exit,
' FormDataGet writes the controls back into the same record and CBLCensus.CensusUpdate saves it,
' unless RequireName is on and both name combos are blank. The Closing handler reads
' mblnValueChange to offer a save, then blocks closing an OK result that lacks a required name.
Imports System.data.OleDb
Public Class frm1875NorwayDetail

    Private dsCensus As New DataSet
    Private daCensus1 As OleDbDataAdapter
    Private strPerson As Object

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " New SQLite methods "
    'Gets DetailData
    Public ReadOnly Property DetailData() As CBLCensus.FORCensusDetails
        Get
            ' Returns the record as last set by ShowModal or rebuilt by FormDataGet, so a caller
            ' can read what was saved after ShowDialog returns.
            Return mudtFORCensusDetail
        End Get
    End Property

    'Gets or sets RequireName
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' When True, a save is skipped and an OK close is refused if both surname and given name are
    ''' blank after trimming.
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
    ''' Closing offers to save only while this is True; ShowModal, btnExit and btnCancel reset it so
    ''' those paths close without the prompt.
    ''' </summary>
    Public mblnValueChange As Boolean

    'ShowModal method should be used to show data entry form
    Dim mudtFORCensusDetail As CBLCensus.FORCensusDetails
    ''' <summary>
    ''' ShowModal replaces this with the Form it receives, so that argument must be a
    ''' frmNorwayCensus or the assignment throws InvalidCastException.
    ''' </summary>
    Dim mclsForm As New frmNorwayCensus
    Dim mclsDict As New CBLDictionary
    ''' <summary>
    ''' These datasets are reloaded from the dictionary on every ControlsInit call and serve as the
    ''' combo data sources.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsRelation As New DataSet

    ''' <summary>
    ''' CopyDataID of -1 means no copy; the record for ID is always loaded first, so its key fields
    ''' stay in mudtFORCensusDetail even in copy mode.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        'Add handlers to process Enter and Escape keys 
        mclsForm = Form
        ' The Closing handler removes these handlers only when the close is not cancelled, so they
        ' are added and removed once per dialog.
        AddHandlerToComboEditBox(Me, True)

        ' This must run before FormDataFill, because setting SelectedValue needs the combos
        ' already bound to their dictionaries.
        ControlsInit()

        Dim cls As New CBLCensus
        mudtFORCensusDetail = cls.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1875Census, ID, 13)
        FormDataFill(mudtFORCensusDetail)

        'If data copiing ID was specified, copy data from the specified record
        If CopyDataID <> -1 Then
            Dim udtFORCensusDetailCopy As CBLCensus.FORCensusDetails
            ' Copy mode wipes the values just loaded, so any field FormDataFillCopy does not set
            ' is left blank; the original record's identity is still kept in mudtFORCensusDetail.
            FormDataClear(Me)

            udtFORCensusDetailCopy = cls.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1875Census, CopyDataID, 13)
            FormDataFillCopy(udtFORCensusDetailCopy)
        End If

        ' The form opens as unchanged, so Closing will not prompt unless something sets this True
        ' after this point.
        mblnValueChange = False

        ' Blocks until the form closes; the save happens in btnExit_Click or Closing before this
        ' returns.
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        'need to clear the controls' upper limis as historic data is ridiculous
        FormDataClear(Me)

        'This method initializes values in combobox and control's max length
        txtRoots.MaxLength = 10
        ' Counts and short codes are limited to 10 characters and names or places to 100; remarks
        ' allow 65535.
        txtGrassSeed.MaxLength = 10
        txtVetch.MaxLength = 10
        txtPeas.MaxLength = 10
        txtOatsAnimals.MaxLength = 10
        txtMixture.MaxLength = 10
        txtWheat.MaxLength = 10
        txtReindeer.MaxLength = 10
        txtGoats.MaxLength = 10
        txtCalve.MaxLength = 10
        txtOxe.MaxLength = 10
        txtFoal.MaxLength = 10
        txtOwner.MaxLength = 100
        txtBeforeAge.MaxLength = 10
        txtDisabled.MaxLength = 100
        txtFloor.MaxLength = 10
        txtBirthplace.MaxLength = 100
        txtOats.MaxLength = 10
        txtSheep.MaxLength = 10
        txtBarley.MaxLength = 10
        txtCows.MaxLength = 10
        txtRye.MaxLength = 10
        txtHorse.MaxLength = 10
        txtPotatoes.MaxLength = 10
        txtPig.MaxLength = 10
        txtLivingStatus.MaxLength = 100
        txtBirthYear.MaxLength = 10
        txtMaritalStatus.MaxLength = 100
        txtSex.MaxLength = 10
        txtHouse.MaxLength = 10
        txtResidence.MaxLength = 100
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        txtRemarks.MaxLength = 65535

        ' These combos expose an inner TextBox, and the limit is set there because the typed text
        ' is what gets saved as Surname and GivenName.
        cboReligion.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100

        ' A new query runs for every ShowModal, so dictionary entries added since the last opening
        ' appear.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Each combo gets its ID column and its text column; FormDataFill and FormDataGet exchange
        ' the ID values through SelectedValue.
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")

    End Sub


    Private Sub FormDataFill(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        'Use this method to set value to each data entry control

        txtBeforeAge.Text = FORCensusDetail.BeforeAge
        txtBarley.Text = FORCensusDetail.Barley
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtCows.Text = FORCensusDetail.Cattle
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtGoats.Text = FORCensusDetail.Goats
        txtHorse.Text = FORCensusDetail.Horse
        txtHouse.Text = FORCensusDetail.HouseNumber
        ' Line and Page are trimmed for display because FormDataGet stores them padded to width 5
        ' with PaddedStr.
        txtLine.Text = FORCensusDetail.Line.Trim
        txtMaritalStatus.Text = FORCensusDetail.MartialStatus
        txtMixture.Text = FORCensusDetail.Mixture
        txtOats.Text = FORCensusDetail.Oats
        txtPage.Text = FORCensusDetail.Page.Trim
        txtPeas.Text = FORCensusDetail.Peas
        txtPig.Text = FORCensusDetail.Pig
        txtPotatoes.Text = FORCensusDetail.Potatoes
        txtReindeer.Text = FORCensusDetail.Reindeer
        txtRye.Text = FORCensusDetail.Rye
        txtRemarks.Text = FORCensusDetail.Remarks
        txtSex.Text = FORCensusDetail.Sex
        txtSheep.Text = FORCensusDetail.Sheep
        txtWheat.Text = FORCensusDetail.Wheat
        txtFloor.Text = FORCensusDetail.Floor
        txtBirthYear.Text = FORCensusDetail.DateBirth
        txtOwner.Text = FORCensusDetail.OwnerName
        txtFoal.Text = FORCensusDetail.Foals
        txtOxe.Text = FORCensusDetail.Oxes
        txtCalve.Text = FORCensusDetail.Calves
        txtCows.Text = FORCensusDetail.Cows
        txtOatsAnimals.Text = FORCensusDetail.OatsAnimal
        txtPeas.Text = FORCensusDetail.Peas
        txtVetch.Text = FORCensusDetail.Vetch
        txtGrassSeed.Text = FORCensusDetail.Grass
        txtRoots.Text = FORCensusDetail.Roots
        txtResidence.Text = FORCensusDetail.Residence
        txtLivingStatus.Text = FORCensusDetail.LivingStatus
        ' An ID of 0 means no entry and leaves the combo unselected; for example, RelationID 0
        ' gives Nothing, while RelationID 7 selects the item whose value is 7.
        cboRelation.SelectedValue = IIf(FORCensusDetail.RelationID = 0, Nothing, FORCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
    End Sub

    ''' <summary>
    ''' This copies most values but not BeforeAge, Line, MaritalStatus, Sex, Relation or the given
    ''' name, so those stay empty after the earlier FormDataClear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        'Use this method to copy data from another old record

        txtBarley.Text = FORCensusDetail.Barley
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtCows.Text = FORCensusDetail.Cattle
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtGoats.Text = FORCensusDetail.Goats
        txtHorse.Text = FORCensusDetail.Horse
        txtHouse.Text = FORCensusDetail.HouseNumber
        txtMixture.Text = FORCensusDetail.Mixture
        txtOats.Text = FORCensusDetail.Oats
        ' The source's Page is carried over but its Line is not, so a copied entry keeps the page
        ' and needs a new line number.
        txtPage.Text = FORCensusDetail.Page.Trim
        txtPeas.Text = FORCensusDetail.Peas
        txtPig.Text = FORCensusDetail.Pig
        txtPotatoes.Text = FORCensusDetail.Potatoes
        txtReindeer.Text = FORCensusDetail.Reindeer
        txtRye.Text = FORCensusDetail.Rye
        txtRemarks.Text = FORCensusDetail.Remarks
        txtSheep.Text = FORCensusDetail.Sheep
        txtWheat.Text = FORCensusDetail.Wheat
        txtFloor.Text = FORCensusDetail.Floor
        txtBirthYear.Text = FORCensusDetail.DateBirth
        txtOwner.Text = FORCensusDetail.OwnerName
        txtFoal.Text = FORCensusDetail.Foals
        txtOxe.Text = FORCensusDetail.Oxes
        txtCalve.Text = FORCensusDetail.Calves
        txtCows.Text = FORCensusDetail.Cows
        txtOatsAnimals.Text = FORCensusDetail.OatsAnimal
        txtPeas.Text = FORCensusDetail.Peas
        txtVetch.Text = FORCensusDetail.Vetch
        txtGrassSeed.Text = FORCensusDetail.Grass
        txtRoots.Text = FORCensusDetail.Roots
        txtResidence.Text = FORCensusDetail.Residence
        txtLivingStatus.Text = FORCensusDetail.LivingStatus
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
    End Sub

    ''' <summary>
    ''' btnExit has DialogResult OK in the designer, so Closing runs the name check. No save is
    ''' made while a required name is missing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'All record update should be done in this method
        Try
            ' FormDataGet overwrites the loaded record with the control values and returns it, so
            ' key fields not on the form are kept for the update.
            mudtFORCensusDetail = FormDataGet()
            Dim cls As New CBLCensus
            Dim lngID As Integer
            ' The save is skipped only when RequireName is on and both names trim to empty; for
            ' example, surname "  " with given name "Ole" is still saved.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = cls.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1875Census, mudtFORCensusDetail)
            ' Reset before closing so the Closing handler does not ask to save a second time.
            mblnValueChange = False
            ' Setting DialogResult closes the modal form and raises Closing, where a missing
            ' required name cancels the close and keeps the form open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exError As Exception
            ' The message names the class and method where the exception was raised, plus its
            ' message.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & exError.TargetSite.ReflectedType.Name & "." & _
                    exError.TargetSite.Name & vbCrLf & _
                    "Description: " & exError.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            ' With a Cancel result, the name check in Closing does not apply, so the form closes
            ' after the error.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    Private Function FormDataGet() As CBLCensus.FORCensusDetails
        'All data in the controls should be set to the parameter used for updating 
        mudtFORCensusDetail.BeforeAge = txtBeforeAge.Text
        mudtFORCensusDetail.Barley = txtBarley.Text
        mudtFORCensusDetail.BirthPlace = txtBirthplace.Text
        mudtFORCensusDetail.MentallyIll = txtDisabled.Text
        mudtFORCensusDetail.Goats = txtGoats.Text
        mudtFORCensusDetail.Horse = txtHorse.Text
        mudtFORCensusDetail.HouseNumber = txtHouse.Text
        ' Page and Line are stored padded to 5 characters; FormDataFill trims them back when
        ' loading.
        mudtFORCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtFORCensusDetail.MartialStatus = txtMaritalStatus.Text
        mudtFORCensusDetail.Mixture = txtMixture.Text
        mudtFORCensusDetail.Oats = txtOats.Text
        mudtFORCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtFORCensusDetail.Peas = txtPeas.Text
        mudtFORCensusDetail.Pig = txtPig.Text
        mudtFORCensusDetail.Potatoes = txtPotatoes.Text
        mudtFORCensusDetail.Reindeer = txtReindeer.Text
        ' The relation is stored both as typed text here and as RelationID below.
        mudtFORCensusDetail.Relationship = cboRelation.Text
        mudtFORCensusDetail.Rye = txtRye.Text
        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.Sex = txtSex.Text
        mudtFORCensusDetail.Sheep = txtSheep.Text
        mudtFORCensusDetail.Wheat = txtWheat.Text
        mudtFORCensusDetail.Floor = txtFloor.Text
        mudtFORCensusDetail.DateBirth = txtBirthYear.Text
        mudtFORCensusDetail.OwnerName = txtOwner.Text
        mudtFORCensusDetail.Foals = txtFoal.Text
        mudtFORCensusDetail.Oxes = txtOxe.Text
        mudtFORCensusDetail.Calves = txtCalve.Text
        mudtFORCensusDetail.Cows = txtCows.Text
        mudtFORCensusDetail.OatsAnimal = txtOatsAnimals.Text
        mudtFORCensusDetail.Peas = txtPeas.Text
        mudtFORCensusDetail.Vetch = txtVetch.Text
        mudtFORCensusDetail.Grass = txtGrassSeed.Text
        mudtFORCensusDetail.Roots = txtRoots.Text
        mudtFORCensusDetail.Residence = txtResidence.Text
        mudtFORCensusDetail.LivingStatus = txtLivingStatus.Text

        ' Empty combo text stores 0, the same no-entry value that FormDataFill maps to Nothing;
        ' otherwise the selected dictionary ID is stored.
        mudtFORCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtFORCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtFORCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtFORCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtFORCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)

        ' Names are also stored as typed text, so a name not in the dictionary is still kept even
        ' though its ID may not match.
        mudtFORCensusDetail.Surname = cboSurname.Text
        mudtFORCensusDetail.GivenName = cboGiven.Text
        ' The audit stamp of today's date and the current user is set only when the form holds
        ' data; otherwise the default date and an empty user are stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtFORCensusDetail.UpdatedBy = ""
        End If

        Return mudtFORCensusDetail
    End Function

    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so Closing skips the unsaved-data prompt and discards edits.
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1875NorwayDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs in a fixed order: an optional save prompt, then the required-name check, then
        ' removal of the key handlers if the close goes ahead.
        Try

            'If closing by Cancel button, no message is shown
            'If closed by X button, any data in the form will be discarded
            If mblnValueChange Then
                ' Yes saves under the same name rule as btnExit; No discards the edits and lets
                ' the close go on.
                If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtFORCensusDetail = FormDataGet()
                    Dim cls As New CBLCensus
                    Dim lngID As Integer
                    ' The result is set to OK before the update so the name check below also
                    ' covers this save path and can keep the form open.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = cls.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1875Census, mudtFORCensusDetail)
                End If

            End If

            'Check any insufficient data entry
            'No surname no given name should not be allowed here
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' Cancelling leaves the form open with the record unsaved so a name can be
                ' entered, and the key handlers stay attached.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            'Remove handlers to process Enter and Escape keys 
            If e.Cancel = False Then AddHandlerToComboEditBox(Me, False)

        Catch exError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & exError.TargetSite.ReflectedType.Name & "." & _
                    exError.TargetSite.Name & vbCrLf & _
                    "Description: " & exError.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open with its handlers still attached.
            e.Cancel = True
        End Try
    End Sub

#End Region

End Class
