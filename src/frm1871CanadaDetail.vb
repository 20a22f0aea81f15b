''' <summary>
''' Edits one census detail record of type CBLCensus.CANCensusDetails in a modal dialog. ShowModal
''' binds the lookup combos, loads the record by ID through CBLCensus, can overlay some field values
''' from a second record, and then blocks in ShowDialog. The held record mudtCANCensusDetail is
''' shared by every step: FormDataFill and FormDataFillCopy write it into the controls, FormDataGet
''' writes the controls back into it, and CensusUpdate saves it. Saving happens from the OK button,
''' or from the Closing handler when mblnValueChange is True and the user agrees. Both paths refuse
''' to finish while RequireName is on and surname and given name are both blank.
''' </summary>
Public Class frm1871CanadaDetail

#Region "Data Definition/Event Interface"
    Private dsCensus As New DataSet()
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited. It is loaded in ShowModal and overwritten field by field in
    ''' FormDataGet, so any member not gathered from a control keeps its loaded value through the
    ''' save.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails

#End Region

#Region "Module-level data declarations"
    Private mclsDict As New CBLDictionary
    Private mclsForm As frmCanadaCensus = New frmCanadaCensus
    ''' <summary>
    ''' Passed unchanged to every CANCensusGet and CensusUpdate call, so loads and saves stay on the
    ''' same document type.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum

    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
#End Region

#Region "Properties"

    ''' <summary>
    ''' After a successful OK this holds the values just sent to CensusUpdate; before that it holds
    ''' the loaded record.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' When True, both the OK handler and the Closing handler block a save or close while surname
    ''' and given name are both blank; either one alone is enough.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

#End Region

