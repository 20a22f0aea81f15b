' Loads one 1861 agricultural census entry into a modal dialog and writes it back when the exit
' button is clicked. ShowModal drives the sequence: it stores the calling census form, prepares
' the controls and name combos in ControlsInit, fetches the entry by ID and fills the controls
' with FormDataFill. When a second ID is passed, it clears the form and refills it from that entry
' with FormDataFillCopy. The loaded entry is kept in mudtCANCensusDetail, which DetailData exposes
' and btnExit_Click replaces with the values read back from the form before saving. RequireName
' decides whether an entry with no surname and no given name is written at all.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports Infralution.Controls
Imports Janus.Windows.GridEX

#End Region

Partial Public Class frm1861AgCanadaDetail
	Inherits System.Windows.Forms.Form

#Region " Properties "

	''' <summary>
	''' Returns the entry as ShowModal loaded it or, after an exit click, as rebuilt from the form
	''' controls; callers read it once the modal dialog has returned.
	''' </summary>
	Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
		Get
			Return mudtCANCensusDetail
		End Get
	End Property

	''' <summary>
	''' When True, btnExit_Click skips the update if both the surname and given name boxes are blank
	''' after trimming; when False every exit click attempts the update.
	''' </summary>
	Public Property RequireName() As Boolean
		Get
			Return mbRequireName
		End Get
		Set(ByVal Value As Boolean)
			mbRequireName = Value
		End Set
	End Property

#End Region

