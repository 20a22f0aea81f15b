''' <summary>
''' Modal editor for one person's entry in a 1911 UK census record, loaded and saved through
''' CBLCensus with the document type dtUK1911Census. ShowModal opens the form. It adds the combo
''' edit handlers, clears the controls and binds the four dictionary combos. It then loads the
''' record by ID and fills the controls, and if a copy source ID is given it replaces them with a
''' subset of that record's fields. The record is held in mudtUKCensusDetail, which FormDataGet
''' rebuilds from the controls before each save. Saving happens from the exit button or from the
''' unsaved-data prompt on closing, and both skip or block the save when RequireName is set and
''' neither surname nor given name is entered.
''' </summary>
Public Class frm1911UKDetail

#Region " Variable "

    ''' <summary>
    ''' When True, a save needs a non-blank surname or given name; the exit button and the closing
    ''' handler both check it.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Holds the record loaded in ShowModal, which FormDataGet later overwrites; both read-only
    ''' properties return it.
    ''' </summary>
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails
    Private mclsForm As New frmUKCensus
    ''' <summary>
    ''' Pending-change flag that the closing handler reads to decide whether to offer a save;
    ''' ShowModal and both buttons reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Dictionary lists filled in ControlsInit and bound to the matching combo boxes.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsRelation As New DataSet

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Returns the loaded record, or after a save the values read back from the form.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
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
    ''' Form is stored in mclsForm, and a CopyDataID of -1 means no copy. With a copy ID, the
    ''' controls show the copied values but mudtUKCensusDetail still holds the record for ID, so a
    ''' later save updates the record loaded for ID.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form
        ' The handlers added here are removed in the closing handler, and only once the close is
        ' not cancelled.
        AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill sets their SelectedValue.
        Call ControlsInit()

        Dim cls As New CBLCensus
        mudtUKCensusDetail = cls.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1911Census, ID)

        Call FormDataFill(mudtUKCensusDetail)

        If CopyDataID <> -1 Then
            ' Clearing first blanks every field of the ID record, so fields that FormDataFillCopy
            ' does not set, such as age, condition, relation and given name, stay empty.
            Call MCommon.FormDataClear(Me)
            Dim udtUKCensusDetail2 As CBLCensus.UKCensusDetails = cls.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1911Census, CopyDataID)
            Call FormDataFillCopy(udtUKCensusDetail2)

        End If
        ' Reset after filling so the loaded values do not count as unsaved changes.
        mblnValueChange = False
        Me.ShowDialog()

    End Sub

#Region " prropertis "


    ''' <summary>
    ''' Same value as DetailData.
    ''' </summary>
    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
        End Get
    End Property

#End Region

