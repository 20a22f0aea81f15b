Imports Clooz.CBLCensus
Imports Clooz.CBLImportRoutines
Public Class frm1850Detail
    Inherits System.Windows.Forms.Form

    Dim dsCensus As New DataSet
    Dim daCensus1 As System.Data.OleDb.OleDbDataAdapter

    Private mbRequireName As Boolean = False    'Requires that a name (surname or given) is filled in and user will not be able to close  form until it is.

    Public mblnValueChange As Boolean

    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary, mclsForm As New frmUSCensus
    Public mdsGiven As New DataSet, mdsSurname As New DataSet, mdsOccupation As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    'Returns a reference to the current detail data for this
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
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
    ''' The Form argument is stored in a frmUSCensus field, so it must be a frmUSCensus.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim UScensus As New CBLCensus
        mudtUSCensusDetail = UScensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1850Census, CInt(ID), 15)
        FormDataFill(mudtUSCensusDetail)


        ' Copy mode wipes what FormDataFill just loaded, then refills only the shared fields from
        ' CopyDataID. mudtUSCensusDetail still holds the record for ID, so Ok saves onto that
        ' record and not onto the copied one.
        If CopyDataID <> -1 Then 'If doing a copy then copy in fields that don't change from record to record.  Leave out year, taker, etc.
            MCommon.FormDataClear(Me)
            Dim udtUSCenDetails1 As CBLCensus.USCensusDetails = UScensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1850Census, CopyDataID, 15)
            FormDataFillCopy(udtUSCenDetails1)
        End If

        ' Must stay after both fills and before ShowDialog, so that any change flag raised while
        ' filling is dropped and closing an untouched dialog asks nothing.
        mblnValueChange = False     'Set flag that initial data loading is done.

        ' Blocks until the form closes; callers read DetailData afterwards to get what was saved.
        Me.ShowDialog()

    End Sub

    Private Sub ControlsInit()
        'Set type of data allowed in each control & set size restrictions to schema constraints
        MCommon.FormDataClear(Me)
        txtRealEstate.MaxLength = 10
        txtColor.MaxLength = 50
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtLine.MaxLength = 10
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtStatus.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        ' Remarks allow up to 65535 characters; the other limits follow the field sizes of the
        ' schema.
        txtRemarks.MaxLength = 65535


        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboOccupation.TextBox.MaxLength = 100

        'Load combos
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)

        'Initialize combos
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboOccupation, mdsOccupation, "OccupationID", "Occupation")

        MCommon.MonthComboFill(Me.cboMonth)

    End Sub


    'Fill in the form data for the passed census detail.
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Fill in data elements
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1850"

        txtDw.Text = USCensusDetail.Dw
        txtLine.Text = USCensusDetail.Line.Trim
        txtFam.Text = USCensusDetail.Fam
        txtAge.Text = USCensusDetail.Age
        txtSex.Text = USCensusDetail.Sex

        txtColor.Text = USCensusDetail.Color
        txtRealEstate.Text = USCensusDetail.RealEstate
        txtBirthPlace.Text = USCensusDetail.BirthPlace


        chkSchool.Checked = USCensusDetail.School
        chkWrite.Checked = USCensusDetail.ReadWrite
        txtStatus.Text = USCensusDetail.Status
        chkMarried.Checked = USCensusDetail.Married

        txtRemarks.Text = USCensusDetail.Remarks

        ' A zero ID means no entry; Nothing leaves the combo unselected instead of searching for
        ' ID 0.
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)

        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)


    End Sub

    ''' <summary>
    ''' Line, age, sex, real estate and given name are not copied, so after the clear they stay
    ''' blank for the new person.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1850"

        txtDw.Text = USCensusDetail.Dw
        txtFam.Text = USCensusDetail.Fam

        txtColor.Text = USCensusDetail.Color
        txtBirthPlace.Text = USCensusDetail.BirthPlace


        chkSchool.Checked = USCensusDetail.School
        chkWrite.Checked = USCensusDetail.ReadWrite
        txtStatus.Text = USCensusDetail.Status
        chkMarried.Checked = USCensusDetail.Married

        txtRemarks.Text = USCensusDetail.Remarks

        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)


    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUSCensusDetail = FormDataGet()

            Dim UScensus As New CBLCensus

            ' Save goes to CensusUpdate even when the form is empty; FormDataGet only changes the
            ' update stamp for that case.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then UScensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850Census, mudtUSCensusDetail)  'If new record, this also calls MCommon.NewDataSave which sets up DocTypeIDIndex.

            ' Cleared only after a successful save; if CensusUpdate throws, the flag is kept and
            ' Closing offers to save again.
            mblnValueChange = False  'Clear change flag so will not prompt for save when closing the form.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
             ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    'Extract data from the current object data to a CenDetail type
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        ' Page and Line are stored padded to width 5 and trimmed again on load, so the fill and
        ' save sides must stay in step.
        mudtUSCensusDetail.Page = MCommon.PaddedStr(Me.txtPage.Text, 5)
        mudtUSCensusDetail.Day = Me.txtDay.Text
        ' Year comes from the label text, which FormDataFill sets before the dialog is shown.
        mudtUSCensusDetail.Year = lblDate.Text  '1850

        mudtUSCensusDetail.Dw = Me.txtDw.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(Me.txtLine.Text, 5)
        mudtUSCensusDetail.Fam = Me.txtFam.Text
        mudtUSCensusDetail.Age = Me.txtAge.Text
        mudtUSCensusDetail.Sex = Me.txtSex.Text

        mudtUSCensusDetail.Color = Me.txtColor.Text

        mudtUSCensusDetail.RealEstate = Me.txtRealEstate.Text
        mudtUSCensusDetail.BirthPlace = Me.txtBirthPlace.Text
        mudtUSCensusDetail.School = Me.chkSchool.Checked
        mudtUSCensusDetail.ReadWrite = Me.chkWrite.Checked
        mudtUSCensusDetail.Status = Me.txtStatus.Text
        mudtUSCensusDetail.Married = Me.chkMarried.Checked
        mudtUSCensusDetail.Remarks = Me.txtRemarks.Text

        ' An empty combo text saves 0, which the fill treats as no selection.
        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtUSCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        mudtUSCensusDetail.OccupationID = CInt(IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue))

        ' A form left fully clear gets the default date and a blank user instead of today's stamp.
        If MCommon.IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName        'User set these for updates, import sets for new records
        Else 'Form is clear and Ok clicked
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail

    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Without this, Closing would prompt to save the edits being discarded. The button's
        ' DialogResult is Cancel, so the name check is skipped.
        mblnValueChange = False
        Me.Close()
    End Sub

    'When closing the form, check if any changed data needs to be saved.
    Private Sub frm1850Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'If the surname or given name are not filled in, don't allow user to exit unless clicking Cancel button.

            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & ControlChars.NewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = FormDataGet()

                    Dim UScensus As New CBLCensus

                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then UScensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850Census, mudtUSCensusDetail)  'If new record, this also calls MCommon.NewDataSave which sets up DocTypeIDIndex.

                    Me.DialogResult = DialogResult.OK

                End If
            End If

            ' Checked after any save above; only an OK result with both names blank keeps the
            ' dialog open.
            If (Me.DialogResult = DialogResult.OK) And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True 'Force user to correct information
            End If

            ' Handlers added in ShowModal stay attached when closing is cancelled, so the combos
            ' keep working while the user fixes the name.
            If e.Cancel = False Then    'Only remove combo handlers if we are really shutting down form.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
             "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & _
             ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub


End Class
