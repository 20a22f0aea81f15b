' Shows one burial document in a modal dialog and saves the user's edits back to it. ShowModal
' loads the document by ID, binds each lookup combo to its dictionary dataset and fills the
' controls. When a copy ID is given, the form is cleared again and only the place, region, month,
' surname, plot and date fields come from a second record. On Ok, FormDataGet writes the controls
' back into the shared mudtPFLDocument, DataFromFormSaved sends it to CBLDoc, and the form closes.
' The Closing handler prompts about unsaved changes, repeats the name check and detaches the combo
' handlers that ShowModal attached.
Option Explicit On 

Imports System.ComponentModel
Imports System.Windows.Forms

Public Class frmBurialDetail

#Region "Variables"
    ''' <summary>
    ''' When True, both Ok and the Closing handler refuse to finish while surname and given name are
    ''' both blank.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmBirthDetail"
    ''' <summary>
    ''' Dirty flag read by the Closing handler to decide whether to ask about unsaved data.
    ''' ShowModal, a successful save and Cancel all reset it to False, and it is public so other
    ''' code can set it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited: loaded in ShowModal, overwritten field by field in FormDataGet,
    ''' passed to DocumentUpdate, and exposed through DetailData after the dialog closes.
    ''' </summary>
    Dim mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    ''' <summary>
    ''' ShowModal replaces this with the caller's form, so the instance created here lasts only
    ''' until then.
    ''' </summary>
    Dim mclsForm As frmDocument = New frmDocument
    Dim mclsDict As CBLDictionary = New CBLDictionary
    Dim menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

    ''' <summary>
    ''' Dictionary datasets that ControlsInit loads and binds as combo sources; mdsName backs all
    ''' four person-name combos.
    ''' </summary>
    Public mdsPlace As DataSet
    Public mdsRole As DataSet
    Public mdsState As DataSet
    Public mdsParish As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCounty As DataSet
    Public mdsCountry As DataSet
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet
    Public mdsName As DataSet
#End Region

    ''' <summary>
    ''' After Ok this holds the values read from the controls, even if the update then failed. After
    ''' Cancel it still holds the record exactly as ShowModal loaded it.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLDoc.PeopleFileLinkDocument
        Get
            Return mudtPFLDocument
        End Get
    End Property

    ''' <summary>
    ''' Must be set before ShowModal, because ShowDialog blocks until the form closes.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property


