''' <summary>
''' Modal dialog for one person named in a correspondence document.
''' </summary>
Public Class frmCorrDetail

    ''' <summary>
    ''' True means the form holds unsaved edits. Closing then asks whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmCorrDetail"
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As CBLDictionary = New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet
    ''' <summary>
    ''' Return the Document Data details
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
        End Get
    End Property
    ''' <summary>
    ''' Gets or sets whether a name is required for this entity.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' Loads record iID, optionally takes the surname from record CopyDataID, then blocks until the
    ''' dialog closes.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim clsDoc As CBLDoc
        Dim udtPFLDocument As CBLDoc.PeopleFileLinkDocument
        'Store reference to instance of form that caled the form
        mclsForm = iForm
        'Setup the ESC and menu behaviour.
        AddHandlerToComboEditBox(Me, True)
        'Set the MaxLength properties of the controls
        ControlsInit()
        'Create instance of the CBLDoc object for getting data
        clsDoc = New CBLDoc
        'Get a record identified by DocumentID
        mudtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)
        'Fill the form's data-bound-controls with data
        FormDataFill(mudtPFLDocument)
        ' CopyDataID of -1 means no copy. Otherwise the form is cleared of everything loaded from
        ' iID, and only the surname is taken from the copy record. mudtPFLDocument still holds the
        ' iID record, so saving writes the copied surname over it.
        If CopyDataID <> -1 Then
            'This is coming from a Copy Function... we need to clear the form and load the new data.
            'Clear the form so it is ready for the user, with the new data.
            MCommon.FormDataClear(Me)
            'Load data to the form
            udtPFLDocument = clsDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtPFLDocument)
        End If
        ' Cleared after all loading so that values filled in by code are not treated as unsaved
        ' user edits.
        mblnValueChange = False
        'Show the form as modal dialog
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the form and sets the MaxLength Properties of the controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ControlsInit()
        'Clear all controls on the form.
        MCommon.FormDataClear(Me)
        txtAge.MaxLength = 20
        txtPage.MaxLength = 100
        txtSex.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        txtRemarks.MaxLength = 65535
        ' Both combos are bound with the ID as value, showing Surname and AlternateGiven.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        txtRemarks.MaxLength = 65535
    End Sub
    ''' <summary>
    ''' Fill the form's data-bound-controls with data
    ''' </summary>
    ''' <param name="iPFLDocument">Data Structure containg the Document Data record</param>
    ''' <remarks></remarks>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        ' A null or empty ID leaves the combo with no selection instead of an unmatched value.
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = vbNullString, _
                                     Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, _
                                       Nothing, iPFLDocument.SurnameID)

        ' The page is trimmed on load because saving passes it through PaddedStr.
        txtPage.Text = iPFLDocument.Page.Trim
        txtSex.Text = iPFLDocument.Sex
        txtAge.Text = iPFLDocument.Age
        txtRemarks.Text = iPFLDocument.Remarks
    End Sub
    ''' <summary>
    ''' Fill the form's data-bound-controls with data
    ''' </summary>
    ''' <param name="iPFLDocument">Data Structure containg the Document Data record</param>
    ''' <remarks></remarks>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, _
                                       Nothing, iPFLDocument.SurnameID)
        mblnValueChange = True

    End Sub
    ''' <summary>
    ''' Fill the Data Structure with the form data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormDataGet()
        ' Empty combo text stores Nothing as the ID. Otherwise the selected list value is stored,
        ' and the typed text is also kept in Surname and GivenName.
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 4)
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' The update date and user are stamped only when the form holds some data. An empty form
        ' gets the default date and no user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub
    ''' <summary>
    ''' Exit the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim clsDoc As CBLDoc
        Dim lngDocumentID As Integer

        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Return
        End If

        Try
            'Update data with the form fields' values
            FormDataGet()
            clsDoc = New CBLDoc
            lngDocumentID = clsDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtCorrespondence, mudtPFLDocument)
            'Signal that no value change is in progress, no unsaved data are on the form
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK

        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message, _
                    MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
        Finally
            'Close the form
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Ask for confirmation if there are unsaved values on closing the form 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            If mblnValueChange Then
                ' Answering Yes cancels the close so the user can press Ok to save. Answering No
                ' lets the close go ahead and the edits are dropped.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If
            ' Checked only when closing with OK, so Cancel skips it. At least one of surname or
            ' given name must be non-blank after trimming.
            If (DialogResult = DialogResult.OK) And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' Handlers are removed only when the close really goes ahead, because a cancelled
            ' close leaves the form open and in use.
            If Not e.Cancel Then
                'Remove handlers on SelectedText for the comboboxes and EscFly menu
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & "Description: " & exc.Message, _
                   MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Don't maintain data changes and exit the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Signal that no value change is in progress, no unsaved data are on the form
        mblnValueChange = False
        Close()
    End Sub
End Class
