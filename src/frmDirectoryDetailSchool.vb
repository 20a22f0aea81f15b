' A modal editor for one tax-record substitution detail: it loads the record by ID, binds the
' surname, given-name and place combos to dictionary datasets, and writes the edited fields back
' through CBLCensus when closed. ControlsInit must run before FormDataFill, because SelectedValue
' only resolves against a bound combo. Saving goes through FormDataGet, which merges the controls
' into the shared mudtSubst, so the record's ID and any field the form lacks are kept. The Closing
' handler offers to save pending edits, enforces the name rule, and removes the combo handlers
' added in ShowModal.
Imports System.Windows.Forms

Public Class frmDirectoryDetailSchool
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' The Closing handler prompts to save only while this is True; loading, saving and Cancel all
    ''' reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the loaded record, and each save overwrites it in place with the control values.
    ''' </summary>
    Private mudtSubst As CBLCensus.CensusSubstDetails
    Private mclsForm As New frmDirectory
    Private mclsDict As New CBLDictionary

    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsPlace As New DataSet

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
    ''' When CopyDataID is given, the record for ID is still the one saved. For example, ID 10 with
    ''' CopyDataID 4 shows only page, surname and place from record 4, yet the dialog writes to
    ''' record 10.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form

        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        Dim clsCensus As New CBLCensus

        mudtSubst = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, ID)
        FormDataFill(mudtSubst)

        If CopyDataID <> -1 Then
            Dim udtCopy As CBLCensus.CensusSubstDetails
            FormDataClear()
            udtCopy = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(udtCopy)
        End If

        ' Filling the controls can raise change events, so the flag is cleared last to avoid a
        ' false unsaved-data prompt.
        mblnValueChange = False

        Call Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works without showing the dialog. For example, old 7 and new 12 gives record 12 all of 7's
    ''' fields but keeps 12's PersonID and DocumentID, with the stamp set to now and the current
    ''' user.
    ''' </summary>
    Public Overloads Sub ShowModal(ByVal iOldID As Integer, ByVal iNewID As Integer)
        'copy one substitution detail to another; preserving the DocumentID and PersonID
        'utilised by merge functionality
        Dim clsCensus As New CBLCensus
        Dim iPersonID As Integer
        Dim iDocumentID As Integer
        Dim iResult As Integer

        'remember who the new tree location is attached to
        mudtSubst = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iNewID)
        iPersonID = mudtSubst.PersonID
        iDocumentID = mudtSubst.DocumentID

        'load in ths picked up detail (old) and update it with the passed data (new)
        mudtSubst = clsCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtNothing, iOldID)
        ' The ID is replaced so the update targets the new record rather than the old one.
        mudtSubst.ID = iNewID
        mudtSubst.DocumentID = iDocumentID
        mudtSubst.PersonID = iPersonID
        mudtSubst.UpdateDate = Now
        mudtSubst.UpdatedBy = MCommon.gstrUserName

        iResult = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtDirectory, CObj(mudtSubst))

        mblnValueChange = False

    End Sub

    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()
        Call MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtYear.Text = CensusDetail.Year
        txtOffice.Text = CensusDetail.BusinessName
        txtActivities.Text = CensusDetail.Desc
        ' A zero ID means none, so it becomes Nothing to leave the combo unselected rather than
        ' look up key 0.
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboPlace.SelectedValue = IIf(CensusDetail.PlaceNameID = 0, Nothing, CensusDetail.PlaceNameID)

    End Sub

    ''' <summary>
    ''' Used only after the form has been cleared, so every field not set here stays empty.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'don't bring in photocopied fields, changable from record to record

        txtPage.Text = CensusDetail.Page.Trim

        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboPlace.SelectedValue = IIf(CensusDetail.PlaceNameID = 0, Nothing, CensusDetail.PlaceNameID)

    End Sub

    ''' <summary>
    ''' Only the fields the form shows are changed on mudtSubst; its ID, PersonID and DocumentID
    ''' come from the loaded record.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails

        ' The page is trimmed when loaded and goes through PaddedStr with width 5 when saved.
        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.Year = txtYear.Text
        mudtSubst.BusinessName = txtOffice.Text
        mudtSubst.Desc = txtActivities.Text

        ' An empty combo text saves 0, the same no-selection value FormDataFill turns into
        ' Nothing.
        mudtSubst.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtSubst.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)

        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text
        mudtSubst.Company = cboPlace.Text ' Added duplicating information left in there
        mudtSubst.PlaceNameID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)

        ' A form with no data leaves no audit stamp: it saves the default date and an empty user
        ' name.
        If IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = gstrUserName
        Else
            mudtSubst.UpdateDate = GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If

        Return mudtSubst

    End Function

    ''' <summary>
    ''' Clears first so a reused form shows nothing left over, then loads the three dictionaries and
    ''' binds each combo to its own dataset and column pair.
    ''' </summary>
    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtYear.MaxLength = 10
        txtOffice.MaxLength = 100
        txtActivities.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' With RequireName set, at least one of surname or given name must be non-blank; otherwise
        ' the form stays open and nothing is saved.
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            mudtSubst = FormDataGet()

            Dim clsCensus As New CBLCensus
            Dim iResult As Integer

            iResult = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, CObj(mudtSubst))

            ' Cleared before closing so the Closing handler does not ask to save again.
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")

        Finally
            ' Runs on success and after an error, so the form always tries to close; after an
            ' error the flag is unchanged and the prompt may still appear.
            Me.Close()

        End Try

    End Sub

    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            'don't show this prompt if we've just pressed OK (saved data)

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtSubst = FormDataGet()

                    Dim clsCensus As New CBLCensus
                    Dim iResult As Integer

                    ' A missing required name skips the save here, but DialogResult is still set
                    ' to OK, so the check below cancels the close.
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then iResult = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, CObj(mudtSubst))

                    Me.DialogResult = System.Windows.Forms.DialogResult.OK

                End If

            End If

            ' Blocks any OK close while the required name is blank, whichever path set OK.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName = True _
                    And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If e.Cancel = False Then
                ' Undoes the handler added in ShowModal, and only once the close is certain, so a
                ' cancelled close keeps the combos working.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            ' An error during closing keeps the form open rather than lose the user's edits.
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                "Description: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")

        End Try

    End Sub

    Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag lets Cancel close without the save prompt, discarding the edits.
        mblnValueChange = False
        Close()
    End Sub
End Class
