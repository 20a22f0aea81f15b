''' <summary>
''' Detail form for one household of the 1836 (Newfoundland) census, saved through
''' CANCensusDetailParametersFill: head of household, persons by sex and age, servants, fishing
''' boats, land, produce, livestock and religion.
''' </summary>
Public Class frm1836CanadaDetail
    Inherits System.Windows.Forms.Form

    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtCensusDetail As CBLCensus.CANCensusDetails
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtCAN1836Census
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet

    ''' <summary>
    ''' The entry as loaded, or as last saved by FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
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

    ''' <summary>
    ''' ID is the census detail row; CopyDataID (-1 for none) is an earlier row whose page and
    ''' date are copied onto the form.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill selects their values.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        mudtCensusDetail = clsCensus.CANCensusGet(menmDocType, CInt(ID))
        FormDataFill(mudtCensusDetail)
        ' -1 means no entry to copy from. The copied values go onto the cleared form, but the save
        ' still writes the entry loaded for ID.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            FormDataFillCopy(clsCensus.CANCensusGet(menmDocType, CopyDataID))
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
        cboOccupation.TextBox.MaxLength = 100
        txtMalesUnder14.MaxLength = 10
        txtMales14_60.MaxLength = 10
        txtMales_Over60.MaxLength = 10
        txtFemalesUnder14.MaxLength = 10
        txtFemales14_60.MaxLength = 10
        txtFemales_Over60.MaxLength = 10
        txtServants.MaxLength = 10
        txtFishBoatsUnder15.MaxLength = 10
        txtFishBoats15_30.MaxLength = 10
        txtFishBoatsOver30.MaxLength = 10
        txtAcresUnderPoss.MaxLength = 10
        txtAcresUnderCult.MaxLength = 10
        txtPotato.MaxLength = 10
        txtHay.MaxLength = 10
        txtHorses.MaxLength = 10
        txtCattle.MaxLength = 10
        txtHogs.MaxLength = 10
        txtSheep.MaxLength = 10
        txtReligionProtestant.MaxLength = 10
        txtReligionRC.MaxLength = 10
        txtRemarks.MaxLength = 65535
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        MCommon.MonthComboFill(cboMonth)
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        lblDate.Text = "1836"
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.MonthID = 0, Nothing, CensusDetail.MonthID)
        txtLine.Text = CensusDetail.LineNo.Trim
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        txtMalesUnder14.Text = CensusDetail.MalesUnder14
        txtMales14_60.Text = CensusDetail.Males14_60
        txtMales_Over60.Text = CensusDetail.Males_Over60
        txtFemalesUnder14.Text = CensusDetail.FemalesUnder14
        txtFemales14_60.Text = CensusDetail.Females14_60
        txtFemales_Over60.Text = CensusDetail.Females_Over60
        txtServants.Text = CensusDetail.Servants
        txtFishBoatsUnder15.Text = CensusDetail.FishBoatsUnder15
        txtFishBoats15_30.Text = CensusDetail.FishBoats15_30
        txtFishBoatsOver30.Text = CensusDetail.FishBoatsOver30
        txtAcresUnderPoss.Text = CensusDetail.AcresUnderPoss
        txtAcresUnderCult.Text = CensusDetail.AcresUnderCult
        txtPotato.Text = CensusDetail.Potato
        txtHay.Text = CensusDetail.Hay
        txtHorses.Text = CensusDetail.Horses
        txtCattle.Text = CensusDetail.Cattle
        txtHogs.Text = CensusDetail.Hogs
        txtSheep.Text = CensusDetail.Sheep
        txtReligionProtestant.Text = CensusDetail.ReligionProtestant
        txtReligionRC.Text = CensusDetail.ReligionRC
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.MonthID = 0, Nothing, CensusDetail.MonthID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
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
            clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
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
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        mudtCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCensusDetail.Day = txtDay.Text
        mudtCensusDetail.MonthID = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtCensusDetail.Year = lblDate.Text
        mudtCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        mudtCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCensusDetail.MalesUnder14 = txtMalesUnder14.Text
        mudtCensusDetail.Males14_60 = txtMales14_60.Text
        mudtCensusDetail.Males_Over60 = txtMales_Over60.Text
        mudtCensusDetail.FemalesUnder14 = txtFemalesUnder14.Text
        mudtCensusDetail.Females14_60 = txtFemales14_60.Text
        mudtCensusDetail.Females_Over60 = txtFemales_Over60.Text
        mudtCensusDetail.Servants = txtServants.Text
        mudtCensusDetail.FishBoatsUnder15 = txtFishBoatsUnder15.Text
        mudtCensusDetail.FishBoats15_30 = txtFishBoats15_30.Text
        mudtCensusDetail.FishBoatsOver30 = txtFishBoatsOver30.Text
        mudtCensusDetail.AcresUnderPoss = txtAcresUnderPoss.Text
        mudtCensusDetail.AcresUnderCult = txtAcresUnderCult.Text
        mudtCensusDetail.Potato = txtPotato.Text
        mudtCensusDetail.Hay = txtHay.Text
        mudtCensusDetail.Horses = txtHorses.Text
        mudtCensusDetail.Cattle = txtCattle.Text
        mudtCensusDetail.Hogs = txtHogs.Text
        mudtCensusDetail.Sheep = txtSheep.Text
        mudtCensusDetail.ReligionProtestant = txtReligionProtestant.Text
        mudtCensusDetail.ReligionRC = txtReligionRC.Text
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
    Private Sub frm1836CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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
