''' <summary>
''' Shows one 1870 manufacturing census detail record in a modal dialog, and loads and saves it
''' through CBLCensus. ShowModal is the entry point: it attaches the combo edit handlers, sets up
''' the controls and the dictionary-bound combos, loads the record by ID and fills the controls.
''' When CopyDataID is given, it then overwrites the controls from a second record. FormDataGet
''' reads the controls back into the shared mudtUSCensusDetail field, which both the Exit button and
''' the save prompt in Closing pass to CensusUpdate. Closing enforces the optional name and company
''' requirements whenever DialogResult is OK, and it detaches the handlers only when the close goes
''' ahead.
''' </summary>
Public Class frm1870ManDetail
    Inherits System.Windows.Forms.Form
#Region "CLASS LEVEL VARIABLES"
    Private dsCensus As DataSet = New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object
    ''' <summary>
    ''' Checked at save and close time: when True, at least one of the surname or given-name texts
    ''' must be non-blank.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private mbRequireCompanyName As Boolean = False
    ''' <summary>
    ''' Closing offers to save only while this is True; ShowModal, Exit and Cancel reset it to
    ''' False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded for ShowModal's ID; FormDataGet overwrites only the fields it sets,
    ''' so the key and other fields loaded for that ID stay with the record that is saved.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' ShowModal replaces this instance with its Form argument.
    ''' </summary>
    Private mclsForm As frmUSCensus = New frmUSCensus

    ''' <summary>
    ''' Reloaded from CBLDictionary on each ControlsInit; the name and establishment combos are
    ''' initialised from these sets.
    ''' </summary>
    Public mdsGiven As DataSet = New System.Data.DataSet
    Public mdsSurname As DataSet = New DataSet
    Public mdsEstablishment As DataSet = New DataSet
#End Region
#Region "PROPERTIES"
    ''' <summary>
    ''' Returns the values as loaded, or as last read by FormDataGet if a save was attempted.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property
    Public Property RequireCompanyName() As Boolean
        Get
            RequireCompanyName = mbRequireCompanyName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireCompanyName = Value
        End Set
    End Property
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
#End Region
#Region "PUBLIC PROCEDURES - ShowModal"
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim mudtUSCensusDetail_Copy As CBLCensus.USCensusDetails
        mclsForm = Form
        ' Closing detaches these handlers again with False, but only when the close is not
        ' cancelled.
        AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim clsCensus As New CBLCensus
        ' The loaded record stays in mudtUSCensusDetail even in copy mode, so a save always writes
        ' to the record for ID, not to CopyDataID.
        mudtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870ManCensus, ID, 15)
        FormDataFill(mudtUSCensusDetail)
        ' Copy mode: the first fill is cleared and the controls are refilled from the other
        ' record's values.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            mudtUSCensusDetail_Copy = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870ManCensus, CopyDataID, 15)
            FormDataFillCopy(mudtUSCensusDetail_Copy)
        End If

        ' Reset after all filling so that Closing prompts only for edits made while the dialog is
        ' shown.
        mblnValueChange = False
        ' Blocks until the dialog closes, so the caller can read DetailData afterwards.
        Me.ShowDialog()
    End Sub