#Region " Form "

    Private Sub FormDataClear()

        Call MCommon.FormDataClear(Me)
    End Sub

    ''' <summary>
    ''' Copies every record field into its control. When the record has Age and Sex but the age
    ''' column for that sex is empty, Age is moved into that column. For example, Sex " m", Age "34"
    ''' and AgeM "" make txtAgeM show "34". An ID of 0 is passed as Nothing so the combo shows no
    ''' selection.
    ''' </summary>
    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)


        txtShedule.Text = UKCensusDetail.SheduleNo.Trim
        txtLine.Text = UKCensusDetail.Order.Trim
        If UKCensusDetail.AgeM = "" And UKCensusDetail.Sex.Trim.ToUpper.StartsWith("M") And UKCensusDetail.Age > "" Then
            UKCensusDetail.AgeM = UKCensusDetail.Age
        ElseIf UKCensusDetail.AgeF = "" And UKCensusDetail.Sex.Trim.ToUpper.StartsWith("F") And UKCensusDetail.Age > "" Then
            UKCensusDetail.AgeF = UKCensusDetail.Age
        End If
        txtAgeM.Text = UKCensusDetail.AgeM
        txtAgeF.Text = UKCensusDetail.AgeF
        txtCondition.Text = UKCensusDetail.Condition
        txtYearsMarried.Text = UKCensusDetail.YearsMarried
        txtTotChild.Text = UKCensusDetail.TotalChildBorn
        txtStillLiving.Text = UKCensusDetail.TotalStillAlive
        txtDied.Text = UKCensusDetail.TotalDied
        txtIndustry.Text = UKCensusDetail.Industry
        txtEmployer.Text = UKCensusDetail.EmployerTxt
        txtAtHome.Text = UKCensusDetail.AtHomeTxt
        txtBirth.Text = UKCensusDetail.BornPlace
        txtNationality.Text = UKCensusDetail.Nationality

        txtStatus.Text = UKCensusDetail.Status
        txtLanguage.Text = UKCensusDetail.Language
        txtMales.Text = UKCensusDetail.NumMales
        txtFemales.Text = UKCensusDetail.NumFemales
        txtPersons.Text = UKCensusDetail.TotalPersons
        txtRooms.Text = UKCensusDetail.Rooms
        txtSignature.Text = UKCensusDetail.Signature
        txtPostal.Text = UKCensusDetail.PostalAddress
        txtRemarks.Text = UKCensusDetail.Remarks

        Me.cboRelation.SelectedValue = IIf(UKCensusDetail.RelationID = 0, Nothing, UKCensusDetail.RelationID)
        Me.cboGiven.SelectedValue = IIf(UKCensusDetail.GivenID = 0, Nothing, UKCensusDetail.GivenID)
        Me.cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        Me.cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)

    End Sub

    ''' <summary>
    ''' Sets only the schedule number, industry, birthplace, nationality, language, household
    ''' counts, rooms, signature, postal address, remarks, occupation and surname; the other fields
    ''' stay as cleared.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)


        txtShedule.Text = UKCensusDetail.SheduleNo.Trim

        txtIndustry.Text = UKCensusDetail.Industry
        txtBirth.Text = UKCensusDetail.BornPlace
        txtNationality.Text = UKCensusDetail.Nationality

        txtLanguage.Text = UKCensusDetail.Language
        txtMales.Text = UKCensusDetail.NumMales
        txtFemales.Text = UKCensusDetail.NumFemales
        txtPersons.Text = UKCensusDetail.TotalPersons
        txtRooms.Text = UKCensusDetail.Rooms
        txtSignature.Text = UKCensusDetail.Signature
        txtPostal.Text = UKCensusDetail.PostalAddress
        txtRemarks.Text = UKCensusDetail.Remarks

        Me.cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        Me.cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)

    End Sub

    ''' <summary>
    ''' Writes every control back into mudtUKCensusDetail and returns it, so the field matches the
    ''' last read of the form.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails

        mudtUKCensusDetail.SheduleNo = PaddedStr(txtShedule.Text, 5)
        mudtUKCensusDetail.Order = PaddedStr(txtLine.Text, 5)
        mudtUKCensusDetail.Relation = cboRelation.Text
        mudtUKCensusDetail.AgeM = txtAgeM.Text
        mudtUKCensusDetail.AgeF = txtAgeF.Text
        ' Rebuilds Age and Sex from the two age columns, and the male column takes precedence.
        ' AgeM "" and AgeF "29" give Age "29" and Sex "F"; when both are blank, Age and Sex are
        ' empty.
        If mudtUKCensusDetail.AgeM.Trim > "" Then
            mudtUKCensusDetail.Age = mudtUKCensusDetail.AgeM
            mudtUKCensusDetail.Sex = "M"
        ElseIf mudtUKCensusDetail.AgeF.Trim > "" Then
            mudtUKCensusDetail.Age = mudtUKCensusDetail.AgeF
            mudtUKCensusDetail.Sex = "F"
        Else
            mudtUKCensusDetail.Age = ""
            mudtUKCensusDetail.Sex = ""

        End If
        mudtUKCensusDetail.Condition = txtCondition.Text
        mudtUKCensusDetail.YearsMarried = txtYearsMarried.Text
        mudtUKCensusDetail.TotalChildBorn = txtTotChild.Text
        mudtUKCensusDetail.TotalStillAlive = txtStillLiving.Text
        mudtUKCensusDetail.TotalDied = txtDied.Text
        mudtUKCensusDetail.Industry = txtIndustry.Text
        mudtUKCensusDetail.EmployerTxt = txtEmployer.Text
        mudtUKCensusDetail.AtHomeTxt = txtAtHome.Text
        mudtUKCensusDetail.BornPlace = txtBirth.Text
        mudtUKCensusDetail.Nationality = txtNationality.Text

        mudtUKCensusDetail.Status = txtStatus.Text
        mudtUKCensusDetail.Language = txtLanguage.Text
        mudtUKCensusDetail.TotalPersons = txtPersons.Text
        mudtUKCensusDetail.NumMales = txtMales.Text
        mudtUKCensusDetail.NumFemales = txtFemales.Text
        mudtUKCensusDetail.Rooms = txtRooms.Text
        mudtUKCensusDetail.Signature = txtSignature.Text
        mudtUKCensusDetail.PostalAddress = txtPostal.Text

        mudtUKCensusDetail.Remarks = txtRemarks.Text

        ' An empty combo text stores ID 0, the same value FormDataFill treats as no selection;
        ' otherwise the bound SelectedValue is stored.
        mudtUKCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtUKCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUKCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtUKCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUKCensusDetail.Surname = cboSurname.Text
        mudtUKCensusDetail.GivenName = cboGiven.Text

        ' The update stamp is set to today and the current user only when IsFormDataFilled reports
        ' data on the form; otherwise GetDefDate and a blank user are stored.
        If IsFormDataFilled(Me) Then
            mudtUKCensusDetail.UpdateDate = Now.Date
            mudtUKCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUKCensusDetail.UpdateDate = GetDefDate()
            mudtUKCensusDetail.UpdatedBy = ""
        End If

        Return mudtUKCensusDetail
    End Function

    ''' <summary>
    ''' Clears the form and sets the control length limits, then reloads the four dictionary lists
    ''' on every open and binds them to the combos.
    ''' </summary>
    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        txtAgeM.MaxLength = 10
        txtBirth.MaxLength = 100
        txtLine.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtAgeF.MaxLength = 10
        txtCondition.MaxLength = 100
        txtShedule.MaxLength = 10
        txtStatus.MaxLength = 100
        txtYearsMarried.MaxLength = 10
        txtTotChild.MaxLength = 10
        txtStillLiving.MaxLength = 10
        txtDied.MaxLength = 10
        txtIndustry.MaxLength = 100
        txtEmployer.MaxLength = 10
        txtAtHome.MaxLength = 100
        txtNationality.MaxLength = 100
        txtLanguage.MaxLength = 100
        txtMales.MaxLength = 10
        txtFemales.MaxLength = 10
        txtPersons.MaxLength = 10
        txtRooms.MaxLength = 10
        txtSignature.MaxLength = 100
        txtPostal.MaxLength = 200
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Each call passes the ID column and the text column; the given-name combo shows
        ' AlternateGiven.
        ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(Me.cboRelation, mdsRelation, "RelationID", "Relation")

    End Sub


#End Region

#Region " Evenu "

    ''' <summary>
    ''' Saves and closes without a prompt. Setting DialogResult closes the modal dialog, and
    ''' clearing mblnValueChange first stops the closing handler from asking to save again. On error
    ''' the message is shown and the form is closed.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUKCensusDetail = FormDataGet()
            Dim cls As New CBLCensus
            ' The save is skipped, not blocked, when a required name is missing; the closing
            ' handler then warns and keeps the form open.
            If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim i As Integer = cls.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1911Census, mudtUKCensusDetail)

            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message _
                   , MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the ones the exit and cancel buttons start. Any exception
    ''' shows the message and cancels the close.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange = True Then
                Dim mintRslt As Integer = MsgBox("You have got unsaved data in the form." & vbCrLf & _
                                                 "Would you like to save data?" _
                                                 , MsgBoxStyle.YesNo, "Attention!")

                ' Choosing No closes the form without saving.
                If mintRslt = MsgBoxResult.Yes Then
                    If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                        MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' Cancelling the close keeps the form open so the user can enter a name.
                        e.Cancel = True
                    Else
                        mudtUKCensusDetail = FormDataGet()
                        Dim cls As New CBLCensus
                        ' Marks the dialog as saved for the caller of ShowModal.
                        Me.DialogResult = Windows.Forms.DialogResult.OK

                        Dim i As Integer = cls.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1911Census, mudtUKCensusDetail)
                    End If

                End If
            End If

            ' The prompt path checks the name before saving. This check covers a close that follows
            ' the exit button, which saves nothing without a name. Cancel leaves DialogResult as
            ' Cancel, so the check never applies on that path.
            If e.Cancel = False And Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If e.Cancel = False Then
                ' Removes the handlers added in ShowModal only when the form really closes, so a
                ' cancelled close keeps them in place.
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message _
                  , MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag discards pending edits, so the closing handler closes without prompting or
    ''' saving.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

#End Region

End Class