#Region " Methods "

	''' <summary>
	''' Runs the whole load-and-show sequence and blocks until the dialog closes. ID selects the
	''' entry to edit. CopyDataID, when not -1, names a second entry whose values replace the first
	''' one's on screen, while mudtCANCensusDetail still holds the entry read for ID. The CType on
	''' Form throws an InvalidCastException if the caller is not a frmCanadaCensus.
	''' </summary>
	Public Overloads Sub ShowModal(ByRef Form As System.Windows.Forms.Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

		Dim udtCensusDetail As CBLCensus.CANCensusDetails_A
		Dim objCensusDetail As Object

		'Assign object to module/class variable
		mclsForm = CType(Form, Clooz.frmCanadaCensus)

		'Add Handler to ComboBox
		MComboFly.AddHandlerToComboEditBox(Me, True)

		' Runs before any fill so that the name combos already hold their lists when FormDataFill
		' sets SelectedValue on them.
		Call ControlsInit()

		Dim datCBLCensus As New CBLCensus

		' The Long ID is narrowed explicitly to Integer here; an ID outside the Integer range
		' raises an OverflowException before the lookup runs.
		objCensusDetail = datCBLCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CType(ID, Integer))
		' CANCensusGet returns Object, so Option Strict needs the explicit cast; a Nothing result
		' is passed on as Nothing without a cast.
		mudtCANCensusDetail = If(objCensusDetail Is Nothing, Nothing, CType(objCensusDetail, CBLCensus.CANCensusDetails_A))
		Call FormDataFill(mudtCANCensusDetail)

		'Copy other record data
		If Not CopyDataID = -1 Then
			'Clear the existing data in the Census Form
			Call MCommon.FormDataClear(Me)

			objCensusDetail = datCBLCensus.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CopyDataID)
			udtCensusDetail = If(objCensusDetail Is Nothing, Nothing, CType(objCensusDetail, CBLCensus.CANCensusDetails_A))

			' After the clear above, the line number and given name stay blank, because
			' FormDataFillCopy sets neither; the surname and every other field come from the
			' copied entry.
			Call FormDataFillCopy(udtCensusDetail)
		End If

		'Reset ValueChange Variable
		mblnValueChange = False

		'Call the dialog box
		Me.ShowDialog()
	End Sub

	''' <summary>
	''' Resets every control, caps text lengths and loads the surname and given-name lists;
	''' ShowModal calls it once per showing, before any data is filled in.
	''' </summary>
	Private Sub ControlsInit()
		'Clear Text from Controls on the Form
		Call MCommon.FormDataClear(Me)

		'MaxLength
		Me.txtMin_Produce.MaxLength = 10
		' Every count, measure and value box takes at most 10 characters. MaxLength only limits
		' typing, so longer values assigned in code by the fill methods are still shown in full.
		Me.txtMin_Value3.MaxLength = 10
		Me.txtMin_Iron.MaxLength = 10
		Me.txtMin_Value2.MaxLength = 10
		Me.txtMin_Copped.MaxLength = 10
		Me.txtMin_Value.MaxLength = 10
		Me.txtMin_Carriages.MaxLength = 10
		Me.txtFish_Fresh.MaxLength = 10
		Me.txtFish_Salted.MaxLength = 10
		Me.txtFish_Dried.MaxLength = 10
		Me.txtPorkBarrels.MaxLength = 10
		Me.txtBeefBarels.MaxLength = 10
		Me.txtCheese.MaxLength = 10
		Me.txtButter.MaxLength = 10
		Me.txtValueLiveStock.MaxLength = 10
		Me.txtPigs.MaxLength = 10
		Me.txtSheeps.MaxLength = 10
		Me.txtColts.MaxLength = 10
		Me.txtValue.MaxLength = 10
		Me.txtHorses.MaxLength = 10
		Me.txtMilchCows.MaxLength = 10
		Me.txtSteers.MaxLength = 10
		Me.txtBullsOxen.MaxLength = 10
		Me.txtFlannelYards.MaxLength = 10
		Me.txtLinenYards.MaxLength = 10
		Me.txtFulledClothYards.MaxLength = 10
		Me.txtCider.MaxLength = 10
		Me.txtMapleSugar.MaxLength = 10
		Me.txtWool.MaxLength = 10
		Me.txtFlax.MaxLength = 10
		Me.txtCloverSeed.MaxLength = 10
		Me.txtHayTons.MaxLength = 10
		Me.txtHops.MaxLength = 10
		Me.txtBeans_Bushles.MaxLength = 10
		Me.txtCarrots_Bushles.MaxLength = 10
		Me.txtMangel_Bushles.MaxLength = 10
		Me.txtMangel_Acres.MaxLength = 10
		Me.txtTurnips_Bushles.MaxLength = 10
		Me.txtTurnips_Acres.MaxLength = 10
		Me.txtPotatoes_Bushles.MaxLength = 10
		Me.txtPotatoes_Acres.MaxLength = 10
		Me.txtIndian_Bushels.MaxLength = 10
		Me.txtIndian_Acres.MaxLength = 10
		Me.txtBuck_Bushles.MaxLength = 10
		Me.txtBuck_Acres.MaxLength = 10
		Me.txtOats_Bushles.MaxLength = 10
		Me.txtOats_Acres.MaxLength = 10
		Me.txtPeas_Bushles.MaxLength = 10
		Me.txtPeas_Acres.MaxLength = 10
		Me.txtRye_Bushles.MaxLength = 10
		Me.txtRye_Acres.MaxLength = 10
		Me.txtBarley_Bushles.MaxLength = 10
		Me.txtBarley_Acres.MaxLength = 10
		Me.txtSpring_Bushels.MaxLength = 10
		Me.txtSpring_Acres.MaxLength = 10
		Me.txtFall_Bushels.MaxLength = 10
		Me.txtFall_Acres.MaxLength = 10
		Me.txtCashFarmImplements.MaxLength = 10
		Me.txtCashFarm.MaxLength = 10
		Me.txtWood.MaxLength = 10
		Me.txtAcres_UnderPasture.MaxLength = 10
		Me.txtAcres_UnderCrops.MaxLength = 10
		Me.txtAcres_Orchards.MaxLength = 10
		Me.txtAcres_UnderCultivation.MaxLength = 10
		Me.txtAcres_Total.MaxLength = 10

		' The location and page boxes share the 10-character cap, the remarks box allows 65535
		' characters and the edit boxes of the name combos allow 100.
		Me.txtLot.MaxLength = 10
		Me.txtConcession.MaxLength = 10
		Me.txtLine.MaxLength = 10
		Me.txtPage.MaxLength = 10
		Me.txtRemarks.MaxLength = 65535
		Me.cboGiven.TextBox.MaxLength = 100
		Me.cboSurname.TextBox.MaxLength = 100

		mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
		mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

		Call MCommon.ComboInit(Me.cboSurname, mdsSurname, "SurnameID", "Surname")
		Call MCommon.ComboInit(Me.cboGiven, mdsGiven, "GivenID", "AlternateGiven")
	End Sub

	''' <summary>
	''' Fills the controls from another entry as a starting point for the current one. It matches
	''' FormDataFill field for field, except that it sets neither the line number nor the given
	''' name, so those keep the blank values left by ShowModal's clear.
	''' </summary>
	Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)

		' Only Page is trimmed here; Concession, Lot and all counts are copied to the boxes
		' exactly as stored.
		Me.txtPage.Text = CANCensusDetail.Page.Trim
		Me.txtConcession.Text = CANCensusDetail.Concession
		Me.txtLot.Text = CANCensusDetail.Lot
		Me.txtAcres_Total.Text = CANCensusDetail.AcresTotal
		Me.txtAcres_UnderCultivation.Text = CANCensusDetail.AcresUnderCult
		Me.txtAcres_UnderCrops.Text = CANCensusDetail.AcresUnderCrops
		Me.txtAcres_UnderPasture.Text = CANCensusDetail.AcresUnderPasture
		Me.txtAcres_Orchards.Text = CANCensusDetail.AcresOrchards
		Me.txtWood.Text = CANCensusDetail.AcresWood
		Me.txtCashFarm.Text = CANCensusDetail.CashFarm
		Me.txtCashFarmImplements.Text = CANCensusDetail.CashFarmImp

		'column 1 now
		Me.txtFall_Acres.Text = CANCensusDetail.FallWheatAcres
		Me.txtFall_Bushels.Text = CANCensusDetail.FallWheatBush
		Me.txtSpring_Acres.Text = CANCensusDetail.SpringWheatAcres
		Me.txtSpring_Bushels.Text = CANCensusDetail.SpringWheatBush
		Me.txtBarley_Acres.Text = CANCensusDetail.BarleyAcres
		Me.txtBarley_Bushles.Text = CANCensusDetail.BarleyBush
		Me.txtRye_Acres.Text = CANCensusDetail.RyeAcres
		Me.txtRye_Bushles.Text = CANCensusDetail.ReyBush
		Me.txtPeas_Acres.Text = CANCensusDetail.PeasAcres
		Me.txtPeas_Bushles.Text = CANCensusDetail.PeasBush
		Me.txtOats_Acres.Text = CANCensusDetail.OatsAcres
		Me.txtOats_Bushles.Text = CANCensusDetail.OatsBush
		Me.txtBuck_Acres.Text = CANCensusDetail.BuckWheatAcres
		Me.txtBuck_Bushles.Text = CANCensusDetail.BuckWheatBush
		Me.txtIndian_Acres.Text = CANCensusDetail.IndianCornAcres
		Me.txtIndian_Bushels.Text = CANCensusDetail.IndianCornBush
		Me.txtPotatoes_Acres.Text = CANCensusDetail.PotatoesAcres
		Me.txtPotatoes_Bushles.Text = CANCensusDetail.PotatoesBush
		Me.txtTurnips_Acres.Text = CANCensusDetail.TurnipsAcres
		Me.txtTurnips_Bushles.Text = CANCensusDetail.TurnipsBush
		Me.txtMangel_Acres.Text = CANCensusDetail.MangelAcres
		Me.txtMangel_Bushles.Text = CANCensusDetail.MangelBush
		Me.txtCarrots_Bushles.Text = CANCensusDetail.CarrotsBush
		Me.txtBeans_Bushles.Text = CANCensusDetail.BeansBush
		Me.txtHops.Text = CANCensusDetail.HopsLbs
		Me.txtHayTons.Text = CANCensusDetail.HayTons
		Me.txtCloverSeed.Text = CANCensusDetail.CloverSeedBush
		Me.txtFlax.Text = CANCensusDetail.FlaxLbs
		Me.txtWool.Text = CANCensusDetail.WoolLbs
		Me.txtMapleSugar.Text = CANCensusDetail.MapleSugarLbs
		Me.txtCider.Text = CANCensusDetail.CiderGal
		Me.txtFulledClothYards.Text = CANCensusDetail.FulledClothYards
		Me.txtLinenYards.Text = CANCensusDetail.LinenYards
		Me.txtFlannelYards.Text = CANCensusDetail.FlannelYards

		'column 2 now
		Me.txtBullsOxen.Text = CANCensusDetail.Bulls
		Me.txtSteers.Text = CANCensusDetail.Steers
		Me.txtMilchCows.Text = CANCensusDetail.Cows
		Me.txtHorses.Text = CANCensusDetail.Horses
		Me.txtValue.Text = CANCensusDetail.Value1
		Me.txtColts.Text = CANCensusDetail.Colts
		Me.txtSheeps.Text = CANCensusDetail.Sheep
		Me.txtPigs.Text = CANCensusDetail.Pigs
		Me.txtValueLiveStock.Text = CANCensusDetail.Value2
		Me.txtButter.Text = CANCensusDetail.ButterLbs
		Me.txtCheese.Text = CANCensusDetail.CheeseLbs
		Me.txtBeefBarels.Text = CANCensusDetail.BeefBar
		Me.txtPorkBarrels.Text = CANCensusDetail.PorkBar
		Me.txtFish_Dried.Text = CANCensusDetail.FishDried
		Me.txtFish_Fresh.Text = CANCensusDetail.FishFresh
		Me.txtFish_Salted.Text = CANCensusDetail.FishSalted
		Me.txtMin_Carriages.Text = CANCensusDetail.Carriage
		Me.txtMin_Value.Text = CANCensusDetail.Value3
		Me.txtMin_Copped.Text = CANCensusDetail.CopperOreTons
		Me.txtMin_Value2.Text = CANCensusDetail.Value4
		Me.txtMin_Value3.Text = CANCensusDetail.Value5
		Me.txtMin_Iron.Text = CANCensusDetail.IronOreTons
		Me.txtMin_Produce.Text = CANCensusDetail.ProduceOrchads

		Me.txtRemarks.Text = CANCensusDetail.Remarks

		'ValueMember int index of Value member of data source linked to combobox
		Me.cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
	End Sub

	''' <summary>
	''' Shows the entry loaded for the ID being edited, each property straight into its matching
	''' box. Apart from trimming the page and line numbers, the form shows exactly what the entry
	''' holds, so FormDataGet reads back the same text unless the user edits it.
	''' </summary>
	Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)

		Me.txtPage.Text = CANCensusDetail.Page.Trim
		Me.txtLine.Text = CANCensusDetail.LineNo.Trim
		Me.txtConcession.Text = CANCensusDetail.Concession
		Me.txtLot.Text = CANCensusDetail.Lot
		Me.txtAcres_Total.Text = CANCensusDetail.AcresTotal
		Me.txtAcres_UnderCultivation.Text = CANCensusDetail.AcresUnderCult
		Me.txtAcres_UnderCrops.Text = CANCensusDetail.AcresUnderCrops
		Me.txtAcres_UnderPasture.Text = CANCensusDetail.AcresUnderPasture
		Me.txtAcres_Orchards.Text = CANCensusDetail.AcresOrchards
		Me.txtWood.Text = CANCensusDetail.AcresWood
		Me.txtCashFarm.Text = CANCensusDetail.CashFarm
		Me.txtCashFarmImplements.Text = CANCensusDetail.CashFarmImp

		'column 1 now
		Me.txtFall_Acres.Text = CANCensusDetail.FallWheatAcres
		Me.txtFall_Bushels.Text = CANCensusDetail.FallWheatBush
		Me.txtSpring_Acres.Text = CANCensusDetail.SpringWheatAcres
		Me.txtSpring_Bushels.Text = CANCensusDetail.SpringWheatBush
		Me.txtBarley_Acres.Text = CANCensusDetail.BarleyAcres
		Me.txtBarley_Bushles.Text = CANCensusDetail.BarleyBush
		Me.txtRye_Acres.Text = CANCensusDetail.RyeAcres
		Me.txtRye_Bushles.Text = CANCensusDetail.ReyBush
		Me.txtPeas_Acres.Text = CANCensusDetail.PeasAcres
		Me.txtPeas_Bushles.Text = CANCensusDetail.PeasBush
		Me.txtOats_Acres.Text = CANCensusDetail.OatsAcres
		Me.txtOats_Bushles.Text = CANCensusDetail.OatsBush
		Me.txtBuck_Acres.Text = CANCensusDetail.BuckWheatAcres
		Me.txtBuck_Bushles.Text = CANCensusDetail.BuckWheatBush
		Me.txtIndian_Acres.Text = CANCensusDetail.IndianCornAcres
		Me.txtIndian_Bushels.Text = CANCensusDetail.IndianCornBush
		Me.txtPotatoes_Acres.Text = CANCensusDetail.PotatoesAcres
		Me.txtPotatoes_Bushles.Text = CANCensusDetail.PotatoesBush
		Me.txtTurnips_Acres.Text = CANCensusDetail.TurnipsAcres
		Me.txtTurnips_Bushles.Text = CANCensusDetail.TurnipsBush
		Me.txtMangel_Acres.Text = CANCensusDetail.MangelAcres
		Me.txtMangel_Bushles.Text = CANCensusDetail.MangelBush
		Me.txtCarrots_Bushles.Text = CANCensusDetail.CarrotsBush
		Me.txtBeans_Bushles.Text = CANCensusDetail.BeansBush
		Me.txtHops.Text = CANCensusDetail.HopsLbs
		Me.txtHayTons.Text = CANCensusDetail.HayTons
		Me.txtCloverSeed.Text = CANCensusDetail.CloverSeedBush
		Me.txtFlax.Text = CANCensusDetail.FlaxLbs
		Me.txtWool.Text = CANCensusDetail.WoolLbs
		Me.txtMapleSugar.Text = CANCensusDetail.MapleSugarLbs
		Me.txtCider.Text = CANCensusDetail.CiderGal
		Me.txtFulledClothYards.Text = CANCensusDetail.FulledClothYards
		Me.txtLinenYards.Text = CANCensusDetail.LinenYards
		Me.txtFlannelYards.Text = CANCensusDetail.FlannelYards

		'column 2 now
		Me.txtBullsOxen.Text = CANCensusDetail.Bulls
		Me.txtSteers.Text = CANCensusDetail.Steers
		Me.txtMilchCows.Text = CANCensusDetail.Cows
		Me.txtHorses.Text = CANCensusDetail.Horses
		Me.txtValue.Text = CANCensusDetail.Value1
		Me.txtColts.Text = CANCensusDetail.Colts
		Me.txtSheeps.Text = CANCensusDetail.Sheep
		Me.txtPigs.Text = CANCensusDetail.Pigs
		Me.txtValueLiveStock.Text = CANCensusDetail.Value2
		Me.txtButter.Text = CANCensusDetail.ButterLbs
		Me.txtCheese.Text = CANCensusDetail.CheeseLbs
		Me.txtBeefBarels.Text = CANCensusDetail.BeefBar
		Me.txtPorkBarrels.Text = CANCensusDetail.PorkBar
		Me.txtFish_Dried.Text = CANCensusDetail.FishDried
		Me.txtFish_Fresh.Text = CANCensusDetail.FishFresh
		Me.txtFish_Salted.Text = CANCensusDetail.FishSalted
		Me.txtMin_Carriages.Text = CANCensusDetail.Carriage
		Me.txtMin_Value.Text = CANCensusDetail.Value3
		Me.txtMin_Copped.Text = CANCensusDetail.CopperOreTons
		Me.txtMin_Value2.Text = CANCensusDetail.Value4
		Me.txtMin_Value3.Text = CANCensusDetail.Value5
		Me.txtMin_Iron.Text = CANCensusDetail.IronOreTons
		Me.txtMin_Produce.Text = CANCensusDetail.ProduceOrchads

		Me.txtRemarks.Text = CANCensusDetail.Remarks

		'ValueMember int index of Value member of data source linked to combobox
		Me.cboSurname.SelectedValue = IIf(CANCensusDetail.SurnameID = 0, Nothing, CANCensusDetail.SurnameID)
		' As with the surname above, a stored ID of 0 means no name was chosen, so the selection
		' is cleared with Nothing. Any other value, such as 57, selects the list item whose key is
		' 57. IIf evaluates both branches and returns Object, which SelectedValue accepts.
		Me.cboGiven.SelectedValue = IIf(CANCensusDetail.GivenID = 0, Nothing, CANCensusDetail.GivenID)
	End Sub

	''' <summary>
	''' Reads the controls back into mudtCANCensusDetail, writes the entry unless the name rule
	''' blocks it, and closes the dialog with OK. Any exception instead shows the source method and
	''' message and closes with Cancel.
	''' </summary>
	Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Try
			Dim intIndex As Integer

			' mudtCANCensusDetail is replaced before the update, so DetailData reflects the
			' on-screen values even when the name check skips the write.
			mudtCANCensusDetail = FormDataGet()

			Dim datCensus As New CBLCensus
			' The update is skipped only when RequireName is True and both name boxes are blank
			' after trimming. With RequireName True, a blank surname and a given name of Ann, the
			' inner test is False, so the entry is written. And evaluates all three parts.
			If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then intIndex = datCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, mudtCANCensusDetail)

			' Only reached when CensusUpdate returned without an exception, so OK tells the caller
			' the entry was written.
			'Reset Value Changed Variable
			mblnValueChange = False
			' Setting DialogResult on a form shown with ShowDialog closes it and returns control
			' to ShowModal.
			Me.DialogResult = System.Windows.Forms.DialogResult.OK

		Catch exExcept As Exception
			' The message names the class and method in which the exception was thrown, taken from
			' TargetSite.
			MsgBox("Project Name: CLOOZ." & vbCrLf _
				   & "Source: " & exExcept.TargetSite.ReflectedType.Name & "." & exExcept.TargetSite.Name & vbCrLf _
				   & "Description: " & exExcept.Message, MsgBoxStyle.Critical, "Error")
			' Cancel lets the caller tell a failed save from a completed one.
			Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
			Call Me.Close()
		End Try
	End Sub

#End Region

End Class
