''' <summary>
''' A modal dialog that loads one 1871 Canadian industrial census record by ID, shows it in text
''' boxes and dictionary-backed combos, and writes it back through CBLCensus.CensusUpdate. ShowModal
''' is the entry point: it wires the combo handlers, sets length limits and loads the dropdown
''' lists, fetches and fills the record, can overlay fields from a second record, and then blocks in
''' ShowDialog. Saving happens either from btnExit or from the prompt in Closing, and both paths go
''' through FormDataGet. RequireName and RequireCompanyName must be set before the dialog closes,
''' because Closing cancels the close while a required entry is empty.
''' </summary>
Public Class frm1871CanadaIndustryDetail
    Private mbRequireName As Boolean = False        'Set this from the controlling form. Can't save unless at least surname or given name is filled in.
    Private mbRequireCompanyName As Boolean = False 'Set this from the controlling form. Can't save unless companyname is filled in.
    Public mblnValueChange As Boolean               'Has something on the form changed? Used when closing to see if we should prompt to save changes.

    ''' <summary>
    ''' Record fetched in ShowModal. FormDataGet writes control values into this same variable and
    ''' returns it, so any member it does not assign keeps the value as loaded, and DetailData
    ''' reflects the last save.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails_A

    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Replaced in ShowModal by the form the caller passes in.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus


    ''' <summary>
    ''' Filled by ControlsInit from the dictionary tables. Given, surname and establishment are then
    ''' bound to their combos.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsBusiness As New DataSet
    Public mdsEstablishment As New DataSet

    ''' <summary>
    ''' After a cancel with no save in Closing, this still holds the record exactly as it was loaded
    ''' in ShowModal.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
        Get
            Return mudtCANCensusDetail
        End Get
    End Property


    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal value As Boolean)
            mbRequireCompanyName = value
        End Set
    End Property


    ''' <summary>
    ''' A CopyDataID of -1 means no copy. Any other value is loaded as a second record whose fields
    ''' replace the displayed ones, while ID stays the record that gets updated.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        ' Paired with the call that passes False in Closing, which runs only when the close is not
        ' cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim clsCensus As New CBLCensus

        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, ID)
        FormDataFill(mudtCANCensusDetail)
        ' Example: ID 40 with CopyDataID 12 shows page, capital, workers, products, surname,
        ' establishment and company from 12. Line and given name stay blank after the clear,
        ' because FormDataFillCopy does not set them. Saving then writes these values onto record
        ' 40.
        If CopyDataID <> -1 Then
            'Clear the form
            MCommon.FormDataClear(Me)

            Dim udtCANCensusCopy As CBLCensus.CANCensusDetails_A = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CopyDataID)
            FormDataFillCopy(udtCANCensusCopy)
        End If

        ' Remember that the form value hasn't changed.
        mblnValueChange = False
        ' Blocks until the form closes, so DetailData is only final after this returns.
        ShowDialog()

    End Sub


    Private Sub ControlsInit()
        'Put in maximum field lengths to restrict the size of entered data.
        MCommon.FormDataClear(Me)

        ' Kind and name fields allow 100 characters, remarks 65535, and every count, money, page
        ' and line box 10.
        txtRaw_Kind.MaxLength = 100
        txtProducts_Kind.MaxLength = 100
        txtKind.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtProducts_Value.MaxLength = 10
        txtProducts_Quantities.MaxLength = 10
        txtRaw_Value.MaxLength = 10
        txtRaw_Quantities.MaxLength = 10
        txtNominalForce.MaxLength = 10
        txtYearlyPaid.MaxLength = 10
        txtFeGirlsUnder16.MaxLength = 10
        txtFeBoysUnder16.MaxLength = 10
        txtFeMaleOver16.MaxLength = 10
        txtMaleOver16.MaxLength = 10
        txtMonthOperation.MaxLength = 10
        txtFloatingCapital.MaxLength = 10
        txtFixedCapital.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        cboEstablishment.TextBox.MaxLength = 100
        txtCompany.MaxLength = 100
        cboSurname.TextBox.MaxLength = 255
        cboGiven.TextBox.MaxLength = 100


        'Load the combo dropdown lists for dictionary or cenus details
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsEstablishment = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEstablishment)


        ' Each call passes the ID column and the display column. FormDataFill sets SelectedValue
        ' to a stored ID, and FormDataGet reads it back.
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboEstablishment, mdsEstablishment, "EstablishmentID", "Establishment")

    End Sub


    ''' <summary>
    ''' Same as FormDataFill except that LineNo and GivenID are not copied, so the target keeps a
    ''' blank line and given name.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        txtPage.Text = CANCensusDetail.Page.Trim
        txtFixedCapital.Text = CANCensusDetail.FixedCapital
        txtFloatingCapital.Text = CANCensusDetail.FloatCapital
        txtMonthOperation.Text = CANCensusDetail.MonthOperation
        txtMaleOver16.Text = CANCensusDetail.MaleOver16
        txtFeMaleOver16.Text = CANCensusDetail.FemaleOver16
        txtFeBoysUnder16.Text = CANCensusDetail.BoysUnder16
        txtFeGirlsUnder16.Text = CANCensusDetail.GirlsUnder16
        txtYearlyPaid.Text = CANCensusDetail.YearlyWages
        txtKind.Text = CANCensusDetail.MovingPowerKind
        txtNominalForce.Text = CANCensusDetail.MovingPowerForce
        txtRaw_Value.Text = CANCensusDetail.Value1
        txtRaw_Kind.Text = CANCensusDetail.RawKind
        txtRaw_Quantities.Text = CANCensusDetail.RawQty
        txtProducts_Kind.Text = CANCensusDetail.ProductsKind
        txtProducts_Quantities.Text = CANCensusDetail.ProductsQty
        txtProducts_Value.Text = CANCensusDetail.Value2
        txtRemarks.Text = CANCensusDetail.Remarks
        ' A stored ID of 0 means no entry. The combo is given Nothing rather than a search for ID
        ' 0.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboEstablishment.SelectedValue = IIf(CANCensusDetail.KindEstab = 0, Nothing, CANCensusDetail.KindEstab)
        txtCompany.Text = CANCensusDetail.Company
    End Sub

    ''' <summary>
    ''' Page and line are trimmed here, because FormDataGet pads them back to width 5 on save.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtFixedCapital.Text = CANCensusDetail.FixedCapital
        txtFloatingCapital.Text = CANCensusDetail.FloatCapital
        txtMonthOperation.Text = CANCensusDetail.MonthOperation
        txtMaleOver16.Text = CANCensusDetail.MaleOver16
        txtFeMaleOver16.Text = CANCensusDetail.FemaleOver16
        txtFeBoysUnder16.Text = CANCensusDetail.BoysUnder16
        txtFeGirlsUnder16.Text = CANCensusDetail.GirlsUnder16
        txtYearlyPaid.Text = CANCensusDetail.YearlyWages
        txtKind.Text = CANCensusDetail.MovingPowerKind
        txtNominalForce.Text = CANCensusDetail.MovingPowerForce
        txtRaw_Value.Text = CANCensusDetail.Value1
        txtRaw_Kind.Text = CANCensusDetail.RawKind
        txtRaw_Quantities.Text = CANCensusDetail.RawQty
        txtProducts_Kind.Text = CANCensusDetail.ProductsKind
        txtProducts_Quantities.Text = CANCensusDetail.ProductsQty
        txtProducts_Value.Text = CANCensusDetail.Value2
        txtRemarks.Text = CANCensusDetail.Remarks
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboEstablishment.SelectedValue = IIf(CANCensusDetail.KindEstab = 0, Nothing, CANCensusDetail.KindEstab)
        txtCompany.Text = CANCensusDetail.Company

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click


        Try
            ' A missing required entry never reaches CensusUpdate.
            If RequiredDataMissing() Then
                ' Closing shows which entry is missing and keeps the form open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If
            '20090424 First update the individual record
            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' Setting DialogResult afterwards closes the modal form. Closing then finds the flag
            ' cleared and the required entries present, so it closes without a prompt or a
            ' message.
            Dim lngResult As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, mudtCANCensusDetail)

            'Now close the data entry tool
            ' Clearing the flag stops Closing from asking to save a second time after this save.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch exp As Exception
            ' Cancel skips the required-entry checks in Closing. If mblnValueChange is still True,
            ' Closing will still offer to save.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Example: with RequireName True, a surname of "  " and a given name of "Anne", the name part
    ''' is False because only one name has to be filled. The conditions match the two checks in
    ''' Closing.
    ''' </summary>
    Private Function RequiredDataMissing() As Boolean
        Return (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Or (mbRequireCompanyName And txtCompany.Text.Trim = String.Empty)
    End Function

    Private Function FormDataGet() As CBLCensus.CANCensusDetails_A
        ' Page and line are stored through PaddedStr with width 5. FormDataFill trims them again
        ' on load.
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.FixedCapital = txtFixedCapital.Text
        mudtCANCensusDetail.FloatCapital = txtFloatingCapital.Text
        mudtCANCensusDetail.MonthOperation = txtMonthOperation.Text
        mudtCANCensusDetail.MaleOver16 = txtMaleOver16.Text
        mudtCANCensusDetail.FemaleOver16 = txtFeMaleOver16.Text
        mudtCANCensusDetail.BoysUnder16 = txtFeBoysUnder16.Text
        mudtCANCensusDetail.GirlsUnder16 = txtFeGirlsUnder16.Text
        mudtCANCensusDetail.YearlyWages = txtYearlyPaid.Text
        mudtCANCensusDetail.MovingPowerKind = txtKind.Text
        mudtCANCensusDetail.MovingPowerForce = txtNominalForce.Text
        mudtCANCensusDetail.Value1 = txtRaw_Value.Text
        mudtCANCensusDetail.RawKind = txtRaw_Kind.Text
        mudtCANCensusDetail.RawQty = txtRaw_Quantities.Text
        mudtCANCensusDetail.ProductsKind = txtProducts_Kind.Text
        mudtCANCensusDetail.ProductsQty = txtProducts_Quantities.Text
        mudtCANCensusDetail.Value2 = txtProducts_Value.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        ' An empty combo text stores ID 0, which FormDataFill turns back into no selection.
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.KindEstab = IIf(cboEstablishment.Text.Length = 0, 0, cboEstablishment.SelectedValue)
        ' Surname is stored both as an ID and as the displayed text.
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.Company = txtCompany.Text

        ' The date and user stamp only when IsFormDataFilled reports data. Otherwise the default
        ' date and an empty user are stored.
        If MCommon.IsFormDataFilled(Me) = True Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        Return mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first means Closing will not offer to save what is being discarded.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: first the optional save, then the required-entry checks, which apply only
    ''' to an OK result, and last the handler removal if the close still stands.
    ''' </summary>
    Private Sub frm1871CanadaIndustryDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange = True Then
                Select Case MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                    Case MsgBoxResult.Yes
                        ' If Yes is chosen while a required entry is empty, nothing is saved.
                        ' DialogResult still becomes OK, so a check below shows its message and
                        ' keeps the form open.
                        If Not RequiredDataMissing() Then
                            mudtCANCensusDetail = FormDataGet()
                            Dim clsCensus As New CBLCensus
                            Dim lngResult As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, mudtCANCensusDetail)
                        End If
                        'Now set the dialog results to OK
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                End Select
            End If

            ' Choosing No leaves DialogResult unchanged, so these checks stop the close only when
            ' an OK result was set.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                'We need either a first or last name, and can't save if both are empty.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName = True And txtCompany.Text.Trim = String.Empty Then
                'We need a company name, and can't save if empty.
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                txtCompany.Select()
            End If

            If e.Cancel = False Then
                'Only remove the events when the form is closing. Otherwise any dropdown combos will throw errors
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open, and the combo handlers stay attached.
            e.Cancel = True
        End Try
    End Sub



End Class
