' Shows and edits one person's entry on an 1870 mortality census schedule in a modal dialog.
' ShowModal is the entry point: it prepares the controls and their dictionary lists, loads the
' record by ID into mudtUSCensusDetail and the controls, optionally overwrites the controls with
' household fields from a second record, and then blocks in ShowDialog. Exit reads the controls
' back into that same shared record through FormDataGet and writes it with CBLCensus.CensusUpdate.
' The Closing handler offers that save while mblnValueChange is True, refuses an OK close without
' a name when RequireName is set, and detaches the combo edit handler that ShowModal attached.
Imports System.Data.OleDb
Partial Public Class frm1870MortDetail

    Private dsCensus As DataSet = New DataSet
    Private daCensus1 As OleDbDataAdapter
    Private strPerson
    ''' <summary>
    ''' When True, a record whose surname and given name combos are both blank is not written, and
    ''' an OK close is refused.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ' is True if any changes have been made
    Public mblnValueChange As Boolean

    ' holds the current USCensusDetail data for display on this form
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails

    ' holds the dictionary data for the form
    Private mclsDict As CBLDictionary = New CBLDictionary

    ' holds the instance of the calling population census in case a new name is added
    Private mclsForm As frmUSCensus = New frmUSCensus

    ' Datasets for surname, given name and occupation
    Public mdsGiven As DataSet = New DataSet
    Public mdsSurname As DataSet = New DataSet
    Public mdsOccupation As DataSet = New DataSet

#Region " Properties and methods associated with form behaviour "

    Public Sub New()

        MyBase.New() 'Required by the Windows Form Designer

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Holds the record as loaded, or as last read back by FormDataGet, so after an OK close it
    ''' carries the values the user entered.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Read only when the form closes, so a caller must set it before calling ShowModal, which
    ''' blocks until then.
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
    ''' ID selects the record that is edited and saved; CopyDataID of -1 means no copy, any other
    ''' value names the record whose fields prefill the controls.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        'set variable for data reference in other forms
        mclsForm = Form

        ' Paired with the call passing False in the Closing handler, which runs only once a close
        ' is allowed to go ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'Init the window
        ControlsInit()

        ' Fill the data in the form
        Dim cenCensus As CBLCensus = New CBLCensus
        mudtUSCensusDetail = cenCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870ManCensus, ID, 15)

        FormDataFill(mudtUSCensusDetail)
        ' mudtUSCensusDetail still holds the ID record, so a later save writes the copied values
        ' over that record. Given name, age, sex and line are not copied and stay blank after the
        ' clear.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            Dim CensusToCopy As CBLCensus.USCensusDetails = cenCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870ManCensus, CopyDataID, 15)
            FormDataFillCopy(CensusToCopy)
        End If

        'set the change flag
        mblnValueChange = False
        ' Control returns here only after the form has closed, so the caller then reads
        ' DialogResult and DetailData.
        Me.ShowDialog()
    End Sub

#End Region

#Region " Form (control) and Data Procedures and Methods "

    ''' <summary>
    ''' Runs on every ShowModal, so the surname, given name and occupation lists are fetched fresh
    ''' each time the dialog opens.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtMW.MaxLength = 10
        txtSex.MaxLength = 10
        txtAge.MaxLength = 10
        txtFam.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtColor.MaxLength = 50
        txtCauseOfDeath.MaxLength = 100
        txtBirthPlace.MaxLength = 100
        txtRemarks.MaxLength = 65535
        cboOccupation.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given name combo binds GivenID as its value but shows the AlternateGiven column.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        MCommon.MonthComboFill(cboDeathMonth)
    End Sub

    ''' <summary>
    ''' Page and Line are trimmed because FormDataGet passes Line through MCommon.PaddedStr with
    ''' width 5. Dictionary IDs of 0 become Nothing so the combo shows no selection instead of a
    ''' missing value.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtRemarks.Text = USCensusDetail.Remarks
        txtLine.Text = USCensusDetail.Line.Trim
        txtFam.Text = USCensusDetail.Fam
        txtAge.Text = USCensusDetail.Age
        txtSex.Text = USCensusDetail.Sex
        txtColor.Text = USCensusDetail.Color
        txtMW.Text = USCensusDetail.MW
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        chkFatherBorn.Checked = USCensusDetail.FatherBornB
        chkMontherBorn.Checked = USCensusDetail.MotherBornB
        txtCauseOfDeath.Text = USCensusDetail.CauseOfDeath
        txtRemarks.Text = USCensusDetail.Remarks
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
        cboDeathMonth.SelectedValue = IIf(USCensusDetail.MonthDeath = 0, Nothing, USCensusDetail.MonthDeath)
    End Sub

    ''' <summary>
    ''' Fills only the fields a copied entry shares with the record it comes from; see ShowModal for
    ''' what stays blank.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim
        txtRemarks.Text = USCensusDetail.Remarks
        txtFam.Text = USCensusDetail.Fam
        txtColor.Text = USCensusDetail.Color
        txtMW.Text = USCensusDetail.MW
        txtBirthPlace.Text = USCensusDetail.BirthPlace
        chkFatherBorn.Checked = USCensusDetail.FatherBornB
        chkMontherBorn.Checked = USCensusDetail.MotherBornB
        txtCauseOfDeath.Text = USCensusDetail.CauseOfDeath
        txtRemarks.Text = USCensusDetail.Remarks
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(USCensusDetail.OccupationID = 0, Nothing, USCensusDetail.OccupationID)
        cboDeathMonth.SelectedValue = IIf(USCensusDetail.MonthDeath = 0, Nothing, USCensusDetail.MonthDeath)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtUSCensusDetail = FormDataGet()
            Dim intReturn As Integer
            Dim cenCensus As CBLCensus = New CBLCensus
            ' VB And does not short-circuit, so all three tests run; the update is skipped only
            ' when a name is required and both combos are blank. DialogResult is still set to OK
            ' below, and the Closing handler then refuses the close.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intReturn = cenCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870Census, mudtUSCensusDetail)
            ' Cleared before DialogResult closes the form, so the Closing handler does not offer
            ' to save a second time.
            mblnValueChange = False
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
            & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Closing with Cancel lets the Closing handler skip the name check, so a failed save
            ' still ends the dialog.
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes into the shared record, so fields the form does not show, such as its keys, keep the
    ''' values loaded in ShowModal.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails


        mudtUSCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Page = txtPage.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.Line = MCommon.PaddedStr(txtLine.Text, 5)
        mudtUSCensusDetail.Fam = txtFam.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.Age = txtAge.Text
        mudtUSCensusDetail.Sex = txtSex.Text
        mudtUSCensusDetail.Color = txtColor.Text
        mudtUSCensusDetail.MW = txtMW.Text
        mudtUSCensusDetail.BirthPlace = txtBirthPlace.Text
        mudtUSCensusDetail.FatherBornB = chkFatherBorn.Checked
        mudtUSCensusDetail.MotherBornB = chkMontherBorn.Checked
        mudtUSCensusDetail.CauseOfDeath = txtCauseOfDeath.Text

        ' Blank combo text stores 0, the same value FormDataFill turns back into no selection. The
        ' typed surname and given name text is also stored alongside the IDs.
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text
        mudtUSCensusDetail.MonthDeath = IIf(cboDeathMonth.Text.Length = 0, 0, cboDeathMonth.SelectedValue)
        mudtUSCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)

        ' When MCommon.IsFormDataFilled reports data on the form, the record is stamped with
        ' today's date and gstrUserName; otherwise it gets MCommon.GetDefDate and an empty user
        ' name.
        If MCommon.IsFormDataFilled(Me) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtUSCensusDetail.UpdatedBy = ""
        End If
        Return mudtUSCensusDetail
    End Function

    ''' <summary>
    ''' Closing a modal dialog this way leaves DialogResult as Cancel, and the cleared flag keeps
    ''' the Closing handler from prompting.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

#End Region

#Region " Form Close Procedures "

    ''' <summary>
    ''' Runs for Exit, Cancel, the error path and the window's close box alike.
    ''' </summary>
    Private Sub frm1870Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intReturn As Integer
        Dim cenCensus As CBLCensus
        Dim blnDoSave As Boolean
        Try
            If mblnValueChange Then
                ' Answering No closes the form without saving and leaves DialogResult unchanged.
                blnDoSave = (MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = vbYes)
                If blnDoSave Then
                    mudtUSCensusDetail = FormDataGet()
                    cenCensus = New CBLCensus
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intReturn = cenCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870Census, mudtUSCensusDetail)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
            ' btnExit_Click and the prompt above write no record while this check fails, so
            ' cancelling here only keeps the dialog open until a surname or given name is typed.
            ' Cancel closes with DialogResult Cancel and skips the check.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And _
                mbRequireName And cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
            ' Only a close that will go ahead detaches the combo handler, so a refused close keeps
            ' combo editing working.
            If Not e.Cancel() Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
            & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any exception here keeps the form open.
            e.Cancel = True
        End Try
    End Sub

#End Region

End Class