#Region "Procedure to display the details of Canadan Census with New Child"


    ''' <summary>
    ''' The order matters. ControlsInit binds the combos before FormDataFill sets their
    ''' SelectedValue, and the loaded record stays in mudtCANCensusDetail even when a copy is shown.
    ''' For example, ID 12 with CopyDataID 40 displays values from record 40, but a save writes them
    ''' to record 12.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, ByVal DocType As CBLDoc.DocTypeEnum, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        menmDocType = DocType
        'Set Event Handler

        MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()

        Dim mclsCensus As New CBLCensus()
        Me.mudtCANCensusDetail = mclsCensus.CANCensusGet(Me.menmDocType, ID)
        FormDataFill(Me.mudtCANCensusDetail)

        ' The clear step empties the fields filled from record ID. Age, sex, M/S, line, and given
        ' name are left blank, because FormDataFillCopy does not set them.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim mudtCANCensusDetailCopy As Clooz.CBLCensus.CANCensusDetails = mclsCensus.CANCensusGet(Me.menmDocType, CopyDataID)
            FormDataFillCopy(mudtCANCensusDetailCopy)
        End If


        ' Reset after all filling, so the dialog opens with nothing counted as changed.
        mblnValueChange = False
        ' Blocks until the form closes. The caller then reads DialogResult and DetailData.
        Me.ShowDialog()
    End Sub
#End Region

#Region "Procedure that initializes all the form controls"

    ''' <summary>
    ''' Clears the form, caps the input lengths, and binds each lookup combo to its dictionary
    ''' DataSet, using the ID column as the value and the named column as the text.
    ''' </summary>
    Private Sub ControlsInit()


        MCommon.FormDataClear(Me)

        '---- insure that MaxLength MATCHES THE FIELD WIDTH for CHAR and VARCHAR FIELDS----
        Me.txtInhabited.MaxLength = 10
        Me.txtUninhabite.MaxLength = 10
        Me.txtConstruction.MaxLength = 10
        Me.txtShanties.MaxLength = 10
        Me.txtVessels.MaxLength = 10
        Me.txtMW.MaxLength = 10
        Me.txtAge.MaxLength = 10
        Me.txtSex.MaxLength = 10
        Me.txtFam.MaxLength = 10
        Me.txtLine.MaxLength = 10
        Me.txtPage.MaxLength = 10
        Me.txtBirthplace.MaxLength = 100
        Me.txtRemarks.MaxLength = 65535
        Me.cboNationality.TextBox.MaxLength = 100
        Me.cboOccupation.TextBox.MaxLength = 100
        Me.cboSurname.TextBox.MaxLength = 100
        Me.cboReligion.TextBox.MaxLength = 100
        Me.cboGiven.TextBox.MaxLength = 100

        Me.mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        Me.mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        Me.mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        Me.mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        Me.mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)

        '-------------- comboboxes -----------------

        MCommon.ComboInit(Me.cboSurname, Me.mdsSurname, "SurnameID", "Surname")
        ' The given-name combo displays the AlternateGiven column while still taking GivenID as
        ' its value.
        MCommon.ComboInit(Me.cboGiven, Me.mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboReligion, Me.mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(Me.cboOccupation, Me.mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(Me.cboNationality, Me.mdsNationality, "NationalityID", "Nationality")


        ' Fills the birth-month combo so that MonthID can be selected in the fill methods.
        MCommon.MonthComboFill(Me.cboBirthMonth)

    End Sub

#End Region

#Region "Form Data Fill Function"
    ''' <summary>
    ''' Fills only the household and place fields, the surname, and the lookups from a source
    ''' record. The person-specific age, sex, M/S, line, and given name are not copied.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As Clooz.CBLCensus.CANCensusDetails)

        'FILL ALL TEXT BOXES
        Me.txtBirthplace.Text = CANCensusDetail.BirthPlace
        Me.txtConstruction.Text = CANCensusDetail.Constraction
        Me.txtFam.Text = CANCensusDetail.Families
        Me.txtInhabited.Text = CANCensusDetail.Inhabited
        Me.txtPage.Text = CANCensusDetail.Page.Trim
        Me.txtRemarks.Text = CANCensusDetail.Remarks
        Me.txtShanties.Text = CANCensusDetail.Shanties
        Me.txtUninhabite.Text = CANCensusDetail.Uninhabited
        Me.txtVessels.Text = CANCensusDetail.Vessels
        'END TEXT FIELDS

        'FILL ALL COMBO BOXES
        Me.cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        Me.cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        Me.cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        Me.cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        Me.cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        'END ALL COMBO BOXES

        'CHECK BOXES
        Me.chkMarried.Checked = CANCensusDetail.MarriedInYear
        Me.chkSchool.Checked = CANCensusDetail.French
        Me.chkDeaf.Checked = CANCensusDetail.DeafChk
        Me.chkBlind.Checked = CANCensusDetail.BlindChk
        Me.chkUnsound.Checked = CANCensusDetail.Unsound
        Me.chkRead.Checked = CANCensusDetail.UnableRead
        Me.chkWrite.Checked = CANCensusDetail.UnableWrite


    End Sub

    ''' <summary>
    ''' Shows every editable field of the loaded record. Line and page are trimmed here because
    ''' FormDataGet stores them through PaddedStr with width 5.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As Clooz.CBLCensus.CANCensusDetails)

        'FILL ALL TEXT BOXES
        Me.txtAge.Text = CANCensusDetail.Age
        Me.txtBirthplace.Text = CANCensusDetail.BirthPlace
        Me.txtConstruction.Text = CANCensusDetail.Constraction
        Me.txtFam.Text = CANCensusDetail.Families
        Me.txtInhabited.Text = CANCensusDetail.Inhabited
        Me.txtLine.Text = CANCensusDetail.LineNo.Trim
        Me.txtMW.Text = CANCensusDetail.M_S
        Me.txtPage.Text = CANCensusDetail.Page.Trim
        Me.txtRemarks.Text = CANCensusDetail.Remarks
        Me.txtSex.Text = CANCensusDetail.Sex
        Me.txtShanties.Text = CANCensusDetail.Shanties
        Me.txtUninhabite.Text = CANCensusDetail.Uninhabited
        Me.txtVessels.Text = CANCensusDetail.Vessels
        'END TEXT FIELDS

        'FILL ALL COMBO BOXES
        Me.cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        Me.cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        Me.cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        Me.cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        Me.cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        Me.cboBirthMonth.SelectedValue = IIf(CANCensusDetail.MonthID = 0, Nothing, CANCensusDetail.MonthID)
        'END ALL COMBO BOXES

        'CHECK BOXES
        Me.chkMarried.Checked = CANCensusDetail.MarriedInYear
        Me.chkSchool.Checked = CANCensusDetail.French
        Me.chkDeaf.Checked = CANCensusDetail.DeafChk
        Me.chkBlind.Checked = CANCensusDetail.BlindChk
        Me.chkUnsound.Checked = CANCensusDetail.Unsound
        Me.chkRead.Checked = CANCensusDetail.UnableRead
        Me.chkWrite.Checked = CANCensusDetail.UnableWrite


    End Sub

#End Region

#Region "Event to the Ok Button"

    ''' <summary>
    ''' Saves, then always closes unless a required name is missing; the Closing handler still
    ''' runs and may cancel the close.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Uses the same blank-name test as the Closing handler, so a save is never attempted with
        ' both names missing.
        If Me.mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting None keeps the dialog open even if the button carries its own DialogResult.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Exit Sub
        End If
        Try
            mudtCANCensusDetail = FormDataGet()
            Dim lngDOCID As Integer

            Dim mclsCensus As New CBLCensus()
            lngDOCID = mclsCensus.CensusUpdate(Me.menmDocType, Me.mudtCANCensusDetail)


            ' Cleared before closing, so the Closing handler does not ask to save again.
            mblnValueChange = False
            ' In a modal dialog, setting OK starts the close, which runs the Closing handler.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On any failure the record is not reported as saved, and the dialog closes with
            ' Cancel. The Closing handler skips its name check because the result is not OK.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

#End Region

