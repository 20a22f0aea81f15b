''' <summary>
''' Lets the user view and edit the address and name details of one business-photo record in a modal
''' dialog. ShowModal loads the dictionaries into the combos, reads the record, and fills the
''' controls; it can also overwrite the region fields with those of another record. The exit button
''' saves through FormDataGet and DataFromFormSaved, then closes. The Closing handler can still
''' cancel the close to prompt about unsaved data or a missing name. The mblnValueChange flag and
''' DialogResult carry state between these steps.
''' </summary>
Public Class frmPhotoBusDetail
    Inherits System.Windows.Forms.Form

#Region "Структуры"

    ''' <summary>
    ''' When True, both the exit button and an OK close refuse a blank or whitespace-only name.
    ''' </summary>
    Private mbRequireName As Boolean = False

#End Region
    Private Const MODULE_NAME = "frmMapBusDetail"
    ''' <summary>
    ''' Read by the Closing handler to prompt about unsaved data; ShowModal, btnCancel_Click and a
    ''' successful save reset it to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtImageDetail As CBLImage.ImageDetail
    ''' <summary>
    ''' The initial instance is replaced by the caller's form in ShowModal.
    ''' </summary>
    Private mclsForm As frmPhoto = New frmPhoto ' переменная формы 
    Private mclsDict As New CBLDictionary ' класс словаря
    Private menmDocType As CBLDoc.DocTypeEnum ' Тип Документа

#Region " Переменные обращения к базам данных "

    'Данные для комбобоксов
    Public mdsState As DataSet
    Public mdsCity As DataSet
    Public mdsTownship As DataSet
    Public mdsCountry As DataSet

    Public mdsStreetName As DataSet = New DataSet
#End Region
#Region "Public Property"

    ''' <summary>
    ''' Holds the record as last filled by FormDataGet, so after ShowModal returns it reflects what
    ''' was saved.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLImage.ImageDetail
        Get
            Return mudtImageDetail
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
#End Region


#Region "Public Sub"
    'Яавно вызывает форму
    Public Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        ' The combo edit handlers are attached here and detached in the Closing handler only when
        ' the close goes ahead, so each dialog session pairs one attach with one detach.
        mclsForm = iForm
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim cls As New CBLImage
        mudtImageDetail = cls.ImageDetailGet(CBLDoc.DocTypeEnum.dtMapBus, iID) 'Получаем структуру
        FormDataFill(mudtImageDetail) 'Заполняем форму
        ' In copy mode the form is cleared and only the region IDs of the other record are shown,
        ' but mudtImageDetail still holds record iID, so saving writes the copied regions into
        ' iID.
        If CopyDataID <> -1 Then              ' Case copy document data
            Dim udtCopyDetail As CBLImage.ImageDetail
            MCommon.FormDataClear(Me) 'очищаем форму

            udtCopyDetail = cls.ImageDetailGet(CBLDoc.DocTypeEnum.dtPhotoBus, CopyDataID) 'Получаем структуру
            FormDataFillCopy(udtCopyDetail) 'Заполняем форму
        End If
        ' Reset after all the fills, so that values set by code do not count as user edits.
        mblnValueChange = False
        ' Blocks until the form closes; the caller can then read DetailData.
        ShowDialog()
    End Sub


#End Region

