' Edits one 1891 UK census detail record in a modal dialog opened by a frmUKCensus form. ShowModal
' adds combo edit-box handlers, loads dictionary lookups into five combo boxes, fetches the record
' by ID and fills the controls. If a copy source is given, it then replaces the controls with
' household-level fields from that second record. On Exit, or on a confirmed save while closing,
' FormDataGet copies the controls back into mudtUKCensusDetail, which CBLCensus.CensusUpdate then
' saves unless a name is required and both name boxes are blank. The Closing handler offers to
' save when mblnValueChange is set, blocks an OK close that has no name, and removes the combo
' handlers only when the close goes ahead.
Option Explicit On
Imports System.Windows.Forms
Imports System.ComponentModel




Public Class frm1891UKDetail
    ''' <summary>
    ''' When True, saving is skipped and an OK close is cancelled whenever both the surname and
    ''' given name boxes are blank.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' The Closing handler reads this flag to decide whether to offer a save; ShowModal, a
    ''' successful Exit and Cancel all clear it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited. ShowModal fills it, FormDataGet overwrites it from the controls,
    ''' and both DetailData and UKCensusDetail return it.
    ''' </summary>
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails
    ''' <summary>
    ''' ShowModal replaces this with the form passed in; CType throws if that form is not a
    ''' frmUKCensus.
    ''' </summary>
    Private mclsForm As frmUKCensus = New frmUKCensus
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' The five lookup datasets are reloaded from the dictionary in ControlsInit and bound to the
    ''' matching combo boxes.
    ''' </summary>
    Public mdsSurname As DataSet = New DataSet
    Public mdsGiven As DataSet = New DataSet
    Public mdsOccupation As DataSet = New DataSet
    Public mdsPlace As DataSet = New DataSet
    Public mdsRelation As DataSet = New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property DetailData() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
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
    ''' CopyDataID of -1 means no copy. ControlsInit must bind the combos before FormDataFill sets
    ''' SelectedValue. When copying, the controls are cleared after the fill, but mudtUKCensusDetail
    ''' still holds record ID, so a save writes the copied fields into record ID.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Int32 = -1)

        mclsForm = CType(Form, frmUKCensus)

        ' The Closing handler removes this handler again by passing False.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        ControlsInit()
        Dim CLS As CBLCensus = New CBLCensus
        mudtUKCensusDetail = CLS.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1891Census, CInt(ID))
        FormDataFill(mudtUKCensusDetail)

        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim sourceCopy As CBLCensus.UKCensusDetails
            sourceCopy = CLS.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1891Census, CopyDataID)
            FormDataFillCopy(sourceCopy)
        End If

        ' Cleared after all filling so that a freshly loaded form does not trigger the
        ' unsaved-data prompt.
        Me.mblnValueChange = False
        Me.ShowDialog()

    End Sub

    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            Return mudtUKCensusDetail
        End Get
    End Property

    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)


        With UKCensusDetail
            txtAge.Text = .Age
            txtBirth.Text = .BornPlace
            txtInhabited.Text = .HouseInh
            txtUninhabited.Text = .HouseUnInh

            txtLine.Text = .Order.Trim
            txtPage.Text = .Page.Trim
            txtRemarks.Text = .Remarks
            txtSex.Text = .Sex
            txtShedule.Text = .SheduleNo
            txtStatus.Text = .Status
            txtCondition.Text = .Condition
            txtRooms.Text = .Rooms

            txtFolio.Text = .Folio

            ' An ID of 0 means no dictionary entry, so the selection is cleared instead of
            ' searching for the value 0.
            cboGiven.SelectedValue = IIf(.GivenID = 0, Nothing, .GivenID)
            cboOccupation.SelectedValue = IIf(.OccupationID = 0, Nothing, .OccupationID)
            cboPlace.SelectedValue = IIf(.LocationID = 0, Nothing, .LocationID)
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)
            cboRelation.SelectedValue = IIf(.RelationID = 0, Nothing, .RelationID)

            chkEmployee.Checked = .Employee
            chkEmployer.Checked = .Employer
            chkNeither.Checked = .NeitherChk
        End With
    End Sub

    ''' <summary>
    ''' Copies only the birth place, house counts, page, folio, schedule number, place and surname;
    ''' age, sex, given name, relation, occupation and the other personal fields stay as ShowModal
    ''' cleared them.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)


        With UKCensusDetail
            txtBirth.Text = .BornPlace
            txtInhabited.Text = .HouseInh
            txtUninhabited.Text = .HouseUnInh

            txtPage.Text = .Page.Trim

            txtFolio.Text = .Folio
            txtShedule.Text = .SheduleNo

            cboPlace.SelectedValue = IIf(.LocationID = 0, Nothing, .LocationID)
            cboSurname.SelectedValue = IIf(.SurnameID = 0, Nothing, .SurnameID)

        End With
    End Sub

    ''' <summary>
    ''' Writes every control into mudtUKCensusDetail and returns that same field, so fields without
    ''' a control keep their loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails

        mudtUKCensusDetail.Age = txtAge.Text
        mudtUKCensusDetail.BornPlace = txtBirth.Text
        mudtUKCensusDetail.HouseInh = txtInhabited.Text
        mudtUKCensusDetail.HouseUnInh = txtUninhabited.Text

        ' Line and page are padded to width 5; FormDataFill trims them on load, so the padding
        ' never shows in the text boxes.
        mudtUKCensusDetail.Order = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUKCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUKCensusDetail.Remarks = txtRemarks.Text
        mudtUKCensusDetail.Sex = txtSex.Text
        mudtUKCensusDetail.SheduleNo = txtShedule.Text
        mudtUKCensusDetail.Status = txtStatus.Text
        mudtUKCensusDetail.Condition = txtCondition.Text
        mudtUKCensusDetail.Relation = cboRelation.Text
        mudtUKCensusDetail.Rooms = txtRooms.Text

        mudtUKCensusDetail.Folio = txtFolio.Text


        ' Empty combo text maps to ID 0, the "none" value that FormDataFill turns back into no
        ' selection. Typed text that matches no item leaves SelectedValue as Nothing, and CInt
        ' also turns that into 0.
        mudtUKCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtUKCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUKCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtUKCensusDetail.LocationID = CInt(IIf(cboPlace.Text.Length = 0, 0, cboPlace.SelectedValue))
        mudtUKCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtUKCensusDetail.Surname = cboSurname.Text
        mudtUKCensusDetail.GivenName = cboGiven.Text

        mudtUKCensusDetail.Employee = chkEmployee.Checked
        mudtUKCensusDetail.Employer = chkEmployer.Checked
        mudtUKCensusDetail.NeitherChk = chkNeither.Checked

        ' The update date and user are stamped only when the form holds data; an empty form gets
        ' the default date and a blank user instead.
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
    ''' Clears the controls, caps input lengths, then binds each combo to its dictionary dataset
    ''' with an ID column and a display column. The given-name combo shows AlternateGiven.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        txtAge.MaxLength = 10
        txtBirth.MaxLength = 100
        txtInhabited.MaxLength = 50
        txtUninhabited.MaxLength = 50

        txtLine.MaxLength = 10
        txtPage.MaxLength = 200
        txtRemarks.MaxLength = 65535

        txtSex.MaxLength = 1
        txtCondition.MaxLength = 100
        txtShedule.MaxLength = 10
        txtStatus.MaxLength = 100
        txtFolio.MaxLength = 50

        Me.cboGiven.TextBox.MaxLength = 100
        Me.cboOccupation.TextBox.MaxLength = 100
        Me.cboPlace.TextBox.MaxLength = 100
        Me.cboSurname.TextBox.MaxLength = 100
        Me.cboRelation.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsPlace = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmPlace)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(Me.cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(Me.cboRelation, mdsRelation, "RelationID", "Relation")

    End Sub


    ''' <summary>
    ''' Saves, then closes with OK. If a name is required and both name boxes are blank, the save is
    ''' skipped but DialogResult is still OK, so the Closing handler warns and keeps the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Dim CLS As CBLCensus
        Dim intRC As Integer

        Try

            mudtUKCensusDetail = FormDataGet()
            CLS = New CBLCensus
            If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then intRC = CLS.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1891Census, mudtUKCensusDetail)


            mblnValueChange = False
            DialogResult = DialogResult.OK


        Catch ex As Exception
            ' After reporting the error, Close still runs the Closing handler, which may prompt to
            ' save if mblnValueChange is set.
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) _
            & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every close path, including Exit, Cancel, the title bar and the error path in Exit.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim CLS As CBLCensus
        Dim intRC As Integer
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & Chr(13) & Chr(10) _
                   & "Would you like to save data?", _
                   MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then


                    mudtUKCensusDetail = FormDataGet()
                    CLS = New CBLCensus
                    ' DialogResult is set to OK before the name check below, so choosing Yes with
                    ' both names blank is caught and the close is cancelled.
                    Me.DialogResult = DialogResult.OK
                    If Not (mbRequireName = True And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty) Then intRC = CLS.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1891Census, mudtUKCensusDetail)

                End If
            End If

            ' This check applies only to an OK close, so a close that ends with another result is
            ' not blocked by missing names.
            If DialogResult = DialogResult.OK And mbRequireName = True _
            And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' The handlers are removed only on a real close; a cancelled close leaves the form
            ' editable with its handlers still in place.
            If Not e.Cancel Then
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & Chr(13) & Chr(10) _
            & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) & Chr(10) _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error during closing keeps the form open.
            e.Cancel = True
        End Try
    End Sub
   
    ''' <summary>
    ''' Clearing the flag first means the Closing handler closes without offering to save.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub


End Class
