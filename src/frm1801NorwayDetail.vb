' Runs a modal detail editor for one person entry of the 1801 Norway census, stored with country
' type 13. ShowModal sets up the controls, fills four lookup combos from dictionary data, loads
' the record by ID and can then overwrite a few fields from a second record. FormDataGet copies
' the controls back into the shared mudtFORCensusDetail, and CensusUpdate saves it, either on Exit
' or on closing with unsaved changes. The Closing handler can keep the form open when a name is
' required but both name boxes are blank.
Imports System.ComponentModel

Public Class frm1801NorwayDetail
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' Loaded in ShowModal and rewritten field by field in FormDataGet, so any field the form does
    ''' not set keeps its loaded value when saved.
    ''' </summary>
    Private mudtFORCensusDetail As CBLCensus.FORCensusDetails
    Dim mclsForm As frmNorwayCensus = New frmNorwayCensus
    Dim mclsDict As New CBLDictionary
    ''' <summary>
    ''' Checked in the Closing handler to offer a save. It is reset after loading, after Exit and on
    ''' Cancel.
    ''' </summary>
    Public mblnValueChange As Boolean
    Public mdsGiven As DataSet = New DataSet
    Public mdsSurname As DataSet = New DataSet
    Public mdsOccupation As DataSet = New DataSet
    Public mdsRelation As DataSet = New DataSet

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
    ''' Order matters: ControlsInit binds the combos before FormDataFill sets their SelectedValue.
    ''' The flag is cleared after filling so the loaded values do not count as edits.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form
        AddHandlerToComboEditBox(Me, True)
        ControlsInit()

        Dim lcls As New CBLCensus
        mudtFORCensusDetail = lcls.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1801Census, ID, 13)

        FormDataFill(mudtFORCensusDetail)

        ' With a copy ID, the form is cleared and only some fields come from that record, but
        ' mudtFORCensusDetail still holds record ID, so saving writes to ID.
        If CopyDataID <> -1 Then
            Dim result As CBLCensus.FORCensusDetails
            FormDataClear(Me)
            result = lcls.FORCensusGet(CBLDoc.DocTypeEnum.dtNRW1801Census, CopyDataID, 13)
            FormDataFillCopy(result)

        End If
        mblnValueChange = False
        Me.ShowDialog()

    End Sub
    Private Sub ControlsInit()

        ' Clears the form first, then sets length limits and binds each combo's value to an ID
        ' column. The given-name combo displays the AlternateGiven column.
        FormDataClear(Me)
        With txtPage
            .MaxLength = 10
        End With
        With txtLine
            .MaxLength = 10
        End With
        With txtAge
            .MaxLength = 10
        End With
        With txtMartialStatus
            .MaxLength = 100
        End With
        With txtRemarks
            .MaxLength = 65535
        End With
        With cboSurname
            .TextBox.MaxLength = 100
        End With
        With cboOccupation
            .TextBox.MaxLength = 100
        End With
        With cboGiven
            .TextBox.MaxLength = 100
        End With
        With cboRelation
            .TextBox.MaxLength = 100
        End With
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsRelation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmRelationship)

        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ComboInit(cboOccupation, mdsOccupation, "OccupationID", "Occupation")
        ComboInit(cboRelation, mdsRelation, "RelationID", "Relation")

    End Sub
    Private Sub FormDataFill(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)

        txtPage.Text = FORCensusDetail.Page.Trim
        txtLine.Text = FORCensusDetail.Line.Trim
        txtAge.Text = FORCensusDetail.Age
        txtMartialStatus.Text = FORCensusDetail.MartialStatus
        txtRemarks.Text = FORCensusDetail.Remarks
        ' An ID of 0 means no entry, so it becomes Nothing and the combo is left unselected.
        cboRelation.SelectedValue = IIf(FORCensusDetail.RelationID = 0, Nothing, FORCensusDetail.RelationID)
        cboGiven.SelectedValue = IIf(FORCensusDetail.GivenID = 0, Nothing, FORCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)


    End Sub
    ''' <summary>
    ''' Only page, remarks, surname and occupation are copied. Line, age, marital status, given name
    ''' and relation stay empty from the preceding clear.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal FORCensusDetail As CBLCensus.FORCensusDetails)

        txtPage.Text = FORCensusDetail.Page.Trim
        txtRemarks.Text = FORCensusDetail.Remarks
        cboSurname.SelectedValue = IIf(FORCensusDetail.SurnameID = 0, Nothing, FORCensusDetail.SurnameID)
        cboOccupation.SelectedValue = IIf(FORCensusDetail.OccupationID = 0, Nothing, FORCensusDetail.OccupationID)

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try

            mudtFORCensusDetail = FormDataGet()
            Dim lcls As New CBLCensus

            ' The save is skipped only when RequireName is on and both name boxes are blank.
            ' DialogResult is still set to OK, which starts the close, and the Closing handler
            ' then warns and cancels it.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lcls.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1801Census, mudtFORCensusDetail)
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK


        Catch excp As Exception
            ' Reports the failing method and message, then closes with Cancel, which the Closing
            ' name check ignores.
            MsgBox("Project Name: CLOOZ." & vbCrLf &
                   "Source: " & excp.TargetSite.ReflectedType.Name & "." & excp.TargetSite.Name & vbCrLf &
                   "Description: " & excp.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    Private Function FormDataGet() As CBLCensus.FORCensusDetails

        ' Page and Line are padded to width 5 for storage. FormDataFill trims them again when
        ' loading.
        mudtFORCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtFORCensusDetail.Remarks = txtRemarks.Text
        mudtFORCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        mudtFORCensusDetail.Age = txtAge.Text
        mudtFORCensusDetail.MartialStatus = txtMartialStatus.Text
        mudtFORCensusDetail.Relationship = cboRelation.Text
        ' Empty combo text is stored as ID 0, the reverse of the 0-to-Nothing mapping in
        ' FormDataFill. Otherwise the combo's selected value is stored.
        mudtFORCensusDetail.RelationID = IIf(cboRelation.Text.Length = 0, 0, cboRelation.SelectedValue)
        mudtFORCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        mudtFORCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtFORCensusDetail.OccupationID = IIf(cboOccupation.Text.Length = 0, 0, cboOccupation.SelectedValue)
        mudtFORCensusDetail.Surname = cboSurname.Text
        mudtFORCensusDetail.GivenName = cboGiven.Text
        mudtFORCensusDetail.CountryType = 13


        ' The current date and user are stamped only when IsFormDataFilled reports data. Otherwise
        ' the default date and an empty user are stored.
        If IsFormDataFilled(Me) Then
            mudtFORCensusDetail.UpdateDate = Now.Date
            mudtFORCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtFORCensusDetail.UpdateDate = GetDefDate()
            mudtFORCensusDetail.UpdatedBy = ""
        End If

        Return mudtFORCensusDetail

    End Function
    ''' <summary>
    ''' Clearing the flag first stops the Closing handler from offering a save.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1801NorwayDetail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try

            If mblnValueChange Then

                ' Answering Yes saves under the same name rule as Exit. Answering No closes
                ' without saving.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                           "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    mudtFORCensusDetail = FormDataGet()
                    Dim lcls As New CBLCensus

                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lcls.CensusUpdate(CBLDoc.DocTypeEnum.dtNRW1801Census, mudtFORCensusDetail)
                    Me.DialogResult = DialogResult.OK

                End If

            End If

            ' This check also runs after Exit and after the save prompt, so a required but missing
            ' name blocks the close in both cases.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                'no personal name entered, prevent closing of form 
                e.Cancel = True
            End If

            If e.Cancel = False Then

                ' Handlers are removed only when the close goes ahead. A blocked close keeps them
                ' attached for further editing.
                AddHandlerToComboEditBox(Me, False)

            End If

        Catch excp As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & excp.TargetSite.ReflectedType.Name & "." & excp.TargetSite.Name & vbCrLf & _
                   "Description: " & excp.Message, MsgBoxStyle.Critical, "Error")
            ' Any error while closing keeps the form open.
            e.Cancel = True
        End Try
    End Sub

End Class
