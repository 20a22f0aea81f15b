' Edit dialog for one 1916 Canada census detail record. ShowModal prepares the controls and the
' dictionary-bound combos, loads the record by ID through CBLCensus and fills the form. When a
' second ID is given, it first clears the form and refills part of it from that other record, then
' shows the dialog modally. FormDataGet copies the controls back onto the loaded record, which
' both the exit button and the Closing prompt pass to CensusUpdate. mblnValueChange decides
' whether Closing offers to save, and RequireName decides whether a close with no surname or given
' name is refused.
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports System.ComponentModel

Public Class frm1916CanadaDetail
    Private dsCensus As DataSet = New DataSet
    Private daCensus1 As OleDb.OleDbDataAdapter
    Private strPerson As Object
    ''' <summary>
    ''' Backs RequireName. When True, saving is skipped and closing is refused while both the
    ''' surname and given-name combos are blank after trimming.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Unsaved-changes flag read by the Closing handler. ShowModal, Exit and Cancel clear it, so
    ''' closing after them does not prompt.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Record loaded in ShowModal. FormDataGet writes the controls onto it, so fields the form
    ''' never shows keep their loaded values.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Private mclsDict As CBLDictionary = New CBLDictionary
    ''' <summary>
    ''' Replaced by the form passed to ShowModal.
    ''' </summary>
    Private mclsForm As frmCanadaCensus = New frmCanadaCensus
    ''' <summary>
    ''' Dictionary lists reloaded in ControlsInit and used as combo data sources.
    ''' </summary>
    Public mdsGiven As DataSet = New DataSet
    Public mdsSurname As DataSet = New DataSet
    Public mdsOccupation As DataSet = New DataSet
    Public mdsReligion As DataSet = New DataSet
    Public mdsNationality As DataSet = New DataSet
    Public mdsRelation As DataSet = New DataSet


    ''' <summary>
    ''' After the dialog closes, this holds the record as last gathered by FormDataGet, or as loaded
    ''' if no save path ran.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return Me.mudtCANCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        Get
            Return Me.mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            Me.mbRequireName = Value
        End Set
    End Property

    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)


        ' The assignment converts the caller's form to frmCanadaCensus, so a form of another type
        ' fails here at run time.
        Me.mclsForm = Form
        ' Attached here and detached in Closing once a close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'init frm
        Me.ControlsInit()

        'Read data from DB
        Dim clsCensus As CBLCensus = New CBLCensus
        Me.mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1916Census, ID)

        'fill the page with data
        Me.FormDataFill(Me.mudtCANCensusDetail)
        ' Copy mode clears the form and refills it from the CopyDataID record, but
        ' mudtCANCensusDetail still holds the ID record. A save therefore writes the copied values
        ' under ID. Line, given name, relation, occupation, MilSvc, Sex, M_S, Age, ClassWorker and
        ' WhereEmployed are not copied and stay blank.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim udCensusDetail As CBLCensus.CANCensusDetails = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1916Census, CopyDataID)
            Me.FormDataFillCopy(udCensusDetail)
        End If


        ' Cleared after all filling, so the dialog opens marked as unchanged.
        Me.mblnValueChange = False

        ' Blocks until the dialog closes; callers then read DetailData.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form, caps input lengths, then reloads the six dictionary datasets and binds each
    ''' to its combo, with the ID column as value and the name column as display. The month combo is
    ''' filled separately. Must run before the fill methods, since they select combo items by ID.
    ''' </summary>
    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        'Max data lengths
        Me.txtDay.MaxLength = 10
        Me.cboMonth.TextBox.MaxLength = 100
        Me.txtYear.MaxLength = 10
        Me.txtPage.MaxLength = 10
        Me.txtLine.MaxLength = 10
        Me.txtDwell.MaxLength = 10
        Me.txtFam.MaxLength = 10
        Me.cboGiven.TextBox.MaxLength = 100
        Me.cboSurname.TextBox.MaxLength = 100
        Me.txtMilSvc.MaxLength = 100
        Me.txtTownShip.MaxLength = 100
        Me.txtRange.MaxLength = 100
        Me.txtMeridian.MaxLength = 100
        Me.txtMunicipality.MaxLength = 100
        Me.txtSex.MaxLength = 10
        Me.txtMS.MaxLength = 100
        Me.txtAge.MaxLength = 10
        Me.txtBirthPlace.MaxLength = 100
        Me.cboReligion.TextBox.MaxLength = 100
        Me.txtYearImmigrated.MaxLength = 10
        Me.txtYearNat.MaxLength = 10
        Me.txtRace.MaxLength = 100
        Me.txtMTongue.MaxLength = 100
        Me.txtOA.MaxLength = 10
        Me.txtWhereEmployed.MaxLength = 100
        Me.cboNationality.TextBox.MaxLength = 100
        Me.cboOccupation.TextBox.MaxLength = 100
        Me.cboRelation.TextBox.MaxLength = 100
        Me.txtRemarks.MaxLength = 65535

        Me.mdsGiven = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        Me.mdsSurname = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        Me.mdsReligion = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        Me.mdsNationality = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        Me.mdsOccupation = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        Me.mdsRelation = Me.mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        'Load combo boxes data sources 
        MCommon.ComboInit(Me.cboSurname, Me.mdsSurname, "SurnameID", "Surname")
        ' Given names display the AlternateGiven column while their value stays GivenID.
        MCommon.ComboInit(Me.cboGiven, Me.mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboOccupation, Me.mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(Me.cboReligion, Me.mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(Me.cboNationality, Me.mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(Me.cboRelation, Me.mdsRelation, "RelationID", "Relation")
        MCommon.MonthComboFill(Me.cboMonth)

    End Sub

    ''' <summary>
    ''' Puts every stored field into its control. Page and LineNo are trimmed to remove the padding
    ''' that FormDataGet adds on save.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        With CANCensusDetail
            Me.txtDay.Text = .Day
            Me.txtYear.Text = .Year
            Me.txtPage.Text = .Page.Trim
            Me.txtLine.Text = .LineNo.Trim
            Me.txtDwell.Text = .DwellingNo
            Me.txtFam.Text = .Families
            Me.txtMilSvc.Text = .MilSvc
            Me.txtTownShip.Text = .Township
            Me.txtRange.Text = .Range
            Me.txtMeridian.Text = .Meridian
            Me.txtMunicipality.Text = .PostAddress
            Me.txtSex.Text = .Sex
            Me.txtMS.Text = .M_S
            Me.txtAge.Text = .Age
            Me.txtBirthPlace.Text = .BirthPlace
            Me.txtYearImmigrated.Text = .YearImmi
            Me.txtYearNat.Text = .YearNat
            Me.txtRace.Text = .Race
            Me.txtMTongue.Text = .MotherTongue
            Me.txtOA.Text = .ClassWorker
            Me.txtWhereEmployed.Text = .WhereEmployed
            Me.txtRemarks.Text = .Remarks
            Me.chkEnglish.Checked = .English
            Me.chkFrench.Checked = .French
            Me.chkRead.Checked = .Read
            Me.chkWrite.Checked = .Write
            ' A zero ID means no choice, so it maps to Nothing and leaves the combo unselected.
            ' For example, RelationID 0 clears cboRelation, while 7 selects the item whose
            ' RelationID is 7.
            Me.cboRelation.SelectedValue = IIf(.RelationID = 0, Nothing, .RelationID)
            Me.cboGiven.SelectedValue = IIf(.GivenID = 0, Nothing, .GivenID)
            Me.cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            Me.cboMonth.SelectedValue = IIf(.MonthID = 0, Nothing, .MonthID)
            Me.cboReligion.SelectedValue = IIf(.ReligionID = 0, Nothing, .ReligionID)
            Me.cboOccupation.SelectedValue = IIf(.OccupationID = 0, Nothing, .OccupationID)
            Me.cboNationality.SelectedValue = IIf(.NationalityID = 0, Nothing, .NationalityID)

        End With
    End Sub

    ''' <summary>
    ''' Fills only a subset of controls; the rest keep the cleared state left by FormDataClear in
    ''' ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        With CANCensusDetail
            Me.txtDay.Text = .Day
            Me.txtYear.Text = .Year
            Me.txtPage.Text = .Page.Trim
            Me.txtDwell.Text = .DwellingNo
            Me.txtFam.Text = .Families
            Me.txtTownShip.Text = .Township
            Me.txtRange.Text = .Range
            Me.txtMeridian.Text = .Meridian
            Me.txtMunicipality.Text = .PostAddress
            Me.txtBirthPlace.Text = .BirthPlace
            Me.txtYearImmigrated.Text = .YearImmi
            Me.txtYearNat.Text = .YearNat
            Me.txtRace.Text = .Race
            Me.txtMTongue.Text = .MotherTongue
            Me.txtRemarks.Text = .Remarks
            Me.chkEnglish.Checked = .English
            Me.chkFrench.Checked = .French
            Me.chkRead.Checked = .Read
            Me.chkWrite.Checked = .Write
            Me.cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            Me.cboMonth.SelectedValue = IIf(.MonthID = 0, Nothing, .MonthID)
            Me.cboReligion.SelectedValue = IIf(.ReligionID = 0, Nothing, .ReligionID)
            Me.cboNationality.SelectedValue = IIf(.NationalityID = 0, Nothing, .NationalityID)

        End With
    End Sub

    ''' <summary>
    ''' Close runs in Finally, so closing is attempted even when saving fails. Nothing is written
    ''' while a required name is missing, and Closing then cancels the close.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Me.mudtCANCensusDetail = Me.FormDataGet()

            'write data to DB
            Dim clsCensus As New CBLCensus
            ' Both name checks use Trim, so a name made only of spaces counts as blank.
            If Not (Me.mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then Dim intRet As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1916Census, Me.mudtCANCensusDetail)
            Me.mblnValueChange = False
            ' Setting DialogResult on a modal dialog starts the close. Closing then runs with the
            ' change flag already cleared, so only its name check applies.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch oExcept As Exception
            ' Source is built from the exception's TargetSite as type name and method name.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbCrLf & _
                    "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
            ' If the failure came before the flag was cleared, Closing may still offer to save.
            Me.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Copies every control back onto mudtCANCensusDetail and returns it. A combo ID becomes 0 when
    ''' the combo text is empty and its selected value otherwise; surname and given name are also
    ''' stored as typed text.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        With Me.mudtCANCensusDetail
            .Day = Me.txtDay.Text
            .Year = Me.txtYear.Text
            ' Page and LineNo are stored through PaddedStr with width 5, and FormDataFill trims
            ' them back.
            .Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
            .LineNo = MCommon.PaddedStr(Me.txtLine.Text, 5)
            .DwellingNo = Me.txtDwell.Text
            .Families = Me.txtFam.Text
            .MilSvc = Me.txtMilSvc.Text
            .Township = Me.txtTownShip.Text
            .Range = Me.txtRange.Text
            .Meridian = Me.txtMeridian.Text
            .PostAddress = Me.txtMunicipality.Text
            .Relation = Me.cboRelation.Text
            .Sex = Me.txtSex.Text
            .M_S = Me.txtMS.Text
            .Age = Me.txtAge.Text
            .BirthPlace = Me.txtBirthPlace.Text
            .YearImmi = Me.txtYearImmigrated.Text
            .YearNat = Me.txtYearNat.Text
            .Race = Me.txtRace.Text
            .MotherTongue = Me.txtMTongue.Text
            .ClassWorker = Me.txtOA.Text
            .WhereEmployed = Me.txtWhereEmployed.Text
            .Remarks = Me.txtRemarks.Text
            .English = Me.chkEnglish.Checked
            .French = Me.chkFrench.Checked
            .Read = Me.chkRead.Checked
            .Write = Me.chkWrite.Checked
            .RelationID = IIf(Me.cboRelation.Text.Length = 0, 0, Me.cboRelation.SelectedValue)
            .GivenID = IIf(Me.cboGiven.Text.Length = 0, 0, Me.cboGiven.SelectedValue)
            .SurnameID = IIf(Me.cboSurname.Text.Length = 0, 0, Me.cboSurname.SelectedValue)
            .MonthID = IIf(Me.cboMonth.Text.Length = 0, 0, Me.cboMonth.SelectedValue)
            .ReligionID = IIf(Me.cboReligion.Text.Length = 0, 0, Me.cboReligion.SelectedValue)
            .OccupationID = IIf(Me.cboOccupation.Text.Length = 0, 0, Me.cboOccupation.SelectedValue)
            .NationalityID = IIf(Me.cboNationality.Text.Length = 0, 0, Me.cboNationality.SelectedValue)
            .Surname = Me.cboSurname.Text
            .GivenName = Me.cboGiven.Text
            ' Audit fields: a form holding data gets today's date and the current user, while an
            ' empty form gets the default date and no user.
            If MCommon.IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate
                .UpdatedBy = ""
            End If
        End With
        Return Me.mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag first keeps Closing from prompting. Close on a modal dialog sets the
    ''' result to Cancel, so the name check in Closing does not block either.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path: Exit, Cancel, the title-bar button and the Close in Exit's error
    ''' handler.
    ''' </summary>
    Private Sub frm1916CanadaDetail_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Try
            If Me.mblnValueChange Then
                ' Answering No leaves DialogResult as it was, so the close goes ahead without
                ' saving.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    Me.mudtCANCensusDetail = Me.FormDataGet()

                    'write data to DB
                    Dim clsCensus As New CBLCensus
                    If Not (Me.mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then Dim intRet As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1916Census, Me.mudtCANCensusDetail)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            ' Also reached after Exit, which sets OK even when the save was skipped.
            If (Me.DialogResult = Windows.Forms.DialogResult.OK) And (Me.mbRequireName = True) And (Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The dialog stays open, and nothing above was saved. The change flag is still set
                ' then, so the next close asks again.
                e.Cancel = True
            End If

            ' Detaching only on a real close keeps the combo handlers live while the dialog stays
            ' open.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch oExcept As Exception
            ' An error here cancels the close, so the form stays open with its data.
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbCrLf & _
                    "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
