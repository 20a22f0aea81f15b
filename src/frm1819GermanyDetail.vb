' Edits one 1819 German census detail record in a modal dialog. ShowModal loads the record through
' CBLCensus, binds dictionary data to the combo boxes and fills the controls, and can overlay a
' second record's values for copying. On Exit, FormDataGet writes the control values back into the
' shared mudtFORCensusDetail and CensusUpdate saves it, unless a name is required and both name
' boxes are blank. The Closing handler offers to save pending changes, refuses to close an OK
' result that lacks a required name, and removes the edit-box handlers only when the close goes
' ahead.
Imports Clooz.CBLCensus

Public Class frm1819GermanyDetail
    Inherits System.Windows.Forms.Form
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object

    ''' <summary>
    ''' When True, saving is skipped if both surname and given name are blank, and Closing then
    ''' blocks the close with a warning.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Reset to False after loading, saving and cancelling; if it is True at closing, the user is
    ''' asked whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Record loaded in ShowModal and then updated in place by FormDataGet, so fields the form
    ''' never sets keep their loaded values when CensusUpdate runs.
    ''' </summary>
    Private mudtFORCensusDetail As FORCensusDetails
    Private mclsForm As New frmGermanyCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Loaded in ControlsInit; cboGiven and cboGiven1 are both bound to mdsGiven.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsReligion As New DataSet
    Public mdsParish As New DataSet
    Public mdsOccupation As New DataSet

    ''' <summary>
    ''' Lets the caller read the record as loaded or last saved after the dialog closes.
    ''' </summary>
    Public ReadOnly Property DetailData() As FORCensusDetails
        Get
            Return mudtFORCensusDetail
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
    ''' ControlsInit must run before FormDataFill because it clears the form and binds the combos
    ''' that SelectedValue is then set on. CInt throws on an ID beyond the Integer range. A
    ''' CopyDataID of -1 means nothing is copied.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtFORCensus As FORCensusDetails

        mclsForm = Form

        'add handler for EditBoxes copy cut events
        AddHandlerToComboEditBox(Me, True)

        'Init form controls
        ControlsInit()
        Dim mclsCensus As New CBLCensus
        'load the data
        udtFORCensus = mclsCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtGR1819Census, CInt(ID), 11)

        ' Kept as the record to save even when copy data refills the controls, so copied values
        ' are written under this ID.
        mudtFORCensusDetail = udtFORCensus

        'Fill form controls
        FormDataFill(udtFORCensus)
        ' The controls are cleared first, so Line, Sex and the given name, which FormDataFillCopy
        ' leaves out, stay blank instead of keeping this record's values.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            udtFORCensus = mclsCensus.FORCensusGet(CBLDoc.DocTypeEnum.dtGR1819Census, CopyDataID, 11)
            FormDataFillCopy(udtFORCensus)
        End If
        ' Cleared so the dialog opens with no pending changes, whatever filling the controls did.
        mblnValueChange = False

        Me.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        FormDataClear(Me)

        ' Caps typed length per field; the name and dictionary combos allow 100 characters.
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtLine.MaxLength = 10
        txtSex.MaxLength = 10
        txtRealEstate.MaxLength = 100
        txtMarailStatus.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtBirthDate.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtResidence.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboGiven1.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        cboParish.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100

        'Fill comboboxes
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsParish = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmParish)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboGiven1, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        ComboInit(cboParish, mdsParish, "ParishID", "Parish")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MonthComboFill(cboMonth)
    End Sub

    ''' <summary>
    ''' A zero ID is set as Nothing so the combo shows no selection instead of searching for a value
    ''' of 0.
    ''' </summary>
    Private Sub FormDataFill(ByVal FORCensusDetail As FORCensusDetails)
        txtPage.Text = FORCensusDetail.Page.Trim
        txtDay.Text = FORCensusDetail.Day
        txtLine.Text = FORCensusDetail.Line.Trim
        txtBirthPlace.Text = FORCensusDetail.BirthPlace
        txtSex.Text = FORCensusDetail.Sex
        txtMarailStatus.Text = FORCensusDetail.MartialStatus
        txtRemarks.Text = FORCensusDetail.Remarks
        txtRealEstate.Text = FORCensusDetail.RealEstate
        txtBirthDate.Text = FORCensusDetail.DateBirth
        txtResidence.Text = FORCensusDetail.Residence
        cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboGiven1.SelectedValue = IIf(FORCensusDetail.MaidenNameID = 0, Nothing, FORCensusDetail.MaidenNameID)
        cboMonth.SelectedValue = IIf(FORCensusDetail.Month = 0, Nothing, FORCensusDetail.Month)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        cboParish.SelectedValue = IIf(FORCensusDetail.ParishID = 0, Nothing, FORCensusDetail.ParishID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        FORCensusDetail.CountryType = 11
    End Sub

    ''' <summary>
    ''' Same as FormDataFill except Line, Sex and the given name, so a copy carries over the shared
    ''' details but not the person's identity fields.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As FORCensusDetails)
        txtPage.Text = FORCensusDetail.Page.Trim
        txtDay.Text = FORCensusDetail.Day
        txtBirthPlace.Text = FORCensusDetail.BirthPlace
        txtMarailStatus.Text = FORCensusDetail.MartialStatus
        txtRemarks.Text = FORCensusDetail.Remarks
        txtRealEstate.Text = FORCensusDetail.RealEstate
        txtBirthDate.Text = FORCensusDetail.DateBirth
        txtResidence.Text = FORCensusDetail.Residence
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboGiven1.SelectedValue = IIf(FORCensusDetail.MaidenNameID = 0, Nothing, FORCensusDetail.MaidenNameID)
        cboMonth.SelectedValue = IIf(FORCensusDetail.Month = 0, Nothing, FORCensusDetail.Month)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        cboParish.SelectedValue = IIf(FORCensusDetail.ParishID = 0, Nothing, FORCensusDetail.ParishID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        FORCensusDetail.CountryType = 11
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim strError As String                  'Error message

        With mudtFORCensusDetail
            Try

                ' Controls are read into the stored record before the save check; the record
                ' reflects the form even if the save is then skipped.
                mudtFORCensusDetail = FormDataGet()

                Dim mclsCensus As New CBLCensus         'Census class
                ' Saves unless a name is required and both name boxes are blank. For example, with
                ' RequireName True and both boxes empty, nothing is saved, the result is still OK,
                ' and Closing then warns and cancels the close.
                If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then mclsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtGR1819Census, mudtFORCensusDetail)
                mblnValueChange = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                ' Reports the failing method and message, then closes with a Cancel result.
                strError = "Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                "Description: " & ex.Message
                MsgBox(strError, MsgBoxStyle.Critical, "Error")
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Page and Line are padded to 5 characters by PaddedStr, and the year is always 1819. For each
    ''' combo, empty text stores 0; otherwise its SelectedValue is stored. Surname and GivenName
    ''' also keep the raw combo text.
    ''' </summary>
    Private Function FormDataGet() As FORCensusDetails
        With mudtFORCensusDetail
            .Page = PaddedStr(txtPage.Text, 5)
            .Day = txtDay.Text
            .Year = 1819
            .Line = PaddedStr(txtLine.Text, 5)
            .Sex = txtSex.Text
            .DateBirth = txtBirthDate.Text
            .BirthPlace = txtBirthPlace.Text
            .RealEstate = txtRealEstate.Text
            .MartialStatus = txtMarailStatus.Text
            .Remarks = txtRemarks.Text
            .CountryType = 11
            .Residence = txtResidence.Text

            'get combobox id values
            .GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
            .SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
            .MaidenNameID = IIf(cboGiven1.Text.Length = 0, 0, cboGiven1.SelectedValue)
            .Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
            .ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
            .OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
            .ParishID = IIf(cboParish.Text.Length = 0, 0, cboParish.SelectedValue)

            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text
            ' The update date and user are stamped only when IsFormDataFilled reports data;
            ' otherwise the default date and an empty user are stored.
            If IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = gstrUserName
            Else
                .UpdateDate = GetDefDate()
                .UpdatedBy = ""
            End If
            Return mudtFORCensusDetail
        End With
    End Function

    ''' <summary>
    ''' Clearing the flag first means Closing does not offer to save, so edits are discarded.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1819GermanyDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange = True Then
                ' Answering Yes saves by the same rule as btnExit_Click; answering No closes
                ' without saving.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", _
                        MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtFORCensusDetail = FormDataGet()

                    Dim mclsCensus As New CBLCensus         'Census class
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then mclsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtGR1819Census, mudtFORCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' Applies to any OK result, including one set by btnExit_Click, so the form stays open
            ' until a name is entered.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And _
                mbRequireName = True And _
                cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
            ' While the close is cancelled, the copy and cut handlers stay attached.
            If Not (e.Cancel) Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            Dim strError As String
            strError = "Project Name: CLOOZ." & vbCrLf & _
            "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
            "Description: " & ex.Message
            MsgBox(strError, MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open.
            e.Cancel = True
        End Try
    End Sub

End Class