#Region "ControlsInit"
    ''' <summary>
    ''' The order matters: ControlsInit binds the combos before FormDataFill assigns SelectedValue,
    ''' so the IDs have lists to match against. iForm is stored in a frmDocument field, so at run
    ''' time it must be that form type.
    ''' </summary>
    Public Sub ShowModal(ByRef iForm As Form, _
                         ByVal iID As Long, _
                         Optional ByVal CopyDataID As Integer = -1)
        Dim nclsCBLDoc As CBLDoc
        Dim CopyudtPFLDocument As CBLDoc.PeopleFileLinkDocument

        mclsForm = iForm
        ' Attaches handlers to the combos' edit boxes; the Closing handler removes them with False
        ' once a close actually goes ahead.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)
        Call ControlsInit()
        nclsCBLDoc = New CBLDoc
        mudtPFLDocument = nclsCBLDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, iID)
        Call FormDataFill(mudtPFLDocument)

        ' Copy mode, for example ShowModal(f, 12, 7). Record 12 is loaded and kept as the save
        ' target. The controls are cleared, and only record 7's place, region, month, surname,
        ' grave, section, lot, year, day and page are shown. On Ok those values, with every other
        ' field now blank, are written into record 12.
        If CopyDataID <> -1 Then
            Call MCommon.FormDataClear(Me)

            CopyudtPFLDocument = nclsCBLDoc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            Call FormDataFillCopy(CopyudtPFLDocument)
        End If
        ' Reset after all filling so that values loaded into the controls are not treated as
        ' unsaved edits.
        mblnValueChange = False

        ' Blocks until the form closes; the caller then reads DialogResult and DetailData.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the controls, caps the input lengths, loads each dictionary once and binds it to its
    ''' combo. This must run before any SelectedValue is assigned.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me)

        txtAge.MaxLength = 20
        txtYear.MaxLength = 10
        txtDay.MaxLength = 10
        txtResidence.MaxLength = 100
        txtGrave.MaxLength = 10
        txtSection.MaxLength = 10
        txtLotNo.MaxLength = 10
        txtFuneral.MaxLength = 100
        txtUaddress.MaxLength = 100
        txtPhysadd.MaxLength = 100
        txtCause.MaxLength = 100
        txtBilladd.MaxLength = 100
        txtDeathPlace.MaxLength = 100
        txtDeathdate.MaxLength = 100
        txtSex.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtPage.MaxLength = 100

        cboName6.TextBox.MaxLength = 100
        cboName4.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboName5.TextBox.MaxLength = 100
        cboName3.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRole.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCounty.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100

        'setup the combo boxes
        ' Get the data for the combo
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsRole = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRole)
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmName)


        ' Place dataset in combo
        With Me.cboName6
            ' ComboInit takes the dataset, the ID column as the value and the text column as the
            ' display; the four name combos share one dataset.
            ComboInit(cboName6, mdsName, "NameID", "Name")
        End With

        With Me.cboName4
            ComboInit(cboName4, mdsName, "NameID", "Name")
        End With

        With Me.cboPlace
            ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        End With

        With Me.cboName5
            ComboInit(cboName5, mdsName, "NameID", "Name")
        End With

        With Me.cboName3
            ComboInit(cboName3, mdsName, "NameID", "Name")
        End With

        With Me.cboRole
            ComboInit(cboRole, mdsRole, "RoleID", "Role")
        End With

        With Me.cboState
            ComboInit(cboState, mdsState, "StateID", "State")
        End With

        With Me.cboParish
            ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        End With

        With Me.cboCity
            ComboInit(cboCity, mdsCity, "CityID", "City")
        End With

        With Me.cboTownship
            ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        End With

        With Me.cboCounty
            ComboInit(cboCounty, mdsCounty, "CountyID", "County")
        End With

        With Me.cboCountry
            ComboInit(cboCountry, mdsCountry, "CountryID", "Country")
        End With

        With Me.cboGiven
            ' The given-name combo displays the AlternateGiven column while its value is GivenID.
            ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        End With

        With Me.cboSurname
            ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        End With

        With Me.cboMonth
            ' The month combo is filled by MonthComboFill instead of from a dictionary dataset.
            MonthComboFill(cboMonth)
        End With
        txtRemarks.MaxLength = 65535
    End Sub
#End Region


