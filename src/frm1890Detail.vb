''' <summary>
''' Edits a single 1890 census detail record in a modal dialog and writes it back through CBLCensus.
''' ShowModal sets up the controls and dictionary combos, loads the record by ID into
''' mudtUSCensusDetail and fills the form, and can replace the shown values with those of a second
''' record. FormDataGet copies the controls back into that same record. Both the Exit button and the
''' save prompt in Closing pass that record to CensusUpdate, unless RequireName is on and both name
''' combos are blank. mblnValueChange decides whether Closing offers to save, and Closing also
''' refuses to close with an OK result when a required name is missing.
''' </summary>
Public Class frm1890Detail
    Private dsCensus As DataSet = New DataSet
    ''' <summary>
    ''' When True, a record whose surname and given name are both blank is not saved, and the dialog
    ''' may not close with an OK result.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Loaded in ShowModal and then overwritten field by field in FormDataGet, so members the form
    ''' does not show keep their loaded values when the record is updated.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmUSCensus

    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet
    Public mdsStreetName As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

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
    ''' Order matters here: ControlsInit must bind the combos before FormDataFill sets their
    ''' SelectedValue.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form

        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()

        Dim clsCensus As New CBLCensus
        mudtUSCensusDetail = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1890Census, ID, 15)
        FormDataFill(mudtUSCensusDetail)

        ' -1 is the default and means no copy. Any other value clears the fields filled from ID
        ' and shows the copy's values instead, while mudtUSCensusDetail still holds the ID record
        ' that a save will update.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)

            Dim udtCopyData As CBLCensus.USCensusDetails
            udtCopyData = clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1890Census, CopyDataID, 15)
            FormDataFillCopy(udtCopyData)
        End If

        ' Reset after both fills and before the dialog is shown, so Closing starts with no pending
        ' change.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the form and caps text lengths. It then loads the given, surname, occupation and
    ''' street dictionaries from CBLDictionary and binds three of them to combos; the month combo
    ''' gets its list from MonthComboFill.
    ''' </summary>
    Private Sub ControlsInit()
        'Clear Form Data
        MCommon.FormDataClear(Me)

        'Set Field Length
        txtFam.MaxLength = 10
        txtDw.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtDischarge.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtCompany.MaxLength = 100
        txtRegiment.MaxLength = 100
        txtRank.MaxLength = 100
        txtLength.MaxLength = 10
        txtEnlistmant.MaxLength = 100
        txtWidow.MaxLength = 100
        txtDisability.MaxLength = 100
        ' 65535 lets remarks run far longer than every other field, each of which is capped at 10
        ' or 100.
        txtRemarks.MaxLength = 65535
        cboStreetName.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        ' The returned datasets replace the empty ones created with the form; mdsOccupation is
        ' loaded but not bound to any combo in this class.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        'Init Surname ComboBox
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

        'Init Given ComboBox
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")

        'Init Street Name ComboBox
        ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")

        'Fill Month ComboBox
        MonthComboFill(cboMonth)

    End Sub
    Private Sub ComboBind(ByRef cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo)

    End Sub
    ''' <summary>
    ''' Page and Line are trimmed because FormDataGet stores them padded to width 5. Any ID of 0
    ''' becomes Nothing so the combo shows no selection; for example, a record with SurnameID 0
    ''' opens with an empty surname box.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        'Fill Text Controls
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtLine.Text = USCensusDetail.Line.Trim
        txtDw.Text = USCensusDetail.Dw
        txtFam.Text = USCensusDetail.Fam
        ' The year label is fixed at 1890 rather than read from the record.
        lblDate.Text = "1890"
        txtWidow.Text = USCensusDetail.Widow
        txtRank.Text = USCensusDetail.Rank
        txtCompany.Text = USCensusDetail.CompanyT
        txtRegiment.Text = USCensusDetail.Regiment
        txtEnlistmant.Text = USCensusDetail.Enlisment
        txtDischarge.Text = USCensusDetail.Discharge
        txtLength.Text = USCensusDetail.Length
        txtDisability.Text = USCensusDetail.Disability
        txtStreetNumber.Text = USCensusDetail.House
        txtRemarks.Text = USCensusDetail.Remarks

        'FILL COMBOS
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)
        cboStreetName.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)

    End Sub
    ''' <summary>
    ''' Uses the same mapping as FormDataFill, but Line and the given-name combo are not set, so
    ''' they stay empty after the clear in ShowModal. The month list is refilled before its value is
    ''' selected.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtDw.Text = USCensusDetail.Dw
        txtFam.Text = USCensusDetail.Fam
        lblDate.Text = "1890"
        txtWidow.Text = USCensusDetail.Widow
        txtRank.Text = USCensusDetail.Rank
        txtCompany.Text = USCensusDetail.CompanyT
        txtRegiment.Text = USCensusDetail.Regiment
        txtEnlistmant.Text = USCensusDetail.Enlisment
        txtDischarge.Text = USCensusDetail.Discharge
        txtLength.Text = USCensusDetail.Length
        txtDisability.Text = USCensusDetail.Disability
        txtStreetNumber.Text = USCensusDetail.House
        txtRemarks.Text = USCensusDetail.Remarks

        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)

        MonthComboFill(cboMonth)

        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

        cboStreetName.SelectedValue = IIf(USCensusDetail.StreetID = 0, Nothing, USCensusDetail.StreetID)
    End Sub

    ''' <summary>
    ''' Setting DialogResult to OK ends the modal dialog and raises Closing, where a missing
    ''' required name cancels the close.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' Close runs after a failed save too; mblnValueChange then keeps its value, so Closing
            ' may offer to save again.
            mudtUSCensusDetail = FormDataGet()

            Dim clsCensus As New CBLCensus
            ' This is a single-line If: the update is skipped only when a name is required and
            ' both name boxes are blank after trimming. For example, RequireName True with surname
            ' " " and given "" saves nothing, yet the lines below still set OK.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim lngID As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1890Census, mudtUSCensusDetail)

            ' Cleared so Closing does not offer to save what was just written.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch Excep As System.Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & Excep.TargetSite.ReflectedType.Name & "." & Excep.TargetSite.Name & vbCrLf & "Description: " & Excep.Message, MsgBoxStyle.Critical, "Error")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes into mudtUSCensusDetail and returns it, so that field changes even when a caller
    ''' ignores the result.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        '============================================================
        ' INITIALIZE UDT
        '============================================================

        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Dw = txtDw.Text
        mudtUSCensusDetail.Fam = txtFam.Text
        mudtUSCensusDetail.Widow = txtWidow.Text
        mudtUSCensusDetail.Rank = txtRank.Text
        mudtUSCensusDetail.CompanyT = txtCompany.Text
        mudtUSCensusDetail.Regiment = txtRegiment.Text
        mudtUSCensusDetail.Enlisment = txtEnlistmant.Text
        mudtUSCensusDetail.Discharge = txtDischarge.Text
        mudtUSCensusDetail.Length = txtLength.Text
        mudtUSCensusDetail.Disability = txtDisability.Text
        mudtUSCensusDetail.House = txtStreetNumber.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text

        'PROCESS SEARCH COMBO
        'FOLLOWING FILLS UDT WHEN COMBO USED IS CBO-SEARCH COMBO
        'IIf cboGiven.Text = vbNullString, it's a new detail
        'IIf cboSurname.Text = vbNullString, it's a new detail
        'IIf cboMonth.Text = vbNullString, it's a new detail
        'IIf cboStreetName.Text = vbNullString, it's a new detail
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        mudtUSCensusDetail.Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)

        mudtUSCensusDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)

        'Added 2008-12-16
        'This projedure adds the current date and userid for data entry to the critical information record lines
        If MCommon.IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        FormDataGet = mudtUSCensusDetail

    End Function
    ''' <summary>
    ''' Clearing the flag first makes Closing skip the save prompt, so the edits are dropped.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Exit, Cancel, the error handler or the window itself. If
    ''' the flag shows unsaved changes and the user answers Yes, it saves through the same guarded
    ''' CensusUpdate as btnExit_Click and marks the result OK.
    ''' </summary>
    Private Sub frm1860Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = FormDataGet()

                    Dim clsCensus As New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Dim lngID As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1890Census, mudtUSCensusDetail)

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

            ' btnExit_Click and the prompt above save nothing without a required name. Cancelling
            ' the close keeps the dialog open for a name.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            If e.Cancel = False Then
                ' Handlers added in ShowModal are removed only when the close goes ahead, so they
                ' stay active while the dialog remains open.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch Excep As System.Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & Excep.TargetSite.ReflectedType.Name & "." & Excep.TargetSite.Name & vbCrLf & "Description: " & Excep.Message, MsgBoxStyle.Critical, "Error")
            ' An error cancels the close, so the dialog stays open after the message.
            e.Cancel = True
        End Try
    End Sub
End Class
