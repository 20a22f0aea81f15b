''' <summary>
''' Edits one mortality-census detail record in a modal dialog. ShowModal loads the record by ID
''' through CBLCensus, fills the text boxes and lookup combos, and can overlay shared fields from a
''' second record given by CopyDataID. The combo lists come from CBLDictionary datasets held in the
''' public mds fields and are bound by ID, so a stored ID selects a row and a selected row yields an
''' ID. Saving gathers the controls with FormDataGet and passes the result to CensusUpdate. The save
''' button and the Closing handler share mblnValueChange and RequireName, so the Closing handler
''' decides whether to offer a save and whether to block closing when no name was entered.
''' </summary>
Public Class frm1871CanadaMortDetail
    Dim dsCensus As New DataSet
    Dim daCensus1 As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' When True, a record whose surname and given name are both blank is not saved, and any close
    ''' with an OK result is refused. It defaults to False, so callers opt in through RequireName.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Dim strPerson
    ''' <summary>
    ''' ShowModal, saving and cancelling all set this to False. The Closing handler offers to save
    ''' only while it is True, so any edit flagging must happen after ShowModal resets it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal. FormDataGet writes control values into this same
    ''' structure, so fields the form never touches keep their loaded values when the record is
    ''' saved.
    ''' </summary>
    Dim mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Dim mclsDict As New CBLDictionary
    ''' <summary>
    ''' ShowModal replaces this with the form passed in, which must be a frmCanadaCensus or the
    ''' assignment fails at run time.
    ''' </summary>
    Dim mclsForm As New frmCanadaCensus
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet

    ''' <summary>
    ''' Holds the form's values as gathered by FormDataGet. After OK it is the data that was passed
    ''' to CensusUpdate, unless the name check skipped the save.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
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
    ''' Order matters here. ControlsInit clears the form and binds the lists, and it must run before
    ''' FormDataFill sets any SelectedValue. Passing -1 for CopyDataID means no copy.
    ''' </summary>
    Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        Dim udtCANCensusDetail As CBLCensus.CANCensusDetails

        'save as parent form
        mclsForm = Form
        'add handlers
        AddHandlerToComboEditBox(Me, True)
        'init controls
        ControlsInit()
        Dim clsCensus As New CBLCensus
        'get details
        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871MortCensus, ID)
        'display existing data
        FormDataFill(mudtCANCensusDetail)

        ' With a copy source, the form is cleared again and only the shared fields of the other
        ' record are shown. Line, age, sex and given name stay blank. mudtCANCensusDetail still
        ' holds the record for ID, so saving updates that record, not the copied one.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            udtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CopyDataID)
            'display data to be copied
            FormDataFillCopy(udtCANCensusDetail)
        End If
        'set modify flag
        mblnValueChange = False
        'show form modal
        ShowDialog()

    End Sub
    Private Sub ControlsInit()

        'clear all components
        FormDataClear(Me)

        'set the MAXLENGTHs  
        txtMW.MaxLength = 10
        txtAge.MaxLength = 10
        txtSex.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtCauseDeath.MaxLength = 100
        txtBirthplace.MaxLength = 100
        txtRemarks.MaxLength = 65535

        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboDeathMonth.TextBox.MaxLength = 100
        cboMarried.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboBirthMonth.TextBox.MaxLength = 100

        'fill-in combo lists
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)

        'init combos
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given-name combo displays the AlternateGiven column, while its value is GivenID.
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ' FormDataFill sets these three month combos by ID, and FormDataGet reads them back by
        ' SelectedValue.
        MonthComboFill(cboBirthMonth)
        MonthComboFill(cboDeathMonth)
        MonthComboFill(cboMarried)

    End Sub
    ''' <summary>
    ''' A zero ID is mapped to Nothing, so the combo is left without a selection. For example,
    ''' ReligionID 0 leaves cboReligion empty, while ReligionID 7 selects the row whose ReligionID
    ''' is 7.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        txtPage.Text = CANCensusDetail.Page.Trim
        txtRemarks.Text = CANCensusDetail.Remarks
        txtCauseDeath.Text = CANCensusDetail.OtherWork
        txtMW.Text = CANCensusDetail.M_S
        txtBirthplace.Text = CANCensusDetail.BirthPlace

        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        cboDeathMonth.SelectedValue = IIf(CANCensusDetail.DeathMonthID = 0, Nothing, CANCensusDetail.DeathMonthID)
        cboMarried.SelectedValue = IIf(CANCensusDetail.Married12MonthID = 0, Nothing, CANCensusDetail.Married12MonthID)

    End Sub
    ''' <summary>
    ''' Page and LineNo are trimmed here because FormDataGet passes them through PaddedStr with
    ''' width 5.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtAge.Text = CANCensusDetail.Age
        txtRemarks.Text = CANCensusDetail.Remarks
        txtSex.Text = CANCensusDetail.Sex
        ' txtCauseDeath maps to OtherWork both here and in FormDataGet, so the two mappings must
        ' change together.
        txtCauseDeath.Text = CANCensusDetail.OtherWork
        txtMW.Text = CANCensusDetail.M_S
        txtBirthplace.Text = CANCensusDetail.BirthPlace

        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        cboDeathMonth.SelectedValue = IIf(CANCensusDetail.DeathMonthID = 0, Nothing, CANCensusDetail.DeathMonthID)
        cboMarried.SelectedValue = IIf(CANCensusDetail.Married12MonthID = 0, Nothing, CANCensusDetail.Married12MonthID)

    End Sub
    ''' <summary>
    ''' FormDataGet runs before the name check, so DetailData reflects the form even when
    ''' CensusUpdate is skipped. Setting DialogResult closes the dialog and raises Closing.
    ''' mblnValueChange is already False by then, so no save prompt appears.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click

        Dim EntryID As Integer

        'save data
        Try
            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            'save record
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then EntryID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871MortCensus, mudtCANCensusDetail)
            'reset modify flag
            mblnValueChange = False
            ' If both names are blank and RequireName is on, nothing is saved here. The OK result
            ' then makes Closing show the name warning and keep the form open.
            DialogResult = DialogResult.OK
        Catch excError As Exception
            'display error message
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                                     "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
                                   "Description: " & excError.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' On error the dialog closes with Cancel, and Closing skips the name check because the
            ' result is not OK.
            DialogResult = DialogResult.Cancel
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' A combo with empty text yields ID 0, which is the same sentinel that FormDataFill maps back
    ''' to no selection. Otherwise the combo's SelectedValue is stored. Surname and GivenName also
    ''' keep the raw combo text alongside their IDs.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        mudtCANCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.BirthPlace = txtBirthplace.Text
        mudtCANCensusDetail.OtherWork = txtCauseDeath.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.M_S = txtMW.Text


        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(cboBirthMonth.Text.Length = 0, 0, cboBirthMonth.SelectedValue)
        mudtCANCensusDetail.DeathMonthID = IIf(cboDeathMonth.Text.Length = 0, 0, cboDeathMonth.SelectedValue)
        mudtCANCensusDetail.Married12MonthID = IIf(cboMarried.Text.Length = 0, 0, cboMarried.SelectedValue)

        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text

        ' IsFormDataFilled decides the audit stamp. A filled form gets today's date and
        ' gstrUserName. Otherwise the record gets GetDefDate and an empty user name.
        If IsFormDataFilled(Me) Then
            'set info
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            'set default date to UPDATA_DATE field 
            mudtCANCensusDetail.UpdateDate = GetDefDate()
            'set no user name
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        Return mudtCANCensusDetail

    End Function

    ''' <summary>
    ''' Clearing the flag first stops Closing from offering to save the edits.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton2.Click
        mblnValueChange = False
        Close()
    End Sub
    ''' <summary>
    ''' Runs on every close path. A Yes answer saves as btnExit_Click does and sets OK. The name
    ''' check applies to any OK result and cancels the close so a name can be entered. The handlers
    ''' added in ShowModal are removed only when the close goes ahead, so a cancelled close leaves
    ''' the combos working.
    ''' </summary>
    Private Sub frm1871CanadaMortDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim EntryID As Integer

        Try
            If mblnValueChange Then
                'ask user and save data
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    'save data
                    mudtCANCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    'save record
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then EntryID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871MortCensus, mudtCANCensusDetail)
                    DialogResult = DialogResult.OK

                End If
            End If

            If DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            'remove handlers
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)
        Catch excError As Exception
            'display error message
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                                     "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & ControlChars.CrLf & _
                                   "Description: " & excError.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' An error also keeps the form open, so unsaved edits are not lost.
            e.Cancel = True
        End Try
    End Sub

End Class
