' Edits one person's entry in an 1851 UK census document as a modal dialog. ShowModal loads the
' record by ID through CBLCensus, binds five dictionary combos and fills the controls from the
' record, optionally overlaying some fields from a second record. FormDataGet copies the controls
' back into the held record, and CensusUpdate saves it; the Exit button and the unsaved-data
' prompt at closing both take this path. RequireName can block an OK close when both names are
' blank. Combo edit-box handlers are attached on show and removed only once closing goes ahead.
Option Strict Off
Option Explicit On

Imports Janus.Windows.GridEX

Public Class frm1851UKDetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, saving is skipped and an OK close is refused while both surname and given name
    ''' are blank.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' ShowModal, Exit and Cancel clear this flag; if it is True when the form closes, the user is
    ''' asked whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Loaded in ShowModal and rewritten in place by FormDataGet; DetailData and UKCensusDetail
    ''' both return it.
    ''' </summary>
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails

    ''' <summary>
    ''' The instance created here is replaced by the caller's form in ShowModal.
    ''' </summary>
    Private mclsForm As New frmUKCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Lookup tables filled in ControlsInit and bound to the name, occupation, place and relation
    ''' combos.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsPlace As New DataSet
    Public mdsRelation As New DataSet
#Region "Form"
    Public ReadOnly Property DetailData() As CBLCensus.UKCensusDetails
        Get
            DetailData = mudtUKCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' ControlsInit must run before FormDataFill so the combos are bound and SelectedValue can find
    ''' a matching row. With CopyDataID, the controls are cleared and only the fields in
    ''' FormDataFillCopy are taken from the other record, but the held record stays the one loaded
    ''' for ID, so a save writes the copied values into it.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtUKCensusDetail As CBLCensus.UKCensusDetails
        mclsForm = Form
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim clsCensus As New CBLCensus

        ' The ID record is loaded even when copying, because it is the record that FormDataGet
        ' later updates.
        mudtUKCensusDetail = clsCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1851Census, ID)
        FormDataFill(mudtUKCensusDetail)
        If Not CopyDataID = -1 Then
            MCommon.FormDataClear(Me)
            udtUKCensusDetail = clsCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1851Census, CopyDataID)
            FormDataFillCopy(udtUKCensusDetail)
        End If

        ' Cleared just before the dialog blocks, so the closing prompt starts off.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            UKCensusDetail = mudtUKCensusDetail
        End Get
    End Property

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub


    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        txtAge.Text = UKCensusDetail.Age
        txtBirth.Text = UKCensusDetail.BornPlace
        txtCondition.Text = UKCensusDetail.Condition
        txtLine.Text = UKCensusDetail.Order.Trim
        txtPage.Text = UKCensusDetail.Page.Trim
        txtRemarks.Text = UKCensusDetail.Remarks
        txtSex.Text = UKCensusDetail.Sex
        txtSchedule.Text = UKCensusDetail.SheduleNo
        txtFolio.Text = UKCensusDetail.Folio
        ' A zero ID means no entry and is shown as no selection: GivenID 0 gives Nothing, while
        ' GivenID 12 selects the row with value 12.
        cboGiven.SelectedValue = IIf(UKCensusDetail.GivenID = 0, Nothing, UKCensusDetail.GivenID)
        cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
        cboRelation.SelectedValue = IIf(UKCensusDetail.RelationID = 0, Nothing, UKCensusDetail.RelationID)
        chkBlind.Checked = UKCensusDetail.Blind
    End Sub

    ''' <summary>
    ''' Age, sex, condition, line, remarks, given name, relation and blind are left cleared, so each
    ''' copied person needs those filled in by hand.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        txtBirth.Text = UKCensusDetail.BornPlace
        txtPage.Text = UKCensusDetail.Page.Trim
        txtFolio.Text = UKCensusDetail.Folio
        txtSchedule.Text = UKCensusDetail.SheduleNo
        cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
    End Sub


    ''' <summary>
    ''' Mutates the held record and returns it. Order and Page are padded to width 5 here and
    ''' trimmed again by FormDataFill on load. Combo IDs reverse FormDataFill's mapping, so an empty
    ''' combo is saved as 0.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails
        mudtUKCensusDetail.Age = txtAge.Text
        mudtUKCensusDetail.BornPlace = txtBirth.Text
        mudtUKCensusDetail.Relation = cboRelation.Text
        mudtUKCensusDetail.Condition = txtCondition.Text
        mudtUKCensusDetail.Order = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUKCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUKCensusDetail.Remarks = txtRemarks.Text
        mudtUKCensusDetail.Sex = txtSex.Text
        mudtUKCensusDetail.SheduleNo = txtSchedule.Text
        mudtUKCensusDetail.Folio = txtFolio.Text
        ' The test is on the typed text, not on SelectedValue, so clearing the text saves 0 even
        ' if a selection remained.
        mudtUKCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUKCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtUKCensusDetail.LocationID = IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue)
        mudtUKCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUKCensusDetail.Surname = cboSurname.Text
        mudtUKCensusDetail.GivenName = cboGiven.Text
        mudtUKCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtUKCensusDetail.Blind = chkBlind.Checked
        ' The update stamp is set only when the form holds data; an empty form gets the default
        ' date and a blank user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtUKCensusDetail.UpdateDate = Now.Date
            mudtUKCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUKCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUKCensusDetail.UpdatedBy = ""
        End If
        FormDataGet = mudtUKCensusDetail
    End Function

    ''' <summary>
    ''' Clears the form, caps input lengths and binds each combo to its dictionary by value column
    ''' and display column; the given-name combo displays AlternateGiven.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtAge.MaxLength = 10
        txtBirth.MaxLength = 100
        txtCondition.MaxLength = 100
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtSex.MaxLength = 10
        txtSchedule.MaxLength = 10
        txtFolio.MaxLength = 50
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboPlace.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
    End Sub

    ''' <summary>
    ''' Setting DialogResult to OK ends the modal loop and raises Closing. Because mblnValueChange
    ''' is already False, no prompt appears there, but the required-name check can still cancel the
    ''' close.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim Doc As CBLCensus
        Try
            mudtUKCensusDetail = FormDataGet()
            Doc = New CBLCensus
            ' And does not short-circuit, so all three terms are evaluated. With RequireName True,
            ' surname "Smith" and given name blank, the result is Not(True And False And True) =
            ' True, so the record is saved.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Doc.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1851Census, mudtUKCensusDetail)
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbNewLine & _
                   "Description: " & excError.Message, _
            MsgBoxStyle.Critical, "Error")
            ' On any error the dialog is closed as Cancel after the message.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path: Exit, Cancel, the window's close box and ShowDialog ending.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim Doc As CBLCensus
        Try
            If mblnValueChange Then
                ' Answering No closes without saving and leaves DialogResult as it was.
                If MsgBox("You have got unsaved data in the form." + vbNewLine + "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUKCensusDetail = FormDataGet()
                    Doc = New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Doc.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1851Census, mudtUKCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            ' btnExit_Click and the prompt above skip the save while this fails, so it only keeps the
            ' dialog open. It blocks the close only when both surname and given name are blank.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' Handlers stay attached while the dialog remains open, so editing keeps working after
            ' a refused close.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbNewLine & _
                   "Description: " & excError.Message, _
            MsgBoxStyle.Critical, "Error")
            ' An error during the save or the checks keeps the dialog open.
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the flag skips the save prompt. Close on a modal form sets DialogResult to Cancel,
    ''' so the required-name check does not block this path.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

#End Region
End Class
