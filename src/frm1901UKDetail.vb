' Edits one 1901 UK census person record in a modal dialog. ShowModal loads the record by ID
' through CBLCensus, binds the five dictionary combos, fills the controls and optionally clears
' them to copy a few fields from a second record. On OK, btnExit_Click reads the controls back
' into mudtUKCensusDetail and saves it with CensusUpdate. The Closing handler offers to save when
' mblnValueChange is set and blocks closing with OK if a name is required but missing. ShowModal
' must be the entry point, since it sets up the combos and the held record before ShowDialog.
Imports System.ComponentModel

Public Class frm1901UKDetail

#Region "Private Declarations"

    ''' <summary>
    ''' When True, saving is skipped and an OK close is cancelled if the trimmed surname and given
    ''' combo texts are both empty.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Cleared after loading, after OK and on cancel; when True at closing, the user is asked
    ''' whether to save. Nothing in this class sets it True.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded in ShowModal. FormDataGet overwrites its fields in place, and
    ''' DetailData and UKCensusDetail both return it.
    ''' </summary>
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails
    ''' <summary>
    ''' Replaced in ShowModal by the caller's form; CType throws InvalidCastException if that form
    ''' is not a frmUKCensus.
    ''' </summary>
    Private mclsForm As New frmUKCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' These datasets are loaded by ControlsInit and serve as the combo data sources.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsPlace As New DataSet
    Public mdsRelation As New DataSet

#End Region