#Region "Private Sub"
    Private Sub ControlsInit()
        ' The dictionaries are reloaded on every ShowModal call, so each combo shows the current
        ' dictionary rows.
        MCommon.FormDataClear(Me)
        'Выставляем размер тектового поля на наименьший
        cboStreetName.TextBox.MaxLength = 100
        cboState.TextBox.MaxLength = 100
        cboCity.TextBox.MaxLength = 100
        cboTownship.TextBox.MaxLength = 100
        cboCountry.TextBox.MaxLength = 100
        txtStreetNumber.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtAKA.MaxLength = 100
        'Init Combo's
        mdsState = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmState)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCountry = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCountry)
        mdsStreetName = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmStreetName)

        ' Each combo is bound with its ID column as the value and its text column as the display.
        MCommon.ComboInit(cboStreetName, mdsStreetName, "StreetID", "Street")
        MCommon.ComboInit(cboState, mdsState, "StateID", "State")
        MCommon.ComboInit(cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(cboCountry, mdsCountry, "CountryID", "Country")

    End Sub
    Private Sub FormDataFill(ByVal ImageDetail As CBLImage.ImageDetail)

        ' An empty ID gives Nothing, which leaves the combo with no selection instead of looking
        ' up an empty key.
        cboState.SelectedValue = IIf(ImageDetail.StateID = vbNullString, Nothing, ImageDetail.StateID)
        cboCity.SelectedValue = IIf(ImageDetail.CityID = vbNullString, Nothing, ImageDetail.CityID)
        cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = vbNullString, Nothing, ImageDetail.TownshipID)
        cboCountry.SelectedValue = IIf(ImageDetail.CountryID = vbNullString, Nothing, ImageDetail.CountryID)
        ' StreetID is compared to Nothing rather than an empty string, matching FormDataGet, which
        ' stores 0 for a blank street.
        cboStreetName.SelectedValue = IIf(ImageDetail.StreetID = Nothing, Nothing, ImageDetail.StreetID)

        txtStreetNumber.Text = ImageDetail.StreetNo
        txtRemarks.Text = ImageDetail.Remarks
        txtAKA.Text = ImageDetail.Name

    End Sub
    Private Sub FormDataFillCopy(ByVal ImageDetail As CBLImage.ImageDetail)

        ' Only the four region IDs are copied; the street, number, remarks and name stay as
        ' FormDataClear left them.
        cboState.SelectedValue = IIf(ImageDetail.StateID = vbNullString, Nothing, ImageDetail.StateID)
        cboCity.SelectedValue = IIf(ImageDetail.CityID = vbNullString, Nothing, ImageDetail.CityID)
        cboTownship.SelectedValue = IIf(ImageDetail.TownshipID = vbNullString, Nothing, ImageDetail.TownshipID)
        cboCountry.SelectedValue = IIf(ImageDetail.CountryID = vbNullString, Nothing, ImageDetail.CountryID)
    End Sub
    Private Sub FormDataGet()
        ' The typed text decides emptiness, so a combo whose text was erased stores Nothing even
        ' if it still has a SelectedValue.
        mudtImageDetail.StateID = IIf(cboState.Text.Length = 0, Nothing, cboState.SelectedValue)
        mudtImageDetail.CityID = IIf(cboCity.Text.Length = 0, Nothing, cboCity.SelectedValue)
        mudtImageDetail.TownshipID = IIf(cboTownship.Text.Length = 0, Nothing, cboTownship.SelectedValue)
        mudtImageDetail.CountryID = IIf(cboCountry.Text.Length = 0, Nothing, cboCountry.SelectedValue)
        ' A blank street is stored as 0, not Nothing like the other IDs.
        mudtImageDetail.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtImageDetail.StreetNo = txtStreetNumber.Text
        mudtImageDetail.Remarks = txtRemarks.Text
        mudtImageDetail.Name = txtAKA.Text
        ' The update stamp is set only when the form holds data; for example, a form with every
        ' field blank saves the default date and an empty user name.
        If MCommon.IsFormDataFilled(Me) Then
            mudtImageDetail.UpdateDate = Now.Date
            mudtImageDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtImageDetail.UpdateDate = MCommon.GetDefDate()
            mudtImageDetail.UpdatedBy = ""
        End If
    End Sub

#End Region
#Region "Controls Events"
    '//////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////  EVENTS  //////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////
    '/////////////////quit form////////////////////////////
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Checked before saving so nothing is written when the name is required but blank.
        If mbRequireName And Me.txtAKA.Text.Trim = String.Empty Then
            MessageBox.Show("A name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            DataFromFormSaved()
            ' Set once saved (setting it runs the Closing handler at once on a modal form), so that
            ' handler sees OK.
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Reports the failing method as class name and method name, taken from the exception's
            ' TargetSite.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                     "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                     "Description: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, _
                     "Error")

        Finally
            ' Runs even after a failed save, so the Closing handler still gets its chance to
            ' prompt or cancel.
            Me.Close()
        End Try
    End Sub

    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                ' Answering Yes cancels the close and keeps the dialog open; No lets it close and
                ' discard the edits.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then e.Cancel = True
            End If
            ' Repeats the exit-button name check for any close that ends with OK.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And Me.txtAKA.Text.Trim = String.Empty Then
                MessageBox.Show("A name must be entered to identify this business.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            If Not e.Cancel Then
                ' Skipped when the close is cancelled, so the handlers stay attached while the
                ' dialog remains open.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                     "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                     "Description: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, _
                     "Error")
        End Try
    End Sub
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared first so the Closing handler closes without asking to save.
        mblnValueChange = False
        Me.Close()
    End Sub
    Private Sub DataFromFormSaved()
        Try
            Dim lret As Integer
            Dim cls As New CBLImage
            FormDataGet()
            ' Always saves with the map-business document type, the same type ShowModal uses to
            ' load the record.
            lret = cls.ImageDetailUpdate(CBLDoc.DocTypeEnum.dtMapBus, mudtImageDetail)

            ' Reached only when the update does not throw; on failure the flag keeps its value, so
            ' the Closing handler can still offer to save.
            mblnValueChange = False
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                     "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                     "Description: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, _
                     "Error")
            ' Marks the failure so btnExit_Click does not replace it with OK.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub
#End Region
End Class
