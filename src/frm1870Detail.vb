''' <summary>
''' Detail form for one person of the 1870 US population schedule, saved through
''' USCensusDetailParametersFill_B.
''' </summary>
Public Class frm1870Detail
    Inherits System.Windows.Forms.Form

    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtCensusDetail As CBLCensus.USCensusDetails
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtUS1870Census
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet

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

    ''' <summary>
    ''' ID is the census detail row; CopyDataID (-1 for none) is an earlier row whose household
    ''' values are copied onto the form.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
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
        txtDw.MaxLength = 10
        txtFam.MaxLength = 10
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        txtAge.MaxLength = 10
        txtSex.MaxLength = 10
        txtColor.MaxLength = 50
        cboOccupation.TextBox.MaxLength = 100
        txtRealEstate.MaxLength = 10
        txtPersonalEstate.MaxLength = 10
        txtBirthPlace.MaxLength = 100
        txtDisability.MaxLength = 100
        txtRemarks.MaxLength = 65535
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        MCommon.MonthComboFill(cboMonth)
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.MonthComboFill(cboMonthBorn)
        MCommon.MonthComboFill(cboMonthMarried)
        lblDate.Text = "1870"
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        txtLine.Text = CensusDetail.Line.Trim
        txtDw.Text = CensusDetail.Dw
        txtFam.Text = CensusDetail.Fam
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        txtAge.Text = CensusDetail.Age
        txtSex.Text = CensusDetail.Sex
        txtColor.Text = CensusDetail.Color
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        txtRealEstate.Text = CensusDetail.RealEstate
        txtPersonalEstate.Text = CensusDetail.PersonalEstate
        txtBirthPlace.Text = CensusDetail.BirthPlace
        chkFatherBornB.Checked = CensusDetail.FatherBornB
        chkMotherBornB.Checked = CensusDetail.MotherBornB
        cboMonthBorn.SelectedValue = IIf(CensusDetail.MonthBornID = 0, Nothing, CensusDetail.MonthBornID)
        cboMonthMarried.SelectedValue = IIf(CensusDetail.MonthMarriedID = 0, Nothing, CensusDetail.MonthMarriedID)
        chkSchool.Checked = CensusDetail.School
        chkRead.Checked = CensusDetail.Read
        chkWrite.Checked = CensusDetail.Write
        txtDisability.Text = CensusDetail.Disability
        chkMales21.Checked = CensusDetail.Males21
        chkMalesNoVote.Checked = CensusDetail.MalesNoVote
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = CensusDetail.Page.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.Month = 0, Nothing, CensusDetail.Month)
        txtDw.Text = CensusDetail.Dw
        txtFam.Text = CensusDetail.Fam
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        txtColor.Text = CensusDetail.Color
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
        mudtCensusDetail.Dw = txtDw.Text
        mudtCensusDetail.Fam = txtFam.Text
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        mudtCensusDetail.Age = txtAge.Text
        mudtCensusDetail.Sex = txtSex.Text
        mudtCensusDetail.Color = txtColor.Text
        mudtCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCensusDetail.RealEstate = txtRealEstate.Text
        mudtCensusDetail.PersonalEstate = txtPersonalEstate.Text
        mudtCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCensusDetail.FatherBornB = chkFatherBornB.Checked
        mudtCensusDetail.MotherBornB = chkMotherBornB.Checked
        mudtCensusDetail.MonthBornID = CInt(IIf(cboMonthBorn.Text.Length = 0, 0, cboMonthBorn.SelectedValue))
        mudtCensusDetail.MonthMarriedID = CInt(IIf(cboMonthMarried.Text.Length = 0, 0, cboMonthMarried.SelectedValue))
        mudtCensusDetail.School = chkSchool.Checked
        mudtCensusDetail.Read = chkRead.Checked
        mudtCensusDetail.Write = chkWrite.Checked
        mudtCensusDetail.Disability = txtDisability.Text
        mudtCensusDetail.Males21 = chkMales21.Checked
        mudtCensusDetail.MalesNoVote = chkMalesNoVote.Checked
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
    Private Sub frm1870Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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
            ' A refused close leaves the dialog open, so its handlers stay attached.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub

End Class
