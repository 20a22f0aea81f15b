Public Class frmTitheDetail

#Region "Constructor/Destructor"

#End Region

#Region "Declarations"
    Private mbRequireName As Boolean = False
    Public mblnValueChange As Boolean
    Private mudtSubst As CBLCensus.CensusSubstDetails      'Holds the current record
    Private mclsForm As New frmDocument                 'Holds the callng class
    Private mclsDict As New CBLDictionary
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet
    Public mdsCity As New DataSet
    Public mdsTownship As New DataSet
    Public mdsCounty As New DataSet
    Public mdsDistrict As New DataSet
    Public mdsVillage As New DataSet

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region "Properties"


    Public ReadOnly Property DetailData() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property

#End Region

#Region "Public Methods"
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

    ''' <summary>
    ''' Loads record ID, then, if CopyDataID is not -1, clears the form and fills only the page,
    ''' surname and place fields from the copy record. Given name, contents, tithe amounts and
    ''' remarks are left blank. mudtSubst still holds record ID, so a save writes to ID. Form must
    ''' be a frmDocument or the cast throws InvalidCastException.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)


        'Param -> Form: Points to the calling form, this allows us to update the SQL database
        '       ID:  Represents the ID displayed in the form.
        '       CopyDataID: If set, get this data rather than ID and update with ID values
        'Cast the form as frmDoc so we can get at the insert document routines
        mclsForm = CType(Form, frmDocument)
        'Add the currency and date handlers to the form
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'Initialize the controls on the form
        ControlsInit()

        'Declare a Census Detail class
        Dim oCensus As New CBLCensus
        Dim udtSubst As CBLCensus.CensusSubstDetails

        'Get the data
        mudtSubst = oCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CInt(ID))

        'Fill the form
        FormDataFill(mudtSubst)

        'If we want to make a copy of this record
        'For data entry
        If CopyDataID <> -1 Then
            'Clear the form
            MCommon.FormDataClear(Me)
            'Get the data to copy
            udtSubst = oCensus.CensusSubstGet(CBLDoc.DocTypeEnum.dtTaxRecord, CopyDataID)
            'Copy the data
            FormDataFillCopy(udtSubst)
        End If

        'No value change yet
        mblnValueChange = False
        'load the form modally
        Me.ShowDialog()

    End Sub

#End Region

#Region "Public Properties"
    Public ReadOnly Property CensusSubstDetail() As CBLCensus.CensusSubstDetails
        Get
            Return mudtSubst
        End Get
    End Property
#End Region

#Region " Private Methods "
    Private Sub FormDataClear()
        'This procedure clears the UI

        'Pass the form so the boxes can be looped through
        MCommon.FormDataClear(Me)

    End Sub

    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'This procedure fills the UI with the data in the underlying recordset
        'Pass the record in arguments, we may enter without making the UI current (like from the grid)

        txtPage.Text = CensusDetail.Page.Trim
        txtRemarks.Text = CensusDetail.Remarks
        txtContA.Text = CensusDetail.ContA
        txtContP.Text = CensusDetail.ContP
        txtContR.Text = CensusDetail.ContR
        txtTitheAcreD.Text = CensusDetail.TitheAcreD
        txtTitheAcreS.Text = CensusDetail.TitheAcreS
        txtTitheAnnD.Text = CensusDetail.TitheAnnD
        txtTitheAnnJ.Text = CensusDetail.TitheAnnJ
        txtTitheAnnS.Text = CensusDetail.TitheAnnS

        'Dropdowns
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboTownship.SelectedValue = IIf(CensusDetail.TownlandID = 0, Nothing, CensusDetail.TownlandID)
        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboCounty.SelectedValue = IIf(CensusDetail.CountyID = 0, Nothing, CensusDetail.CountyID)
        cboDistrict.SelectedValue = IIf(CensusDetail.DistrictID = 0, Nothing, CensusDetail.DistrictID)
        ' cboVillage carries ParishID and cboTownship carries TownlandID. Keep this mapping the
        ' same in FormDataFillCopy and FormDataGet.
        cboVillage.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)

    End Sub
    ''' <summary>
    ''' Fills only the fields carried over from another record; the given name is not copied.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CensusSubstDetails)
        'This procedure fills the UI with the data in the underlying recordset
        'Pass the record in arguments, we may enter without making the UI current (like from the grid)

        txtPage.Text = CensusDetail.Page.Trim

        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboTownship.SelectedValue = IIf(CensusDetail.TownlandID = 0, Nothing, CensusDetail.TownlandID)
        cboCity.SelectedValue = IIf(CensusDetail.CityID = 0, Nothing, CensusDetail.CityID)
        cboCounty.SelectedValue = IIf(CensusDetail.CountyID = 0, Nothing, CensusDetail.CountyID)
        cboDistrict.SelectedValue = IIf(CensusDetail.DistrictID = 0, Nothing, CensusDetail.DistrictID)
        cboVillage.SelectedValue = IIf(CensusDetail.ParishID = 0, Nothing, CensusDetail.ParishID)

    End Sub
    ''' <summary>
    ''' Writes into mudtSubst and returns it, so fields not on the form keep the values loaded in
    ''' ShowModal.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CensusSubstDetails
        'Pass the data back to the recordset

        mudtSubst.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtSubst.Remarks = txtRemarks.Text
        mudtSubst.ContA = txtContA.Text
        mudtSubst.ContP = txtContP.Text
        mudtSubst.ContR = txtContR.Text
        mudtSubst.TitheAcreD = txtTitheAcreD.Text
        mudtSubst.TitheAcreS = txtTitheAcreS.Text
        mudtSubst.TitheAnnD = txtTitheAnnD.Text
        mudtSubst.TitheAnnJ = txtTitheAnnJ.Text
        mudtSubst.TitheAnnS = txtTitheAnnS.Text
        ' Empty combo text stores 0 whatever SelectedValue holds. Typed text with no list match
        ' gives a Nothing SelectedValue, which CInt turns into 0. The surname and given name text
        ' are stored as well.
        mudtSubst.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtSubst.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtSubst.Surname = cboSurname.Text
        mudtSubst.GivenName = cboGiven.Text
        mudtSubst.CityID = CInt(IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue))
        mudtSubst.CountyID = CInt(IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue))
        mudtSubst.DistrictID = CInt(IIf(cboDistrict.Text.Length = 0, 0, cboDistrict.SelectedValue))
        mudtSubst.ParishID = CInt(IIf(cboVillage.Text.Length = 0, 0, cboVillage.SelectedValue))
        mudtSubst.TownlandID = CInt(IIf(cboTownship.Text.Length = 0, 0, cboTownship.SelectedValue))

        ' With nothing entered, the default date and an empty user are stored instead of today and
        ' the current user.
        If MCommon.IsFormDataFilled(Me) Then
            'Only update the timestamp if some data has been filled in
            mudtSubst.UpdateDate = Now.Date
            mudtSubst.UpdatedBy = MCommon.gstrUserName
        Else
            mudtSubst.UpdateDate = MCommon.GetDefDate
            mudtSubst.UpdatedBy = ""
        End If

        'Return the data
        Return mudtSubst

    End Function
    ''' <summary>
    ''' Dictionary DataSets must be loaded before ComboInit binds them. The given-name combo
    ''' displays the AlternateGiven column.
    ''' </summary>
    Private Sub ControlsInit()
        'Clear the form
        MCommon.FormDataClear(Me)

        'Set the properties of the controls

        'Set the maximum lengths to prevent the "Data too long msgbox"

        txtPage.MaxLength = 100
        ' Max lengths keep input within what the save accepts, avoiding the data-too-long message.
        txtRemarks.MaxLength = 65535
        txtContA.MaxLength = 10
        txtContP.MaxLength = 10
        txtContR.MaxLength = 10
        txtTitheAcreD.MaxLength = 10
        txtTitheAcreS.MaxLength = 10
        txtTitheAnnD.MaxLength = 10
        txtTitheAnnJ.MaxLength = 10
        txtTitheAnnS.MaxLength = 10

        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        '---------------------------------------------------------------
        ' Define the DataSets for the combos
        '---------------------------------------------------------------
        'Get the data for all of the combo boxes
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsCity = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCities)
        mdsTownship = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmTownship)
        mdsCounty = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmCounty)
        mdsDistrict = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmDistrict)
        mdsVillage = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmVillage)

        'Initialize the combos
        MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(Me.cboTownship, mdsTownship, "TownshipID", "Township")
        MCommon.ComboInit(Me.cboCity, mdsCity, "CityID", "City")
        MCommon.ComboInit(Me.cboCounty, mdsCounty, "CountyID", "County")
        MCommon.ComboInit(Me.cboDistrict, mdsDistrict, "DistrictID", "District")
        MCommon.ComboInit(Me.cboVillage, mdsVillage, "VillageID", "Village")

    End Sub