#Region "Public Properties/Methods"

    Public ReadOnly Property DetailData() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' ID is narrowed with CInt. A CopyDataID of -1 means no copying.
    ''' </summary>
    Public Shadows Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim clsUKCensus As CBLCensus
        Dim udtFoundCensusDetails As CBLCensus.UKCensusDetails

        mclsForm = CType(Form, frmUKCensus)

        ' Attached here and detached with False in the Closing handler, but only when the close is
        ' not cancelled.
        AddHandlerToComboEditBox(Me, True)

        ' Must run before FormDataFill, because SelectedValue can only match an ID once the combos
        ' have their data sources.
        Call ControlsInit()

        clsUKCensus = New CBLCensus
        mudtUKCensusDetail = clsUKCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1901Census, CInt(ID))
        Call FormDataFill(mudtUKCensusDetail)
        ' When copying, mudtUKCensusDetail still holds record ID, so a save targets that record.
        ' The controls are cleared and refilled with only the birthplace, page, folio, schedule,
        ' place and surname from record CopyDataID.
        If CopyDataID <> -1 Then
            Call MCommon.FormDataClear(Me)
            udtFoundCensusDetails = clsUKCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1901Census, CopyDataID)
            Call FormDataFillCopy(udtFoundCensusDetails)
        End If

        ' Cleared after all filling, so the dialog opens with no pending change.
        mblnValueChange = False

        ' Blocks until the dialog closes; the caller then reads the result through DetailData.
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
        End Get
    End Property

    Private Sub FormDataClear()

        Call MCommon.FormDataClear(Me)

    End Sub

#End Region


#Region "Private Methods"

    ''' <summary>
    ''' An ID of 0 is turned into Nothing, so the combo shows no selection rather than searching for
    ''' value 0. Order and Page are trimmed because FormDataGet stores them through PaddedStr with
    ''' width 5.
    ''' </summary>
    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)

        txtAge.Text = UKCensusDetail.Age
        txtBirth.Text = UKCensusDetail.BornPlace
        txtLine.Text = UKCensusDetail.Order.Trim
        txtPage.Text = UKCensusDetail.Page.Trim
        txtRemarks.Text = UKCensusDetail.Remarks
        txtSex.Text = UKCensusDetail.Sex
        txtShedule.Text = UKCensusDetail.SheduleNo
        txtStatus.Text = UKCensusDetail.Status
        txtCondition.Text = UKCensusDetail.Condition

        'New default values
        txtInhabited.Text = UKCensusDetail.HouseInh
        txtBuilding.Text = UKCensusDetail.BeingBuilt
        txtUnocc.Text = UKCensusDetail.UnOcc
        txtUnnotocc.Text = UKCensusDetail.UnNotOcc
        txtRooms.Text = UKCensusDetail.Rooms
        txtEmployer.Text = UKCensusDetail.EmployerTxt
        txtAtHome.Text = UKCensusDetail.AtHomeTxt
        txtFolio.Text = UKCensusDetail.Folio
        cboGiven.SelectedValue = IIf(UKCensusDetail.GivenID = 0, Nothing, UKCensusDetail.GivenID)
        cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
        cboRelation.SelectedValue = IIf(UKCensusDetail.RelationID = 0, Nothing, UKCensusDetail.RelationID)


    End Sub

    ''' <summary>
    ''' Sets only the location-type fields, so a new person can share the household's page, folio,
    ''' schedule and place.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)

        txtBirth.Text = UKCensusDetail.BornPlace
        txtPage.Text = UKCensusDetail.Page.Trim

        txtFolio.Text = UKCensusDetail.Folio
        txtShedule.Text = UKCensusDetail.SheduleNo

        cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
    End Sub

    ''' <summary>
    ''' Writes the control values into the held structure and returns that same structure.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails

        With mudtUKCensusDetail
            .Age = txtAge.Text
            .BornPlace = txtBirth.Text
            ' Line and page go through PaddedStr with width 5; FormDataFill trims them again on
            ' load.
            .Order = PaddedStr(txtLine.Text, 5)
            .Page = PaddedStr(txtPage.Text, 5)
            .Remarks = txtRemarks.Text
            .Sex = txtSex.Text
            .SheduleNo = txtShedule.Text
            .Status = txtStatus.Text
            .Condition = txtCondition.Text

            ' The relation text is stored next to RelationID, which is set further down.
            .Relation = cboRelation.Text

            'New default values
            .HouseInh = txtInhabited.Text
            .BeingBuilt = txtBuilding.Text
            .UnOcc = txtUnocc.Text
            .UnNotOcc = txtUnnotocc.Text
            .Rooms = txtRooms.Text
            .EmployerTxt = txtEmployer.Text
            .AtHomeTxt = txtAtHome.Text

            .Folio = txtFolio.Text
            ' The ID is 0 when the combo text is empty. If text is typed but nothing in the list
            ' matches, SelectedValue is Nothing, and CInt(Nothing) also gives 0.
            .GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
            .OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
            .LocationID = CInt(IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue))
            .SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))

            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text
            .RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
            'End New defaults
            If IsFormDataFilled(Me) = True Then
                .UpdateDate = Now.Date
                .UpdatedBy = gstrUserName
            Else
                .UpdateDate = GetDefDate()
                .UpdatedBy = ""
            End If
        End With

        Return mudtUKCensusDetail
    End Function

    ''' <summary>
    ''' Clears the controls, caps text lengths, then loads the five dictionaries and binds each one
    ''' to its combo by value and display column.
    ''' </summary>
    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        'Set max data lenght allowed in the EMS dB Documents table
        txtAge.MaxLength = 10
        txtBirth.MaxLength = 100
        txtLine.MaxLength = 10
        txtPage.MaxLength = 200
        txtRemarks.MaxLength = 65535
        txtSex.MaxLength = 1
        txtCondition.MaxLength = 100
        txtShedule.MaxLength = 10
        txtStatus.MaxLength = 100
        'New Defaults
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

        'Setup combo boxes
        Call ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        Call ComboInit(cboPlace, mdsPlace, "PlaceID", "Place")
        Call ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        Call ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")


    End Sub

#End Region


#Region "Event Methodss"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Dim clsUKCensus As CBLCensus
            Dim lngID As Integer

            mudtUKCensusDetail = FormDataGet()
            clsUKCensus = New CBLCensus
            ' The save is skipped only when a name is required and both names are blank.
            ' DialogResult is still set to OK, so the Closing handler then shows the warning and
            ' cancels the close.
            If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = clsUKCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1901Census, mudtUKCensusDetail)

            ' Cleared so the Closing handler does not ask to save a second time.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' After the message, Close still raises Closing, where the flag may trigger a save
            ' prompt.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Close()
        End Try
    End Sub


    ''' <summary>
    ''' Runs for OK, Cancel, the window close box and error closes alike.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            'Leave the storing data part to the parent form
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", _
                          MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    Dim clsUKCensus As CBLCensus
                    Dim lngID As Integer

                    mudtUKCensusDetail = FormDataGet()
                    clsUKCensus = New CBLCensus
                    ' Set before saving so the required-name check below treats this as an OK
                    ' close.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = clsUKCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1901Census, mudtUKCensusDetail)
                End If
            End If

            ' Keeps the dialog open so the user can enter a surname or given name instead of
            ' losing the record.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True _
                And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered " _
                    & "to identify this person.", "Data Entry Issue", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' Handlers stay attached while the form stays open, so a cancelled close leaves the
            ' combos wired.
            If Not e.Cancel = True Then
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' An error during closing keeps the form open.
            e.Cancel = True

        End Try
    End Sub


    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from offering to save, so the edits are
    ''' dropped.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Close()

    End Sub

#End Region
End Class
