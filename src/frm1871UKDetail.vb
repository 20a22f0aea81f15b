''' <summary>
''' Edits one person's entry of an 1871 UK census record in a modal dialog. ShowModal binds the five
''' dictionary combos, loads the record by ID into the fields, and can overlay household-level
''' fields from a second record before showing the dialog. When the exit button is pressed or a save
''' is accepted while closing, FormDataGet copies the fields back into the held record and
''' CBLCensus.CensusUpdate saves it. The RequireName flag is shared by the save guard and the
''' Closing handler: when it is set and both names are blank, nothing is saved and an OK close is
''' refused. ControlsInit must run before the fill methods, because they select combo items by value
''' and need the bound lists.
''' </summary>
Public Class frm1871UKDetail
    ''' <summary>
    ''' When True, saving is skipped and closing with an OK result is refused unless the surname or
    ''' given name has non-blank text.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' The Closing handler offers to save only while this is True; this class only ever clears it,
    ''' after loading, on exit and on cancel.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Loaded in ShowModal and overwritten by FormDataGet; DetailData and UKCensusDetail both
    ''' return it.
    ''' </summary>
    Private mudtUKCensusDetail As CBLCensus.UKCensusDetails
    Private mclsForm As New frmUKCensus()
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet                                      'All Surnames
    Public mdsGiven As New DataSet                                        'All given names
    Public mdsOccupation As New DataSet                                   'All occupations
    Public mdsPlace As New DataSet                                        'All placs
    Public mdsRelation As New DataSet                                     'All relationships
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
    ''' CopyDataID of -1 means no copy; any other value names a second record whose household fields
    ''' are laid over a cleared form.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim myTmpData As CBLCensus.UKCensusDetails

        ' CType throws if the caller's form is not a frmUKCensus, before any data is loaded.
        mclsForm = CType(Form, frmUKCensus)

        ' True attaches the combo edit handlers; the Closing handler passes False only once the
        ' close is not cancelled.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        Me.ControlsInit()

        Dim mclsCensus As New CBLCensus
        mudtUKCensusDetail = mclsCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1871Census, ID)
        Me.FormDataFill(mudtUKCensusDetail)
        ' The form is cleared after the first fill, so for a copy only the fields FormDataFillCopy
        ' sets are shown. Age, sex, line, given name and relation start blank, while the held
        ' record still belongs to ID until FormDataGet overwrites it.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            myTmpData = mclsCensus.UKCensusGet(CBLDoc.DocTypeEnum.dtUK1871Census, CopyDataID)
            FormDataFillCopy(myTmpData)
        End If
        ' Reset after filling so the values loaded here are not treated as unsaved changes.
        mblnValueChange = False

        ShowDialog()

    End Sub
    Public ReadOnly Property UKCensusDetail() As CBLCensus.UKCensusDetails
        Get
            UKCensusDetail = mudtUKCensusDetail
        End Get
    End Property
    Private Sub FormDataClear()
        MCommon.FormDataClear(Me)
    End Sub
    ''' <summary>
    ''' An ID of 0 means "not set" and becomes Nothing, which leaves the combo with no selection.
    ''' For example, GivenID 0 clears cboGiven, while 42 selects the item whose GivenID is 42.
    ''' </summary>
    Private Sub FormDataFill(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        Me.txtAge.Text = UKCensusDetail.Age
        Me.txtBirth.Text = UKCensusDetail.BornPlace
        Me.txtInhabited.Text = UKCensusDetail.HouseInh
        Me.txtUninhabited.Text = UKCensusDetail.HouseUnInh
        ' Line and page are trimmed for display because FormDataGet writes them back through
        ' MCommon.PaddedStr with a width of 5.
        Me.txtLine.Text = UKCensusDetail.order.trim
        Me.txtPage.Text = UKCensusDetail.Page.Trim
        Me.txtRemarks.Text = UKCensusDetail.Remarks
        Me.txtSex.Text = UKCensusDetail.Sex
        Me.txtShedule.Text = UKCensusDetail.SheduleNo
        Me.txtStatus.Text = UKCensusDetail.Status
        Me.txtCondition.Text = UKCensusDetail.Condition
        Me.txtFolio.Text = UKCensusDetail.Folio
        Me.cboGiven.SelectedValue = IIf(UKCensusDetail.GivenID = 0, Nothing, UKCensusDetail.GivenID)
        Me.cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        Me.cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        Me.cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
        Me.cboRelation.SelectedValue = IIf(UKCensusDetail.RelationID = 0, Nothing, UKCensusDetail.RelationID)
    End Sub
    ''' <summary>
    ''' Copies only values shared by a household: birthplace, house counts, page, folio, schedule,
    ''' occupation, place and surname.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal UKCensusDetail As CBLCensus.UKCensusDetails)
        Me.txtBirth.Text = UKCensusDetail.BornPlace
        Me.txtInhabited.Text = UKCensusDetail.HouseInh
        Me.txtUninhabited.Text = UKCensusDetail.HouseUnInh
        Me.txtPage.Text = UKCensusDetail.Page.Trim
        Me.txtFolio.Text = UKCensusDetail.Folio
        Me.txtShedule.Text = UKCensusDetail.SheduleNo
        Me.cboOccupation.SelectedValue = IIf(UKCensusDetail.OccupationID = 0, Nothing, UKCensusDetail.OccupationID)
        Me.cboPlace.SelectedValue = IIf(UKCensusDetail.LocationID = 0, Nothing, UKCensusDetail.LocationID)
        Me.cboSurname.SelectedValue = IIf(UKCensusDetail.SurnameID = 0, Nothing, UKCensusDetail.SurnameID)
    End Sub

    ''' <summary>
    ''' Writes into the held record itself and returns it, so any member not assigned here keeps the
    ''' value read by UKCensusGet.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.UKCensusDetails
        mudtUKCensusDetail.Age = Me.txtAge.Text
        mudtUKCensusDetail.BornPlace = Me.txtBirth.Text
        mudtUKCensusDetail.HouseInh = Me.txtInhabited.Text
        mudtUKCensusDetail.HouseUnInh = Me.txtUninhabited.Text
        mudtUKCensusDetail.order = MCommon.PaddedStr(Me.txtLine.Text, 5)
        mudtUKCensusDetail.Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
        mudtUKCensusDetail.Remarks = Me.txtRemarks.Text
        mudtUKCensusDetail.Sex = Me.txtSex.Text
        mudtUKCensusDetail.SheduleNo = Me.txtShedule.Text
        mudtUKCensusDetail.Status = Me.txtStatus.Text
        mudtUKCensusDetail.Condition = Me.txtCondition.Text
        mudtUKCensusDetail.Relation = Me.cboRelation.Text
        mudtUKCensusDetail.Surname = Me.cboSurname.Text
        mudtUKCensusDetail.GivenName = Me.cboGiven.Text
        mudtUKCensusDetail.Folio = Me.txtFolio.Text

#Region " Get IDs for combos from database. "

        ' This reverses FormDataFill's mapping. An empty combo text stores 0; otherwise the
        ' selected value is converted with CInt.
        mudtUKCensusDetail.GivenID = CInt(IIf(Me.cboGiven.Text.Length = 0, 0, Me.cboGiven.SelectedValue))
        mudtUKCensusDetail.OccupationID = CInt(IIf(Me.cboOccupation.Text.Length = 0, 0, Me.cboOccupation.SelectedValue))
        mudtUKCensusDetail.LocationID = CInt(IIf(Me.cboPlace.Text.Length = 0, 0, Me.cboPlace.SelectedValue))
        mudtUKCensusDetail.SurnameID = CInt(IIf(Me.cboSurname.Text.Length = 0, 0, Me.cboSurname.SelectedValue))
        mudtUKCensusDetail.RelationID = CInt(IIf(Me.cboRelation.Text.Length = 0, 0, Me.cboRelation.SelectedValue))

#End Region
        ' A form with data is stamped with today's date and gstrUserName; otherwise the stamp is
        ' reset to MCommon.GetDefDate and an empty user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtUKCensusDetail.UpdateDate = Now.Date
            mudtUKCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUKCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUKCensusDetail.UpdatedBy = ""
        End If
        FormDataGet = mudtUKCensusDetail
    End Function
    ''' <summary>
    ''' Clears the form, caps input lengths, loads the five dictionary datasets and binds each combo
    ''' with its value column and display column.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        Me.txtAge.MaxLength = 10
        Me.txtBirth.MaxLength = 100
        Me.txtInhabited.MaxLength = 50
        Me.txtUninhabited.MaxLength = 50
        Me.txtLine.MaxLength = 10
        Me.txtPage.MaxLength = 200
        Me.txtRemarks.MaxLength = 65535
        Me.txtSex.MaxLength = 10
        Me.txtCondition.MaxLength = 100
        Me.txtShedule.MaxLength = 10
        Me.txtStatus.MaxLength = 100
        Me.txtFolio.MaxLength = 50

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

        ' The given-name combo displays AlternateGiven but its value is GivenID, which is what
        ' FormDataGet stores.
        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(Me.cboPlace, mdsPlace, "PlaceID", "Place")
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(Me.cboRelation, mdsRelation, "RelationID", "Relation")
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form and raises Closing. Because the flag is cleared
    ''' first, no save prompt appears there, but the name check can still keep the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Dim lngID As Integer
        Try
            mudtUKCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' For example, with RequireName True, a surname of "  " and an empty given name,
            ' CensusUpdate is not called; Closing then warns and cancels the close.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1871Census, mudtUKCensusDetail)
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK
        Catch excError As Exception
            ' Reports the failing method's type and name, then closes with a Cancel result.
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbNewLine & "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save pending changes, enforces the name requirement for OK closes, and detaches
    ''' the combo handlers only if the form really closes.
    ''' </summary>
    Private Sub frmUKCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim lngID As Integer

        Try
            If mblnValueChange Then
                ' Yes saves with the same guard as the exit button and marks the result OK. No
                ' closes without saving and leaves DialogResult as it was.
                If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUKCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngID = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUK1871Census, mudtUKCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            ' This applies to OK results from either the exit button or the save prompt, so a
            ' record that was skipped for lacking a name keeps the dialog open.
            If Me.DialogResult = DialogResult.OK And mbRequireName And Me.cboSurname.Text.Trim = String.Empty And Me.cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' If the close was cancelled, the handlers stay attached so the form keeps working.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbNewLine & "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
            ' Any error while closing keeps the form open.
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the flag stops Closing from prompting, and since this handler sets no OK result,
    ''' the name check is not applied.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub
End Class
