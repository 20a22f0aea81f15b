' Shows one 1870 agricultural census record in a modal dialog so it can be edited and saved.
' ShowModal prepares the controls and the name dictionaries, loads the record by ID, and can
' replace the shown values with those of a second record. The record is held in
' mudtUSCensusDetail, which DetailData exposes to the caller. The exit button reads the controls
' back into that field and saves it. The save is skipped when RequireName is set and both name
' boxes are blank. In every outcome of the exit button the form closes with OK, or with Cancel
' after an error.
Partial Public Class frm1870AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the record the form currently holds. Before exit this is the record loaded in
    ''' ShowModal. After a successful exit it is the data read back from the controls, whether or
    ''' not the save ran.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.USCensusDetails
        Get
            DetailData = mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' When True, btnExit_Click skips the save if both the surname and given-name boxes are blank.
    ''' The dialog still closes with OK in that case.
    ''' </summary>
    Public Property RequireName() As Boolean

        Get
            RequireName = mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    ''' <summary>
    ''' Form must be a frmUSCensus, or the cast below throws. ID is narrowed with CInt, so a value
    ''' outside the Int32 range raises an overflow before anything loads. CopyDataID of -1 means
    ''' there is no source record. Any other value fills the form from that record, while
    ''' mudtUSCensusDetail stays the record for ID.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim clsCensus As CBLCensus
        Dim udtUSCensusDetail As CBLCensus.USCensusDetails

        mclsForm = CType(Form, frmUSCensus)
        Call MComboFly.AddHandlerToComboEditBox(Me, True)

        ' Must run before the fills: it clears the form and binds the name and month combos.
        ' Without those bindings the SelectedValue assignments in the fill methods would have
        ' nothing to select.
        Call ControlsInit()

        clsCensus = New CBLCensus
        mudtUSCensusDetail = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870AgCensus, CInt(ID), 15), CBLCensus.USCensusDetails)
        Call FormDataFill(mudtUSCensusDetail)

        ' Copy mode clears what FormDataFill just wrote and fills from the other record instead.
        ' FormDataFillCopy sets neither the line nor the given name, so both stay blank.
        If CopyDataID <> -1 Then
            Call MCommon.FormDataClear(Me)
            udtUSCensusDetail = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1870AgCensus, CopyDataID, 15), CBLCensus.USCensusDetails)
            Call FormDataFillCopy(udtUSCensusDetail)
        End If

        ' Reset only after every programmatic fill, so the dialog opens as unchanged. ShowDialog
        ' then blocks until the form is closed.
        mblnValueChange = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears all controls, caps the input lengths, and loads the given-name and surname
    ''' dictionaries into their combos. The numeric and date fields are limited to 10 characters,
    ''' remarks to 65535, and the two name boxes to 100.
    ''' </summary>
    Private Sub ControlsInit()
        Call MCommon.FormDataClear(Me)

        txtProduce_EstimatedValue.MaxLength = 10
        txtProduce_Animals.MaxLength = 10
        txtProduce_Homemade.MaxLength = 10
        txtProduce_Forest.MaxLength = 10
        txtProduce_Honey.MaxLength = 10
        txtProduce_Beswax.MaxLength = 10
        txtProduce_Molasses.MaxLength = 10
        txtProduce_Cane.MaxLength = 10
        txtProduce_Maple.MaxLength = 10
        txtProduce_Silk.MaxLength = 10
        txtProduce_Flaxseed.MaxLength = 10
        txtProduce_Flax.MaxLength = 10
        txtProduce_Hemp.MaxLength = 10
        txtProduce_Hops.MaxLength = 10
        txtProduce_Grass.MaxLength = 10
        txtProduce_Clover.MaxLength = 10
        txtProduce_Hay.MaxLength = 10
        txtProduce_Milk.MaxLength = 10
        txtProduce_Cheese.MaxLength = 10
        txtProduce_Butter.MaxLength = 10
        txtProduce_Marketardens.MaxLength = 10
        txtProduce_Wine.MaxLength = 10
        txtProduce_Orchard.MaxLength = 10
        txtProduce_Sweet.MaxLength = 10
        txtProduce_Irish.MaxLength = 10
        txtProduce_Peas.MaxLength = 10
        txtProduce_Wool.MaxLength = 10
        txtProduce_Cotton.MaxLength = 10
        txtProduce_Tobacco.MaxLength = 10
        txtProduce_Rice.MaxLength = 10
        txtProduce_Buck.MaxLength = 10
        txtProduce_Barley.MaxLength = 10
        txtProduce_Oats.MaxLength = 10
        txtProduce_IndianCorn.MaxLength = 10
        txtProduce_Rye.MaxLength = 10
        txtProduce_WinterWheat.MaxLength = 10
        txtProduce_SpringWheat.MaxLength = 10
        txtLiveStock_Value.MaxLength = 10
        txtLiveStock_Swine.MaxLength = 10
        txtLiveStock_Sheep.MaxLength = 10
        txtLiveStock_Cattle.MaxLength = 10
        txtLiveStock_Oxes.MaxLength = 10
        txtLiveStock_Milch.MaxLength = 10
        txtLiveStock_Mules.MaxLength = 10
        txtLiveStock_Horses.MaxLength = 10
        txtAcres_Wages.MaxLength = 10
        txtAcres_Implements.MaxLength = 10
        txtAcres_Farm.MaxLength = 10
        txtAcres_Unimproved.MaxLength = 10
        txtAcres_Wood.MaxLength = 10
        txtAcres_Improved.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10
        txtDay.MaxLength = 10
        txtRemarks.MaxLength = 65535
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        Call MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given-name combo displays the AlternateGiven column but stores GivenID as its value.
        ' That is why FormDataFill can select an entry by ID.
        Call MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        Call MCommon.MonthComboFill(cboMonth)

    End Sub


    ''' <summary>
    ''' Copies every field of the record into its control. Page and line are trimmed, but day is
    ''' not. The year label is fixed at 1870, whatever the record holds.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        txtPage.Text = USCensusDetail.Page.Trim()
        txtLine.Text = USCensusDetail.Line.Trim()
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1870"

        txtAcres_Improved.Text = USCensusDetail.AcresOfLandImproved
        txtAcres_Unimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtAcres_Wages.Text = USCensusDetail.Wages
        txtAcres_Wood.Text = USCensusDetail.WoodLand
        txtAcres_Implements.Text = USCensusDetail.ValueImplements
        txtAcres_Farm.Text = USCensusDetail.Farm

        txtLiveStock_Horses.Text = USCensusDetail.LiveStock_Horses
        ' Several controls take fields whose names do not match theirs, for example Mules from
        ' LiveStock_Asses and Orchard from Produce_Value. Any code that reads the controls back
        ' must keep the same pairing.
        txtLiveStock_Mules.Text = USCensusDetail.LiveStock_Asses
        txtLiveStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtLiveStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtLiveStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtLiveStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtLiveStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtLiveStock_Value.Text = USCensusDetail.LiveStock_Value

        txtProduce_SpringWheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Buck.Text = USCensusDetail.Produce_Buck
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_Irish.Text = USCensusDetail.Produce_Irish
        txtProduce_Sweet.Text = USCensusDetail.Produce_Sweet
        txtProduce_Orchard.Text = USCensusDetail.Produce_Value
        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_Marketardens.Text = USCensusDetail.Produce_MarketGradens
        txtProduce_Butter.Text = USCensusDetail.Produce_Butter
        txtProduce_Cheese.Text = USCensusDetail.Produce_Cheese
        txtProduce_Hay.Text = USCensusDetail.Produce_Hay
        txtProduce_Clover.Text = USCensusDetail.Produce_Clover
        txtProduce_Grass.Text = USCensusDetail.Produce_Grass
        txtProduce_Hops.Text = USCensusDetail.Produce_Hops
        txtProduce_Flax.Text = USCensusDetail.Produce_Flax
        txtProduce_Flaxseed.Text = USCensusDetail.Produce_Flaxseed
        txtProduce_Silk.Text = USCensusDetail.Produce_Silk
        txtProduce_Maple.Text = USCensusDetail.Produce_Maple
        txtProduce_Cane.Text = USCensusDetail.Produce_Cane
        txtProduce_Molasses.Text = USCensusDetail.Produce_Molasses
        txtProduce_Beswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Homemade.Text = USCensusDetail.Produce_Manufactures

        txtRemarks.Text = USCensusDetail.Remarks
        txtProduce_Forest.Text = USCensusDetail.ForestProducts
        txtProduce_Animals.Text = USCensusDetail.Animals
        txtProduce_EstimatedValue.Text = USCensusDetail.EstimatedValue

        ' These five boxes carry fields unrelated to their names: Hemp and Honey take the male and
        ' female wages, Cotton takes Produce_Ginned, and WinterWheat and Milk take the male and
        ' female averages.
        txtProduce_Hemp.Text = USCensusDetail.Wages_Male
        txtProduce_Honey.Text = USCensusDetail.Wages_Female
        txtProduce_Cotton.Text = USCensusDetail.Produce_Ginned
        txtProduce_WinterWheat.Text = USCensusDetail.Avg_Male
        txtProduce_Milk.Text = USCensusDetail.Avg_Female

        ' An ID of 0 means no value, so the combo is given Nothing and shows no selection. For
        ' example, SurnameID 0 leaves the surname combo empty, while SurnameID 42 selects the
        ' entry whose SurnameID is 42.
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub

    ''' <summary>
    ''' Same mapping as FormDataFill, for copying another record into the cleared form. It leaves
    ''' out the line number and the given name, so those stay blank after the clear in ShowModal.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails)

        txtPage.Text = USCensusDetail.Page.Trim()
        txtDay.Text = USCensusDetail.Day
        lblDate.Text = "1870"

        txtAcres_Improved.Text = USCensusDetail.AcresOfLandImproved
        txtAcres_Unimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtAcres_Wages.Text = USCensusDetail.Wages
        txtAcres_Wood.Text = USCensusDetail.WoodLand
        txtAcres_Implements.Text = USCensusDetail.ValueImplements
        txtAcres_Farm.Text = USCensusDetail.Farm

        txtLiveStock_Horses.Text = USCensusDetail.LiveStock_Horses
        txtLiveStock_Mules.Text = USCensusDetail.LiveStock_Asses
        txtLiveStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtLiveStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtLiveStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtLiveStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtLiveStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtLiveStock_Value.Text = USCensusDetail.LiveStock_Value

        txtProduce_SpringWheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Buck.Text = USCensusDetail.Produce_Buck
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_Irish.Text = USCensusDetail.Produce_Irish
        txtProduce_Sweet.Text = USCensusDetail.Produce_Sweet
        txtProduce_Orchard.Text = USCensusDetail.Produce_Value
        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_Marketardens.Text = USCensusDetail.Produce_MarketGradens
        txtProduce_Butter.Text = USCensusDetail.Produce_Butter
        txtProduce_Cheese.Text = USCensusDetail.Produce_Cheese
        txtProduce_Hay.Text = USCensusDetail.Produce_Hay
        txtProduce_Clover.Text = USCensusDetail.Produce_Clover
        txtProduce_Grass.Text = USCensusDetail.Produce_Grass
        txtProduce_Hops.Text = USCensusDetail.Produce_Hops
        txtProduce_Flax.Text = USCensusDetail.Produce_Flax
        txtProduce_Flaxseed.Text = USCensusDetail.Produce_Flaxseed
        txtProduce_Silk.Text = USCensusDetail.Produce_Silk
        txtProduce_Maple.Text = USCensusDetail.Produce_Maple
        txtProduce_Cane.Text = USCensusDetail.Produce_Cane
        txtProduce_Molasses.Text = USCensusDetail.Produce_Molasses
        txtProduce_Beswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Homemade.Text = USCensusDetail.Produce_Manufactures

        txtRemarks.Text = USCensusDetail.Remarks
        txtProduce_Forest.Text = USCensusDetail.ForestProducts
        txtProduce_Animals.Text = USCensusDetail.Animals
        txtProduce_EstimatedValue.Text = USCensusDetail.EstimatedValue

        txtProduce_Hemp.Text = USCensusDetail.Wages_Male
        txtProduce_Honey.Text = USCensusDetail.Wages_Female
        txtProduce_Cotton.Text = USCensusDetail.Produce_Ginned
        txtProduce_WinterWheat.Text = USCensusDetail.Avg_Male
        txtProduce_Milk.Text = USCensusDetail.Avg_Female

        ' Only the surname and month combos are set here. The given-name combo keeps the empty
        ' state left by the clear.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, USCensusDetail.Month)

    End Sub

    ''' <summary>
    ''' Reads the controls back, saves unless the RequireName guard applies, and closes the dialog
    ''' by setting DialogResult. Because DialogResult is OK even when the save is skipped, the
    ''' caller cannot tell from the result alone whether a save happened.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Dim clsCensus As CBLCensus

            ' The record read from the form replaces the loaded one. DetailData reflects it even
            ' when no save follows.
            mudtUSCensusDetail = FormDataGet()

            clsCensus = New CBLCensus
            ' The save is skipped only when all three hold: RequireName is True, the surname text
            ' is blank, and the given-name text is blank. For example, with RequireName True and
            ' only a surname entered, the record is saved.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then Call clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870AgCensus, mudtUSCensusDetail)
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name _
                & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

End Class
