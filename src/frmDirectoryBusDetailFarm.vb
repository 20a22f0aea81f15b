' Modal dialog that edits one business directory detail record of the dtDirBusPopulation document
' type. ShowModal loads the record by ID through CBLDoc into mudtSubst and fills the controls, or
' refills them from a second record when copying. On exit, FormDataGet writes the control values
' back into mudtSubst and DocumentBusinessUpdate saves it. The Closing handler offers to save when
' mblnValueChange is True, and it blocks an empty company name while RequireCompanyName is True.
' RequireCompanyName must be set before ShowModal, because ShowDialog blocks until the form
' closes.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Data
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel


Public Class frmDirectoryBusDetailFarm
    Dim mbRequireCompanyName As Boolean = False
    ''' <summary>
    ''' Pending-edit flag. It is reset to False after loading, after saving and on cancel, and the
    ''' Closing handler prompts only when it is True.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' The loaded record. FormDataGet overwrites only the fields the form maps, so every other
    ''' field is saved back unchanged.
    ''' </summary>
    Private mudtSubst As CBLDoc.BusinessDocumentDetail

    Private mclsForm As frmDirectory = New frmDirectory
    Private mclsDict As CBLDictionary = New CBLDictionary
    Public mdsStreetName As New DataSet


    Public Sub New()
        InitializeComponent()

    End Sub


    Public ReadOnly Property DetailData() As CBLDoc.BusinessDocumentDetail
        Get
            DetailData = mudtSubst
        End Get
    End Property

    Public Property RequireCompanyName() As Boolean
        Get
            RequireCompanyName = mbRequireCompanyName
        End Get
        Set(ByVal value As Boolean)
            mbRequireCompanyName = value
        End Set
    End Property

    ''' <summary>
    ''' ControlsInit fills the street combo before FormDataFill assigns SelectedValue. With a
    ''' CopyDataID, mudtSubst still holds the ID record and is what gets saved. Only the controls
    ''' are cleared and refilled from the copy source.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim clsDoc As CBLDoc = New CBLDoc
        Dim udtSubst As CBLDoc.BusinessDocumentDetail

        mudtSubst = clsDoc.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, ID)

        FormDataFill(mudtSubst)
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            udtSubst = clsDoc.DocumentBusinessDetailsGet(CBLDoc.DocTypeEnum.dtDirBusPopulation, CopyDataID)
            FormDataFillCopy(udtSubst)

        End If
        ' Cleared after filling so the dialog opens with no pending changes.
        mblnValueChange = False
        Me.ShowDialog()

    End Sub

    Public ReadOnly Property CensusSubstDetail() As CBLDoc.BusinessDocumentDetail
        Get
            CensusSubstDetail = mudtSubst
        End Get
    End Property

    Private Sub FormDataClear()

        MCommon.FormDataClear(Me)

    End Sub

    'CensusDetail - structure instance returned from DB (in main, filled from objupdate form, in objupdate filled from DB)
    Private Sub FormDataFill(ByVal CensusDetail As CBLDoc.BusinessDocumentDetail)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtBusName.Text = CensusDetail.AKA
        txtIndustry.Text = CensusDetail.Industry
        ' A StreetID of 0 means no street, so the combo gets no selection.
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

    End Sub

    ''' <summary>
    ''' Same mapping as FormDataFill except txtBusName, which stays empty after the preceding
    ''' FormDataClear. A copy therefore never carries over the business name.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLDoc.BusinessDocumentDetail)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtIndustry.Text = CensusDetail.Industry
        cboStreetName.SelectedValue = IIf(CensusDetail.StreetID = 0, Nothing, CensusDetail.StreetID)
        txtStreetNumber.Text = CensusDetail.Section

    End Sub

    'Selected data returned by function.
    Private Function FormDataGet() As CBLDoc.BusinessDocumentDetail
        ' FormDataFill trims the stored Page, and here it is stored through PaddedStr with width
        ' 5.
        mudtSubst.Page = PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.Industry = txtIndustry.Text
        mudtSubst.AKA = txtBusName.Text
        ' The date and user are stamped only when IsFormDataFilled reports data. Otherwise they
        ' reset to GetDefDate and an empty user.
        If IsFormDataFilled(Me) Then
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = gstrUserName
        Else
            mudtSubst.UpdateDate = GetDefDate()
            mudtSubst.UpdatedBy = ""
        End If
        ' Empty combo text stores 0, matching the no-street rule used when filling.
        mudtSubst.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtSubst.Section = txtStreetNumber.Text

        FormDataGet = mudtSubst

    End Function

    Private Sub ControlsInit()

        MCommon.FormDataClear(Me)

        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")

        txtPage.MaxLength = 100
        txtRemarks.MaxLength = 65535 'Max of text field
        txtBusName.MaxLength = 255
        txtIndustry.MaxLength = 25
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Failing validation exits before the Try, so the dialog stays open and nothing is saved.
        If mbRequireCompanyName And txtBusName.Text.Trim() = String.Empty Then
            MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Dim clsDoc As CBLDoc
            Dim lRetVal As Integer
            mudtSubst = FormDataGet()
            clsDoc = New CBLDoc
            lRetVal = clsDoc.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtDirBusPopulation, mudtSubst)


            ' Cleared before the Finally's Close, so the Closing handler does not prompt to save
            ' again. If the update throws, this line is skipped and the flag keeps its value.
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try

    End Sub

    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

        Try
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", _
                          MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    Dim clsDoc As CBLDoc
                    Dim lRetVal As Integer
                    mudtSubst = FormDataGet()
                    clsDoc = New CBLDoc
                    ' With a required name left empty, the save is skipped but DialogResult still
                    ' becomes OK. The check below then cancels the close.
                    If Not (mbRequireCompanyName And txtBusName.Text.Trim() = String.Empty) Then lRetVal = clsDoc.DocumentBusinessUpdate(CBLDoc.DocTypeEnum.dtDirBusPopulation, mudtSubst)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If

            ' This runs for any OK result, so a close cannot succeed with a required company name
            ' left blank.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And mbRequireCompanyName And txtBusName.Text.Trim() = String.Empty Then
                MessageBox.Show("A company name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' The combo handlers attached in ShowModal are removed only when the form really
            ' closes, so a cancelled close leaves them working.
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch exp As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exp.TargetSite.ReflectedType.Name & "." & exp.TargetSite.Name & vbCrLf & "Description: " & exp.Message, MsgBoxStyle.Critical, "Error")
            ' An error during the save cancels the close, which keeps the entered data on screen.
            e.Cancel = True
        End Try

    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Clearing the flag skips the save prompt. DialogResult is not set to OK here, so the name
        ' check does not block cancelling.
        mblnValueChange = False
        Me.Close()

    End Sub
End Class