#Region "Form Data is retrieved and copied to a CensusDetail type variable"
    ''' <summary>
    ''' Copies every control into mudtCANCensusDetail and returns that same record, so the field and
    ''' the result always agree after a call.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails

        '----- retrieve data from all TEXT BOXES
        mudtCANCensusDetail.Age = Me.txtAge.Text
        mudtCANCensusDetail.BirthPlace = Me.txtBirthplace.Text
        mudtCANCensusDetail.Constraction = Me.txtConstruction.Text
        mudtCANCensusDetail.Families = Me.txtFam.Text
        mudtCANCensusDetail.Inhabited = Me.txtInhabited.Text
        ' Line and page are passed through PaddedStr with width 5 before storage, and FormDataFill
        ' trims them again on display.
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(Me.txtLine.Text, 5)
        mudtCANCensusDetail.M_S = Me.txtMW.Text
        mudtCANCensusDetail.Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
        mudtCANCensusDetail.Remarks = Me.txtRemarks.Text
        mudtCANCensusDetail.Sex = Me.txtSex.Text
        mudtCANCensusDetail.Shanties = Me.txtShanties.Text
        mudtCANCensusDetail.Uninhabited = Me.txtUninhabite.Text
        mudtCANCensusDetail.Vessels = Me.txtVessels.Text
        '------- End data retrieval from all text boxes --------------

        '----- retrieve data from all COMBO BOXES
        mudtCANCensusDetail.GivenID = IIf(Me.cboGiven.Text.Length = 0, 0, Me.cboGiven.SelectedValue)
        mudtCANCensusDetail.SurnameID = IIf(Me.cboSurname.Text.Length = 0, 0, Me.cboSurname.SelectedValue)
        mudtCANCensusDetail.ReligionID = IIf(Me.cboReligion.Text.Length = 0, 0, Me.cboReligion.SelectedValue)
        mudtCANCensusDetail.OccupationID = IIf(Me.cboOccupation.Text.Length = 0, 0, Me.cboOccupation.SelectedValue)
        mudtCANCensusDetail.NationalityID = IIf(Me.cboNationality.Text.Length = 0, 0, Me.cboNationality.SelectedValue)
        mudtCANCensusDetail.MonthID = IIf(Me.cboBirthMonth.Text.Length = 0, 0, Me.cboBirthMonth.SelectedValue)
        '------- End data retrieval from all COMBO boxes --------------

        'CHECK BOXES
        mudtCANCensusDetail.MarriedInYear = Me.chkMarried.Checked
        mudtCANCensusDetail.French = Me.chkSchool.Checked
        mudtCANCensusDetail.DeafChk = Me.chkDeaf.Checked
        mudtCANCensusDetail.BlindChk = Me.chkBlind.Checked
        mudtCANCensusDetail.Unsound = Me.chkUnsound.Checked
        mudtCANCensusDetail.UnableRead = Me.chkRead.Checked
        mudtCANCensusDetail.UnableWrite = Me.chkWrite.Checked

        '------- Data from Surname and given name for form identification--------
        mudtCANCensusDetail.Surname = Me.cboSurname.Text
        mudtCANCensusDetail.GivenName = Me.cboGiven.Text
        '--------- End data retrieval from TOP onfiform identification --------------

        'Set UpdateDate and UpdatedBy to current date and signed in user
        '             if any column in the row is filled in
        With mudtCANCensusDetail
            ' An entirely empty form is stored with the default date and a blank user instead of
            ' today and the signed-in user.
            If MCommon.IsFormDataFilled(Me) = True Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate
                .UpdatedBy = ""
            End If
        End With

        Return mudtCANCensusDetail
    End Function
#End Region

#Region "Event to the Cancel Button"

    ''' <summary>
    ''' Clearing mblnValueChange first makes the Closing handler skip its save prompt, so edits are
    ''' discarded.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()  'close form, returing DialogResult.cancel to the calling form

    End Sub
#End Region

#Region " Saves changes to database when exit with pressing the Cancel button "

    ''' <summary>
    ''' This runs on every close: OK, Cancel, the error path, or the window's own close box.
    ''' </summary>
    Private Sub frm1871CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Only prompts when some code has set mblnValueChange to True. The OK and Cancel
            ' handlers both clear it before closing.
            If mblnValueChange = True Then
                Select Case MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!")
                    Case MsgBoxResult.Yes
                        Me.mudtCANCensusDetail = Me.FormDataGet() 'get form data
                        Dim lngDOCID As Integer
                        Dim mclsCensus As New CBLCensus()
                        ' The save is skipped while a required name is missing, but the result is
                        ' still set to OK so that the name check below runs and cancels the close.
                        If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngDOCID = mclsCensus.CensusUpdate(Me.menmDocType, Me.mudtCANCensusDetail)
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End Select
            End If

            ' Runs after any save above, which is skipped while the name is missing.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And Me.mbRequireName = True Then
                'If the form is closing because of the save button, verify name is filled in
                If Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
                    MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    'cancel closing form
                    e.Cancel = True
                End If
            End If
            ' The False call undoes the True call made in ShowModal, and it runs only once the
            ' close is certain. A cancelled close therefore keeps the combo handling in place.
            If e.Cancel = False Then MComboFly.AddHandlerToComboEditBox(Me, False)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
               "Description: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' Any error keeps the form open, so the user's data is not lost.
            e.Cancel = True
        End Try
    End Sub

#End Region


End Class
