' Edits one tax record in a modal dialog. ShowModal prepares the controls and combo lists, loads
' the record by ID through CBLCensus and fills the fields, and can overlay a few fields from a
' second record. Saving runs FormDataGet, which copies every control back into the shared
' mudtSubst, and then CBLCensus.CensusUpdate. It runs either from the exit button or from the save
' prompt in the Closing handler. mbRequireName makes both save paths demand a surname or given
' name, and mblnValueChange decides whether closing asks to save. Callers read the result through
' DetailData or CensusSubstDetail after the dialog returns.
Imports Janus.Windows.GridEX
Public Class frmTaxDetail
    ''' <summary>
    ''' When True, neither the exit button nor the close prompt writes the record unless the surname
    ''' or given name combo has non-blank text.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Public so code outside this file can set it. While True, closing the form asks whether to
    ''' save.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtSubst As CBLCensus.CensusSubstDetails
    ''' <summary>
    ''' Replaced in ShowModal by TryCast, which leaves it Nothing when the opening form is not a
    ''' frmDirectory.
    ''' </summary>
    Private mclsForm As New frmDirectory
    Private mclsDict As New CBLDictionary

    Public mdsSurname As System.Data.DataSet = New System.Data.DataSet()
    Public mdsGiven As System.Data.DataSet = New System.Data.DataSet()
    Public mdsStreetName As System.Data.DataSet = New System.Data.DataSet()
    Public mdsMonth As System.Data.DataSet = New System.Data.DataSet()

    ''' <summary>
    ''' Returns the same mudtSubst as CensusSubstDetail. After a save it holds the values written by
    ''' FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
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
    ''' Loads record ID, optionally takes some fields from CopyDataID, and shows the dialog modally.
    ''' Form is the frmDirectory or frmDocument that opens the detail.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim clsCensus As CBLCensus

        mclsForm = TryCast(Form, frmDirectory)
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' ControlsInit must run before FormDataFill, because the combos need their lists bound
        ' before a SelectedValue can pick an entry.
        Me.ControlsInit()

        'Load Record Data
        clsCensus = New CBLCensus

        mudtSubst = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, ID)

        Call Me.FormDataFill(mudtSubst)

        ' For a copy, the form is cleared after filling and only Day, Page, Year, Surname and
        ' Month come from CopyDataID. mudtSubst still holds record ID, so saving writes the screen
        ' values onto that record.
        If Not CopyDataID = -1 Then
            Dim Detail As CBLCensus.CensusSubstDetails
            MCommon.FormDataClear(Me)

            Detail = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            Call Me.FormDataFillCopy(Detail)
        End If
        ' Cleared after loading so the values just put into the controls do not count as unsaved
        ' changes when the dialog closes.
        mblnValueChange = False

        Me.ShowDialog()
    End Sub

    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    ''' <summary>
    ''' Copies every field of the record into its control. LineNo and Page are trimmed here, and
    ''' FormDataGet passes them through MCommon.PaddedStr with width 5 on save.
    ''' </summary>
    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtBlockNo.Text = CensusDetail.BlockNo
        txtDay.Text = CensusDetail.Day
        txtDescription.Text = CensusDetail.Desc
        txtLine.Text = CensusDetail.LineNo.Trim
        txtLotNo.Text = CensusDetail.LotNo
        txtPage.Text = CensusDetail.Page.Trim
        txtPropPers.Text = CensusDetail.PropPers
        txtPropPersCash.Text = CensusDetail.PropPersCash
        txtPropReal.Text = CensusDetail.PropReal
        txtPropRealCash.Text = CensusDetail.PropRealCash
        txtRangeNo.Text = CensusDetail.RangeNo
        txtRemarks.Text = CensusDetail.Remarks
        txtSectionNo.Text = CensusDetail.SectionNo
        txtSize.Text = CensusDetail.LotSize
        txtTaxElec.Text = CensusDetail.TaxElec
        txtTaxGen.Text = CensusDetail.TaxGen
        txtTaxHigh.Text = CensusDetail.TaxHigh
        txtTaxOther1.Text = CensusDetail.TaxOther1
        txtTaxOther2.Text = CensusDetail.TaxOther2
        txtTaxOther3.Text = CensusDetail.TaxOther3
        txtTaxTotal.Text = CensusDetail.TaxTotal
        txtTownshipNo.Text = CensusDetail.TownshipNo
        txtYear.Text = CensusDetail.Year
        ' A stored ID of 0 equals Nothing, so it sets SelectedValue to Nothing and leaves the
        ' combo unselected. An ID of 12 selects the entry whose value is 12.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = Nothing, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = Nothing, Nothing, CensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = Nothing, Nothing, CensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(CensusDetail.Month = Nothing, Nothing, CensusDetail.Month)


    End Sub
    ''' <summary>
    ''' Fills only the date, page and surname fields, leaving the rest as MCommon.FormDataClear left
    ''' them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtDay.Text = CensusDetail.Day
        txtPage.Text = CensusDetail.Page.Trim
        txtYear.Text = CensusDetail.Year
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = Nothing, Nothing, CensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(CensusDetail.Month = Nothing, Nothing, CensusDetail.Month)

    End Sub
    ''' <summary>
    ''' Writes every control back into mudtSubst, so the shared record and the returned value are
    ''' the same data.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails

        mudtSubst.BlockNo = txtBlockNo.Text
        mudtSubst.Day = txtDay.Text
        mudtSubst.Desc = txtDescription.Text
        mudtSubst.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtSubst.LotNo = txtLotNo.Text
        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.PropPers = txtPropPers.Text
        mudtSubst.PropPersCash = txtPropPersCash.Text
        mudtSubst.PropReal = txtPropReal.Text
        mudtSubst.PropRealCash = txtPropRealCash.Text
        mudtSubst.RangeNo = txtRangeNo.Text
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.SectionNo = txtSectionNo.Text
        mudtSubst.LotSize = txtSize.Text
        mudtSubst.TaxElec = txtTaxElec.Text
        mudtSubst.TaxGen = txtTaxGen.Text
        mudtSubst.TaxHigh = txtTaxHigh.Text
        mudtSubst.TaxOther1 = txtTaxOther1.Text
        mudtSubst.TaxOther2 = txtTaxOther2.Text
        mudtSubst.TaxOther3 = txtTaxOther3.Text
        mudtSubst.TaxTotal = txtTaxTotal.Text
        mudtSubst.TownshipNo = txtTownshipNo.Text
        mudtSubst.Year = txtYear.Text
        ' The combo text decides the blank case: empty text stores 0, which FormDataFill turns
        ' back into no selection. Otherwise the bound SelectedValue is stored.
        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text
        mudtSubst.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtSubst.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        ' The displayed names are stored alongside the IDs.
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text
        mudtSubst.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)

        ' A form with data is stamped with today's date and the current user. Otherwise the stamp
        ' falls back to MCommon.GetDefDate and an empty user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = MCommon.gstrUserName
        Else
            mudtSubst.UpdateDate = MCommon.GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If

        Return mudtSubst
    End Function

    ''' <summary>
    ''' Clears the form, caps input lengths and binds the street, given name and surname combos to
    ''' dictionary data sets. The month combo is filled through MCommon.MonthComboFill.
    ''' </summary>
    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        txtBlockNo.MaxLength = 10
        txtDay.MaxLength = 2
        txtDescription.MaxLength = 255
        txtLine.MaxLength = 10
        txtLotNo.MaxLength = 10
        txtPage.MaxLength = 100
        txtPropPers.MaxLength = 10
        txtPropPersCash.MaxLength = 10
        txtPropReal.MaxLength = 10
        txtPropRealCash.MaxLength = 10
        txtRangeNo.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtSectionNo.MaxLength = 10
        txtSize.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtTaxElec.MaxLength = 10
        txtTaxGen.MaxLength = 10
        txtTaxHigh.MaxLength = 10
        txtTaxOther1.MaxLength = 10
        txtTaxOther2.MaxLength = 10
        txtTaxOther3.MaxLength = 10
        txtTaxTotal.MaxLength = 10
        txtTownshipNo.MaxLength = 10
        txtYear.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ' The two column names passed are the ID column and the text column of each dictionary
        ' data set.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.MonthComboFill(cboMonth)

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Blocks the save before anything is read from the form, so a missing name leaves the
        ' dialog open and unchanged.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Try
            mudtSubst = FormDataGet()

            Dim clsCensus As New CBLCensus
            Dim newID As Integer
            newID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)

            ' Clearing the flag stops the Closing handler from asking to save again. Setting OK
            ' marks the dialog as saved for the caller.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' Runs even after a failed save, closing without setting OK. mblnValueChange then
            ' still holds its earlier value, so the close prompt can appear.
            Me.Close()
        End Try
    End Sub

    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                Dim answer As MsgBoxResult = MsgBox("You have got unsaved data in the form." & vbNewLine & _
                                                "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                If answer = MsgBoxResult.Yes Then
                    ' Held until the write succeeds, so a failed save keeps the form open.
                    e.Cancel = True
                    mudtSubst = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    Dim newID As Integer
                    ' With a name required but missing, nothing is written here. The check below
                    ' then cancels the close because DialogResult is now OK.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then newID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
                    e.Cancel = False
                    DialogResult = DialogResult.OK
                End If
            End If

            ' Neither Ok nor the save prompt writes without a name; cancelling keeps the dialog
            ' open so a name can be entered.
            If DialogResult = DialogResult.OK And mbRequireName And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                "Data Entry Issue", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' The combo edit handlers added in ShowModal are removed only when the form really
            ' closes, so a cancelled close keeps them working.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbNewLine & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag skips the save prompt, so the close discards any edits without writing.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub
End Class
