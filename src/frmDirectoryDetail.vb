''' <summary>
''' Shows and edits one census substitute detail record in a modal dialog. ShowModal sets up the
''' combos from dictionary data, loads the record by ID into mudtSubst and the controls, then shows
''' the form. FormDataGet writes the controls back into that same mudtSubst, which CensusUpdate
''' saves from the OK button or from the save prompt on closing. mblnValueChange decides whether
''' closing asks to save. RequireName makes a surname or given name mandatory on both save paths.
''' The two-ID ShowModal copies one record's data onto another's identity without showing the form.
''' </summary>
Public Class frmDirectoryDetail

    ''' <summary>
    ''' When True, btnExit and the Closing handler refuse to finish while both name combos are
    ''' blank; defaults to False.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' The record being edited; FormDataGet overwrites only the fields on the form, so ID, PersonID
    ''' and DocumentID survive from the load.
    ''' </summary>
    Private mudtSubst As CBLCensus.CensusSubstDetails
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsOccupation As New DataSet

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Returns the same structure as CensusSubstDetail, so callers can read the saved values after
    ''' the dialog closes.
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

#End Region

#Region " Public Methods "
    Public Overloads Sub ShowModal(ByRef iForm As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        AddHandlerToComboEditBox(Me, True)

        ' Runs before FormDataFill because the combos must already hold their dictionary rows for
        ' SelectedValue to find an ID.
        ControlsInit()

        Dim objCensus As New CBLCensus
        mudtSubst = objCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, ID)
        FormDataFill(mudtSubst)

        'Copy the latest record of the person and let the user modify the information
        If CopyDataID <> -1 Then
            ' Clears everything FormDataFill just put on screen, so only the page, ward, street,
            ' street number and surname of the copied record are shown, while mudtSubst keeps the
            ' ID record's identity for saving.
            MCommon.FormDataClear(Me)
            Dim mudtCopy As CBLCensus.CensusSubstDetails = objCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(mudtCopy)
        End If
        ' Reset after filling so the save prompt on closing reflects only later changes.
        mblnValueChange = False
        ShowDialog()

    End Sub

    ''' <summary>
    ''' Gives the record iNewID the contents of record iOldID: the new record is read only for its
    ''' PersonID and DocumentID, then the old record is loaded, re-stamped with the new ID,
    ''' document, person and current time, and saved, without showing the form.
    ''' </summary>
    Public Overloads Sub ShowModal(ByVal iOldID As Integer, ByVal iNewID As Integer)
        'Load Directory Data

        Dim objCensus As New CBLCensus()

        Dim iDocID, iPersonID As Integer

        mudtSubst = objCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iNewID)
        iPersonID = mudtSubst.PersonID
        iDocID = mudtSubst.DocumentID

        mudtSubst = objCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iOldID)
        mudtSubst.ID = iNewID
        mudtSubst.DocumentID = iDocID
        mudtSubst.PersonID = iPersonID
        mudtSubst.UpdateDate = Now()
        mudtSubst.UpdatedBy = gstrUserName

        'Update new data
        Dim iResult As Integer = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtDirectory, mudtSubst)
        mblnValueChange = False
    End Sub

    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

#End Region

#Region " Ctrl Handlers "
    Private Sub FormDataClear()

        MCommon.FormDataClear(Me)

    End Sub


    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        '------------------------------------------------------
        ' Purpose: load values from the detail record to form controls
        '------------------------------------------------------

        txtBoards.Text = CensusDetail.Boards
        txtEmployed.Text = CensusDetail.Employed
        txtOwnsHome.Text = CensusDetail.OwnsHome
        txtPage.Text = CensusDetail.Page.Trim
        txtRents.Text = CensusDetail.RentsHome
        txtRemarks.Text = CensusDetail.Remarks
        txtWard.Text = CensusDetail.WardNo

        ' A stored ID of 0 becomes Nothing so the combo shows no selection; an ID such as 12
        ' selects the row whose ID is 12.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)

        txtStreetNumber.Text = CensusDetail.Section

        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboOccupation.SelectedValue = IIf(CensusDetail.OccupationID = 0, Nothing, CensusDetail.OccupationID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
    End Sub

    ''' <summary>
    ''' Fills only the location fields and surname from the copied record; given name, occupation
    ''' and the household answers stay blank for the user to enter.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtPage.Text = CensusDetail.Page.Trim
        txtWard.Text = CensusDetail.WardNo

        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)

        txtStreetNumber.Text = CensusDetail.Section

        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
    End Sub

    ''' <summary>
    ''' Reads controls into mudtSubst and returns it. Page is stored through PaddedStr with width 5
    ''' and trimmed again when loaded.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails
        '------------------------------------------------------
        ' Purpose: load values from form controls to the detail record
        '------------------------------------------------------

        mudtSubst.Boards = txtBoards.Text
        mudtSubst.Employed = txtEmployed.Text
        mudtSubst.OwnsHome = txtOwnsHome.Text
        mudtSubst.Page = PaddedStr(txtPage.Text, 5)
        mudtSubst.RentsHome = txtRents.Text
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.WardNo = txtWard.Text

        ' A blank combo text saves ID 0, the same value FormDataFill maps back to no selection;
        ' otherwise the selected row's ID is kept.
        mudtSubst.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtSubst.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text

        mudtSubst.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text

        ' Only a form with data gets today's date (no time part) and the user name; an empty form
        ' is stamped with GetDefDate and an empty user.
        If IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = gstrUserName
        Else
            mudtSubst.UpdateDate = GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If

        Return mudtSubst
    End Function

    Private Sub ControlsInit()
        '------------------------------------------------------
        ' Purpose: initialise form controls
        '------------------------------------------------------

        MCommon.FormDataClear(Me)

        ' Set maximum lengths on text boxes according to field lengths in db
        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtStreetNumber.MaxLength = 10
        txtBoards.MaxLength = 10
        txtEmployed.MaxLength = 100
        txtOwnsHome.MaxLength = 10
        txtRents.MaxLength = 10
        txtWard.MaxLength = 10

        cboGiven.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100

        ' Load combo with names data
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")

    End Sub

    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Same rule the Closing handler enforces; checked here first so a failed check leaves the
        ' form open without saving.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '------------------------------------------------------
        ' Purpose: store form control values to db
        '------------------------------------------------------
        Try

            mudtSubst = FormDataGet()
            Dim objCensus As New CBLCensus()
            ' Saving sets DialogResult to OK; on an exception the flag and result stay unchanged,
            ' and the Finally still calls Close, so Closing may then offer to save again.
            Dim iResult As Int32 = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
            mblnValueChange = False
            DialogResult = DialogResult.OK
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                    "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & ControlChars.CrLf & _
                    "Description: " & exp.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
                    "Error")

        Finally
            Close()
        End Try
    End Sub


    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try

            ' Only asked when mblnValueChange is True; btnExit and btnCancel clear it first, so
            ' their closes skip this prompt.
            If mblnValueChange AndAlso MsgBox("You have got unsaved data in the form." & ControlChars.CrLf & _
                "Would you like to save data?", MsgBoxStyle.YesNo, _
                "Attention!") = MsgBoxResult.Yes Then

                mudtSubst = FormDataGet()

                Dim objCensus As New CBLCensus()
                ' When the name rule fails, the save is skipped but DialogResult is still set to
                ' OK, so the check below warns and cancels the close.
                If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim iResult As Int32 = objCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
                DialogResult = DialogResult.OK

            End If

            If DialogResult = DialogResult.OK And mbRequireName And _
                      cboSurname.Text.Trim = String.Empty And _
                      cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            'Unload form
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                       "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & ControlChars.CrLf & _
                       "Description: " & exp.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
                       "Error")
            ' Any error while saving keeps the form open rather than losing the edits.
            e.Cancel = True
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag discards edits: Closing then closes without asking to save.
        mblnValueChange = False
        Close()
    End Sub
#End Region

End Class
