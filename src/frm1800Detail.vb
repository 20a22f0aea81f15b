' Shows one census detail record in a modal dialog and writes the edited values back through
' CBLCensus when the user leaves. ShowModal clears and sets up the controls, loads the record by
' ID, fills the form, and can then overwrite most fields with another record's values. FormDataGet
' later reads the controls back into the shared mudtUSCensusDetail structure. Saving happens from
' the exit button, or from the Closing handler when mblnValueChange is set. Both paths skip the
' update when RequireName is on and both name boxes are blank, and in that case the Closing
' handler also keeps the form open.
Partial Class frm1800Detail

#Region " MyCode "
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' When True, a record whose surname and given name are both blank is not saved, and a close
    ''' with an OK result is refused.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Holds the record loaded in ShowModal until FormDataGet overwrites it, so after an exit it
    ''' carries the values read from the form.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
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

    'Indicates that any data on the form has changed
    Public mblnValueChange As Boolean
#End Region

    Private strPerson As Object

    Private mudtUSCensusDetail As CBLCensus.USCensusDetails 'User-defined data type variable to store the census data
    Private mclsDict As New CBLDictionary 'Dictionary object
    Private mclsForm As New frmUSCensus   'Object type frmUSCensus
    Private menmDocType As CBLDoc.DocTypeEnum 'Variable to store the document type

    'DataSet of Given IDs in the dictionary table
    Public mdsGiven As New DataSet

    'DataSet of Surname IDs in the dictionary table
    Public mdsSurname As New DataSet

    ''' <summary>
    ''' Form is stored in a frmUSCensus field, so callers are expected to pass that form type.
    ''' DocType only chooses the year label shown by the fill methods.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, ByVal DocType As CBLDoc.DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        menmDocType = DocType

        'Turn on fly-by help
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()
        Dim clsCensus As New CBLCensus

        ' The record is fetched with the 1800 document type whatever DocType was passed.
        mudtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1800Census, ID, 15)
        FormDataFill(mudtUSCensusDetail)

        ' With a CopyDataID the form is cleared and refilled from that second record.
        ' mudtUSCensusDetail still holds record ID, so a later save writes the copied values over
        ' its fields, and any field with no control keeps record ID's value.
        If CopyDataID <> -1 Then
            Dim udtUSCensusDetailCopy As CBLCensus.USCensusDetails
            MCommon.FormDataClear(Me)     'Clear data from the form
            udtUSCensusDetailCopy = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1800Census, CopyDataID, 15)
            FormDataFillCopy(udtUSCensusDetailCopy)
        End If
        ' Reset after filling so the values just loaded do not count as unsaved changes when the
        ' form closes.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the controls, caps entry lengths and binds the name and month combos. The combos use
    ''' the dictionary IDs as values, so FormDataFill can select entries by GivenID and SurnameID.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)     'Clear data from the form

        'Set maximum length of fields
        txtSlaves.MaxLength = 10
        txtAllOther.MaxLength = 10
        txtFemales_Over45.MaxLength = 10
        txtFemales_Under2645.MaxLength = 10
        txtFemales_Under1626.MaxLength = 10
        txtFemales_Under1016.MaxLength = 10
        txtFemales_Under10.MaxLength = 10
        txtMales_Over45.MaxLength = 10
        txtMales_Under2645.MaxLength = 10
        txtMales_Under1626.MaxLength = 10
        txtMales_Under1016.MaxLength = 10
        txtMales_Under10.MaxLength = 10
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtDay.MaxLength = 10
        ' Remarks accept up to 65535 characters, while every count and reference box is capped at
        ' 10.
        txtRemarks.MaxLength = 65535

        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        ' The given-name combo shows AlternateGiven text but keeps GivenID as its value.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        Call MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")

        Call MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")

        Call MCommon.MonthComboFill(Me.cboMonth)

    End Sub

    ''' <summary>
    ''' Page and Line are trimmed because FormDataGet stores them through PaddedStr at width 5. A
    ''' zero ID or month becomes Nothing, so the combo shows no selection instead of searching for
    ''' the value 0.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim  'Fill the Page textbox
        txtDay.Text = USCensusDetail.Day    'Fill the Day textbox
        txtLine.Text = USCensusDetail.Line.Trim     'Fill the Line # textbox  

        ' Only the 1800 and 1810 types set the label; any other type leaves it as the clear left
        ' it. FormDataGet saves whatever the label shows as Year.
        Select Case menmDocType
            Case CBLDoc.DocTypeEnum.dtUS1800Census
                lblDate.Text = "1800"
            Case CBLDoc.DocTypeEnum.dtUS1810Census
                lblDate.Text = "1810"
        End Select

        txtMales_Under10.Text = USCensusDetail.Males_Under10
        txtMales_Under1016.Text = USCensusDetail.Males_Under1016
        txtMales_Under1626.Text = USCensusDetail.Males_Under1626
        txtMales_Under2645.Text = USCensusDetail.Males_Under2645
        txtMales_Over45.Text = USCensusDetail.Males_Over45
        txtFemales_Under10.Text = USCensusDetail.Females_Under10
        txtFemales_Under1016.Text = USCensusDetail.Females_Under1016
        txtFemales_Under1626.Text = USCensusDetail.Females_Under1626
        txtFemales_Under2645.Text = USCensusDetail.Females_Under2645
        txtFemales_Over45.Text = USCensusDetail.Females_Over45
        txtSlaves.Text = USCensusDetail.Slaves
        txtAllOther.Text = USCensusDetail.AllOther
        txtRemarks.Text = USCensusDetail.Remarks

        'Populate the Given, Surname and Month fields
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub

    ''' <summary>
    ''' Same as FormDataFill except that Line and the given name are not taken from the copied
    ''' record and stay blank after the clear in ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim  'Fill the Page textbox
        txtDay.Text = USCensusDetail.Day    'Fill the Day textbox

        Select Case menmDocType
            Case CBLDoc.DocTypeEnum.dtUS1800Census
                lblDate.Text = "1800"
            Case CBLDoc.DocTypeEnum.dtUS1810Census
                lblDate.Text = "1810"
        End Select

        txtMales_Under10.Text = USCensusDetail.Males_Under10
        txtMales_Under1016.Text = USCensusDetail.Males_Under1016
        txtMales_Under1626.Text = USCensusDetail.Males_Under1626
        txtMales_Under2645.Text = USCensusDetail.Males_Under2645
        txtMales_Over45.Text = USCensusDetail.Males_Over45
        txtFemales_Under10.Text = USCensusDetail.Females_Under10
        txtFemales_Under1016.Text = USCensusDetail.Females_Under1016
        txtFemales_Under1626.Text = USCensusDetail.Females_Under1626
        txtFemales_Under2645.Text = USCensusDetail.Females_Under2645
        txtFemales_Over45.Text = USCensusDetail.Females_Over45
        txtSlaves.Text = USCensusDetail.Slaves
        txtAllOther.Text = USCensusDetail.AllOther
        txtRemarks.Text = USCensusDetail.Remarks

        'Populate the Surname and Month fields
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUSCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            Dim lngRecordsAffected As Integer
            ' When names are required and both boxes are blank, the update is skipped but
            ' DialogResult still becomes OK. The Closing handler then shows the warning and
            ' cancels the close.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRecordsAffected = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1800Census, mudtUSCensusDetail)

            ' Setting the flag to False keeps the Closing handler from asking to save again. If
            ' the update throws, the flag keeps its value, and the Close after the error may bring
            ' up the prompt.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch Except As Exception
            ' The message names the failing method and its type. The Cancel result then runs the
            ' Closing handler, which still prompts if unsaved data is flagged.
            MsgBox("Project Name: CLOOZ." & vbCrLf _
            & "Source: " & Except.TargetSite.ReflectedType.Name & "." & Except.TargetSite.Name _
            & vbCrLf & "Description: " & Except.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()     'Close the form
        End Try

    End Sub

    'Return data in the user-defined data type as it is entered in Form fields
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        ' Values are written into the member structure itself, so fields with no control keep what
        ' ShowModal loaded. The padding to width 5 is undone by the Trim in the fill methods.
        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Year = lblDate.Text
        mudtUSCensusDetail.Males_Under10 = txtMales_Under10.Text
        mudtUSCensusDetail.Males_Under1016 = txtMales_Under1016.Text
        mudtUSCensusDetail.Males_Under1626 = txtMales_Under1626.Text
        mudtUSCensusDetail.Males_Under2645 = txtMales_Under2645.Text
        mudtUSCensusDetail.Males_Over45 = txtMales_Over45.Text
        mudtUSCensusDetail.Females_Under10 = txtFemales_Under10.Text
        mudtUSCensusDetail.Females_Under1016 = txtFemales_Under1016.Text
        mudtUSCensusDetail.Females_Under1626 = txtFemales_Under1626.Text
        mudtUSCensusDetail.Females_Under2645 = txtFemales_Under2645.Text
        mudtUSCensusDetail.Females_Over45 = txtFemales_Over45.Text
        mudtUSCensusDetail.Slaves = txtSlaves.Text
        mudtUSCensusDetail.AllOther = txtAllOther.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' An empty combo text stores 0, the same marker that FormDataFill turns back into no
        ' selection; otherwise the selected dictionary value is stored.
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        ' The typed name text is kept alongside the IDs.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        ' A form with no entered data gets the default date and a blank user instead of today's
        ' date and the current user name.
        If MCommon.IsFormDataFilled(Me) = True Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first lets the Closing handler close the form without asking to save.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one that follows when the exit button sets DialogResult
    ''' on the modal form.
    ''' </summary>
    Private Sub frm1836CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try

            If mblnValueChange = True Then
                Dim strMsg As String
                Dim lngRecordsAffected As Integer

                strMsg = "You have got unsaved data in the form." + vbCrLf + "Would you like to save data?"

                ' Answering No closes without saving. Yes reads and saves the form like the exit
                ' button, then sets OK so the name check below still applies.
                If MsgBox(Prompt:=strMsg, Buttons:=MsgBoxStyle.YesNo, Title:="Attention!") = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRecordsAffected = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1800Census, mudtUSCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If


            ' This runs after any save from the prompt, which is skipped while it would fail. If it
            ' cancels the close, the form stays open.
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If


            'Turn off fly-by help
            If e.Cancel = False Then
                ' Removed only when the close goes ahead, so a cancelled close leaves the help
                ' working on the form that stays open.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch Except As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
            & "Source: " & Except.TargetSite.ReflectedType.Name & "." & Except.TargetSite.Name _
            & vbCrLf & "Description: " & Except.Message, MsgBoxStyle.Critical, "Error")
            ' An error while closing keeps the form open instead of discarding the entered data.
            e.Cancel = True
        End Try

    End Sub

End Class
