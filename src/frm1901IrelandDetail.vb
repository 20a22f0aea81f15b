' A modal editor for one person's row in the 1901 Ireland census. ShowModal loads the record
' through CBLCensus, fills the text boxes and the dictionary-bound combos, then shows the dialog.
' OK (btnExit) reads the controls back with FormDataGet and saves the result through CensusUpdate.
' The record object mudtFORCensusDetail lives for the whole life of the form, so a save always
' goes onto the record loaded by ID, even when the visible fields were copied from another record.
' mblnValueChange drives the unsaved-data prompt on closing, and RequireName blocks the save while
' both the surname and the given name are blank.
Option Strict Off
Option Explicit On

Public Class frm1901IrelandDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, at least one of surname or given name must be non-blank before btnExit saves or
    ''' Closing lets an OK result through.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' A public flag for unsaved edits. It is cleared after loading, after a successful save and on
    ''' cancel; while it is True, Closing asks whether to save.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Loaded in ShowModal and then written onto by FormDataGet, so any field that FormDataGet does
    ''' not assign keeps the value FORCensusGet returned.
    ''' </summary>
    Private mudtFORCensusDetail As CBLCensus.FORCensusDetails

    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Replaced in ShowModal by the form the caller passes in.
    ''' </summary>
    Private mclsForm As New frmIrishCensus

    ' Dictionary Items
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsRelation As New DataSet
    Public mdsStreetname As New DataSet


    ''' <summary>
    ''' Lets the caller read the record after ShowDialog returns, including the values FormDataGet
    ''' wrote during a save.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.FORCensusDetails
        Get
            DetailData = mudtFORCensusDetail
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

    ''' <summary>
    ''' The passed form must be a frmIrishCensus, because Option Strict Off turns the assignment to
    ''' mclsForm into a run-time cast. CInt(ID) overflows for IDs beyond the Integer range.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim obj As CBLCensus.FORCensusDetails

        mclsForm = Form

        ' Paired with the call passing False in Closing, which runs only when the close is not
        ' cancelled.
        AddHandlerToComboEditBox(Me, True)
        ' Initialize the form
        ControlsInit()
        Dim cls As New CBLCensus
        ' Fill data into the form
        mudtFORCensusDetail = cls.FORCensusGet(CBLDoc.DocTypeEnum.dtIR1901Census, CInt(ID), 12)
        ' This relies on ControlsInit having bound the combo lists first, so that SelectedValue
        ' can find items by ID.
        FormDataFill(mudtFORCensusDetail)

        ' Example: ShowModal(f, 7, 3) keeps record 7 in mudtFORCensusDetail, clears the controls
        ' and shows the household fields of record 3. OK then saves those values onto record 7.
        If CopyDataID <> -1 Then
            FormDataClear(Me)
            obj = cls.FORCensusGet(CBLDoc.DocTypeEnum.dtIR1901Census, CopyDataID, 12)
            FormDataFillCopy(obj)
        End If

        ' Cleared after filling, so closing straight away does not prompt to save.
        mblnValueChange = False

        ' Blocks until the form closes. DialogResult is OK only on a path that called CensusUpdate
        ' or that the user answered Yes to.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clears the controls, caps input lengths, loads the dictionary DataSets and only then binds
    ''' each combo to its DataSet, because ComboInit needs the loaded data.
    ''' </summary>
    Private Sub ControlsInit()
        FormDataClear(Me)
        With txtLine
            .MaxLength = 10
        End With

        With txtAge
            .MaxLength = 10
        End With

        With txtSex
            .MaxLength = 10
        End With

        With txtHouseNo
            .MaxLength = 10
        End With

        With txtMarriage
            .MaxLength = 100
        End With

        With txtIrishLanguage
            .MaxLength = 100
        End With

        With txtInfirmities
            .MaxLength = 100
        End With

        With txtRemarks
            .MaxLength = 65535
        End With

        With txtBirthplace
            .MaxLength = 100
        End With

        With txtNumFormB
            .MaxLength = 10
        End With

        ' Each combo is limited through its inner TextBox, so the cap applies to typed text.
        With cboSurname.TextBox
            .MaxLength = 100
        End With

        With cboOccupation.TextBox
            .MaxLength = 100
        End With

        With cboGiven.TextBox
            .MaxLength = 100
        End With

        With cboReligion.TextBox
            .MaxLength = 100
        End With

        With cboRelation.TextBox
            .MaxLength = 100
        End With

        With cboStreetName.TextBox
            .MaxLength = 100
        End With

        '--- initialize the dictionaries
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)
        mdsStreetname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboReligion, mdsReligion, "ReligionID", "Religion")
        ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")
        ComboInit(cboStreetName, mdsStreetname, "StreetID", "Street")

    End Sub

    ''' <summary>
    ''' Line and Page are trimmed here because FormDataGet pads them to 5 with PaddedStr before
    ''' saving.
    ''' </summary>
    Private Sub FormDataFill(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        ' Fill data into the form from passed FOR census detail object
        txtRemarks.Text = FORCensusDetail.Remarks
        txtLine.Text = FORCensusDetail.Line.Trim
        txtAge.Text = FORCensusDetail.Age
        txtSex.Text = FORCensusDetail.Sex
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtRemarks.Text = FORCensusDetail.Remarks
        txtIrishLanguage.Text = FORCensusDetail.IrishLanguage
        txtInfirmities.Text = FORCensusDetail.Infirmities
        txtMarriage.Text = FORCensusDetail.Marriage
        txtNumFormB.Text = FORCensusDetail.Page.Trim
        txtHouseNo.Text = FORCensusDetail.DwellingNo
        chkRead.Checked = FORCensusDetail.Read
        chkWrite.Checked = FORCensusDetail.Write

        ' An ID of 0 means no dictionary link, so it becomes Nothing and no item is selected.
        cboRelation.SelectedValue = IIf(FORCensusDetail.RelationID = 0, Nothing, FORCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        cboStreetName.SelectedValue = IIf(FORCensusDetail.StreetID = 0, Nothing, FORCensusDetail.StreetID)

        FORCensusDetail.CountryType = 11

    End Sub

    ''' <summary>
    ''' Used after FormDataClear. It copies only birthplace, remarks, Irish language, infirmities,
    ''' form B number, house number, read/write, surname, occupation, religion and street, so line,
    ''' age, sex, marriage, relation and given name stay blank.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)
        ' Fill data into the form from passed FOR census detail object

        txtRemarks.Text = FORCensusDetail.Remarks
        txtBirthplace.Text = FORCensusDetail.BirthPlace
        txtRemarks.Text = FORCensusDetail.Remarks
        txtIrishLanguage.Text = FORCensusDetail.IrishLanguage
        txtInfirmities.Text = FORCensusDetail.Infirmities
        txtNumFormB.Text = FORCensusDetail.Page.Trim
        txtHouseNo.Text = FORCensusDetail.DwellingNo
        chkRead.Checked = FORCensusDetail.Read
        chkWrite.Checked = FORCensusDetail.Write

        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)
        cboReligion.SelectedValue = IIf(FORCensusDetail.ReligionID = 0, Nothing, FORCensusDetail.ReligionID)
        cboStreetName.SelectedValue = IIf(FORCensusDetail.StreetID = 0, Nothing, FORCensusDetail.StreetID)

        FORCensusDetail.CountryType = 11

    End Sub

    '--- when user press OK button, update the record and close the form
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' With RequireName set, nothing is saved while both the surname and the given name are
        ' blank, and the form stays open for correction.
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", _
                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Setting None keeps the modal dialog open so the user can correct the names.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        Try
            mudtFORCensusDetail = FormDataGet()

            Dim clsCensus As New CBLCensus
            Dim iRetVal As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtIR1901Census, mudtFORCensusDetail)

            ' Cleared before DialogResult is set, because setting it closes the modal form and
            ' Closing must not prompt again.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                                "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbNewLine & _
                                "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
            ' On failure, DialogResult is not OK and mblnValueChange keeps its value, so Closing
            ' may still offer to save.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the control values into the existing record rather than a new one, then returns it.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.FORCensusDetails
        ' Get data from the form
        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.CountryType = 12
        mudtFORCensusDetail.Relation = cboRelation.Text
        ' Example: a Line of "3" is stored through PaddedStr(…, 5), and FormDataFill trims it
        ' again on the next load.
        mudtFORCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtFORCensusDetail.Age = txtAge.Text
        mudtFORCensusDetail.Sex = txtSex.Text
        mudtFORCensusDetail.Marriage = txtMarriage.Text
        mudtFORCensusDetail.BirthPlace = txtBirthplace.Text
        mudtFORCensusDetail.IrishLanguage = txtIrishLanguage.Text
        mudtFORCensusDetail.Infirmities = txtInfirmities.Text
        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.Page = PaddedStr(txtNumFormB.Text, 5)
        mudtFORCensusDetail.Read = chkRead.Checked
        mudtFORCensusDetail.Write = chkWrite.Checked
        mudtFORCensusDetail.DwellingNo = txtHouseNo.Text

        ' IIf evaluates both arguments, but empty combo text still forces 0 even if SelectedValue
        ' holds a stale item.
        mudtFORCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtFORCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtFORCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtFORCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtFORCensusDetail.ReligionID = IIf(cboReligion.Text.Length = 0, 0, cboReligion.SelectedValue)
        mudtFORCensusDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)

        ' The typed names are stored as text alongside their IDs.
        mudtFORCensusDetail.Surname = cboSurname.Text
        mudtFORCensusDetail.GivenName = cboGiven.Text

        ' The record gets today's date and gstrUserName only when IsFormDataFilled reports data;
        ' otherwise it gets GetDefDate and an empty user.
        If IsFormDataFilled(Me) = True Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = GetDefDate()
            mudtFORCensusDetail.UpdatedBy = ""

        End If

        FormDataGet = mudtFORCensusDetail
    End Function

    ''' <summary>
    ''' Clearing the flag makes Closing skip the save prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close: OK, Cancel, an error or the window's close box.
    ''' </summary>
    Private Sub frm1819GermanyDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Answer As MsgBoxResult

        Try

            If mblnValueChange = True Then

                Answer = MsgBox("You have got unsaved data in the form." & _
                    vbNewLine & "Would you like to save data?", _
                     MsgBoxStyle.YesNo, "Attention!")

                If Answer = vbYes Then
                    mudtFORCensusDetail = FormDataGet()

                    Dim clsCensus As New CBLCensus
                    ' With a required name still blank, the save is skipped but DialogResult
                    ' becomes OK, so the check below cancels the close and the form stays open.
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim iRetVal As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtIR1901Census, mudtFORCensusDetail)

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            ' Example: RequireName True, both names blank, user answers Yes. Nothing is saved, the
            ' warning shows and the close is cancelled.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And _
            cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True

            End If

            If Not (e.Cancel) Then
                ' Handlers are removed only when the form really closes, so a cancelled close
                ' keeps them for further editing.
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                                "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbNewLine & _
                                "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
            ' An error during closing keeps the form open instead of discarding the edits.
            e.Cancel = True
        End Try

    End Sub

End Class
