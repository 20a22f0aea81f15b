' Loads one 1850 agricultural census record by ID into a modal form, lets the user edit it, and
' writes the edited values back when the exit button is pressed. ShowModal sets up the controls
' and the name and month combos, fills them from the record, and can then overlay the values of a
' second record. The field mudtUSCensusDetail holds the loaded record until exit, when it is
' replaced by the values read back from the controls; DetailData exposes it. mblnValueChange is
' reset after each programmatic fill and after each save. RequireName decides whether a record
' with no name is still saved.
Option Explicit On
Option Strict On

Imports Clooz.CBLCensus

Partial Public Class frm1850AgDetail
    'Form used to show the data. Allows data entry.
    Inherits System.Windows.Forms.Form

    'Variables for dictionary data

    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        Dim udtUSCensusDetailCopy As USCensusDetails
        Dim clsCensus As New CBLCensus()

        ' CType throws InvalidCastException if the caller is not a frmUSCensus, before any control
        ' is touched.
        mclsForm = CType(Form, frmUSCensus)

        AddHandlerToComboEditBox(Me, True)

        ' Must run before FormDataFill, because it binds the name and month combos whose
        ' SelectedValue the fill sets. A value can only be selected once the combo has items to
        ' match.
        ControlsInit()
        ' CInt narrows the Long ID and throws OverflowException for an ID above Integer.MaxValue.
        mudtUSCensusDetail = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1850AgCensus, CInt(ID), 15), USCensusDetails)
        FormDataFill(mudtUSCensusDetail)

        ' The default of -1 means no copy is made. For example, ShowModal(f, 42, 17) loads record
        ' 42, then shows record 17's values in its place. The form still saves into the record
        ' held in mudtUSCensusDetail.
        If CopyDataID <> -1 Then             'Copy all information except for the name
            ' This second clear is needed because FormDataFillCopy never writes txtLine or
            ' cboGiven. Without it those two controls would keep record ID's values instead of
            ' staying blank.
            MCommon.FormDataClear(Me)
            udtUSCensusDetailCopy = CType(clsCensus.USCensusGet(CBLDoc.DocTypeEnum.dtUS1850AgCensus, CopyDataID, 15), USCensusDetails)
            FormDataFillCopy(udtUSCensusDetailCopy)
        End If

        ' Assigning Text and SelectedValue above may have set the flag. Resetting it here means
        ' only the user's own edits count as changes.
        mblnValueChange = False
        ' Blocks until btnExit_Click sets DialogResult, which ends the modal loop.
        ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs once per ShowModal. It empties every control, caps input lengths, and binds the
    ''' surname, given-name and month combos to their data.
    ''' </summary>
    Private Sub ControlsInit()

        'Clear Controls
        MCommon.FormDataClear(Me)

        'Max Length specified for text fields
        txtProduce_Animals.MaxLength = 10
        ' MaxLength only limits what the user types. Text assigned in FormDataFill is not cut, so
        ' a stored value longer than 10 characters still shows in full.
        txtProduce_Manufactures.MaxLength = 10
        txtProduce_Besswax.MaxLength = 10
        txtProduce_Molasses.MaxLength = 10
        txtProduce_Cane.MaxLength = 10
        txtProduce_Maple.MaxLength = 10
        txtProduce_Silk.MaxLength = 10
        txtProduce_Flaxseed.MaxLength = 10
        txtProduce_Flax.MaxLength = 10
        txtProduce_Water.MaxLength = 10
        txtProduce_Dew.MaxLength = 10
        txtProduce_Hops.MaxLength = 10
        txtProduce_Grass.MaxLength = 10
        txtProduce_Clover.MaxLength = 10
        txtProduce_Hay.MaxLength = 10
        txtProduce_Cheese.MaxLength = 10
        txtProduce_Butter.MaxLength = 10
        txtProduce_MarketGradens.MaxLength = 10
        txtProduce_Wine.MaxLength = 10
        txtProduce_Value.MaxLength = 10
        txtProduce_Buck.MaxLength = 10
        txtProduce_Barley.MaxLength = 10
        txtProduce_Sweet.MaxLength = 10
        txtProduce_Irish.MaxLength = 10
        txtProduce_Peas.MaxLength = 10
        txtProduce_Wool.MaxLength = 10
        txtProduce_Ginned.MaxLength = 10
        txtProduce_Tobacco.MaxLength = 10
        txtProduce_Rice.MaxLength = 10
        txtProduce_Oats.MaxLength = 10
        txtProduce_IndianCorn.MaxLength = 10
        txtProduce_Rye.MaxLength = 10
        txtProduce_Wheat.MaxLength = 10
        txtLiveStock_Value.MaxLength = 10
        txtLiveStock_Swine.MaxLength = 10
        txtLiveStock_Sheep.MaxLength = 10
        txtLiveStock_Cattle.MaxLength = 10
        txtLiveStock_Oxes.MaxLength = 10
        txtLiveStock_Milch.MaxLength = 10
        txtLiveStock_Asses.MaxLength = 10
        txtLiveStock_Horses.MaxLength = 10
        txtValueOfImplements.MaxLength = 10
        txtCashValueOfFarm.MaxLength = 10
        txtAcresOfLandUnimproved.MaxLength = 10
        txtAcresOfLandImproved.MaxLength = 10
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtDay.MaxLength = 10

        'Treat Remark differently as there are more characters
        txtRemarks.MaxLength = UShort.MaxValue

        'Assign Max Length for Editable Combo and List
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100

        'Fill the dictionaries
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        ' Both dictionaries are fetched again on every ShowModal, so the combos reflect the
        ' dictionary contents at the moment the form opens.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        'Fill the combos with the dictionaries
        ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given-name combo is keyed by GivenID but shows the AlternateGiven column.
        ' FormDataFill selects a row by its ID, not by its displayed text.
        ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")

        MonthComboFill(cboMonth)

    End Sub

    ''' <summary>
    ''' Copies every field of the record into its control. Only Page and Line are trimmed; Day and
    ''' every count are shown exactly as stored.
    ''' </summary>
    Private Sub FormDataFill(ByVal USCensusDetail As USCensusDetails)

        'Fill Control with relevant data
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day
        txtLine.Text = USCensusDetail.Line.Trim

        ' The year label is fixed to 1850 and is not read from the record, matching the
        ' dtUS1850AgCensus document type used for loading and saving.
        lblDate.Text = "1850"
        txtAcresOfLandImproved.Text = USCensusDetail.AcresOfLandImproved
        txtAcresOfLandUnimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtCashValueOfFarm.Text = USCensusDetail.CashValue
        txtValueOfImplements.Text = USCensusDetail.ValueImplements
        txtLiveStock_Horses.Text = USCensusDetail.LiveStock_Horses
        txtLiveStock_Asses.Text = USCensusDetail.LiveStock_Asses
        txtLiveStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtLiveStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtLiveStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtLiveStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtLiveStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtLiveStock_Value.Text = USCensusDetail.LiveStock_Value
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Ginned.Text = USCensusDetail.Produce_Ginned
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_Irish.Text = USCensusDetail.Produce_Irish
        txtProduce_Sweet.Text = USCensusDetail.Produce_Sweet
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Buck.Text = USCensusDetail.Produce_Buck
        txtProduce_Value.Text = USCensusDetail.Produce_Value

        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_MarketGradens.Text = USCensusDetail.Produce_MarketGradens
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
        txtProduce_Besswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Manufactures.Text = USCensusDetail.Produce_Manufactures
        txtProduce_Animals.Text = USCensusDetail.Produce_Animals

        txtRemarks.Text = USCensusDetail.Remarks

        ' An ID of 0 becomes Nothing, which leaves the combo with no selection. A non-zero ID
        ' selects the matching item; for example, GivenID 12 selects the row whose GivenID is 12.
        ' IIf evaluates both branches, so each branch must be safe to compute.
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, CType(USCensusDetail.GivenID, Object))
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, CType(USCensusDetail.SurnameID, Object))
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, CType(USCensusDetail.Month, Object))

    End Sub

    ''' <summary>
    ''' Mirrors FormDataFill but skips txtLine and cboGiven. Together with the clear in ShowModal,
    ''' those two stay blank while the surname and every other value come from the source record.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As USCensusDetails)

        'Fill Control with relevant data, except for actual name
        txtPage.Text = USCensusDetail.Page.Trim
        txtDay.Text = USCensusDetail.Day

        lblDate.Text = "1850"
        txtAcresOfLandImproved.Text = USCensusDetail.AcresOfLandImproved
        txtAcresOfLandUnimproved.Text = USCensusDetail.AcresOfLandUnimproved
        txtCashValueOfFarm.Text = USCensusDetail.CashValue
        txtValueOfImplements.Text = USCensusDetail.ValueImplements
        txtLiveStock_Horses.Text = USCensusDetail.LiveStock_Horses
        txtLiveStock_Asses.Text = USCensusDetail.LiveStock_Asses
        txtLiveStock_Milch.Text = USCensusDetail.LiveStock_Milch
        txtLiveStock_Oxes.Text = USCensusDetail.LiveStock_Oxes
        txtLiveStock_Cattle.Text = USCensusDetail.LiveStock_Cattle
        txtLiveStock_Sheep.Text = USCensusDetail.LiveStock_Sheep
        txtLiveStock_Swine.Text = USCensusDetail.LiveStock_Swine
        txtLiveStock_Value.Text = USCensusDetail.LiveStock_Value
        txtProduce_Wheat.Text = USCensusDetail.Produce_Wheat
        txtProduce_Rye.Text = USCensusDetail.Produce_Rye
        txtProduce_IndianCorn.Text = USCensusDetail.Produce_IndianCorn
        txtProduce_Oats.Text = USCensusDetail.Produce_Oats
        txtProduce_Rice.Text = USCensusDetail.Produce_Rice
        txtProduce_Tobacco.Text = USCensusDetail.Produce_Tobacco
        txtProduce_Ginned.Text = USCensusDetail.Produce_Ginned
        txtProduce_Wool.Text = USCensusDetail.Produce_Wool
        txtProduce_Peas.Text = USCensusDetail.Produce_Peas
        txtProduce_Irish.Text = USCensusDetail.Produce_Irish
        txtProduce_Sweet.Text = USCensusDetail.Produce_Sweet
        txtProduce_Barley.Text = USCensusDetail.Produce_Barley
        txtProduce_Buck.Text = USCensusDetail.Produce_Buck
        txtProduce_Value.Text = USCensusDetail.Produce_Value

        txtProduce_Wine.Text = USCensusDetail.Produce_Wine
        txtProduce_MarketGradens.Text = USCensusDetail.Produce_MarketGradens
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
        txtProduce_Besswax.Text = USCensusDetail.Produce_Besswax
        txtProduce_Manufactures.Text = USCensusDetail.Produce_Manufactures
        txtProduce_Animals.Text = USCensusDetail.Produce_Animals

        txtRemarks.Text = USCensusDetail.Remarks
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, CType(USCensusDetail.SurnameID, Object))
        cboMonth.SelectedValue = IIf(USCensusDetail.Month = 0, Nothing, CType(USCensusDetail.Month, Object))

    End Sub

    'Specify the Data Object for the Form
    Public ReadOnly Property DetailData() As USCensusDetails
        Get
            ' Returns the record loaded in ShowModal until exit succeeds. From then on it returns
            ' the record built by FormDataGet, even when the save was skipped.
            Return mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Read only in btnExit_Click. When it is False, a record with no name is saved like any other.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Try
            ' The control values are read before the save decision, so DetailData reflects the
            ' user's edits whether or not CensusUpdate runs. If the call throws, the previous
            ' record is kept.
            mudtUSCensusDetail = Me.FormDataGet()
            Dim clsCensus As New CBLCensus()

            ' The save is skipped only when all three hold: a name is required, the surname text
            ' is blank and the given-name text is blank. For example, with RequireName True, an
            ' empty surname and given name "John", the record is saved. Even when the save is
            ' skipped, the dialog still returns OK. And does not short-circuit, but every operand
            ' here is a plain Boolean, so the result is the same.
            If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850AgCensus, mudtUSCensusDetail)
            Me.mblnValueChange = False
            DialogResult = Windows.Forms.DialogResult.OK
        Catch oExcept As Exception
            ' The message names the method that threw, taken from TargetSite, and the exception
            ' text. The form is then closed with Cancel instead of OK.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                          "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & ControlChars.CrLf & _
                          "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
            ' If the failure happened in CensusUpdate, mudtUSCensusDetail already holds the
            ' unsaved values read from the controls, so the caller should check for Cancel before
            ' using DetailData.
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try

    End Sub

End Class
