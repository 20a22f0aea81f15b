' Shows a modal dialog for one 1860 agricultural census record: ShowModal prepares the controls,
' loads the record by ID through CBLCensus and copies its fields into the text boxes and the name
' and month combos. When a copy source ID is given, the loaded values are cleared and most fields
' come from that other record instead, but the line number and given name are not filled from it.
' Clicking the exit button reads the controls back with FormDataGet, saves through CensusUpdate
' unless a required name is missing, and closes with OK, after which callers read DetailData. The
' calls share state through the module fields for the record, the name requirement flag and the
' change flag.
Partial Public Class frm1860AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the record loaded in ShowModal until the exit button reads the form successfully;
    ''' after that it holds the values read back from the controls. If FormDataGet throws, the
    ''' assignment never happens and the earlier record stays.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' When True, btnExit_Click skips the save if both the surname and given name combos are blank
    ''' after trimming, yet the dialog still closes with OK.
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
    ''' Prepares, fills and shows the dialog, blocking until it closes. Pass CopyDataID to start
    ''' from another record's values; the default of -1 means no copy.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim ludtHouseholdDetailCopy As CBLCensus.USCensusDetails
        Dim lclsCensus As CBLCensus

        mclsForm = Form

        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Controls must be initialised before filling. The name combos get their data sources
        ' here, and FormDataFill sets SelectedValue, which can only match an item once a data
        ' source is bound.
        ControlsInit()
        lclsCensus = New CBLCensus

        ' CInt raises an OverflowException for an ID outside the Integer range, for example
        ' 3000000000.
        mudtUSCensusDetail = lclsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1860AgCensus, CInt(ID), 15)
        FormDataFill(mudtUSCensusDetail)
        If CopyDataID <> -1 Then
            ' Clearing discards the values FormDataFill just set. mudtUSCensusDetail still holds
            ' the record for ID, not the copy source.
            MCommon.FormDataClear(Me)
            ludtHouseholdDetailCopy = lclsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1860AgCensus, CType(CopyDataID, Integer), 15)
            FormDataFillCopy(ludtHouseholdDetailCopy)
        End If

        ' Reset after all the programmatic filling, so the dialog opens with the loaded values
        ' counted as unchanged.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the form, sets input length limits, binds the name combos to dictionary data and
    ''' fills the month list. ShowModal calls it before any record values are assigned.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)

        ' Numeric entry fields are all capped at ten characters.
        txtProduce_Animals.MaxLength = 10
        txtProduce_Manufactured.MaxLength = 10
        txtProduce_Honey.MaxLength = 10
        txtProduce_Beeswax.MaxLength = 10
        txtProduce_Molasses.MaxLength = 10
        txtProduce_Cane.MaxLength = 10
        txtProduce_Maple.MaxLength = 10
        txtProduce_Silk.MaxLength = 10
        txtProduce_Flaxseed.MaxLength = 10
        txtProduce_Flax.MaxLength = 10
        txtProduce_Hemp.MaxLength = 10
        txtProduce_Water.MaxLength = 10
        txtProduce_Dew.MaxLength = 10
        txtProduce_Hops.MaxLength = 10
        txtProduce_Grass.MaxLength = 10
        txtProduce_Clover.MaxLength = 10
        txtProduce_Hay.MaxLength = 10
        txtProduce_Cheese.MaxLength = 10
        txtProduce_Butter.MaxLength = 10
        txtProduce_ValueProduce.MaxLength = 10
        txtProduce_Wine.MaxLength = 10
        txtProduce_Value.MaxLength = 10
        txtProduce_BuckWheat.MaxLength = 10
        txtProduce_Barley.MaxLength = 10
        txtProduce_SweetPotatoes.MaxLength = 10
        txtProduce_IrishPotates.MaxLength = 10
        txtProduce_Peas.MaxLength = 10
        txtProduce_Wool.MaxLength = 10
        txtProduce_Ginned.MaxLength = 10
        txtProduce_Tobacco.MaxLength = 10
        txtProduce_Rice.MaxLength = 10
        txtProduce_Oats.MaxLength = 10
        txtProduce_IndianCorn.MaxLength = 10
        txtProduce_Rye.MaxLength = 10
        txtProduce_Wheat.MaxLength = 10
        txtStock_Value.MaxLength = 10
        txtStock_Swine.MaxLength = 10
        txtStock_Sheep.MaxLength = 10
        txtStock_Cattle.MaxLength = 10
        txtStock_Oxes.MaxLength = 10
        txtStock_Milch.MaxLength = 10
        txtStock_Asses.MaxLength = 10
        txtStock_Horses.MaxLength = 10
        txtValueImplements.MaxLength = 10
        txtCashValue.MaxLength = 10
        txtAcresOfLandUnimproved.MaxLength = 10
        txtAcresOfLandImproved.MaxLength = 10

        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        ' Remarks is the only free text field and gets a far larger limit than the ten-character
        ' fields.
        txtRemarks.MaxLength = 65535

        ' Combos expose their edit box through TextBox, so the limit applies to what the user
        ' types, not to the bound list.
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        ' Dictionaries must be loaded before ComboInit below binds them.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        ' The ID column is passed as the value member and the name column as the display member,
        ' so SelectedValue works with IDs while the user sees names.
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")

        ' The month list must exist before FormDataFill assigns cboMonth.SelectedValue.
        MCommon.MonthComboFill(cboMonth)
    End Sub

    ''' <summary>
    ''' Copies every field of the record into its control, then selects the combo items by ID.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        ' Page and Line are trimmed before display; the other fields are assigned as they come.
        txtPage.Text = USCensusDetail.Page.Trim()
        txtLine.Text = USCensusDetail.Line.Trim()
        ' The year is fixed for this census type rather than read from the record.
        lblDate.Text = "1860"
        txtDay.Text = USCensusDetail.Day

        txtAcresOfLandImproved.Text = USCensusDetail.AcresOfLandImproved
        txtAcresOfLandUnimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtCashValue.Text = USCensusDetail.CashValue
        txtValueImplements.Text = USCensusDetail.ValueImplements
        txtStock_Horses.Text = USCensusDetail.LiveStock_Horses
        txtStock_Asses.Text = USCensusDetail.LiveStock_Asses
        txtStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtStock_Value.Text = USCensusDetail.LiveStock_Value
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Ginned.Text = USCensusDetail.Produce_Ginned
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_IrishPotates.Text = USCensusDetail.Produce_Irish
        txtProduce_SweetPotatoes.Text = USCensusDetail.Produce_Sweet
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_BuckWheat.Text = USCensusDetail.Produce_Buck
        txtProduce_Value.Text = USCensusDetail.Produce_Value
        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_ValueProduce.Text = USCensusDetail.Produce_MarketGradens
        txtProduce_Butter.Text = USCensusDetail.Produce_Butter
        txtProduce_Cheese.Text = USCensusDetail.Produce_Cheese
        txtProduce_Hay.Text = USCensusDetail.Produce_Hay
        txtProduce_Clover.Text = USCensusDetail.Produce_Clover
        txtProduce_Grass.Text = USCensusDetail.Produce_Grass
        txtProduce_Hops.Text = USCensusDetail.Produce_Hops
        txtProduce_Dew.Text = USCensusDetail.Produce_Dew
        txtProduce_Water.Text = USCensusDetail.Produce_Water
        txtProduce_Flax.Text = USCensusDetail.Produce_Flax
        txtProduce_Flaxseed.Text = USCensusDetail.Produce_Flaxseed
        txtProduce_Silk.Text = USCensusDetail.Produce_Silk
        txtProduce_Maple.Text = USCensusDetail.Produce_Maple
        txtProduce_Cane.Text = USCensusDetail.Produce_Cane
        txtProduce_Molasses.Text = USCensusDetail.Produce_Molasses
        txtProduce_Beeswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Manufactured.Text = USCensusDetail.Produce_Manufactures
        txtProduce_Animals.Text = USCensusDetail.Produce_Animals
        txtProduce_Hemp.Text = USCensusDetail.Wages_Male
        txtProduce_Honey.Text = USCensusDetail.Wages_Female
        txtRemarks.Text = USCensusDetail.Remarks

        ' A stored ID of zero means no choice, so it maps to Nothing and leaves the combo
        ' unselected. For example, GivenID 0 selects nothing, while GivenID 42 selects the item
        ' whose GivenID value is 42.
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub

    ''' <summary>
    ''' Fills the form from a source record when a new entry starts as a copy. It differs from
    ''' FormDataFill in leaving Line and the given name combo untouched, so after the clear in
    ''' ShowModal those stay empty for the user to enter.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)
        txtPage.Text = USCensusDetail.Page.Trim()
        lblDate.Text = "1860"
        txtDay.Text = USCensusDetail.Day

        txtAcresOfLandImproved.Text = USCensusDetail.AcresOfLandImproved
        txtAcresOfLandUnimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtCashValue.Text = USCensusDetail.CashValue
        txtValueImplements.Text = USCensusDetail.ValueImplements
        txtStock_Horses.Text = USCensusDetail.LiveStock_Horses
        txtStock_Asses.Text = USCensusDetail.LiveStock_Asses
        txtStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtStock_Value.Text = USCensusDetail.LiveStock_Value
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Ginned.Text = USCensusDetail.Produce_Ginned
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_IrishPotates.Text = USCensusDetail.Produce_Irish
        txtProduce_SweetPotatoes.Text = USCensusDetail.Produce_Sweet
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_BuckWheat.Text = USCensusDetail.Produce_Buck
        txtProduce_Value.Text = USCensusDetail.Produce_Value
        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_ValueProduce.Text = USCensusDetail.Produce_MarketGradens
        txtProduce_Butter.Text = USCensusDetail.Produce_Butter
        txtProduce_Cheese.Text = USCensusDetail.Produce_Cheese
        txtProduce_Hay.Text = USCensusDetail.Produce_Hay
        txtProduce_Clover.Text = USCensusDetail.Produce_Clover
        txtProduce_Grass.Text = USCensusDetail.Produce_Grass
        txtProduce_Hops.Text = USCensusDetail.Produce_Hops
        txtProduce_Dew.Text = USCensusDetail.Produce_Dew
        txtProduce_Water.Text = USCensusDetail.Produce_Water
        txtProduce_Flax.Text = USCensusDetail.Produce_Flax
        txtProduce_Flaxseed.Text = USCensusDetail.Produce_Flaxseed
        txtProduce_Silk.Text = USCensusDetail.Produce_Silk
        txtProduce_Maple.Text = USCensusDetail.Produce_Maple
        txtProduce_Cane.Text = USCensusDetail.Produce_Cane
        txtProduce_Molasses.Text = USCensusDetail.Produce_Molasses
        txtProduce_Beeswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Manufactured.Text = USCensusDetail.Produce_Manufactures
        txtProduce_Animals.Text = USCensusDetail.Produce_Animals
        txtProduce_Hemp.Text = USCensusDetail.Wages_Male
        txtProduce_Honey.Text = USCensusDetail.Wages_Female
        txtRemarks.Text = USCensusDetail.Remarks

        ' The same zero-to-Nothing rule applies here as in FormDataFill, but only for surname and
        ' month.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub

    ''' <summary>
    ''' Saves and closes. Any exception from reading the form or from the update is caught here, so
    ''' the caller only ever sees OK or Cancel.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim lclsCensus As CBLCensus
        Dim llngIndex As Integer

        Try
            ' The form is read into the shared field first, so DetailData reflects what was on
            ' screen even when the save below is skipped.
            mudtUSCensusDetail = FormDataGet()
            lclsCensus = New CBLCensus
            ' The update is skipped only when all three hold: RequireName is True, the surname is
            ' blank and the given name is blank. With RequireName False, or with either name
            ' filled, the record is always sent to CensusUpdate.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then llngIndex = lclsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1860AgCensus, mudtUSCensusDetail)
            ' Cleared after a successful read and save, so the edits are no longer counted as
            ' pending.
            mblnValueChange = False
            ' Setting DialogResult on a modal form closes it and returns OK to ShowModal's
            ' ShowDialog call.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' The message names the failing method through the exception's TargetSite, using its
            ' declaring type and method name.
            MsgBox(("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message), MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Error")
            ' On failure, Cancel is returned so the caller can tell the save did not complete.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try

    End Sub
End Class
