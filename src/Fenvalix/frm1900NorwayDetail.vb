' A modal dialog for viewing and editing one person's row of the 1900 Norway census. ShowModal
' loads the row by ID and fills the controls, optionally overlaying some fields from a second row,
' then blocks in ShowDialog. Saving goes through FormDataGet, which copies the controls back into
' the loaded record, and then CensusUpdate; both the Save button and the Closing prompt take this
' route. The mblnValueChange flag decides whether closing asks to save, and RequireName makes a
' save with a blank surname and blank given name be refused.
#Region " Option Explicits "

Option Strict On
Option Explicit On 

Imports Clooz
#End Region

#Region " Imports "

Imports Clooz.CBLCensus
Imports Clooz.CBLDoc

#End Region

Namespace Global.Fenvalix
Public Class frm1900NorwayDetail

#Region "Variables"

    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' The record loaded in ShowModal. FormDataGet overwrites only the fields it lists, so any
    ''' other fields of the loaded row are kept when it is written back.
    ''' </summary>
    Private mudtFORCensusDetail As FORCensusDetails
    ''' <summary>
    ''' Holds the caller form passed to ShowModal; the CType there throws if the caller is not a
    ''' frmNorwayCensus.
    ''' </summary>
    Private mclsForm As New frmNorwayCensus
    Private mclsDict As New CBLDictionary
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsRelation As New DataSet

#End Region

