''' <summary>
''' A modal form for viewing and editing one person's entry in a French census record. ShowModal
''' loads the record from CBLCensus and fills the text boxes and dictionary-backed combo boxes. It
''' can then replace most fields with values copied from a second record. On Exit, or when the user
''' agrees to save on close, FormDataGet writes the controls back into the held record and
''' CensusUpdate stores it. The Closing handler cancels the close while a required name is missing,
''' and it detaches the combo edit handlers only when the form really closes.
''' </summary>
Public Class frm1886FranceDetail
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

    ''' <summary>
    ''' When True, both Exit and Closing refuse to finish with an OK result while the surname and
    ''' given-name combos are both blank.
    ''' </summary>
    Private mbRequireName As Boolean = False 'Require Name to be entered in order to close form
    ''' <summary>
    ''' Cleared after loading, after a successful save and on Cancel; when True at close time, the
    ''' Closing handler offers to save.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' The record being edited, loaded in ShowModal and overwritten by FormDataGet before each
    ''' save.
    ''' </summary>
    Private mudtFRCensusDetail As CBLCensus.FRCensusDetails
    ''' <summary>
    ''' Replaced by the caller's form in ShowModal; ControlsInit reads its DocumentTypeID to decide
    ''' which controls to disable.
    ''' </summary>
    Private mclsForm As New frmFranceCensus
    Private mclsDict As New CBLDictionary

#End Region

    ''' <summary>
    ''' Returns the same held record as FRCensusDetail; after a save it reflects what was written.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.FRCensusDetails
        Get
            Return mudtFRCensusDetail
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
    ''' Lookup tables filled by ControlsInit and bound to the matching combos; each combo stores an
    ''' ID as its value and shows a name.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsStreetName As New DataSet
    Public mdsCity As New DataSet
    Public mdsMonth As New DataSet
    Public mdsReligion As New DataSet
    Public mdsNationality As New DataSet
    Public mdsRelation As New DataSet

    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        ' Must be set before ControlsInit, whose Select Case reads DocumentTypeID from this form.
        mclsForm = Form
        ' Attaches the combo edit-box handlers; the Closing handler detaches them with False once
        ' the close is not cancelled.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)
        Call ControlsInit()

        'Get detail data from main library DB
        Dim clsFR1831 As New CBLCensus
        ' The record is loaded by ID first, so the save writes back to this record even when
        ' another record's data is copied in below.
        mudtFRCensusDetail = clsFR1831.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CInt(ID)) 'Get document data
        Call FormDataFill(mudtFRCensusDetail) 'Fill the form with data from the lib db

        ' In copy mode the form is cleared and refilled with only part of the source record: age,
        ' sex, line, given name and relation stay blank for entry, and the year label keeps the
        ' loaded record's year.
        If CopyDataID <> -1 Then
            Dim clsFR1831Copy As CBLCensus.FRCensusDetails
            Call MCommon.FormDataClear(Me)
            clsFR1831Copy = clsFR1831.FRCensusGet(CBLDoc.DocTypeEnum.dtFR1831Census, CopyDataID)
            Call FormDataFillCopy(clsFR1831Copy)
        End If

        ' Reset after all filling so that loading the controls does not count as an unsaved
        ' change.
        mblnValueChange = False
        ' Blocks until the form closes through Exit, Cancel or the Closing handler.
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property FRCensusDetail() As CBLCensus.FRCensusDetails
        Get
            Return mudtFRCensusDetail
        End Get
    End Property

    Private Sub FormDataClear()
        Call MCommon.FormDataClear(Me)
    End Sub

    ''' <summary>
    ''' A zero ID or month means none is set, so the combo gets Nothing and shows no selection
    ''' instead of searching for a value of 0.
    ''' </summary>
    Private Sub FormDataFill(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)
        Me.txtAge.Text = FRCensusDetail.Age
        Me.txtSex.Text = FRCensusDetail.Sex
        ' Line and page are stored padded by FormDataGet, so they are trimmed here for display.
        Me.txtLine.Text = FRCensusDetail.Line.Trim
        Me.txtPage.Text = FRCensusDetail.Page.Trim
        Me.txtRemarks.Text = FRCensusDetail.Remarks
        Me.txtDay.Text = FRCensusDetail.Day
        Me.txtDwell.Text = FRCensusDetail.DwellingNo
        Me.txtFamily.Text = FRCensusDetail.FamilyNo
        Me.txtEmplType.Text = FRCensusDetail.EmplType

        ' The year label comes from the held record's document type, and FormDataGet later copies
        ' it into the Year field.
        Me.lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)
        ' IIf evaluates both branches and returns an Object; for example RelationID 0 gives
        ' Nothing, and RelationID 12 selects the item whose RelationID is 12.
        Me.cboRelation.SelectedValue = IIf(FRCensusDetail.RelationID = 0, Nothing, FRCensusDetail.RelationID)
        Me.cboGiven.SelectedValue = IIf(FRCensusDetail.GivenID = 0, Nothing, FRCensusDetail.GivenID)
        Me.cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        Me.cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        Me.cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        Me.cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        Me.cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        Me.cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)
    End Sub

    Private Sub FormDataFillCopy(ByVal FRCensusDetail As CBLCensus.FRCensusDetails)
        Me.txtPage.Text = FRCensusDetail.Page.Trim
        Me.txtRemarks.Text = FRCensusDetail.Remarks
        Me.txtDay.Text = FRCensusDetail.Day
        Me.txtDwell.Text = FRCensusDetail.DwellingNo
        Me.txtFamily.Text = FRCensusDetail.FamilyNo
        Me.txtEmplType.Text = FRCensusDetail.EmplType

        ' Takes the year from the loaded record, not from the copy source.
        Me.lblYear.Text = GetFrenchCensusYear(mudtFRCensusDetail.DocumentTypeID)
        Me.cboSurname.SelectedValue = IIf(FRCensusDetail.SurnameID = 0, Nothing, FRCensusDetail.SurnameID)
        Me.cboOccupation.SelectedValue = IIf(FRCensusDetail.OccupationID = 0, Nothing, FRCensusDetail.OccupationID)
        Me.cboStreetName.SelectedValue = IIf(FRCensusDetail.StreetID = 0, Nothing, FRCensusDetail.StreetID)
        Me.cboCity.SelectedValue = IIf(FRCensusDetail.CityID = 0, Nothing, FRCensusDetail.CityID)
        Me.cboMonth.SelectedValue = IIf(FRCensusDetail.Month = 0, Nothing, FRCensusDetail.Month)
        Me.cboNationality.SelectedValue = IIf(FRCensusDetail.Nationality = 0, Nothing, FRCensusDetail.Nationality)
    End Sub

    ''' <summary>
    ''' Writes every edited field into the held record and returns that same record, so callers and
    ''' the DetailData property see the new values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.FRCensusDetails
        mudtFRCensusDetail.Age = Me.txtAge.Text
        mudtFRCensusDetail.Sex = Me.txtSex.Text
        ' Padded to width 5 on save, which FormDataFill reverses with Trim on load.
        mudtFRCensusDetail.Line = MCommon.PaddedStr(Me.txtLine.Text, 5)
        mudtFRCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtFRCensusDetail.Remarks = Me.txtRemarks.Text
        mudtFRCensusDetail.Day = Me.txtDay.Text
        mudtFRCensusDetail.DwellingNo = Me.txtDwell.Text
        mudtFRCensusDetail.FamilyNo = Me.txtFamily.Text
        mudtFRCensusDetail.Year = lblYear.Text
        mudtFRCensusDetail.EmplType = Me.txtEmplType.Text

        ' The relationship and name texts are stored alongside their IDs, so typed text is kept
        ' even when the ID resolves to 0.
        mudtFRCensusDetail.Relationship = cboRelation.Text
        ' Blank combo text gives ID 0, which FormDataFill treats as no selection; otherwise the
        ' bound ID is converted with CInt.
        mudtFRCensusDetail.RelationID = CInt(IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue))
        mudtFRCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtFRCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtFRCensusDetail.Surname = cboSurname.Text
        mudtFRCensusDetail.GivenName = cboGiven.Text
        mudtFRCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))
        mudtFRCensusDetail.StreetID = CInt(IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue))
        mudtFRCensusDetail.CityID = CInt(IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue))
        mudtFRCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtFRCensusDetail.Nationality = CInt(IIf(cboNationality.Text.Length = 0, 0, cboNationality.SelectedValue))

        ' The update date and user are stamped only when the form has data; otherwise they are
        ' reset to the default date and an empty user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtFRCensusDetail.UpdateDate = Now.Date
            mudtFRCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtFRCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtFRCensusDetail.UpdatedBy = ""
        End If

        Return mudtFRCensusDetail
    End Function

    ''' <summary>
    ''' Clears the controls, binds the dictionary lookups, sets input limits and disables the fields
    ''' that do not apply to the caller's census type.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me)

        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsNationality = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmNationality)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ' Binds each combo with its ID column as the value and its name column as the display
        ' text, which is what SelectedValue relies on in the fill and get methods.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboNationality, mdsNationality, "NationalityID", "Nationality")
        MCommon.ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")

        ' Months come from a shared helper rather than a dictionary table.
        Call MCommon.MonthComboFill(cboMonth)

        Me.txtAge.MaxLength = 10
        Me.txtLine.MaxLength = 10
        Me.txtPage.MaxLength = 10
        Me.txtRemarks.MaxLength = 65535
        Me.txtDay.MaxLength = 10
        Me.txtDwell.MaxLength = 10
        Me.txtFamily.MaxLength = 10
        Me.txtEmplType.MaxLength = 100

        cboRelation.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboNationality.TextBox.MaxLength = 100

        ' 1881 records disable both nationality and employment type; 1886, 1891 and 1896 disable
        ' only employment type; other types leave both enabled.
        Select Case mclsForm.DocumentTypeID

            Case CBLDoc.DocTypeEnum.dtFR1881Census '--------------------1881 Census Report------------------
                Me.cboNationality.Enabled = False
                Me.txtEmplType.Enabled = False

            Case CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census '--------------------1886, 1891, 1896 Census Report
                Me.txtEmplType.Enabled = False

        End Select

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        ' With RequireName set and both names blank, DialogResult None keeps the dialog open so
        ' the user can enter a name.
        If Me.mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If

        Try
            ' If the save throws, mblnValueChange keeps its value, so the Close after the error may
            ' prompt to save again.
            mudtFRCensusDetail = FormDataGet()

            Dim clsFR1831 As New CBLCensus
            Dim intDocID As Integer
            intDocID = clsFR1831.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
            ' Cleared before setting the result so the Closing handler that follows does not
            ' prompt to save again.
            mblnValueChange = False
            ' Setting DialogResult on the modal form closes it and raises the Closing handler.
            Me.DialogResult = DialogResult.OK

        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
               "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & _
               "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every close path, including Exit, Cancel, the close after a save error, and the
    ''' window's close box.
    ''' </summary>
    Private Sub frmFRCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", _
                                            MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    ' Saving here goes through the same FormDataGet and CensusUpdate path as Exit.
                    mudtFRCensusDetail = FormDataGet()

                    Dim clsFR1831 As New CBLCensus
                    Dim intDocID As Integer
                    ' The store is skipped when a required name is missing, but the result is
                    ' still set to OK, so the check below cancels the close; for example,
                    ' answering Yes with both names blank shows the warning and the form stays
                    ' open.
                    If Not (Me.mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intDocID = clsFR1831.CensusUpdate(CBLDoc.DocTypeEnum.dtFR1841Census, mudtFRCensusDetail)
                    Me.DialogResult = DialogResult.OK

                End If
            End If

            ' The name check applies only to an OK result, so Cancel or declining to save lets the
            ' form close without a name.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And Me.mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' Handlers are detached only when the form is actually closing; a cancelled close
            ' keeps them for further editing.
            If e.Cancel = False Then
                Call MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch exc As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
               "Source: " & exc.TargetSite.ReflectedType.Name & "." & exc.TargetSite.Name & vbCrLf & _
               "Description: " & exc.Message, MsgBoxStyle.Critical, "Error")
            ' Any error keeps the form open rather than closing with a partial save.
            e.Cancel = True
        End Try

    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag first stops the Closing handler from offering to save the discarded
        ' edits.
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects on the held record's DocumentTypeID, which is the value both callers pass in; any
    ''' type not listed gives an empty year.
    ''' </summary>
    Private Function GetFrenchCensusYear(ByVal DocumentType As CBLDoc.DocTypeEnum) As String

        Dim strCensusYear As String

        Select Case mudtFRCensusDetail.DocumentTypeID

            Case CBLDoc.DocTypeEnum.dtFR1831Census
                strCensusYear = "1831"

            Case CBLDoc.DocTypeEnum.dtFR1836Census
                strCensusYear = "1836"

            Case CBLDoc.DocTypeEnum.dtFR1841Census
                strCensusYear = "1841"

            Case CBLDoc.DocTypeEnum.dtFR1846Census
                strCensusYear = "1846"

            Case CBLDoc.DocTypeEnum.dtFR1851Census
                strCensusYear = "1851"

            Case CBLDoc.DocTypeEnum.dtFR1856Census
                strCensusYear = "1856"

            Case CBLDoc.DocTypeEnum.dtFR1861Census
                strCensusYear = "1861"

            Case CBLDoc.DocTypeEnum.dtFR1866Census
                strCensusYear = "1866"

            Case CBLDoc.DocTypeEnum.dtFR1872Census
                strCensusYear = "1872"

            Case CBLDoc.DocTypeEnum.dtFR1876Census
                strCensusYear = "1876"

            Case CBLDoc.DocTypeEnum.dtFR1881Census
                strCensusYear = "1881"

            Case CBLDoc.DocTypeEnum.dtFR1886Census
                strCensusYear = "1886"

            Case CBLDoc.DocTypeEnum.dtFR1891Census
                strCensusYear = "1891"

            Case CBLDoc.DocTypeEnum.dtFR1896Census
                strCensusYear = "1896"

            Case CBLDoc.DocTypeEnum.dtFR1901Census
                strCensusYear = "1901"

            Case Else
                strCensusYear = ""
        End Select
        Return strCensusYear
    End Function


End Class
