Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.EditControls

Public Class frm1790Detail
    Dim dsCensus As New DataSet
    Dim daCensus1 As OleDb.OleDbDataAdapter
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmUSCensus
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Private strPerson As Object
#Region " Properties "
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property
    Public Property RequireName() As Boolean
        'Make sure we require that a name be entered to identify the focus of this detail...
        Get
            RequireName = mbRequireName
        End Get
        Set(Value As Boolean)
            mbRequireName = Value
        End Set
    End Property
#End Region
#Region " Public Methods"
    'This method will call the 1790 census detail form that will allow us to edit the details of a 1790 person...
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        'Set the common form for the insert process...
        mclsForm = Form
        'Add the extender to listen to the combo focus so that we can fly the toolbar and turn on/off shortcut keys...
        AddHandlerToComboEditBox(Me, True)
        'Clear the Form...
        ControlsInit()
        Dim clsCensus As New CBLCensus
        'Get the record for this detail...
        mudtUSCensusDetail = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1790Census, ID, 15), CBLCensus.USCensusDetails)
        'Fill the form fields...
        FormDataFill(mudtUSCensusDetail)
        ' When a copy source is given, the fields just filled from ID are cleared and refilled
        ' from the copy, but mudtUSCensusDetail still holds the ID record, so saving updates ID
        ' and not the copy source.
        If CopyDataID <> -1 Then
            'clear the form, except for those iuu use in primary record
            FormDataClear(Me)
            Dim udtUSCensusDetailCopy As CBLCensus.USCensusDetails
            udtUSCensusDetailCopy = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1790Census, CopyDataID, 15), CBLCensus.USCensusDetails)
            FormDataFillCopy(udtUSCensusDetailCopy)
        End If
        ' Reset after all filling so the loaded or copied values start out as unchanged.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    Private Sub ControlsInit()
        'Clear the form...
        FormDataClear(Me)
        'Set Max Length of boxes
        txtSlaves.MaxLength = 10
        txtAllOthers.MaxLength = 10
        txtFemales.MaxLength = 10
        txtMalesUnder16.MaxLength = 10
        txtMalesOver16.MaxLength = 10
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtDay.MaxLength = 10
        txtRemarks.MaxLength = 65535
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        'Get the dictionary data...
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        'Bind the combo boxes to their datasource...
        ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given-name combo shows AlternateGiven but its value is GivenID.
        ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        'Fill the needed combo boxes...
        MonthComboFill(Me.cboMonth)
    End Sub
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Format the data fields specific to the data being entered...
        'Fill the form components with the values found in the Database..
        txtPage.Text = USCensusDetail.Page.Trim()
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1790"
        txtLine.Text = USCensusDetail.Line.Trim()
        txtRemarks.Text = USCensusDetail.Remarks
        txtMalesOver16.Text = USCensusDetail.Males16andOver
        txtMalesUnder16.Text = USCensusDetail.MalesUnder16
        txtFemales.Text = USCensusDetail.Females
        txtAllOthers.Text = USCensusDetail.AllOther
        txtSlaves.Text = USCensusDetail.Slaves
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub
    ''' <summary>
    ''' Unlike FormDataFill, this leaves Line and the given name blank, so a copied row keeps only
    ''' the shared page, date, surname, counts and remarks.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Format the data fields specific to the data being entered...
        'Fill the form components with the values found in the Database..
        txtPage.Text = USCensusDetail.Page.Trim()
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1790"
        txtRemarks.Text = USCensusDetail.Remarks
        txtMalesOver16.Text = USCensusDetail.Males16andOver
        txtMalesUnder16.Text = USCensusDetail.MalesUnder16
        txtFemales.Text = USCensusDetail.Females
        txtAllOthers.Text = USCensusDetail.AllOther
        txtSlaves.Text = USCensusDetail.Slaves
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
    End Sub
#End Region
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim intIndex As Integer
        Try
            mudtUSCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intIndex = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1790Census, mudtUSCensusDetail)
            ' Cleared before closing so the Closing handler does not offer to save a second time.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message & "", MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes into the record loaded in ShowModal, so its identifying fields carry over to
    ''' CensusUpdate unchanged.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        ' Page and Line are stored padded to 5 characters; FormDataFill trims them back on load.
        mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Year = lblDate.Text
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Males16andOver = txtMalesOver16.Text
        mudtUSCensusDetail.MalesUnder16 = txtMalesUnder16.Text
        mudtUSCensusDetail.Females = txtFemales.Text
        mudtUSCensusDetail.AllOther = txtAllOthers.Text
        mudtUSCensusDetail.Slaves = txtSlaves.Text

        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' An empty combo stores 0, the same value FormDataFill turns back into no selection.
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        ' Only a form with data gets today's date and the user name; otherwise the default date
        ' and an empty user are stored.
        If IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If
        Return mudtUSCensusDetail
    End Function

    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so cancelling closes without the unsaved-data prompt.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Answering Yes saves and marks the result OK; answering No keeps the current result, so the
    ''' name check below still applies to an OK close.
    ''' </summary>
    Private Sub frm1836CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    Dim intIndex As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intIndex = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1790Census, mudtUSCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If
            'This routine will make sure that if requested to insist on a name for this span...
            If Me.DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                        "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
            ' The combo handlers added in ShowModal are removed only when the close goes ahead,
            ' since a cancelled close leaves the dialog in use.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message & "", MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub
End Class
