' A modal editor for one census detail record. ShowModal clears and configures the controls, loads
' the lookup dictionaries into the combo boxes, fetches the record for the given ID and fills the
' screen, optionally replacing it with household values copied from another record. Exit and a
' "Yes" to the closing prompt both read the controls back through FormDataGet into the shared
' mudtCANCensusDetail and save it with CBLCensus.CensusUpdate. The closing handler can also refuse
' an OK close when a name is required but blank. The combo-edit handler added at the start of
' ShowModal is removed only once closing goes ahead.
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Public Class frm1935CanadaDetail
    Inherits System.Windows.Forms.Form

    Dim dsCensus As New DataSet
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' When True, the Closing handler blocks a close with an OK result while both the surname and
    ''' given name are blank; it defaults to False.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property
    ''' <summary>
    ''' Only a True value makes the Closing handler offer to save; this form sets it to False after
    ''' loading, after saving and on Cancel.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the record loaded for the ID passed to ShowModal; FormDataGet overwrites its fields
    ''' from the controls, so any field it does not assign keeps the loaded value when saved.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    Dim mclsDict As New CBLDictionary
    ''' <summary>
    ''' Set from the Form argument of ShowModal, so that argument must convert to frmCanadaCensus or
    ''' the assignment throws.
    ''' </summary>
    Dim mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' After ShowDialog returns, this carries the values last gathered by FormDataGet if a save
    ''' ran, otherwise the record as loaded.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails
        Get
            Return mudtCANCensusDetail
        End Get
    End Property
    ''' <summary>
    ''' Each dataset is replaced in ControlsInit by the dictionary result that backs the matching
    ''' combo box.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsNationality As New DataSet
    Public mdsRelation As New DataSet
    ''' <summary>
    ''' ControlsInit must run before FormDataFill because setting SelectedValue only finds an entry
    ''' once the combos are bound to their datasets.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtCensusDetail As CBLCensus.CANCensusDetails

        mclsForm = Form

        ' Paired with the removal at the end of the Closing handler, which runs only when the
        ' close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim com As New CBLCensus
        mudtCANCensusDetail = com.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921CensusNL, ID)
        FormDataFill(mudtCANCensusDetail)
        ' With a CopyDataID, the screen shows the other record's household values, but saving
        ' still writes to the record loaded for ID.
        If CopyDataID <> -1 Then
            ' added in Version 2.3.3 for copy previous
            MCommon.FormDataClear(Me)
            udtCensusDetail = com.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CopyDataID)
            FormDataFillCopy(udtCensusDetail)
        End If
        ' Reset after filling so that loading data is not itself treated as an unsaved change.
        mblnValueChange = False
        ' Blocks until the dialog closes; the result is read afterwards through DetailData or
        ' DialogResult.
        Me.ShowDialog()

    End Sub
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        ' Free-text fields allow 100 characters, numeric-style fields 10 and remarks 65535.
        txtClassWorker.MaxLength = 100
        txtIndustry.MaxLength = 100
        txtMotherPlaceBorn.MaxLength = 100
        txtFathersBirthPlace.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboReligion.TextBox.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtTotalEarnings.MaxLength = 10
        txtReadWrite.MaxLength = 10
        txtMonthSchool.MaxLength = 10
        txtYearNat.MaxLength = 10
        txtYearImmigrated.MaxLength = 10
        txtAge.MaxLength = 10
        txtStatus.MaxLength = 10
        txtStreetNumber.MaxLength = 10
        txtSex.MaxLength = 10
        txtRooms.MaxLength = 10
        txtAmmount.MaxLength = 10
        txtOR.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        txtFam.MaxLength = 10
        txtDW.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        cboRelation.TextBox.MaxLength = 100

        ' combobox init
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' SelectedValue is set and read as an ID elsewhere, so the ID column named here is what
        ' each combo's SelectedValue carries.
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        MCommon.ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")

    End Sub


    ''' <summary>
    ''' Copies location, household and background fields only, leaving the person-specific fields to
    ''' be entered fresh.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)
        'the fields below are in the screen but not in the file layout
        txtPage.Text = CANCensusDetail.Page.Trim
        txtDW.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtOR.Text = CANCensusDetail.O_R
        txtAmmount.Text = CANCensusDetail.Amount
        txtRooms.Text = CANCensusDetail.Rooms

        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtFathersBirthPlace.Text = CANCensusDetail.FatherBirthPlace
        txtMotherPlaceBorn.Text = CANCensusDetail.MotherBirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat

        txtReadWrite.Text = CANCensusDetail.Read_Write
        txtMonthSchool.Text = CANCensusDetail.MonthsSchool
        txtIndustry.Text = CANCensusDetail.Industry
        txtClassWorker.Text = CANCensusDetail.ClassWorker
        txtTotalEarnings.Text = CANCensusDetail.TotalEarnings
        txtRemarks.Text = CANCensusDetail.Remarks
        txtStreetNumber.Text = CANCensusDetail.HouseNo
        ' An ID of 0 means no entry, so it maps to Nothing and leaves the combo unselected; e.g.
        ' ReligionID 7 selects the row whose ReligionID is 7.
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)

        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        chkRadio.Checked = CANCensusDetail.Radio
        cboStreetName.SelectedValue = IIf(CANCensusDetail.StreetID = 0, Nothing, CANCensusDetail.StreetID)


    End Sub
    ''' <summary>
    ''' Loads every shown field of the record into its control, including the person-specific ones
    ''' the copy path skips.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails)

        ' Page and LineNo are stored through MCommon.PaddedStr with width 5, so they are trimmed
        ' here for display.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim
        txtDW.Text = CANCensusDetail.DwellingNo
        txtFam.Text = CANCensusDetail.Families
        txtOR.Text = CANCensusDetail.O_R
        txtAge.Text = CANCensusDetail.Age
        txtAmmount.Text = CANCensusDetail.Amount
        txtRooms.Text = CANCensusDetail.Rooms
        txtSex.Text = CANCensusDetail.Sex
        txtStatus.Text = CANCensusDetail.MaritalStatus

        txtBirthPlace.Text = CANCensusDetail.BirthPlace
        txtFathersBirthPlace.Text = CANCensusDetail.FatherBirthPlace
        txtMotherPlaceBorn.Text = CANCensusDetail.MotherBirthPlace
        txtYearImmigrated.Text = CANCensusDetail.YearImmi
        txtYearNat.Text = CANCensusDetail.YearNat
        txtReadWrite.Text = CANCensusDetail.Read_Write
        txtMonthSchool.Text = CANCensusDetail.MonthsSchool
        txtIndustry.Text = CANCensusDetail.Industry
        txtClassWorker.Text = CANCensusDetail.ClassWorker
        txtTotalEarnings.Text = CANCensusDetail.TotalEarnings
        txtRemarks.Text = CANCensusDetail.Remarks
        txtStreetNumber.Text = CANCensusDetail.HouseNo

        cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
        cboReligion.SelectedValue = IIf(CANCensusDetail.ReligionID = 0, Nothing, CANCensusDetail.ReligionID)
        cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(CANCensusDetail.OccupationID = 0, Nothing, CANCensusDetail.OccupationID)

        cboRelation.SelectedValue = IIf(CANCensusDetail.RelationID = 0, Nothing, CANCensusDetail.RelationID)
        cboNationality.SelectedValue = IIf(CANCensusDetail.NationalityID = 0, Nothing, CANCensusDetail.NationalityID)
        chkRadio.Checked = CANCensusDetail.Radio
        cboStreetName.SelectedValue = IIf(CANCensusDetail.StreetID = 0, Nothing, CANCensusDetail.StreetID)

    End Sub

    ''' <summary>
    ''' Saves the screen and closes with OK; the Closing handler then runs its name check, and
    ''' cancelling there keeps the dialog open although the record is already saved.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtCANCensusDetail = Me.FormDataGet()

            Dim com As New CBLCensus
            com.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1935CensusNL, mudtCANCensusDetail)

            mblnValueChange = False
            ' Setting DialogResult on a modal form closes it, which raises the Closing handler.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch err As Exception
            ' On any failure the error source and message are shown and the form is closed without
            ' an OK result being set here.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & err.TargetSite.ReflectedType.Name & "." & err.TargetSite.Name & vbCrLf & "Description: " & err.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads each control back into mudtCANCensusDetail and returns it; callers assign the result
    ''' back and pass it to CensusUpdate.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.DwellingNo = txtDW.Text
        mudtCANCensusDetail.Families = txtFam.Text
        mudtCANCensusDetail.O_R = txtOR.Text
        mudtCANCensusDetail.Age = txtAge.Text
        mudtCANCensusDetail.Amount = txtAmmount.Text
        mudtCANCensusDetail.Rooms = txtRooms.Text
        ' Both the relation text and, further down, its ID are stored.
        mudtCANCensusDetail.Relation = cboRelation.Text
        mudtCANCensusDetail.Sex = txtSex.Text
        mudtCANCensusDetail.MaritalStatus = txtStatus.Text

        mudtCANCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtCANCensusDetail.FatherBirthPlace = txtFathersBirthPlace.Text
        mudtCANCensusDetail.MotherBirthPlace = txtMotherPlaceBorn.Text
        mudtCANCensusDetail.YearImmi = txtYearImmigrated.Text
        mudtCANCensusDetail.YearNat = txtYearNat.Text
        mudtCANCensusDetail.Read_Write = txtReadWrite.Text
        mudtCANCensusDetail.MonthsSchool = txtMonthSchool.Text
        mudtCANCensusDetail.Industry = txtIndustry.Text
        mudtCANCensusDetail.ClassWorker = txtClassWorker.Text
        mudtCANCensusDetail.TotalEarnings = txtTotalEarnings.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.HouseNo = txtStreetNumber.Text
        ' An empty combo text stores 0; otherwise the selected ID is stored, and if SelectedValue
        ' is Nothing, CInt gives 0, e.g. typing a name not in the list with nothing selected.
        mudtCANCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))

        mudtCANCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCANCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        mudtCANCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtCANCensusDetail.ReligionID = CInt(IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue))

        mudtCANCensusDetail.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
        mudtCANCensusDetail.NationalityID = CInt(IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue))
        mudtCANCensusDetail.Radio = chkRadio.Checked

        ' A filled form is stamped with today's date and the current user; otherwise the default
        ' date and an empty user are stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCANCensusDetail.UpdatedBy = ""
        End If

        Return mudtCANCensusDetail

    End Function

    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from offering to save.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path: Exit, Cancel, Close after an error, or the window's own close.
    ''' </summary>
    Private Sub frm1906CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try

            ' Answering Yes saves and marks the result OK, which then subjects the close to the
            ' name check below.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtCANCensusDetail = FormDataGet()
                    Dim com As New CBLCensus
                    com.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1935CensusNL, mudtCANCensusDetail)

                    Me.DialogResult = Windows.Forms.DialogResult.OK


                End If
            End If

            ' All four conditions must hold: an OK result, RequireName set, and both the surname
            ' and given name blank after trimming.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And _
                cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Keeps the dialog open so the user can enter a name.
                e.Cancel = True
            End If

            ' Skipped when closing is cancelled, so the handler stays attached while the form
            ' remains open.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch err As Exception
            ' The error is only shown; e.Cancel is left as it was, so the close can still proceed.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & err.TargetSite.ReflectedType.Name & "." & err.TargetSite.Name & vbCrLf & "Description: " & err.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


End Class
