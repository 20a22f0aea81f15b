' Edits one 1850 mortality-schedule census detail record in a modal dialog. ShowModal loads the
' record through CBLCensus, binds the dictionary combos, fills the controls and can overlay
' selected fields from a second record before showing the dialog. Saving runs FormDataGet, which
' writes control values back into the held record, and then CensusUpdate. A save happens from the
' exit button, or from the Closing prompt while mblnValueChange is set. The Closing handler
' refuses an OK close when a name is required but both name combos are blank, and it removes the
' combo flyout handlers once the close goes ahead.
Partial Public Class frm1850MortDetail
    Inherits System.Windows.Forms.Form

#Region "Class Level Variables"

    Private dsCensus As New DataSet
    Private daCensus1 As OleDb.OleDbDataAdapter
    Private strPerson As Object
    ''' <summary>
    ''' When True, a save is skipped and an OK close is refused if both surname and given name are
    ''' blank.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' ShowModal and both buttons clear this flag; the Closing handler offers to save only while it
    ''' is True.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal; FormDataGet overwrites its fields in place and returns
    ''' it, so fields not shown on the form keep their loaded values.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    Private menmDocType As CBLDoc.DocTypeEnum
    Private mclsForm As New frmUSCensus


#End Region


#Region "Class Level Declarations"

    ''' <summary>
    ''' Dictionary tables that ControlsInit binds to the given, surname and occupation combos.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet

#End Region


#Region "Form Event Methods"

#End Region


#Region "Public Property Procedures"

    ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal pblnRequireName As Boolean)
            mbRequireName = pblnRequireName
        End Set
    End Property

#End Region


#Region "Public Method"

    ''' <summary>
    ''' The order matters: ControlsInit binds the combos before FormDataFill sets SelectedValue, so
    ''' stored IDs can match list items. The record read for ID stays in mudtUSCensusDetail and is
    ''' the one saved.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, ByVal DocType As CBLDoc.DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = CType(Form, frmUSCensus)
        menmDocType = DocType
        'Set Edit Combo Flyout Links
        MComboFly.AddHandlerToComboEditBox(CType(Me, Form), True)
        'Clear the form and fill with data.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        mudtUSCensusDetail = CType(clsCensus.USCensusGet(menmDocType, CInt(ID), 15), CBLCensus.USCensusDetails)
        FormDataFill(mudtUSCensusDetail)
        ' With CopyDataID = 17, the form is cleared and refilled from record 17. Line, age, sex
        ' and given name stay blank because FormDataFillCopy does not set them, but the save still
        ' goes to the record loaded for ID.
        If Not CopyDataID = -1 Then
            MCommon.FormDataClear(CType(Me, Form))
            Dim udtUSCensusDetailCopy As CBLCensus.USCensusDetails = CType(clsCensus.USCensusGet(menmDocType, CopyDataID, 15), CBLCensus.USCensusDetails)
            FormDataFillCopy(udtUSCensusDetailCopy)
        End If
        ' Cleared just before the dialog opens, so the Closing prompt reflects only what happens
        ' while it is shown.
        mblnValueChange = False 'reset the value change flag.
        ' Blocks until the dialog closes; the caller can then read DetailData.
        Me.ShowDialog()
    End Sub

#End Region


#Region "Private Control Procedures"
    ''' <summary>
    ''' MaxLength caps what the user can type, and the combos are bound here so that later
    ''' SelectedValue assignments find their items.
    ''' </summary>
    Private Sub ControlsInit()
        'Clear the form controls.
        MCommon.FormDataClear(CType(Me, Form))
        txtMW.MaxLength = 10
        txtFree.MaxLength = 10
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtColor.MaxLength = 50
        txtCauseOfDeath.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        'Get a data set to set the combo boxes.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.MonthComboFill(cboMonth)
    End Sub
#End Region


#Region "Private Data Procedures"

    ''' <summary>
    ''' Page and Line are trimmed because FormDataGet pads them to width 5. A zero ID sets
    ''' SelectedValue to Nothing and leaves the combo empty; on save, FormDataGet turns empty combo
    ''' text back into 0, so a zero survives the round trip.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtLine.Text = USCensusDetail.Line.Trim
        txtAge.Text = USCensusDetail.Age
        txtSex.Text = USCensusDetail.Sex
        txtColor.Text = USCensusDetail.Color
        txtFree.Text = USCensusDetail.FreeSlave
        txtMW.Text = USCensusDetail.MW
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        txtCauseOfDeath.Text = USCensusDetail.CauseOfDeath
        txDays.Text = USCensusDetail.Day
        txtRemarks.Text = USCensusDetail.Remarks
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.MonthDeath = 0, Nothing, USCensusDetail.MonthDeath)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
    End Sub

    ''' <summary>
    ''' Fills only the fields that carry over to a new entry; Line, Age, Sex and the given name are
    ''' left as cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtColor.Text = USCensusDetail.Color
        txtFree.Text = USCensusDetail.FreeSlave
        txtMW.Text = USCensusDetail.MW
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        txtCauseOfDeath.Text = USCensusDetail.CauseOfDeath
        txDays.Text = USCensusDetail.Day
        txtRemarks.Text = USCensusDetail.Remarks
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.MonthDeath = 0, Nothing, USCensusDetail.MonthDeath)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            'Get the updated data to store.
            If Not (mbRequireName = True And NameMissing()) Then
                mudtUSCensusDetail = FormDataGet()
                Dim clsCensus As New CBLCensus
                Dim intRetval As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850MortCensus, mudtUSCensusDetail)
            End If
            ' The flag is cleared before DialogResult closes the form, so the Closing handler does
            ' not ask to save again. A failed save closes the form after its message.
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch eException As Exception
            ' An exception from FormDataGet or CensusUpdate occurs before the flag is cleared, so
            ' the Close below raises the Closing prompt and the user can retry the save.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & eException.TargetSite.ReflectedType.Name & _
                "." & eException.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & eException.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes into the held record rather than a new one, so its key and other unshown fields go
    ''' back to CensusUpdate unchanged.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        'Fill up our detail fields.
        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Age = txtAge.Text
        mudtUSCensusDetail.Sex = txtSex.Text
        mudtUSCensusDetail.Color = txtColor.Text
        mudtUSCensusDetail.FreeSlave = txtFree.Text
        mudtUSCensusDetail.MW = txtMW.Text
        mudtUSCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtUSCensusDetail.CauseOfDeath = txtCauseOfDeath.Text
        mudtUSCensusDetail.Day = txDays.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' IIf evaluates both branches, so SelectedValue is read even when the text is empty; the
        ' text test alone decides between 0 and the selected ID.
        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        mudtUSCensusDetail.MonthDeath = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtUSCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))

        'If there is data on the form then update the change date and initials.
        If MCommon.IsFormDataFilled(CType(Me, Form)) = True Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function

    Private Function NameMissing() As Boolean
        ' Text made only of spaces counts as blank, and the name counts as missing only when both
        ' combos are blank.
        Return cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty
    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Because the flag is cleared, Closing does not prompt, and DialogResult is not OK, so the
        ' name check there does not block the close.
        mblnValueChange = False 'reset the value change flag.
        Me.Close()
    End Sub

    Private Sub frm1850MortDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange = True Then
                'data on form changed so ask the user if they want to save the data.
                If MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    'Yes we would like to save the data.
                    'Get the updated data to store.
                    If Not (mbRequireName = True And NameMissing()) Then
                        mudtUSCensusDetail = FormDataGet()
                        Dim clsCensus As New CBLCensus
                        Dim intRetVal As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850MortCensus, mudtUSCensusDetail)
                    End If
                    ' Setting OK here also triggers the name check below, even when the save above
                    ' was skipped.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
            'Check for a field need. For the 1850 mortality schedule this should be the surname/given name combo
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName = True And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                System.Windows.Forms.MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' Handlers are removed only when the close goes ahead; a cancelled close keeps the
            ' flyout links for further editing.
            If e.Cancel = False Then
                'Remove  links
                MComboFly.AddHandlerToComboEditBox(CType(Me, Form), False)
            End If
        Catch eException As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                "Source: " & eException.TargetSite.ReflectedType.Name & _
                "." & eException.TargetSite.Name & ControlChars.CrLf & _
                "Description: " & eException.Message, MsgBoxStyle.Critical, "Error")
            ' After an error, the close is cancelled only while unsaved changes remain, so the
            ' data is not lost silently.
            If mblnValueChange = True Then e.Cancel = True
        End Try
    End Sub

#End Region

End Class
