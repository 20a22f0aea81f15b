''' <summary>
''' A modal dialog that edits one business directory record. ShowModal loads the record by ID into
''' mudtSubst, fills the controls from it, optionally overwrites them with fields from a second
''' record, and then blocks until the dialog closes. On close, FormDataGet copies the controls back
''' into mudtSubst and CBLDoc.DocumentBusinessUpdate saves it. That save happens either from btnExit
''' or from the unsaved-data prompt in the Closing handler. When RequireCompanyName is set, both
''' paths refuse an empty business name. mblnDataSavedWithError carries a failed save from btnExit
''' into the Closing handler.
''' </summary>
Public Class frmDirectoryBusDetail

    Private mbRequireCompanyName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtSubst As CBLDoc.BusinessDocumentDetail
    Private mclsForm As New frmDirectory
    Private mclsDict As New CBLDictionary
    Public mdsStreetName As New DataSet

    Private mblnDataSavedWithError As Boolean = False

    Public ReadOnly Property DetailData() As CBLDoc.BusinessDocumentDetail
        Get
            Return mudtSubst
        End Get
    End Property


    Public Property RequireCompanyName() As Boolean
        Get
            Return mbRequireCompanyName
        End Get
        Set(ByVal value As Boolean)
            mbRequireCompanyName = value

        End Set
    End Property


    ''' <summary>
    ''' The record for ID is always the one that gets saved. With a CopyDataID other than -1, the
    ''' controls are cleared and refilled from the copy record, but mudtSubst stays the ID record,
    ''' so on save the copied values are written into ID's record.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        Dim udtSubst As CBLDoc.BusinessDocumentDetail


        mclsForm = Form
        ' Paired with the False call in the Closing handler.
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        Call ControlsInit()

        Dim clsDoc As New CBLDoc

        mudtSubst = clsDoc.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, ID)
        Call FormDataFill(mudtSubst)

        If CopyDataID <> -1 Then
            Call MCommon.FormDataClear(Me)

            udtSubst = clsDoc.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, CopyDataID)
            Call FormDataFillCopy(udtSubst)
        End If

        ' Reset after filling, so the values loaded above do not count as unsaved edits when the
        ' form closes.
        Me.mblnValueChange = False

        Me.ShowDialog()


    End Sub

    ''' <summary>
    ''' Returns the same structure as DetailData.
    ''' </summary>
    Public ReadOnly Property CensusSubstDetail() As CBLDoc.BusinessDocumentDetail
        Get
            Return mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()
        Call MCommon.FormDataClear(Me)
    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLDoc.BusinessDocumentDetail)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtBusName.Text = CensusDetail.AKA
        txtIndustry.Text = CensusDetail.Industry
        txtWard.Text = CensusDetail.Description

        ' A StreetID of 0 sets the selection to Nothing, which leaves the combo empty.
        Me.cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

    End Sub

    ''' <summary>
    ''' Same as FormDataFill except that the business name (AKA) is not copied.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLDoc.BusinessDocumentDetail)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtIndustry.Text = CensusDetail.Industry
        txtWard.Text = CensusDetail.Description
        Me.cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

    End Sub

    ''' <summary>
    ''' Writes into mudtSubst in place and returns that same structure.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.BusinessDocumentDetail

        ' FormDataFill trims Page when loading it; here it goes through PaddedStr with width 5
        ' before it is stored.
        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.Industry = txtIndustry.Text
        mudtSubst.Description = txtWard.Text
        mudtSubst.AKA = txtBusName.Text

        ' Filled forms get today's date and the current user; otherwise the record gets the
        ' default date and an empty user.
        If MCommon.IsFormDataFilled(Me) = True Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = MCommon.gstrUserName

        Else
            mudtSubst.UpdateDate = MCommon.GetDefDate
            mudtSubst.UpdatedBy = ""

        End If

        ' Empty combo text stores 0, matching the 0-means-none rule in FormDataFill. Otherwise the
        ' selected StreetID is stored.
        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text

        Return mudtSubst

    End Function

    Private Sub ControlsInit()

        Call MCommon.FormDataClear(Me)

        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535
        txtBusName.MaxLength = 255
        Me.txtWard.MaxLength = 10

        ' Must run before FormDataFill, which picks the street by StreetID from this list.
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        Call MCommon.ComboInit(Me.cboStreetName, mdsStreetName, "StreetID", "Street")

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireCompanyName And txtBusName.Text.Trim = String.Empty Then
            MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim clsDoc As CBLDoc
        Dim lngResult As Integer
        Try

            mudtSubst = FormDataGet()

            clsDoc = New CBLDoc
            lngResult = clsDoc.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtDirBusPopulation, mudtSubst)
            mblnValueChange = False
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

            ' Read by the Closing handler, which Close in Finally triggers.
            mblnDataSavedWithError = True

            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try
    End Sub

    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim clsDoc As CBLDoc
        Dim lngResult As Integer

        Try
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                            "Would you like to save data?", MsgBoxStyle.YesNo, _
                            "Attention!") = MsgBoxResult.Yes Then

                    ' The first Yes after a failed save cancels the close and clears the flag, so
                    ' a later Yes tries to save again.
                    If mblnDataSavedWithError Then
                        e.Cancel = True

                        mblnDataSavedWithError = False
                    Else

                        mudtSubst = FormDataGet()

                        clsDoc = New CBLDoc
                        If Not (mbRequireCompanyName And txtBusName.Text.Trim = String.Empty) Then lngResult = clsDoc.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtDirBusPopulation, mudtSubst)
                        DialogResult = Windows.Forms.DialogResult.OK
                    End If
                End If
            End If

            ' This check runs only when DialogResult is OK, so Cancel skips it. The save above
            ' writes nothing without a name.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireCompanyName And txtBusName.Text.Trim = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If


            ' Handlers stay attached when the close is cancelled, because the form stays open.
            If Not e.Cancel Then Call MComboFly.AddHandlerToComboEditBox(Me, False)

        Catch ex As Exception
            mblnDataSavedWithError = True
            e.Cancel = True

            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")

        End Try

    End Sub


    ''' <summary>
    ''' Clearing the flag skips the save prompt. DialogResult is not set to OK, so the company-name
    ''' check is skipped too.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

End Class