#Region "Subroutine & Functions"

    ''' <summary>
    ''' After a successful save, gives the caller the record as it was written.
    ''' </summary>
    Public ReadOnly Property DetailData() As FORCensusDetails
        Get
            Return mudtFORCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Is read only by the Save and Closing handlers, so the caller must set it before ShowModal,
    ''' because ShowDialog blocks until the dialog closes.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: ControlsInit must bind the combos before FormDataFill sets their
    ''' SelectedValue. Converting ID from Long to Integer throws OverflowException above
    ''' Integer.MaxValue. The edit handlers added here are removed again only by the Closing
    ''' handler.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = CType(Form, frmNorwayCensus)
        AddHandlerToComboEditBox(Me, True)
        'Controls Initialization
        ControlsInit()
        Dim clsCensusLoad As New CBLCensus
        mudtFORCensusDetail = clsCensusLoad.FORCensusGet(DocTypeEnum.dtNRW1900Census, CType(ID, Integer), 13)

        FormDataFill(mudtFORCensusDetail)
        ' With a copy source, the form is cleared and filled from that other row, but
        ' mudtFORCensusDetail still holds the row for ID, so a save writes the copied values into
        ' the ID row. Line, sex, given name and relation are left blank.
        If CopyDataID <> -1 Then
            Dim udtTemp As FORCensusDetails
            MCommon.FormDataClear(Me)
            udtTemp = clsCensusLoad.FORCensusGet(DocTypeEnum.dtNRW1900Census, CopyDataID, 13)
            FormDataFillCopy(udtTemp)
        End If

        ' Reset after filling, because filling the controls may itself count as an edit; nothing
        ' in this class sets the flag to True.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps input lengths, and reloads the five dictionaries each time the dialog
    ''' is shown.
    ''' </summary>
    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        txtDisabled.MaxLength = 100
        txtAbsent.MaxLength = 10
        txtResidence.MaxLength = 100
        txtBirthplace.MaxLength = 100
        txtCitizenship.MaxLength = 100
        txtBirthYear.MaxLength = 10
        txtMaritalStatus.MaxLength = 100

        txtLivingStatus.MaxLength = 100
        txtSex.MaxLength = 10
        txtLineNumber.MaxLength = 10
        txtPage.MaxLength = 10
        txtRemarks.MaxLength = 65535
        cboReligion.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboRelation.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' FormDataFill and FormDataGet treat each combo's SelectedValue as the ID column named
        ' here.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")

        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")

        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")

        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")


    End Sub
    ''' <summary>
    ''' Page and Line are trimmed of surrounding spaces before display, since FormDataGet stores
    ''' them through PaddedStr.
    ''' </summary>
    Private Sub FormDataFill(ByVal FORCensusDetail As FORCensusDetails)

        txtPage.Text = FORCensusDetail.Page.Trim
        txtLineNumber.Text = FORCensusDetail.Line.Trim
        txtSex.Text = FORCensusDetail.Sex
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtRemarks.Text = FORCensusDetail.Remarks

        txtMaritalStatus.Text = FORCensusDetail.MartialStatus
        txtBirthYear.Text = FORCensusDetail.DateBirth
        txtLivingStatus.Text = FORCensusDetail.LivingStatus
        txtMaritalStatus.Text = FORCensusDetail.MartialStatus
        txtRemarks.Text = FORCensusDetail.Remarks
        txtCitizenship.Text = FORCensusDetail.Citizenship
        txtAbsent.Text = FORCensusDetail.AbsentResidence
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtResidence.Text = FORCensusDetail.Residence

        ' An Integer compared with Nothing tests for 0, so a stored ID of 0 clears the selection
        ' instead of looking for an item with value 0. For example, GivenID = 0 leaves cboGiven
        ' with no selection.
        cboGiven.SelectedValue = CType(IIf(FORCensusDetail.GivenID = Nothing, Nothing, FORCensusDetail.GivenID), System.Object)
        cboSurname.SelectedValue = CType(IIf(FORCensusDetail.SurnameID = Nothing, Nothing, FORCensusDetail.SurnameID), System.Object)
        cboOccupation.SelectedValue = CType(IIf(FORCensusDetail.OccupationID = Nothing, Nothing, FORCensusDetail.OccupationID), System.Object)
        cboReligion.SelectedValue = CType(IIf(FORCensusDetail.ReligionID = Nothing, Nothing, FORCensusDetail.ReligionID), System.Object)
        cboRelation.SelectedValue = CType(IIf(FORCensusDetail.RelationID = Nothing, Nothing, FORCensusDetail.RelationID), System.Object)

    End Sub

    ''' <summary>
    ''' Copies only the fields that plausibly carry over to another person, leaving the identifying
    ''' ones blank.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As FORCensusDetails)

        txtPage.Text = FORCensusDetail.Page.Trim
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtRemarks.Text = FORCensusDetail.Remarks
        txtBirthYear.Text = FORCensusDetail.DateBirth
        txtLivingStatus.Text = FORCensusDetail.LivingStatus
        txtMaritalStatus.Text = FORCensusDetail.MartialStatus
        txtRemarks.Text = FORCensusDetail.Remarks
        txtCitizenship.Text = FORCensusDetail.Citizenship
        txtAbsent.Text = FORCensusDetail.AbsentResidence
        txtDisabled.Text = FORCensusDetail.MentallyIll
        txtResidence.Text = FORCensusDetail.Residence


        cboSurname.SelectedValue = CType(IIf(FORCensusDetail.SurnameID = Nothing, Nothing, FORCensusDetail.SurnameID), System.Object)
        cboOccupation.SelectedValue = CType(IIf(FORCensusDetail.OccupationID = Nothing, Nothing, FORCensusDetail.OccupationID), System.Object)
        cboReligion.SelectedValue = CType(IIf(FORCensusDetail.ReligionID = Nothing, Nothing, FORCensusDetail.ReligionID), System.Object)

    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Try
            ' The row is not written when a required name is missing. The Closing handler then
            ' reports it and keeps the dialog open.
            If (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then
                mblnValueChange = False
                Return
            End If
            ' Setting DialogResult closes the modal dialog and raises Closing. By then
            ' mblnValueChange is False, so no second save prompt appears.
            mudtFORCensusDetail = FormDataGet()
            Dim clsCensusCrud As New CBLCensus
            Dim lngID As Integer

            lngID = clsCensusCrud.CensusUpdate(DocTypeEnum.dtNRW1900Census, mudtFORCensusDetail)
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: FENVALIX." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                          vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works directly on mudtFORCensusDetail and returns it, so the field stays in step with what
    ''' is saved.
    ''' </summary>
    Private Function FormDataGet() As FORCensusDetails
        mudtFORCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtFORCensusDetail.Line = PaddedStr(txtLineNumber.Text, 5)
        mudtFORCensusDetail.Sex = txtSex.Text
        mudtFORCensusDetail.BirthPlace = txtBirthplace.Text
        mudtFORCensusDetail.DateBirth = txtBirthYear.Text
        mudtFORCensusDetail.MartialStatus = txtMaritalStatus.Text

        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.LivingStatus = txtLivingStatus.Text
        mudtFORCensusDetail.Citizenship = txtCitizenship.Text
        mudtFORCensusDetail.AbsentResidence = txtAbsent.Text
        mudtFORCensusDetail.MentallyIll = txtDisabled.Text
        mudtFORCensusDetail.Relationship = cboRelation.Text
        mudtFORCensusDetail.Residence = txtResidence.Text

        ' An empty combo text stores 0, which FormDataFill turns back into no selection. Otherwise
        ' the bound value is converted with CInt. The texts of surname, given name and relation
        ' are stored alongside the IDs.
        mudtFORCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtFORCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtFORCensusDetail.OccupationID = CInt(IIf((cboOccupation.Text.Length = 0), 0, cboOccupation.SelectedValue))
        mudtFORCensusDetail.ReligionID = CInt(IIf((cboReligion.Text.Length = 0), 0, cboReligion.SelectedValue))
        mudtFORCensusDetail.Surname = cboSurname.Text
        mudtFORCensusDetail.GivenName = cboGiven.Text
        mudtFORCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))

        ' The edit stamp is set only when IsFormDataFilled reports data on the form. Otherwise the
        ' default date and an empty user are stored.
        If (IsFormDataFilled(Me)) Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = GetDefDate()
            mudtFORCensusDetail.UpdatedBy = ""
        End If
        Return mudtFORCensusDetail
    End Function

    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag stops Closing from offering to save what was typed.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close: the Save button, Cancel, the window's close box, and the Close call in
    ''' the Save error path.
    ''' </summary>
    Private Sub frm1900NorwayDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If (MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", _
                           MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes) Then
                    ' Answering Yes marks the dialog OK even when the name rule then blocks the
                    ' update. The check below then cancels the close, so the user can add a name;
                    ' mblnValueChange stays True, so the next close asks again.
                    mudtFORCensusDetail = FormDataGet()
                    Dim clsCensusCrud As New CBLCensus
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Dim lngID As Integer
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = clsCensusCrud.CensusUpdate(DocTypeEnum.dtNRW1900Census, mudtFORCensusDetail)
                End If
            End If

            ' Also catches the case where Save returned early without setting OK, as long as
            ' DialogResult already holds OK.
            If (Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireName) Then
                If (cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then
                    MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            End If

            ' Handlers are removed only when the form really closes, which keeps them in place
            ' while a cancelled close leaves the dialog open.
            If (Not (e.Cancel)) Then
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            MsgBox("Project Name: FENVALIX." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
                          vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' An error here keeps the dialog open instead of letting it close half-saved.
            e.Cancel = True
        End Try

    End Sub

#End Region

End Class
End Namespace
