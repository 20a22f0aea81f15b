''' <summary>
''' Shows one 1906 Canada census detail record in a modal dialog, lets the user edit it, and saves
''' it back through CBLCensus. ShowModal sets up the controls and dictionary combos, loads the
''' record by ID into mudtCANCensusDetail and the controls, and can then replace the household-level
''' fields with those of a second record. Saving happens from btnExit_Click or from the unsaved-data
''' prompt in the Closing handler. Both paths read the controls back through FormDataGet into the
''' same mudtCANCensusDetail, so any field without a control keeps its loaded value. When
''' RequireName is set, each save path and an OK close demand a surname or given name.
''' </summary>
Public Class frm1906CanadaDetail
    Private dsCensus As New DataSet
    Private daCensus1 As OleDb.OleDbDataAdapter
    Private mbRequireName As Boolean = False     ' if we are doing a quick entry then a name is required

    ''' <summary>
    ''' Read only in the Closing handler to decide whether to offer a save; this class itself only
    ''' ever sets it to False.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Holds the record loaded in ShowModal; FormDataGet writes control values into it, and
    ''' DetailData exposes it after the dialog closes.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmCanadaCensus
    Private strPerson As Object

    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsRelation As New DataSet

    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            DetailData = mudtCANCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            ' return if a name is required for this screen.  Used when doing a quick entry
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim CensusDetail As CBLCensus.CANCensusDetails

        mclsForm = Form
        ' Handlers attached here are detached in the Closing handler only when the close goes
        ' ahead, so a cancelled close leaves them in place for the still-open dialog.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim objCensus As New CBLCensus
        ' ID is narrowed with CInt, so a value outside the Integer range throws OverflowException
        ' before any data is read. ControlsInit must run first so the combos are bound before
        ' FormDataFill sets their SelectedValue.
        mudtCANCensusDetail = CType(objCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1906Census, CInt(ID)), CBLCensus.CANCensusDetails)
        FormDataFill(mudtCANCensusDetail)

        'Make check to see if duplicate data is being programmed
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            CensusDetail = CType(objCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1906Census, CopyDataID), CBLCensus.CANCensusDetails)
            FormDataFillCopy(CensusDetail)
        End If

        ' Cleared after filling so the freshly loaded values are not treated as unsaved edits by
        ' the Closing prompt.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        'max data that can be passed for any field
        txtPostOffice.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtYear.MaxLength = 10
        cboMonth.TextBox.MaxLength = 100
        txtDay.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtHogs.MaxLength = 10
        txtSheep.MaxLength = 10
        txtCattle.MaxLength = 10
        txtCows.MaxLength = 10
        txtHorses.MaxLength = 10
        txtMeridian.MaxLength = 10
        txtRange.MaxLength = 10
        txtTownShip.MaxLength = 10
        txtSection.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtAge.MaxLength = 10
        txtMS.MaxLength = 10
        txtSex.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        txtFam.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        cboRelation.TextBox.MaxLength = 100

        ' The given-name combo displays the AlternateGiven column while its SelectedValue stays
        ' GivenID, so IDs round-trip through FormDataFill and FormDataGet.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.MonthComboFill(cboMonth)
    End Sub

    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CANCensusDetail.Page.Trim
        txtDay.Text = CANCensusDetail.Day
        txtYear.Text = CANCensusDetail.Year
        txtFam.Text = CANCensusDetail.Families
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtRemarks.Text = CANCensusDetail.Remarks
        txtPostOffice.Text = CANCensusDetail.PostAddress
        txtHorses.Text = CANCensusDetail.Horses
        txtCows.Text = CANCensusDetail.Cows
        txtCattle.Text = CANCensusDetail.Cattle
        txtSection.Text = CANCensusDetail.Section
        txtTownShip.Text = CANCensusDetail.Township
        txtSheep.Text = CANCensusDetail.Sheep
        txtRange.Text = CANCensusDetail.Range
        txtMeridian.Text = CANCensusDetail.Meridian
        txtHogs.Text = CANCensusDetail.Hogs
        ' A stored ID of 0 means no entry, so the combo is given Nothing instead of trying to
        ' select key 0.
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
    End Sub

    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        txtPage.Text = CANCensusDetail.Page.Trim
        txtDay.Text = CANCensusDetail.Day
        txtYear.Text = CANCensusDetail.Year
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtFam.Text = CANCensusDetail.Families
        txtMS.Text = CANCensusDetail.M_S
        txtAge.Text = CANCensusDetail.Age
        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtRemarks.Text = CANCensusDetail.Remarks
        txtSex.Text = CANCensusDetail.Sex
        txtPostOffice.Text = CANCensusDetail.PostAddress
        txtHorses.Text = CANCensusDetail.Horses
        txtCows.Text = CANCensusDetail.Cows
        txtCattle.Text = CANCensusDetail.Cattle
        txtSection.Text = CANCensusDetail.Section
        txtTownShip.Text = CANCensusDetail.Township
        txtSheep.Text = CANCensusDetail.Sheep
        txtRange.Text = CANCensusDetail.Range
        txtMeridian.Text = CANCensusDetail.Meridian
        txtHogs.Text = CANCensusDetail.Hogs
        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim objCensus As CBLCensus
        Dim lngDocID As Integer

        ' Either name is enough; the save is refused only when both trimmed texts are empty.
        ' Setting DialogResult to None keeps the modal dialog open for correction.
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        Try
            mudtCANCensusDetail = FormDataGet()
            objCensus = New CBLCensus()
            lngDocID = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1906Census, mudtCANCensusDetail)
            ' Clearing the flag stops the Closing handler from offering a second save. Setting
            ' DialogResult to OK then closes the modal dialog.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' On failure the error is shown and the form closes. mblnValueChange is left as it
            ' was, so the Closing handler may still offer to save.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        ' Page and LineNo pass through MCommon.PaddedStr with length 5 before storing.
        ' FormDataFill trims both on load, so any spacing in the stored values does not show in
        ' the text boxes.
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.Day = txtDay.Text
        mudtCANCensusDetail.Year = txtYear.Text
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.Families = txtFam.Text
        mudtCANCensusDetail.M_S = txtMS.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.YearImmi = txtYearImmigrated.Text
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.PostAddress = txtPostOffice.Text
        mudtCANCensusDetail.Horses = txtHorses.Text
        mudtCANCensusDetail.Cows = txtCows.Text
        mudtCANCensusDetail.Cattle = txtCattle.Text
        mudtCANCensusDetail.Section = txtSection.Text
        mudtCANCensusDetail.Township = txtTownShip.Text
        mudtCANCensusDetail.Sheep = txtSheep.Text
        mudtCANCensusDetail.Range = txtRange.Text
        mudtCANCensusDetail.Meridian = txtMeridian.Text
        mudtCANCensusDetail.Hogs = txtHogs.Text
        ' An empty combo text stores 0, the same no-entry value FormDataFill turns back into
        ' Nothing; otherwise the bound key comes from SelectedValue. For example, a cleared
        ' Relation box saves RelationID 0 and Relation as an empty string.
        mudtCANCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text

        ' Audit fields get today's date and the current user only when MCommon.IsFormDataFilled
        ' reports data on the form. An empty form gets MCommon.GetDefDate and a blank user.
        If MCommon.IsFormDataFilled(Me) = True Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        FormDataGet = mudtCANCensusDetail

    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag first means the Closing handler skips the save prompt, so cancelling
        ' discards edits without asking.
        mblnValueChange = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs for every close, including those started by btnExit_Click and btnCancel_Click. The
    ''' steps run in order: an optional save from the prompt, then the name check for an OK result,
    ''' then handler removal only if the close was not cancelled.
    ''' </summary>
    Private Sub frm1906CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                          "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    Dim objCensus As CBLCensus
                    Dim lngDocID As Integer

                    ' A missing name cancels the close instead of saving, so the user stays in the
                    ' dialog to add one.
                    If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                        MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        e.Cancel = True
                    Else
                        mudtCANCensusDetail = FormDataGet()
                        objCensus = New CBLCensus()
                        lngDocID = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1906Census, mudtCANCensusDetail)
                        ' Setting OK here marks a save made from this prompt.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

                End If
            End If
            ' btnExit_Click and the prompt above check the name before saving. Cancelling only
            ' keeps the dialog open.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True Then
                If cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                    MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any exception during the prompt or save keeps the dialog open after the error is
            ' shown.
            e.Cancel = True

        End Try
    End Sub

End Class
