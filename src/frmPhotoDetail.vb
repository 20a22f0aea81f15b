' A modal dialog that edits the given name, surname, age and remarks of one map-type image detail
' record. ShowModal loads the record into mudtImageDetail, fills the controls, can seed the
' surname from a second record, and then blocks in ShowDialog. The UiButton2 handler copies the
' controls back into mudtImageDetail and saves it through DataFromFormSaved, then closes the form.
' The Closing handler checks mblnValueChange and the RequireName rule, and it can veto the close.
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Public Class frmPhotoDetail
    Private mudtImageDetail As CBLImage.ImageDetail
    ''' <summary>
    ''' Replaced by the caller's form in ShowModal, so this initial instance is overwritten on every
    ''' ShowModal call.
    ''' </summary>
    Private mclsForm As frmPhoto = New frmPhoto
    Private mclsDict As New CBLDictionary
    Private menmDocType As CBLDoc.DocTypeEnum
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet
    Public mblnValueChange As Boolean
    Const MODULE_NAME As String = "frmMapDetail"
    Private mbRequireName As Boolean = False
#Region " Properties"
    Public ReadOnly Property DetailData() As CBLImage.ImageDetail
        Get
            Return mudtImageDetail
        End Get
    End Property
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal bRequireName As Boolean)
            mbRequireName = bRequireName
        End Set
    End Property
#End Region
#Region " Methods"
    Public Shadows Sub ShowModal(ByRef iForm As Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim clsImage As CBLImage
        Dim udtImageDetail As CBLImage.ImageDetail
        mclsForm = iForm
        ' Combo edit handlers are attached here and detached in the Closing handler only when the
        ' close actually goes ahead, so each shown dialog adds and removes them once.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        clsImage = New CBLImage
        mudtImageDetail = clsImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMap, iID)
        FormDataFill(mudtImageDetail)
        ' In copy mode every field loaded from iID is cleared and only the surname from CopyDataID
        ' is kept, while mudtImageDetail still holds iID. For example, ShowModal(f, 5, 9) edits
        ' and saves record 5 with record 9's surname prefilled.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            udtImageDetail = clsImage.ImageDetailGet(CBLDoc.DocTypeEnum.dtMap, CopyDataID)
            FormDataFillCopy(udtImageDetail)
        End If
        ' The flag is cleared after all filling, so the loaded values start out counted as
        ' unchanged.
        mblnValueChange = False
        ShowDialog()
    End Sub
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtAge.MaxLength = 10
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100
        txtRemarks.MaxLength = 65535
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        ' Each combo binds its dictionary DataSet with an ID column as the value and a name column
        ' as the displayed text.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
    End Sub
    Private Sub FormDataFill(ByVal ImageDetail As CBLImage.ImageDetail)

        ' An ID equal to its type's default value leaves the combo with no selection.
        cboGiven.SelectedValue = IIf(ImageDetail.GivenID = Nothing, Nothing, ImageDetail.GivenID)
        cboSurname.SelectedValue = IIf(ImageDetail.SurnameID = Nothing, Nothing, ImageDetail.SurnameID)
        txtRemarks.Text = ImageDetail.Remarks
        txtAge.Text = ImageDetail.Age

    End Sub
    Private Sub FormDataFillCopy(ByVal ImageDetail As CBLImage.ImageDetail)

        cboSurname.SelectedValue = IIf(ImageDetail.SurnameID = Nothing, Nothing, ImageDetail.SurnameID)

    End Sub
    Private Sub FormDataGet()
        ' An empty combo text stores Nothing as the ID. The typed text is also stored as the name,
        ' so free text with no matching entry still gets saved.
        mudtImageDetail.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtImageDetail.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        mudtImageDetail.Surname = cboSurname.Text
        mudtImageDetail.GivenName = cboGiven.Text
        mudtImageDetail.Remarks = txtRemarks.Text
        mudtImageDetail.Age = txtAge.Text

        ' The update stamp is set only when the form holds data. Otherwise the default date and an
        ' empty user name are stored.
        If MCommon.IsFormDataFilled(Me) Then
            mudtImageDetail.UpdateDate = Now.Date
            mudtImageDetail.UpdatedBy = gstrUserName
        Else
            mudtImageDetail.UpdateDate = MCommon.GetDefDate
            mudtImageDetail.UpdatedBy = ""
        End If
    End Sub
#End Region
#Region " UI Handlers"
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UiButton2.Click
        ' This check rejects the click before anything is saved, so a required name can't be
        ' skipped by the save path.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            DataFromFormSaved()
            ' Set before Close in Finally so the name check in Closing applies.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbCrLf & "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Close()
        End Try
    End Sub
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                     "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    ' Answering Yes keeps the form open so the user can still save. No also lets
                    ' the close continue.
                    e.Cancel = True
                End If
            End If

            ' This repeats the name rule at close time, so it also holds for any close that
            ' reports OK.
            If Me.DialogResult = DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If Not (e.Cancel) Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbCrLf & "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' The flag is cleared before closing, so the Closing handler asks no unsaved-data question on
    ''' cancel.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click
        mblnValueChange = False
        Me.Close()
    End Sub
#End Region
#Region "Database Manipulation"
    Private Sub DataFromFormSaved()
        Dim clsImage As CBLImage
        Dim intID As Integer
        Try
            clsImage = New CBLImage
            FormDataGet()
            intID = clsImage.ImageDetailUpdate(CBLDoc.DocTypeEnum.dtMap, mudtImageDetail)
            mblnValueChange = False
        Catch excError As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & excError.TargetSite.ReflectedType.Name & "." & excError.TargetSite.Name & vbCrLf & "Description: " & excError.Message, MsgBoxStyle.Critical, "Error")
            ' A failed save sets Cancel, which stops the caller in btnExit_Click from replacing it
            ' with OK.
            DialogResult = DialogResult.Cancel

        End Try
    End Sub
#End Region

End Class