#End Region

    ''' <summary>
    ''' Finally closes the dialog even when the save throws. mblnValueChange then keeps its old
    ''' value, so Closing may offer to save again.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim oCensus As CBLCensus
        Dim lngRtn As Integer

        Try
            'store the data in the local class for passing back to the spreadsheet
            mudtSubst = FormDataGet()

            'Save the data
            oCensus = New CBLCensus
            lngRtn = oCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
            ' Set before Close so the Closing handler applies the name rule to this save.

            'No value change
            mblnValueChange = False
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch objException As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                           & "Source: " & objException.TargetSite.ReflectedType.Name & "." & objException.TargetSite.Name & vbCrLf _
                           & "Description: " & objException.Message, _
                                    MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, _
                                    "Error")
        Finally
            'Always close
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Without a required name nothing is written; cancelling keeps the dialog open so a name can
    ''' be entered.
    ''' </summary>
    Private Sub frmCensusDetailInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim oCensus As CBLCensus
        Dim lngRtn As Integer

        Try
            ' CHECK SAVE STATUS OF RECORD
            If mblnValueChange Then
                Select Case MsgBox("You have got unsaved data in the form." & vbCrLf & _
                                   "Would you like to save data?", _
                                   MsgBoxStyle.YesNo, _
                                   "Attention!")
                    Case MsgBoxResult.Yes
                        'store the data in the local class for passing back to the spreadsheet
                        mudtSubst = FormDataGet()

                        'Save the data
                        oCensus = New CBLCensus
                        If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then lngRtn = oCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtTaxRecord, mudtSubst)
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                End Select
            End If

            'Check for a name
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK And _
                    mbRequireName = True And _
                                cboSurname.Text.Trim = String.Empty And _
                                    cboGiven.Text.Trim = String.Empty Then

                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            ' Combo handlers attached in ShowModal are removed only when the close really goes
            ' ahead, so they stay active while the form remains open.
            If e.Cancel = False Then
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If

        Catch objException As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                           & "Source: " & objException.TargetSite.ReflectedType.Name & "." & objException.TargetSite.Name & vbCrLf _
                           & "Description: " & objException.Message, _
                                    MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, _
                                    "Error")
        End Try
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag skips the unsaved-data prompt, so edits are discarded.
        mblnValueChange = False
        Me.Close()
    End Sub
End Class
