''' <summary>
''' Detail form for one entry of the 1850 or 1860 US manufacturing (products of industry)
''' schedule, saved through USCensusDetailParametersFill_B. The schedule is the one passed to
''' ShowModal; a person or a business (company name) can be required.
''' </summary>
Public Class frm1850ManDetail
    Inherits System.Windows.Forms.Form

    Private mbRequireName As Boolean = False
    Private mbRequireCompanyName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtCensusDetail As CBLCensus.USCensusDetails
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtUS1850ManCensus
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsEstablishment As New DataSet

    ''' <summary>
    ''' The entry as loaded, or as last saved by FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtCensusDetail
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

    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireCompanyName = Value
        End Set
    End Property

    ''' <summary>
    ''' DocType is dtUS1850ManCensus or dtUS1860ManCensus; it picks the census year and the
    ''' detail table.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, ByVal DocType As CBLDoc.DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
        menmDocType = DocType
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill selects their values.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        mudtCensusDetail = clsCensus.USCensusGet(menmDocType, CInt(ID), 15)
        FormDataFill(mudtCensusDetail)
        ' -1 means no entry to copy from. The copied values go onto the cleared form, but the save
        ' still writes the entry loaded for ID.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            FormDataFillCopy(clsCensus.USCensusGet(menmDocType, CopyDataID, 15))
        End If
        ' Filling the controls does not count as an edit.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtLine.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        txtCompany.MaxLength = 255
        cboEstablishment.TextBox.MaxLength = 100
        txtCapital.MaxLength = 10
        txtRaw_Materials.MaxLength = 100
        txtRaw_Kinds.MaxLength = 100
        txtRaw_Values.MaxLength = 100
        txtRaw_Power.MaxLength = 100
        txtAvg_Male.MaxLength = 10
        txtAvg_Female.MaxLength = 10
        txtWages_Male.MaxLength = 10
        txtWages_Female.MaxLength = 10
        txtAnnual_Quantities.MaxLength = 100
        txtAnnual_Kinds.MaxLength = 100
        txtAnnual_Values.MaxLength = 100
        txtRemarks.MaxLength = 65535
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsEstablishment = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEstablishment)
        MCommon.MonthComboFill(cboMonth)
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboEstablishment, mdsEstablishment, "EstablishmentID", "Establishment")
        lblDate.Text = IIf(menmDocType = CBLDoc.DocTypeEnum.dtUS1860ManCensus, "1860", "1850")
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        txtLine.Text = CensusDetail.Line.Trim
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        txtCompany.Text = CensusDetail.Company
        cboEstablishment.SelectedValue = IIf(CensusDetail.EstablishmentID = 0, Nothing, CensusDetail.EstablishmentID)
        txtCapital.Text = CensusDetail.Capital
        txtRaw_Materials.Text = CensusDetail.Raw_Materials
        txtRaw_Kinds.Text = CensusDetail.Raw_Kinds
        txtRaw_Values.Text = CensusDetail.Raw_Values
        txtRaw_Power.Text = CensusDetail.Raw_Power
        txtAvg_Male.Text = CensusDetail.Avg_Male
        txtAvg_Female.Text = CensusDetail.Avg_Female
        txtWages_Male.Text = CensusDetail.Wages_Male
        txtWages_Female.Text = CensusDetail.Wages_Female
        txtAnnual_Quantities.Text = CensusDetail.Annual_Quantities
        txtAnnual_Kinds.Text = CensusDetail.Annual_Kinds
        txtAnnual_Values.Text = CensusDetail.Annual_Values
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        txtCompany.Text = CensusDetail.Company
        cboEstablishment.SelectedValue = IIf(CensusDetail.EstablishmentID = 0, Nothing, CensusDetail.EstablishmentID)
        txtCapital.Text = CensusDetail.Capital
        txtRaw_Materials.Text = CensusDetail.Raw_Materials
        txtRaw_Kinds.Text = CensusDetail.Raw_Kinds
        txtRaw_Values.Text = CensusDetail.Raw_Values
        txtRaw_Power.Text = CensusDetail.Raw_Power
        txtAvg_Male.Text = CensusDetail.Avg_Male
        txtAvg_Female.Text = CensusDetail.Avg_Female
        txtWages_Male.Text = CensusDetail.Wages_Male
        txtWages_Female.Text = CensusDetail.Wages_Female
        txtAnnual_Quantities.Text = CensusDetail.Annual_Quantities
        txtAnnual_Kinds.Text = CensusDetail.Annual_Kinds
        txtAnnual_Values.Text = CensusDetail.Annual_Values
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Saves, then always closes, so the Closing handler (and its name check) runs even after a
    ''' failed save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
            ' Cleared so the Closing handler does not offer to save a second time.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form into the entry loaded in ShowModal; fields the form does not show keep their
    ''' loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        mudtCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCensusDetail.Day = txtDay.Text
        mudtCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtCensusDetail.Year = lblDate.Text
        mudtCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        mudtCensusDetail.Company = txtCompany.Text
        mudtCensusDetail.EstablishmentID = CInt(IIf(cboEstablishment.Text.Length = 0, 0, cboEstablishment.SelectedValue))
        mudtCensusDetail.Capital = txtCapital.Text
        mudtCensusDetail.Raw_Materials = txtRaw_Materials.Text
        mudtCensusDetail.Raw_Kinds = txtRaw_Kinds.Text
        mudtCensusDetail.Raw_Values = txtRaw_Values.Text
        mudtCensusDetail.Raw_Power = txtRaw_Power.Text
        mudtCensusDetail.Avg_Male = txtAvg_Male.Text
        mudtCensusDetail.Avg_Female = txtAvg_Female.Text
        mudtCensusDetail.Wages_Male = txtWages_Male.Text
        mudtCensusDetail.Wages_Female = txtWages_Female.Text
        mudtCensusDetail.Annual_Quantities = txtAnnual_Quantities.Text
        mudtCensusDetail.Annual_Kinds = txtAnnual_Kinds.Text
        mudtCensusDetail.Annual_Values = txtAnnual_Values.Text
        mudtCensusDetail.Remarks = txtRemarks.Text
        ' An entry with nothing filled in gets the default date and no user instead of an update stamp.
        If MCommon.IsFormDataFilled(Me) Then
            mudtCensusDetail.UpdateDate = Now.Date
            mudtCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCensusDetail.UpdatedBy = ""
        End If
        Return mudtCensusDetail
    End Function

    ''' <summary>
    ''' The button's Cancel result skips the name check in Closing; clearing the flag skips the save
    ''' prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every close: Ok, Cancel or the window's close box. Unsaved edits are offered for
    ''' saving, then an OK close is refused while a required name is missing.
    ''' </summary>
    Private Sub frm1850ManDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName And txtCompany.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A refused close leaves the dialog open, so its handlers stay attached.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub

End Class