#End Region
    Private Sub ControlsInit()
        ' Clearing before binding means no value from an earlier display survives.
        FormDataClear(Me)
        txtProduction_Values.MaxLength = 10
        txtProduction_Quantities.MaxLength = 10
        txtMaterials_Value.MaxLength = 10
        txtMaterials_Quantities.MaxLength = 10
        txtMonthOparation.MaxLength = 10
        txtWagesPaid.MaxLength = 10
        txtChildren.MaxLength = 10
        txtFemale.MaxLength = 10
        txtMale.MaxLength = 10
        txtMashinesOf.MaxLength = 10
        txtMashinesName.MaxLength = 10
        txtMotive_Horsepower.MaxLength = 10
        txtCapital.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtProduction_Kinds.MaxLength = 100
        txtMaterials_Kinds.MaxLength = 100
        txtMotive_Kind.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboEstablishment.TextBox.MaxLength = 100
        txtCompany.MaxLength = 255
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        ' FormDataGet stores this label text as the record's Year.
        lblDate.Text = "1870"
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsEstablishment = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEstablishment)
        ' Each combo is given its dataset plus the ID and display column names; FormDataFill later
        ' selects items by ID.
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboEstablishment, mdsEstablishment, "EstablishmentID", "Establishment")
        MonthComboFill(cboMonth)
    End Sub

    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Fills the form with data obtained from query.
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        ' Page and Line are trimmed here because FormDataGet writes them back through PaddedStr
        ' with width 5.
        txtLine.Text = USCensusDetail.Line.Trim
        txtRemarks.Text = USCensusDetail.Remarks
        txtMotive_Kind.Text = USCensusDetail.Motive_Kind
        txtMotive_Horsepower.Text = USCensusDetail.Motive_Horsepower
        txtMashinesName.Text = USCensusDetail.MashinesName
        txtMashinesOf.Text = USCensusDetail.MashinesOf
        txtMale.Text = USCensusDetail.Male
        txtFemale.Text = USCensusDetail.Female
        txtChildren.Text = USCensusDetail.Children
        txtWagesPaid.Text = USCensusDetail.WagesPaid
        txtMonthOparation.Text = USCensusDetail.MonthOparation
        txtMaterials_Kinds.Text = USCensusDetail.Materials_Kinds
        txtMaterials_Quantities.Text = USCensusDetail.Materials_Quantities
        txtMaterials_Value.Text = USCensusDetail.Materials_Value
        txtProduction_Kinds.Text = USCensusDetail.Production_Kinds
        txtProduction_Quantities.Text = USCensusDetail.Production_Quantities
        txtProduction_Values.Text = USCensusDetail.Production_Values
        txtCapital.Text = USCensusDetail.Capital

        ' An ID of 0 means no entry, so no item is selected; for example, SurnameID 0 leaves the
        ' combo text empty, and FormDataGet turns that empty text back into 0.
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        cboEstablishment.SelectedValue = IIf(USCensusDetail.EstablishmentID = 0, Nothing, USCensusDetail.EstablishmentID)
        txtCompany.Text = USCensusDetail.Company
    End Sub
    ''' <summary>
    ''' Unlike FormDataFill, this leaves out Line and the given name, so those controls keep what
    ''' FormDataClear left.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Fills the form with data obtained from query.
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtRemarks.Text = USCensusDetail.Remarks
        txtMotive_Kind.Text = USCensusDetail.Motive_Kind
        txtMotive_Horsepower.Text = USCensusDetail.Motive_Horsepower
        txtMashinesName.Text = USCensusDetail.MashinesName
        txtMashinesOf.Text = USCensusDetail.MashinesOf
        txtMale.Text = USCensusDetail.Male
        txtFemale.Text = USCensusDetail.Female
        txtChildren.Text = USCensusDetail.Children
        txtWagesPaid.Text = USCensusDetail.WagesPaid
        txtMonthOparation.Text = USCensusDetail.MonthOparation
        txtMaterials_Kinds.Text = USCensusDetail.Materials_Kinds
        txtMaterials_Quantities.Text = USCensusDetail.Materials_Quantities
        txtMaterials_Value.Text = USCensusDetail.Materials_Value
        txtProduction_Kinds.Text = USCensusDetail.Production_Kinds
        txtProduction_Quantities.Text = USCensusDetail.Production_Quantities
        txtProduction_Values.Text = USCensusDetail.Production_Values
        txtCapital.Text = USCensusDetail.Capital

        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        cboEstablishment.SelectedValue = IIf(USCensusDetail.EstablishmentID = 0, Nothing, USCensusDetail.EstablishmentID)
        txtCompany.Text = USCensusDetail.Company
    End Sub
    ''' <summary>
    ''' Saves and then always closes, even after an error. The required-name checks run in Closing;
    ''' no update is written while they fail, and a failed check keeps the dialog open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUSCensusDetail = FormDataGet()
            Dim clsCensus As CBLCensus = New CBLCensus
            Dim retval As Integer
            ' With And, every part is evaluated. Example: RequireName True, surname "Smith", given
            ' blank gives Not (True And False And True), which is True, so the update runs. The
            ' company requirement is not tested here; the update is written and only Closing keeps
            ' the dialog open.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then retval = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870ManCensus, mudtUSCensusDetail)
            mblnValueChange = False
            ' Setting DialogResult on a modal form starts closing it, and the handler in Closing
            ' runs; the flag cleared above stops the save prompt from appearing again.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
               "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                            ex.TargetSite.Name & ControlChars.CrLf & _
               "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' On an error the dialog is closed with Cancel, and Closing applies no required-field
            ' checks for a result other than OK.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        ' Page and Line are stored padded to width 5, matching the trim done when filling.
        mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Year = lblDate.Text  ' 1870
        ' Dw receives the same day text as Day.
        mudtUSCensusDetail.Dw = txtDay.Text
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.Motive_Kind = txtMotive_Kind.Text
        mudtUSCensusDetail.Motive_Horsepower = txtMotive_Horsepower.Text
        mudtUSCensusDetail.MashinesName = txtMashinesName.Text
        mudtUSCensusDetail.MashinesOf = txtMashinesOf.Text
        mudtUSCensusDetail.Male = txtMale.Text
        mudtUSCensusDetail.Female = txtFemale.Text
        mudtUSCensusDetail.Children = txtChildren.Text
        mudtUSCensusDetail.WagesPaid = txtWagesPaid.Text
        mudtUSCensusDetail.MonthOparation = txtMonthOparation.Text
        mudtUSCensusDetail.Materials_Kinds = txtMaterials_Kinds.Text
        mudtUSCensusDetail.Materials_Quantities = txtMaterials_Quantities.Text
        mudtUSCensusDetail.Materials_Value = txtMaterials_Value.Text
        mudtUSCensusDetail.Production_Kinds = txtProduction_Kinds.Text
        mudtUSCensusDetail.Production_Quantities = txtProduction_Quantities.Text
        mudtUSCensusDetail.Production_Values = txtProduction_Values.Text
        mudtUSCensusDetail.Capital = txtCapital.Text

        ' Empty combo text stores 0; otherwise the selected ID is stored. The typed Surname and
        ' GivenName texts are saved alongside the IDs.
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        mudtUSCensusDetail.Company = txtCompany.Text
        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtUSCensusDetail.EstablishmentID = IIf(cboEstablishment.Text.Length = 0, 0, cboEstablishment.SelectedValue)
        ' The record is stamped with today's date and the current user only when IsFormDataFilled
        ' reports content; otherwise it gets GetDefDate and a blank user.
        If IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        ' Returns the shared field itself, so callers assigning the result back to
        ' mudtUSCensusDetail change nothing further.
        FormDataGet = mudtUSCensusDetail
    End Function
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag skips the save prompt in Closing.
        mblnValueChange = False
        Me.Close()
    End Sub
    Private Sub frm1870Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Runs for every close, including the window's own close box, while edits are unsaved.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & _
                            "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtUSCensusDetail = FormDataGet()
                    Dim clsCensus As CBLCensus = New CBLCensus
                    Dim retval As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then retval = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870ManCensus, mudtUSCensusDetail)
                    ' Marking the result OK makes the name and company checks below apply to this
                    ' save as well.
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' For example, with RequireName True and both name texts blank, an OK close is
            ' cancelled and the dialog stays open for correction.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName And txtCompany.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' The handlers stay attached while the dialog remains open, so they keep working after
            ' a cancelled close.
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                            ex.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error during closing keeps the dialog open rather than losing its contents.
            e.Cancel = True
        End Try
    End Sub


End Class
