''' <summary>
''' Shows one 1871 Canadian building census record in a modal dialog, loaded by ID. The dialog lists
''' the record's page, line, real-estate, vehicle, remarks and company values in text boxes and
''' writes them back through CBLCensus. ShowModal is the entry point: it wires the combo handlers,
''' sets field limits, loads the record and can overlay another record's values before showing the
''' form. Saving happens from the exit button or from the closing prompt. Both paths read the boxes
''' through FormDataGet into the shared record field and call CensusUpdate, while the unsaved-data
''' flag decides whether closing asks to save.
''' </summary>
Public Class frm1871BldgCanadaDetail

    ' Form for data entry and editing.
    Private dsCensus As New DataSet
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Private strPerson As Object
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Closing asks to save only while this is True, and both buttons clear it before the form
    ''' closes.
    ''' </summary>
    Public mblnValueChange As Boolean    'True if there is unsaved data in the form.
    ' Card and ArchiveData
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails_A
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' Holds the business dictionary data that ControlsInit loads each time the dialog opens.
    ''' </summary>
    Public mdsBusiness As New DataSet

    ''' <summary>
    ''' Returns the record as it was last loaded or saved, so a caller can read it after the dialog
    ''' returns.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
        Get
            DetailData = mudtCANCensusDetail
        End Get
    End Property

    Public Property RequireName() As Boolean
        ' This is used to require certain fields.
        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property


    ''' <summary>
    ''' ID picks the record that is edited and saved. CopyDataID, when it is not -1, only supplies
    ''' the displayed values, so saving stores the copied values under ID's record.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = Form
        ' This is paired with the False call in the closing handler, which removes the handlers
        ' again.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ControlsInit()
        Dim mudtOrgCANdetail As CBLCensus.CANCensusDetails_A

        Dim clsCensus As New CBLCensus

        mudtCANCensusDetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, ID)

        'display contents of the card to be updated.
        FormDataFill(mudtCANCensusDetail)

        ' Copy mode clears what FormDataFill just showed and then fills from the other record. For
        ' example, copying record 7 while editing record 12 shows record 7's page and counts with
        ' blank line boxes.
        If CopyDataID <> -1 Then
            MCommon.FormDataClear(Me)
            mudtOrgCANdetail = clsCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CopyDataID)
            FormDataFillCopy(mudtOrgCANdetail)
        End If

        ' Note that the No Change state is for now.
        mblnValueChange = False
        ' This blocks until a button or the window closes the form.
        MyBase.ShowDialog()
    End Sub

    Private Sub ControlsInit()
        ' The boxes are cleared before limits and data are set.
        MCommon.FormDataClear(Me)
        '"VisualStyle = Office 2003" included in designer.
        txtVehicle_FanningMills.MaxLength = 10
        txtVehicle_TrashingMachines.MaxLength = 10
        txtVehicle_HorseRakes.MaxLength = 10
        txtVehicle_Raspers.MaxLength = 10
        txtVehicle_Ploughs.MaxLength = 10
        txtVehicle_Boats.MaxLength = 10
        txtVehicle_Cars.MaxLength = 10
        txtVehicle_Carriages.MaxLength = 10
        txtPreLine.MaxLength = 10
        txtRealEstate_Barns.MaxLength = 10
        txtRealEstate_WareHouse.MaxLength = 10
        txtRealEstate_Dwelling.MaxLength = 10
        txtRealEstate_Town.MaxLength = 10
        txtRealEstate_Acres.MaxLength = 10
        txtInmates.MaxLength = 10
        txtBuildings.MaxLength = 10
        txtPrePage.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        txtRemarks.MaxLength = 65535
        txtCompany.MaxLength = 255

        mdsBusiness = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmBusiness)

    End Sub

    ''' <summary>
    ''' This mirrors FormDataFill but skips LineNo and RefLineNo, so a copy never brings over its
    ''' line positions.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        ' Fill form contents using data of CANCensus card.
        ' Form Header
        txtPage.Text = CANCensusDetail.Page.Trim

        ' Data Entry
        txtPrePage.Text = CANCensusDetail.RefPage.Trim

        txtBuildings.Text = CANCensusDetail.Buildings
        txtInmates.Text = CANCensusDetail.Inmates
        txtRealEstate_Acres.Text = CANCensusDetail.RealEstateTotalAcres
        txtRealEstate_Town.Text = CANCensusDetail.RealEstateTown
        txtRealEstate_Dwelling.Text = CANCensusDetail.RealEstateHouses
        txtRealEstate_WareHouse.Text = CANCensusDetail.RealEstateOthWarehouses
        txtRealEstate_Barns.Text = CANCensusDetail.RealEstateBarns

        txtVehicle_Carriages.Text = CANCensusDetail.VehiclesCarriages
        txtVehicle_Cars.Text = CANCensusDetail.VehiclesCars
        txtVehicle_Boats.Text = CANCensusDetail.VehiclesPleasureBoats
        txtVehicle_Ploughs.Text = CANCensusDetail.VehiclesPloughs
        txtVehicle_Raspers.Text = CANCensusDetail.VehiclesRaspers
        txtVehicle_HorseRakes.Text = CANCensusDetail.VehiclesHorseRakes
        txtVehicle_TrashingMachines.Text = CANCensusDetail.VehiclesTrashMach
        txtVehicle_FanningMills.Text = CANCensusDetail.VehiclesFanMills
        txtRemarks.Text = CANCensusDetail.Remarks
        txtCompany.Text = CANCensusDetail.Company
    End Sub


    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)
        ' Fill form contents using data of CANCensus card.

        ' Form Header
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim

        ' Data Entry
        txtPrePage.Text = CANCensusDetail.RefPage.Trim
        txtPreLine.Text = CANCensusDetail.RefLineNo.Trim

        txtBuildings.Text = CANCensusDetail.Buildings
        txtInmates.Text = CANCensusDetail.Inmates
        txtRealEstate_Acres.Text = CANCensusDetail.RealEstateTotalAcres
        txtRealEstate_Town.Text = CANCensusDetail.RealEstateTown
        txtRealEstate_Dwelling.Text = CANCensusDetail.RealEstateHouses
        txtRealEstate_WareHouse.Text = CANCensusDetail.RealEstateOthWarehouses
        txtRealEstate_Barns.Text = CANCensusDetail.RealEstateBarns
        txtVehicle_Carriages.Text = CANCensusDetail.VehiclesCarriages
        txtVehicle_Cars.Text = CANCensusDetail.VehiclesCars
        txtVehicle_Boats.Text = CANCensusDetail.VehiclesPleasureBoats
        txtVehicle_Ploughs.Text = CANCensusDetail.VehiclesPloughs
        txtVehicle_Raspers.Text = CANCensusDetail.VehiclesRaspers
        txtVehicle_HorseRakes.Text = CANCensusDetail.VehiclesHorseRakes
        txtVehicle_TrashingMachines.Text = CANCensusDetail.VehiclesTrashMach
        txtVehicle_FanningMills.Text = CANCensusDetail.VehiclesFanMills
        txtRemarks.Text = CANCensusDetail.Remarks
        txtCompany.Text = CANCensusDetail.Company
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' The boxes are read into the shared record, which is then saved under its loaded
            ' document type.
            mudtCANCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            Dim intRet As Integer = clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, mudtCANCensusDetail)

            ' The flag is cleared before DialogResult is set, because setting it closes the modal
            ' form and the closing handler would otherwise offer to save again.
            mblnValueChange = False
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' On failure, the message names the type and method that threw, and the dialog then
            ' closes as cancelled.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    Private Function FormDataGet() As CBLCensus.CANCensusDetails_A
        ' Page, line and their reference values are padded to width 5, the same padding
        ' FormDataFill trims off when it shows them.
        mudtCANCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.RefPage = MCommon.PaddedStr(txtPrePage.Text, 5)
        mudtCANCensusDetail.RefLineNo = MCommon.PaddedStr(txtPreLine.Text, 5)
        mudtCANCensusDetail.Buildings = txtBuildings.Text
        mudtCANCensusDetail.Inmates = txtInmates.Text
        mudtCANCensusDetail.RealEstateTotalAcres = txtRealEstate_Acres.Text
        mudtCANCensusDetail.RealEstateTown = txtRealEstate_Town.Text
        mudtCANCensusDetail.RealEstateHouses = txtRealEstate_Dwelling.Text
        mudtCANCensusDetail.RealEstateOthWarehouses = txtRealEstate_WareHouse.Text
        mudtCANCensusDetail.RealEstateBarns = txtRealEstate_Barns.Text
        mudtCANCensusDetail.VehiclesCarriages = txtVehicle_Carriages.Text
        mudtCANCensusDetail.VehiclesCars = txtVehicle_Cars.Text
        mudtCANCensusDetail.VehiclesPleasureBoats = txtVehicle_Boats.Text
        mudtCANCensusDetail.VehiclesPloughs = txtVehicle_Ploughs.Text
        mudtCANCensusDetail.VehiclesRaspers = txtVehicle_Raspers.Text
        mudtCANCensusDetail.VehiclesHorseRakes = txtVehicle_HorseRakes.Text
        mudtCANCensusDetail.VehiclesTrashMach = txtVehicle_TrashingMachines.Text
        mudtCANCensusDetail.VehiclesFanMills = txtVehicle_FanningMills.Text

        mudtCANCensusDetail.Remarks = txtRemarks.Text
        mudtCANCensusDetail.Company = txtCompany.Text
        ' A form with data gets today's date and the current user name, while an empty form gets
        ' the default date and a blank user.
        If MCommon.IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = MCommon.GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        FormDataGet = mudtCANCensusDetail
    End Function


    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag makes the closing handler skip its save prompt, so the edits are
        ' dropped.
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1871CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' This runs on every close, including closes started by the buttons, and only a
            ' pending change brings up the prompt.
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCANCensusDetail = FormDataGet()
                    Dim clsCensus1 As New CBLCensus
                    Dim intRet As Integer = clsCensus1.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, mudtCANCensusDetail)
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            ' Clear the Handlers. 
            If Not e.Cancel Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' An error while saving cancels the close, so the form stays open with its entries.
            e.Cancel = True
        End Try
    End Sub


End Class