#Region "FormDataFill, Get"
    ''' <summary>
    ''' Each IIf turns an ID equal to Nothing (zero for a numeric field) into Nothing, so the combo
    ''' shows no selection instead of looking for an item with ID 0. Text fields and check boxes are
    ''' copied as stored.
    ''' </summary>
    Private Sub FormDataFill(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        cboName6.SelectedValue = IIf(iPFLDocument.KinID = Nothing, Nothing, iPFLDocument.KinID)
        cboName4.SelectedValue = IIf(iPFLDocument.UndertakerID = Nothing, Nothing, iPFLDocument.UndertakerID)
        cboPlace.SelectedValue = IIf(iPFLDocument.BurialID = Nothing, Nothing, iPFLDocument.BurialID)
        cboName5.SelectedValue = IIf(iPFLDocument.PhysicianID = Nothing, Nothing, iPFLDocument.PhysicianID)
        cboName3.SelectedValue = IIf(iPFLDocument.BillPayerID = Nothing, Nothing, iPFLDocument.BillPayerID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)

        txtResidence.Text = iPFLDocument.Residence
        txtGrave.Text = iPFLDocument.Grave
        txtSection.Text = iPFLDocument.Section
        txtLotNo.Text = iPFLDocument.LotNo
        txtFuneral.Text = iPFLDocument.Funeral
        txtUaddress.Text = iPFLDocument.Uaddress
        txtPhysadd.Text = iPFLDocument.Physadd
        txtCause.Text = iPFLDocument.Cause
        txtBilladd.Text = iPFLDocument.Billadd
        txtDeathPlace.Text = iPFLDocument.DeathPlace
        txtDeathdate.Text = iPFLDocument.Deathdate
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        ' Page is trimmed here because FormDataGet stores it through MCommon.PaddedStr with width
        ' 5.
        txtPage.Text = iPFLDocument.Page.Trim

        chkShipment.Checked = iPFLDocument.Shipment
        chkCremated.Checked = iPFLDocument.Cremated
        chkPrimary.Checked = iPFLDocument.Primary
    End Sub

    ''' <summary>
    ''' Runs only in copy mode, after the form was cleared, so every control not set here stays
    ''' blank. Kin, undertaker, physician, bill payer, role, given name, residence, funeral,
    ''' addresses, cause, death place and date, age, sex, remarks and the check boxes are not
    ''' carried over.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)

        cboPlace.SelectedValue = IIf(iPFLDocument.BurialID = Nothing, Nothing, iPFLDocument.BurialID)

        cboState.SelectedValue = IIf(iPFLDocument.StateID = Nothing, Nothing, iPFLDocument.StateID)
        cboParish.SelectedValue = IIf(iPFLDocument.ParishID = Nothing, Nothing, iPFLDocument.ParishID)
        cboCity.SelectedValue = IIf(iPFLDocument.CityID = Nothing, Nothing, iPFLDocument.CityID)
        cboTownship.SelectedValue = IIf(iPFLDocument.TownShipID = Nothing, Nothing, iPFLDocument.TownShipID)
        cboCounty.SelectedValue = IIf(iPFLDocument.CountyID = Nothing, Nothing, iPFLDocument.CountyID)
        cboCountry.SelectedValue = IIf(iPFLDocument.CountryID = Nothing, Nothing, iPFLDocument.CountryID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)

        txtGrave.Text = iPFLDocument.Grave
        txtSection.Text = iPFLDocument.Section
        txtLotNo.Text = iPFLDocument.LotNo
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtPage.Text = iPFLDocument.Page.Trim

    End Sub

    ''' <summary>
    ''' Reads every control back into mudtPFLDocument and replaces all of its values. In copy mode
    ''' this includes the blanks left by FormDataFillCopy.
    ''' </summary>
    Private Sub FormDataGet()
        ' A blank combo gives CInt(Nothing), which is 0, the same value FormDataFill treats as no
        ' selection. Typed text that matches no list item leaves SelectedValue as Nothing, so it
        ' also stores 0.
        mudtPFLDocument.KinID = CInt(IIf(cboName6.Text.Length = 0, Nothing, cboName6.SelectedValue))
        mudtPFLDocument.UndertakerID = CInt(IIf(cboName4.Text.Length = 0, Nothing, cboName4.SelectedValue))
        mudtPFLDocument.BurialID = CInt(IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue))
        mudtPFLDocument.PhysicianID = CInt(IIf(cboName5.Text.Length = 0, Nothing, cboName5.SelectedValue))
        mudtPFLDocument.BillPayerID = CInt(IIf(cboName3.Text.Length = 0, Nothing, cboName3.SelectedValue))
        mudtPFLDocument.RoleID = CInt(IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue))
        mudtPFLDocument.StateID = CInt(IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue))
        mudtPFLDocument.ParishID = CInt(IIf(cboParish.Text.Length = 0, Nothing, cboParish.SelectedValue))
        mudtPFLDocument.CityID = CInt(IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue))
        mudtPFLDocument.TownShipID = CInt(IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue))
        mudtPFLDocument.CountyID = CInt(IIf(cboCounty.Text.Length = 0, Nothing, cboCounty.SelectedValue))
        mudtPFLDocument.CountryID = CInt(IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue))
        mudtPFLDocument.MonthID = CInt(IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue))
        mudtPFLDocument.GivenID = CInt(IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue))
        mudtPFLDocument.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue))
        ' Surname and GivenName also keep the typed text, so a name missing from the dictionary is
        ' still saved even though its ID is 0.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text

        mudtPFLDocument.Residence = txtResidence.Text
        mudtPFLDocument.Grave = txtGrave.Text
        mudtPFLDocument.Section = txtSection.Text
        mudtPFLDocument.LotNo = txtLotNo.Text
        mudtPFLDocument.Funeral = txtFuneral.Text
        mudtPFLDocument.Uaddress = txtUaddress.Text
        mudtPFLDocument.Physadd = txtPhysadd.Text
        mudtPFLDocument.Cause = txtCause.Text
        mudtPFLDocument.Billadd = txtBilladd.Text
        mudtPFLDocument.DeathPlace = txtDeathPlace.Text
        mudtPFLDocument.Deathdate = txtDeathdate.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' Padding to width 5 is undone by the Trim in FormDataFill when the record is loaded
        ' again.
        mudtPFLDocument.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Shipment = chkShipment.Checked
        mudtPFLDocument.Cremated = chkCremated.Checked
        mudtPFLDocument.Primary = chkPrimary.Checked

        ' Stamps the record with today's date (time dropped) and the current user only when
        ' MCommon.IsFormDataFilled reports data on the form. Otherwise it writes the default date
        ' and an empty user.
        Dim lmodUpdate As Boolean = MCommon.IsFormDataFilled(Me)
        If lmodUpdate Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = MCommon.gstrUserName
        Else
            mudtPFLDocument.UpdateDate = CType(MCommon.GetDefDate(), Date)
            mudtPFLDocument.UpdatedBy = ""
        End If
    End Sub


