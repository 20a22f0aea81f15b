''' <summary>
''' Shows a modal dialog that edits one 1841 UK census detail record and saves it through CBLCensus.
''' ShowModal must be the entry point: it hooks the combo edit handlers, binds the four lookup
''' combos, loads the record by ID into mudtUKCensusDetail and the controls, and can overwrite the
''' household fields with those of another record. Exit copies the controls back into that held
''' record with FormDataGet and saves it. The Closing handler offers to save unsaved changes,
''' refuses an OK close with no name when names are required, and unhooks the combo handlers only
''' when the close goes ahead.
''' </summary>
Public Class frm1841UKDetail

#Region "Private Code "
    ''' <summary>
    ''' When True, a save is skipped and an OK close is refused if both the surname and given-name
    ''' boxes are blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Closing asks about saving only when this is True; ShowModal, Exit and Cancel all reset it to
    ''' False.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails
    Private mclsForm As New frmUKCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' These lookup tables are loaded in ControlsInit and bound to the matching combos.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsPlace As New DataSet

#End Region
#Region "Public Interface"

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
    ''' CType throws if Form is not a frmUKCensus, and CInt(ID) overflows for IDs outside the
    ''' Integer range. A CopyDataID of -1 means nothing is copied.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        'USES FORM PASSED THROUGH
        mclsForm = CType(Form, frmUKCensus)

        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' This must run before FormDataFill, because SelectedValue can only pick an item once the
        ' combo lists are bound.
        ControlsInit()
        'get a UK 1841 census detail data and fill them to controls
        Dim udtUKCensus As New CBLCensus
        mudtUKCensusDetail = udtUKCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1841Census, CInt(ID))
        FormDataFill(mudtUKCensusDetail)
        'clear the fields and fill in those copied from the other entry
        If CopyDataID <> -1 Then
            Dim udtFromCensus As CBLCensus.UKCensusDetails
            ' Clearing leaves only the copied fields filled. mudtUKCensusDetail still holds the
            ' record for ID, so a save writes the copied values into that record.
            MCommon.FormDataClear(Me)
            udtFromCensus = udtUKCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1841Census, CopyDataID)
            FormDataFillCopy(udtFromCensus)
        End If
        ' This is reset after filling, so the Closing prompt starts from an unchanged state.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
        End Get
    End Property
    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub
    ''' <summary>
    ''' An ID of 0 becomes Nothing, so the combo shows no selection instead of looking up item 0.
    ''' Order and Page are trimmed because FormDataGet pads them to width 5.
    ''' </summary>
    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        With UKCensusDetail
            txtAge.Text = .Age
            txtBirth.Text = .BornPlace
            txtHouseInh.Text = .HouseInh
            txtHouseUnInh.Text = .HouseUnInh
            txtLine.Text = .Order.Trim
            txtPage.Text = .Page.Trim
            txtRemarks.Text = .Remarks
            txtSex.Text = .Sex
            txtFolio.Text = .Folio
            '1-22-12
            cboGiven.SelectedValue = IIf(.GivenID = 0, Nothing, .GivenID)
            cboOccupation.SelectedValue = IIf(.OccupationID = 0, Nothing, .OccupationID)
            cboPlace.SelectedValue = IIf(.LocationID = 0, Nothing, .LocationID)
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            chkBorn.Checked = .BornInSameCountry


        End With


    End Sub
    ''' <summary>
    ''' Only the household-level fields are copied; age, sex, line, remarks and given name stay
    ''' blank from the earlier clear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        With UKCensusDetail
            txtBirth.Text = .BornPlace
            txtHouseInh.Text = .HouseInh
            txtHouseUnInh.Text = .HouseUnInh
            txtPage.Text = .Page.Trim
            txtFolio.Text = .Folio
            '1-22-12
            cboOccupation.SelectedValue = IIf(.OccupationID = 0, Nothing, .OccupationID)
            cboPlace.SelectedValue = IIf(.LocationID = 0, Nothing, .LocationID)
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            chkBorn.Checked = .BornInSameCountry

        End With


    End Sub
    ''' <summary>
    ''' This writes into the held record and returns it, so the caller and DetailData see the same
    ''' values. A combo whose text is empty stores ID 0 whatever its SelectedValue is; for example,
    ''' a cleared surname box gives SurnameID 0.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails
        With mudtUKCensusDetail
            .Age = txtAge.Text
            .BornPlace = txtBirth.Text
            .HouseInh = txtHouseInh.Text
            .HouseUnInh = txtHouseUnInh.Text
            .Order = MCommon.PaddedStr(txtLine.Text, 5)
            .Page = MCommon.PaddedStr(txtPage.Text, 5)
            .Remarks = txtRemarks.Text
            .Sex = txtSex.Text
            .Folio = txtFolio.Text
            '1-22-12
            .GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
            .OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
            .LocationID = CInt(IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue))
            .SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text
            .BornInSameCountry = chkBorn.Checked
            ' If any field is filled, the record is stamped with today's date and the current
            ' user; otherwise it gets the default date and an empty user.
            If MCommon.IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate()
                .UpdatedBy = ""
            End If
        End With
        Return mudtUKCensusDetail
    End Function
    ''' <summary>
    ''' Each combo is bound with its ID column as the value and a name column as the display text.
    ''' The given-name combo shows AlternateGiven.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtAge.MaxLength = 10
        txtBirth.MaxLength = 100
        txtHouseInh.MaxLength = 10
        txtHouseUnInh.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtSex.MaxLength = 10
        txtFolio.MaxLength = 50
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")


    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the dialog, so Closing runs next. If the save was skipped for a
    ''' missing name, Closing blocks the close and the dialog stays open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUKCensusDetail = FormDataGet()
            Dim ucenCensus As New CBLCensus
            Dim lngID As Integer
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = ucenCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1841Census, mudtUKCensusDetail)
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch exc As Exception
            ' On an error the record may be unsaved, so the dialog returns Cancel and closes.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbNewLine & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closing runs for every way of closing: the Exit and Cancel buttons and the window's close
    ''' box.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                ' Answering No closes without saving; answering Yes saves under the same name rule
                ' that Exit uses.
                Select Case MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                    Case MsgBoxResult.Yes
                        mudtUKCensusDetail = FormDataGet()
                        Dim ucenCensus As New CBLCensus
                        Dim lngID As Integer
                        If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = ucenCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1841Census, mudtUKCensusDetail)
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                End Select
            End If

            ' This check applies only to an OK close, so Cancel and an unsaved close are never
            ' blocked.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And _
                mbRequireName = True And _
                cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A cancelled close keeps the combo edit handlers attached while the dialog stays
            ' open.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbNewLine & "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open rather than losing the entered data.
            e.Cancel = True
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Clearing the flag first stops Closing from offering to save the discarded edits.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()

    End Sub

End Class
