''' <summary>
''' Edits one people-file-link document in a modal dialog. ShowModal prepares and clears the
''' controls, loads the record by ID, fills the controls, can overlay a surname from a second
''' record, and then blocks in ShowDialog. On exit, btnExit_Click checks the name rule, and
''' DataFromFormSaved copies the controls back into the same document object through FormDataGet and
''' writes it with DocumentUpdate. The closing handler repeats the name check and prompts about
''' unsaved changes, driven by mblnValueChange, which is cleared after loading, after a successful
''' save and on cancel. Callers read the edited object afterward through DetailData.
''' </summary>
Public Class frmSSDIDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, both the exit button and the closing handler refuse to accept the dialog while
    ''' the surname and given-name boxes are both blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmSSDIDetail"

    ''' <summary>
    ''' Public so code outside this class can mark edits; this class only ever sets it False, and
    ''' the Closing handler prompts to save when it is True.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Loaded in ShowModal, overwritten field by field in FormDataGet and passed to DocumentUpdate;
    ''' DetailData returns this same instance, so callers see saved edits after the dialog closes.
    ''' </summary>
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    ''' <summary>
    ''' Replaced in ShowModal by the caller's form, which must convert to frmDocument for that
    ''' assignment to succeed.
    ''' </summary>
    Private mclsForm As New frmDocument
    Private mclsDict As New CBLDictionary
    Private menmDocType = CBLDoc.DocTypeEnum.dtGenericDocument


    ''' <summary>
    ''' Dictionary lookups fetched in ControlsInit on each ShowModal call and used as the combo data
    ''' sources.
    ''' </summary>
    Public mdsState, mdsCity, mdsCountry, mdsCounty, mdsGiven, mdsSurname As DataSet

    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            'Return the data object to the caller.  This Is used to grab the
            'updated data without requiring events.
            DetailData = mudtPFLDocument
        End Get
    End Property


    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property


    ''' <summary>
    ''' iID picks the record that is loaded and later saved. With a CopyDataID, for example
    ''' ShowModal(f, 12, 30), the controls are cleared again and only record 30's surname is filled
    ''' in, while the object that gets saved is still record 12's.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = iForm
        ' Called with True here and with False in the closing handler once a close is not
        ' cancelled.
        AddHandlerToComboEditBox(Me, True)


        '---------------------------------------------
        'Init controls according to their data
        '---------------------------------------------
        Call ControlsInit()

        '---------------------------------------------
        'Set form data
        '---------------------------------------------
        Dim objDoc As New CBLDoc()
        ' Loaded as dtTaxRecord; DataFromFormSaved writes this same object back as dtSSDI.
        mudtPFLDocument = objDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)

        Call FormDataFill(mudtPFLDocument)

        If CopyDataID <> -1 Then
            'clear form
            Dim Doc As CBLDoc.PeopleFileLinkDocument
            Call FormDataClear(Me)
            Doc = objDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            Call FormDataFillCopy(Doc)
        End If


        '---------------------------------------------
        'Reset "changed" flag.  No changes has been yet done by user
        '---------------------------------------------
        mblnValueChange = False

        ' Blocks until the dialog closes; mudtPFLDocument holds the form's values only if
        ' DataFromFormSaved ran.
        Me.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs before FormDataFill so the combos are bound and the month lists filled before their
    ''' SelectedValue is set.
    ''' </summary>
    Private Sub ControlsInit()
        '---------------------------------------------
        'Reset all controls on the form
        '---------------------------------------------
        Call FormDataClear(Me)

        '---------------------------------------------
        'Purpose of this code is to set the maximum text length
        'a user can enter into the text boxes.  This has nothing
        'to do with sizing the original documents
        '---------------------------------------------
        With txtDYear
            .MaxLength = 10
        End With
        With txtYear
            .MaxLength = 10
        End With
        With txtDDay
            .MaxLength = 10
        End With
        With txtDay
            .MaxLength = 10
        End With
        With txtZip
            .MaxLength = 10
        End With
        With txtIssued
            .MaxLength = 50
        End With
        With txtBenefit
            .MaxLength = 50
        End With
        With txtRemarks
            ' Remarks are treated as free text, while the date-part and zip boxes take at most 10
            ' characters.
            .MaxLength = 65535

        End With

        With txtSSN
            .MaxLength = 50
        End With

        '---------------------------------------------
        'Set the maximum text length
        'a user can enter into combobox controls.   
        '---------------------------------------------
        cboGiven.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100


        '---------------------------------------------
        'Fill combos
        '---------------------------------------------
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)

        ' The ...ID column named first matches the ID fields that FormDataFill and FormDataGet
        ' exchange through SelectedValue.
        Call MCommon.ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        Call MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        Call MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        Call MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        Call MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        Call MCommon.MonthComboFill(cboMonth)
        Call MCommon.MonthComboFill(cboMonth_Died)
    End Sub


    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        ' Empty IDs become Nothing instead of being passed as a value to select; IIf evaluates
        ' both branches, which only costs a second property read here.
        cboMonth_Died.SelectedValue = IIf(iPFLDocument.Month_DiedID = vbNullString, Nothing, iPFLDocument.Month_DiedID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = vbNullString, Nothing, iPFLDocument.MonthID)

        cboState.SelectedValue = IIf(iPFLDocument.StateID = vbNullString, Nothing, iPFLDocument.StateID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = vbNullString, Nothing, iPFLDocument.CityID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = vbNullString, Nothing, iPFLDocument.CountryID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = vbNullString, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, Nothing, iPFLDocument.SurnameID)

        txtDYear.Text = iPFLDocument.Dyear
        txtDDay.Text = iPFLDocument.Dday
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtIssued.Text = iPFLDocument.Issued
        txtBenefit.Text = iPFLDocument.Benefit
        txtRemarks.Text = iPFLDocument.Remarks
        txtSSN.Text = iPFLDocument.SSN

        ' County is compared with Nothing rather than vbNullString, and FormDataGet writes 0, not
        ' Nothing, for a blank county.
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)

        ' The zip box is backed by the document's StreetNo field, here and in FormDataGet.
        txtZip.Text = iPFLDocument.StreetNo

    End Sub

    ''' <summary>
    ''' Only the surname is taken from the copied record; the other controls keep the state
    ''' ShowModal left after clearing them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument, Optional ByVal CopyDataID As Integer = -1)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = vbNullString, Nothing, iPFLDocument.SurnameID)
    End Sub



    Private Sub FormDataGet()

        ' A combo with empty text yields Nothing; otherwise its current SelectedValue is stored.
        mudtPFLDocument.Month_DiedID = IIf(cboMonth_Died.Text.Length = 0, Nothing, cboMonth_Died.SelectedValue)
        mudtPFLDocument.MonthID = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)
        mudtPFLDocument.StateID = IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue)
        mudtPFLDocument.CityID = IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue)
        mudtPFLDocument.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        ' The visible name text is stored as well as the selected ID.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        ' A blank county becomes 0 rather than Nothing, unlike the other combos.
        mudtPFLDocument.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)

        mudtPFLDocument.StreetNo = txtZip.Text
        mudtPFLDocument.Dyear = txtDYear.Text
        mudtPFLDocument.Dday = txtDDay.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Issued = txtIssued.Text
        mudtPFLDocument.Benefit = txtBenefit.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        mudtPFLDocument.SSN = txtSSN.Text

        ' A form holding data is stamped with today's date (no time part) and the global user
        ' name; otherwise the stamp is reset to GetDefDate and an empty user.
        If IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date()
            mudtPFLDocument.UpdatedBy = gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If

    End Sub

    ''' <summary>
    ''' The name rule is checked before saving; setting DialogResult to None and leaving keeps the
    ''' modal dialog open for correction.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        Try

            ' DataFromFormSaved reports its own errors and signals failure by setting DialogResult
            ' to Cancel, which the next line checks so a failed save is not returned as OK.
            DataFromFormSaved()
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf + "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name & vbCrLf + "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Every path past the name check closes the dialog here, which runs the Closing
            ' handler.
            Me.Close()

        End Try
    End Sub


    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


        Try
            ' Answering Yes cancels the close so the user stays on the form to save; answering No
            ' lets the close go ahead without writing the edits.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you " & _
                    "like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True

                End If
            End If

            ' This runs at close time. The plain And evaluates all four operands.
            If (Me.DialogResult = Windows.Forms.DialogResult.OK) _
             And mbRequireName _
             And (cboSurname.Text.Trim = String.Empty) _
             And (cboGiven.Text.Trim = String.Empty) Then

                ' Repeats btnExit_Click's name rule for closes that arrive here with DialogResult
                ' OK.
                Dim msg As String
                msg = "A surname or given name must be entered to identify this person."
                MessageBox.Show(msg, "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers are removed only when the form really closes, so a cancelled close leaves
            ' them active for further editing.
            If e.Cancel = False Then
                AddHandlerToComboEditBox(Me, False)
            End If


            Exit Sub

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf + "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name & vbCrLf + "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from asking to save changes the user chose
    ''' to discard.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub


    ''' <summary>
    ''' Saves without any name check; btnExit_Click applies that rule before calling this.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Try
            'save
            Dim objDoc As New CBLDoc
            Dim lngIdentity As Integer
            'get from form
            Call FormDataGet()

            'save
            lngIdentity = objDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtSSDI, mudtPFLDocument)

            ' Cleared only after DocumentUpdate returns, so a failed update leaves the flag
            ' unchanged and the Closing handler can still prompt.
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf + "Source: " + ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name & vbCrLf + "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Tells btnExit_Click that the save failed.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub
End Class
