Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class frmDirectoryDetailReligious
    ''' <summary>
    ''' Defaults to False, so the name check on closing applies only when a caller sets RequireName.
    ''' </summary>
    Private mbRequireName As Boolean = False        'Indicates whether we need to do something to allow this person to be identified
    ''' <summary>
    ''' When True on closing, the user is asked whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Filled in ShowModal, overwritten by FormDataGet on save, and returned by both DetailData and
    ''' CensusSubstDetail.
    ''' </summary>
    Private mudtSubst As CBLCensus.CensusSubstDetails   'Passed to the form
    Private mclsForm As New frmDirectory

    Private mclsDict As New CBLDictionary

    ''' <summary>
    ''' These dictionary datasets are reloaded by ControlsInit on every ShowModal.
    ''' </summary>
    Public mdsSurname As DataSet
    Public mdsGiven As DataSet
    Public mdsStreetName As DataSet
    Public mdsCity As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsPlace As DataSet

    '++
    'Method:    property:censusSubstDetail()
    'Purpose:   returns CensusSubstDetail structure
    '--
    Public ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            DetailData = mudtSubst
        End Get
    End Property

    '++
    'Purpose:   For any person being added, we need to let the user know that we must have either a surname or 
    '           given name if the household is being identified by an event or buried under a given name. In other
    '           words, we require a name to do our cross-reference. The only time this property is set to False 
    '           is when we merge at least one person to a household which is not being added.
    '--
    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    '++
    'Purpose:   Shows form
    '--
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        ' Paired with the removal in the Closing handler.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' Must run before FormDataFill: the combos are bound to their dictionaries here, and the
        ' SelectedValue assignments there rely on that binding.
        ControlsInit()

        Dim clsSubst As New CBLCensus
        ' Loaded as a tax record, the same type used when saving from btnExit and the Closing
        ' handler.
        mudtSubst = clsSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, ID)
        FormDataFill(mudtSubst)


        'If we are interested in copying data from another record, we need this block of code
		' to fill the data from the other record into this form. Otherwise, this section will be
		' ignored
		'NOTE: Clearing data for this form shall be done before filling with data of the copy record
		If CopyDataID <> -1 Then
			' The fields were just filled from record ID, so clearing them first lets the copied
			' record replace them. Remarks, birth year and given name are not copied by
			' FormDataFillCopy, so they stay blank.
			MCommon.FormDataClear(Me)

			Dim udtSubstCopy As CBLCensus.CensusSubstDetails = clsSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
			FormDataFillCopy(udtSubstCopy)
		End If

        ' Reset after all programmatic filling, so the values loaded above are not reported as
        ' unsaved when the form closes.
        mblnValueChange = False

        ShowDialog()
    End Sub

    Public Overloads Sub ShowModal(ByVal iOldID As Integer, ByVal iNewID As Integer)

        'First, get the ID and DocumentID from the record we want to disassociate
        Dim clsSubst As New CBLCensus

        mudtSubst = clsSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iNewID)
        ' Capture the new record's links before mudtSubst is replaced by the old record below;
        ' otherwise they would be lost.
        Dim iPersonID As Integer = mudtSubst.PersonID
        Dim iDocumentID As Integer = mudtSubst.DocumentID

        'Place the data from the original record into the temporary structure
        '   and change fields to be those of the new record
        mudtSubst = clsSubst.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iOldID)
        ' The old record's data is kept, but it is saved under the new record's ID, document and
        ' person. This overload never shows the dialog.
        mudtSubst.ID = iNewID
        mudtSubst.DocumentID = iDocumentID
        mudtSubst.PersonID = iPersonID
        mudtSubst.UpdateDate = Now
        mudtSubst.UpdatedBy = gstrUserName


        'Lastly, update the record
        Dim iRet As Integer = clsSubst.CensusUpdate(CBLDoc.DocTypeEnum.dtDirectory, mudtSubst)
        mblnValueChange = False
    End Sub

    '++
    'Method:    propterty:CensusSubstDetail()
    'Purpose:   returns CensusSubstDetail structure
    '--
    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            CensusSubstDetail = mudtSubst
        End Get
    End Property

    '++
    'Purpose:   Clears all control data
    '--
    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    '++
    'Purpose:   Fills all controls with data
    '--
    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtPage.Text = CensusDetail.Page.Trim()
        txtRemarks.Text = CensusDetail.Remarks

        txtBirthYear.Text = CensusDetail.BirthYear
        txtPhone.Text = CensusDetail.PhoneNumber
        txtPostalCode.Text = CensusDetail.PostalCode

        ' ID 0 means no entry, so the combo is left with nothing selected rather than searched for
        ' 0.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboParish.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)
        cboState.SelectedValue = IIf(CensusDetail.StateID = 0, Nothing, CensusDetail.StateID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboPlace.SelectedValue = IIf(CensusDetail.PlaceNameID = 0, Nothing, CensusDetail.PlaceNameID)
    End Sub

	'++
	'Purpose:   Fills all data for the copied record
	'--
	Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

		txtPage.Text = CensusDetail.Page.Trim()

        txtPhone.Text = CensusDetail.PhoneNumber
        txtPostalCode.Text = CensusDetail.PostalCode

        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboParish.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)
        cboState.SelectedValue = IIf(CensusDetail.StateID = 0, Nothing, CensusDetail.StateID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboPlace.SelectedValue = IIf(CensusDetail.PlaceNameID = 0, Nothing, CensusDetail.PlaceNameID)

    End Sub

    '++
    'Purpose:   Returns all data from the form in structure format
    '--
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails

        ' Page is stored padded to 5 by PaddedStr; FormDataFill and FormDataFillCopy trim it again
        ' when loading.
        mudtSubst.Page = PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text

        mudtSubst.BirthYear = txtBirthYear.Text
        mudtSubst.PhoneNumber = txtPhone.Text
        mudtSubst.PostalCode = txtPostalCode.Text

        ' An empty combo saves ID 0, the value FormDataFill turns back into no selection.
        mudtSubst.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtSubst.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text

        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text
        mudtSubst.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtSubst.PlaceNameID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)
        mudtSubst.ParishID = IIf(cboParish.Text.Length = 0, 0, cboParish.SelectedValue)
        mudtSubst.StateID = IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue)

        'only if the form is filled with some data do we enter get current date. Otherwise, we'll enter the default date
        If IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = gstrUserName
        Else
            mudtSubst.UpdateDate = GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If

        FormDataGet = mudtSubst

    End Function

    Private Sub ControlsInit()
        'Init Controls
        MCommon.FormDataClear(Me)

        'Set restrictions on the length for all the controls we are going to use

        txtPage.MaxLength = 100
        ' 65535 is the largest value of an unsigned 16-bit number.
        txtRemarks.MaxLength = 65535

        txtStreetNumber.MaxLength = 10
        txtBirthYear.MaxLength = 10
        txtPhone.MaxLength = 50
        txtPostalCode.MaxLength = 10

        cboGiven.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100

        'For all our comboboxes, we need to have the different datasets
        'ordered by name. But, first, get the datasets for this combo.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboCity, mdsCity, "CityID", "City")
        ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        ComboInit(cboState, mdsState, "StateID", "State")
        ComboInit(cboParish, mdsParish, "ParishID", "Parish")

    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)
    End Sub

    '++
    'Purpose:   Close form and tell the main form to update
    '--
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim clsSubst As CBLCensus
        Dim iRet As Integer

        Try

            mudtSubst = FormDataGet()

            clsSubst = New CBLCensus
            iRet = clsSubst.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)

            ' Cleared after a successful save so the Closing handler triggered by Close below does
            ' not offer to save again.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs even when the save fails; mblnValueChange is then unchanged, so Closing may
            ' prompt to save once more.
            Me.Close()
        End Try

    End Sub

    '++
    'Purpose:   Checks whether there are any unsaved data on the form and asks if user wants to save it.
    '       Shall be handled when:
    '               1.  pressed top X button-Form will close, as well as the mainform
    '               2.  pressed bottom X button
    '--
    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Dim clsSubst As CBLCensus
        Dim iRet As Integer

        Try

            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                      "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtSubst = FormDataGet()

                    clsSubst = New CBLCensus
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then iRet = clsSubst.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            'If we arrived here and had opened this form to enter additional information to save for a new household
            'and no name was entered, don't allow the person to get too far.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' Checked only when DialogResult is OK, so answering No or pressing Cancel closes
                ' without a name. Nothing is saved without a name.
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                "Data Entry Issue", _
                                Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers added in ShowModal are removed only when the close goes ahead, so combo
            ' editing keeps working while a blocked dialog stays open.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)

        Catch ex As Exception
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    '++
    'Purpose:   closing the form by pressing Cancel button (Undoing last changes)
    '--
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Clearing the flag makes Closing skip the save prompt, so the edits are discarded.
        mblnValueChange = False
        Me.Close()
    End Sub

End Class