#End Region

#Region " Form Events "
    ''' <summary>
    ''' Ok path: the name check, then the save, then Close.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'add error handling

        If mbRequireName = True And _
            cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Setting DialogResult to None keeps the modal form open so the user can enter a name,
            ' and Exit Sub skips both the save and Close.
            DialogResult = DialogResult.None
            Exit Sub
        End If

        Try
            'for "OK" method of exit during Add mode
            Call DataFromFormSaved()
            ' A Cancel set by a failed save is left in place, so the caller can tell a failed save
            ' from a good one.
            If DialogResult <> DialogResult.Cancel Then DialogResult = DialogResult.OK

        Catch ex As Exception
            ' Only exceptions that escape DataFromFormSaved land here; TargetSite names the type
            ' and method that threw.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." _
                   & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Close runs whether or not the save succeeded. DataFromFormSaved catches and reports
            ' its own errors and leaves DialogResult as Cancel when the save fails.
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the Close calls made by Ok and Cancel and by the window's own
    ''' close button.
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try

            If mblnValueChange Then   'Exit if modal form due to parent form unloading
                ' Answering Yes cancels the close so the user stays on the form and can save.
                ' Answering No lets the form close without saving.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    e.Cancel = True

                End If
            End If
            ' Ok checks the name before it saves. Cancel closes with DialogResult.Cancel, so it
            ' skips this check.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' Handlers are removed only when the form really closes, which matches the attach in
            ' ShowModal. A cancelled close keeps them for the still-open form.
            If e.Cancel = False Then
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." _
                   & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the dirty flag first, so the Closing handler closes without asking about unsaved
    ''' data.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Close()
    End Sub


    ''' <summary>
    ''' FormDataGet must run first, because DocumentUpdate sends whatever mudtPFLDocument holds at
    ''' that moment.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Try

            Dim lclsCBLDoc As CBLDoc = New CBLDoc
            Dim lintReturn As Integer

            ' Data from form
            Call FormDataGet()

            ' Update data
            lintReturn = lclsCBLDoc.DocumentUpdate(CBLDoc.DocTypeEnum.dtFuneralRecord, mudtPFLDocument)

            ' Cleared only after DocumentUpdate returns without throwing, so a failed save still
            ' triggers the unsaved-data prompt on close.
            mblnValueChange = False

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." _
                   & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

#End Region


End Class
