' Edits one tax-record census detail for a farm (page, remarks, acreage, land description, range,
' section, township and name) in a modal dialog. ShowModal hooks combo handlers, loads the name
' dictionaries into the combos, fetches the record by ID and fills the controls, optionally
' replacing them with values copied from a second record. Saving goes through FormDataGet, which
' writes control values back into the held structure before CensusUpdate stores it. The Closing
' handler offers to save when mblnValueChange is set, enforces the name rule and unhooks the combo
' handlers only when the close goes ahead.
Option Strict On
Option Explicit On 
Option Compare Binary

Imports Janus.Windows.GridEX

'**************************************
Public Class frmDirectoryDetailFarm
    '--------------
    'Members
    '--------------
    '----Flags----
    'if we need to pop MsgBox to save data on close form
    Public mblnValueChange As Boolean
   
    ''' <summary>
    ''' When true, both saving and closing with OK need text in the surname or given combo.
    ''' </summary>
    Private mbRequireName As Boolean = False

    '----Objects----
    Private mudtSubst As CBLCensus.CensusSubstDetails
    ' reference to main form
    Private mclsForm As New frmDirectory

    ''' <summary>
    ''' Supplies the surname and given-name datasets that ControlsInit binds to the combos.
    ''' </summary>
    Private mclsDict As New CBLDictionary

    'providers
    Public mdsSurname As DataSet = New DataSet
    Public mdsGiven As DataSet = New DataSet



    '**************************************
    '--------------
    'Property Procedures
    '--------------
    Public ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            ' Holds the record as loaded by ShowModal, or as rewritten by FormDataGet once a save
            ' has run.
            Return mudtSubst
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    '**************************************
    '--------------
    'Methods
    '--------------
   
    Public Sub ShowModal(ByRef Form As Form, _
                         ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        ' CType throws if the caller is not a frmDirectory.
        mclsForm = CType(Form, frmDirectory)
        ' Paired with the removal in the Closing handler, which runs only when the close is not
        ' canceled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Must run before FormDataFill, because setting SelectedValue needs the combos already
        ' bound to their datasets.
        ControlsInit()

        Dim objDoc As New CBLCensus
        'get substance payment details
        mudtSubst = objDoc.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CInt(ID))

        FormDataFill(mudtSubst)

        ' mudtSubst still holds the record for ID, so a later save writes the copied values onto
        ' that record; remarks and given name are not copied and stay cleared.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            'get substance payment details
            Dim mudtTempSubst As CBLCensus.CensusSubstDetails = objDoc.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            FormDataFillCopy(mudtTempSubst)
        End If

        'redundant for clarity
        mblnValueChange = False

        'run modally
        Me.ShowDialog()

    End Sub

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'fill the form with substance data
        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtAcres.Text = CensusDetail.Acres
        txtLandDescription.Text = CensusDetail.LandDesc
        txtRange.Text = CensusDetail.RangeNo
        txtSection.Text = CensusDetail.SectionNo
        txtTownship.Text = CensusDetail.TownshipNo
        ' An ID of 0 means no name, so the combo is left with no selection.
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)

    End Sub

    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)

        txtPage.Text = CensusDetail.Page.Trim
        txtAcres.Text = CensusDetail.Acres
        txtLandDescription.Text = CensusDetail.LandDesc
        txtRange.Text = CensusDetail.RangeNo
        txtSection.Text = CensusDetail.SectionNo
        txtTownship.Text = CensusDetail.TownshipNo
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)

    End Sub

    ''' <summary>
    ''' Changes mudtSubst in place and returns that same structure.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails

        'set some fields
        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.Acres = txtAcres.Text
        mudtSubst.LandDesc = txtLandDescription.Text
        mudtSubst.RangeNo = txtRange.Text
        mudtSubst.SectionNo = txtSection.Text
        mudtSubst.TownshipNo = txtTownship.Text

        'get names
        mudtSubst.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtSubst.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))

        ' The typed text is stored alongside the ID.
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text

        ' The update stamp is set only when the form holds data; otherwise the default date and an
        ' empty user are stored.
        If MCommon.IsFormDataFilled(Me) = True Then
            'if data is filled
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = MCommon.gstrUserName
        Else
            mudtSubst.UpdateDate = MCommon.GetDefDate
            mudtSubst.UpdatedBy = ""
        End If

        Return mudtSubst

    End Function

    Private Sub ControlsInit()
        'initialize the controls on the form

        'clearing form
        MCommon.FormDataClear(Me)

        'setting maximum field lengths is good for control and consistentcy
        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtAcres.MaxLength = 50
        txtLandDescription.MaxLength = 255
        txtRange.MaxLength = 10
        txtSection.MaxLength = 10
        txtTownship.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        ' Reloaded every time the dialog opens, so dictionary changes made elsewhere show up on
        ' the next open.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)

        ' The given-name combo shows the AlternateGiven column but takes its value from GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Returning here leaves the dialog open so a name can be entered.
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            ' Finally closes the form even when the update throws; in that case mblnValueChange
            ' keeps its value, so Closing may still offer to save.
            mudtSubst = FormDataGet()

            Dim objDoc As New CBLCensus
            Dim obsRetVal As Integer


            obsRetVal = objDoc.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch excExc As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                    "Source: " & excExc.TargetSite.ReflectedType.Name & "." & excExc.TargetSite.Name & _
                    ControlChars.CrLf & "Description: " & excExc.Message, MsgBoxStyle.Critical, "Error")

        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close path: Save, Cancel and the window's own close.
    ''' </summary>
    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange = True Then
                Select Case MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & _
                                   "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                    Case MsgBoxResult.Yes
                        mudtSubst = FormDataGet()
                        Dim objDoc As New CBLCensus
                        Dim obsRetVal As Integer

                        ' On Yes the record is written only if the name rule holds, but
                        ' DialogResult is set to OK either way, so the check below then cancels
                        ' the close.
                        If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then obsRetVal = objDoc.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
                        Me.DialogResult = DialogResult.OK
                End Select
            End If

            'we require a surname or given name for tax records or probate records
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And _
               cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                       "Data Entry Issue", _
                                       MessageBoxButtons.OK, _
                                       MessageBoxIcon.Exclamation)
                ' Canceling keeps the dialog open so the missing name can be supplied.
                e.Cancel = True
            End If

            ' Handlers stay attached while the form remains open after a canceled close.
            If e.Cancel = False Then
                'only if close was not canceled
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch excExc As Exception
            ' Any error while closing keeps the form open rather than losing the entered data.
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                    "Source: " & excExc.TargetSite.ReflectedType.Name & "." & excExc.TargetSite.Name & _
                    ControlChars.CrLf & "Description: " & excExc.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag makes Closing skip the save prompt, so nothing is written.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'aborting record
        mblnValueChange = False

        Me.Close()
    End Sub

End Class
'**************************************
