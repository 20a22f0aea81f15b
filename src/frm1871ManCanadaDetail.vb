''' <summary>
''' Detail form for one entry of the 1871 Canadian schedules of forest products, shipping and
''' fisheries, and mineral products, saved through CANCensusDetailParametersFill_A2 like the
''' 1871 real estate form.
''' </summary>
Public Class frm1871ManCanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False unless a caller sets RequireName. When True, the Closing handler refuses any
    ''' close whose DialogResult is OK while both the surname and given name boxes are blank or only
    ''' spaces.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' This class only ever clears this flag, in ShowModal, btnExit_Click and btnCancel_Click. The
    ''' save prompt in the Closing handler appears only while it is True, so whatever marks an edit
    ''' must set it from outside, which is why it is public.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' This one record is shared by load and save. ShowModal fills it from the database,
    ''' FormDataGet overwrites only the fields the form shows, and DetailData hands it back. So any
    ''' field this form does not display goes back to CensusUpdate unchanged from the loaded row.
    ''' </summary>
    Private mudtCensusDetail As CBLCensus.CANCensusDetails_A
    ''' <summary>
    ''' The same document type is passed to CANCensusGet when loading and to CensusUpdate when
    ''' saving. Load and save therefore always address the same schedule.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtCAN1871ManCensus
    ''' <summary>
    ''' Used only by ControlsInit, to fetch the surname and given-name lists that back the two name
    ''' combos.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' ControlsInit replaces this with fresh dictionary data on every ShowModal, so a value
    ''' assigned before ShowModal does not survive. mdsGiven below is replaced the same way.
    ''' </summary>
    Public mdsSurname As New DataSet
    Public mdsGiven As New DataSet

    ''' <summary>
    ''' The entry as loaded, or as last saved by FormDataGet.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
        Get
            Return mudtCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' ShowModal blocks inside ShowDialog, so this must be set before calling ShowModal for the
    ''' name check in Closing to see it.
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
    ''' ID is the census detail row; CopyDataID (-1 for none) is an earlier row whose values,
    ''' except line and given name, are copied onto the form.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)
        ' Attaches the combo edit-box handlers for this dialog's lifetime. The Closing handler
        ' detaches them with False, but only when the close actually goes ahead.
        MComboFly.AddHandlerToComboEditBox(Me, True)
        ' The combos must be bound before FormDataFill selects their values.
        ControlsInit()
        Dim clsCensus As New CBLCensus
        ' CInt narrows the Long ID. A value outside the Integer range throws an OverflowException
        ' here, before the form is shown.
        mudtCensusDetail = clsCensus.CANCensusGet(menmDocType, CInt(ID))
        FormDataFill(mudtCensusDetail)
        ' -1 means no entry to copy from. The copied values go onto the cleared form, but the save
        ' still writes the entry loaded for ID.
        If CopyDataID <> -1 Then
            ' Clearing after FormDataFill matters because FormDataFillCopy does not set line,
            ' reference line or given name. Those three stay blank, while mudtCensusDetail still
            ' holds the values loaded for ID and keeps them for any field the form does not show.
            MCommon.FormDataClear(Me)
            FormDataFillCopy(clsCensus.CANCensusGet(menmDocType, CopyDataID))
        End If
        ' Filling the controls does not count as an edit.
        mblnValueChange = False
        ' Blocks until the form closes. Afterwards the caller can read DialogResult, which is OK
        ' after a save, and DetailData, which holds the record as last built by FormDataGet.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The order matters here. The form is cleared, text limits are set, and the name dictionaries
    ''' are loaded and bound before ShowModal fills any values. Every quantity box gets the same
    ''' 10-character limit.
    ''' </summary>
    Private Sub ControlsInit()
        MCommon.FormDataClear(Me)
        txtPage.MaxLength = 10
        txtLine.MaxLength = 10
        txtPrePage.MaxLength = 10
        txtPreLine.MaxLength = 10
        txtDay.MaxLength = 10
        ' Name combos are limited through their inner TextBox, since the typed text is what
        ' FormDataGet stores as Surname and GivenName.
        cboSurname.TextBox.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        txtCompany.MaxLength = 255
        txtPineWhite.MaxLength = 10
        txtPineRed.MaxLength = 10
        txtOak.MaxLength = 10
        txtTamarac.MaxLength = 10
        txtBirch.MaxLength = 10
        txtElm.MaxLength = 10
        txtWalnutBlack.MaxLength = 10
        txtWalnutOther.MaxLength = 10
        txtHickory.MaxLength = 10
        txtPineLogs.MaxLength = 10
        txtSpruceLogs.MaxLength = 10
        txtSpars.MaxLength = 10
        txtStaves.MaxLength = 10
        txtLathWood.MaxLength = 10
        txtTanBark.MaxLength = 10
        txtFinewood.MaxLength = 10
        txtOtherTimber.MaxLength = 10
        txtSteamShares.MaxLength = 10
        txtSteamOwn.MaxLength = 10
        txtSailShares.MaxLength = 10
        txtSailOwn.MaxLength = 10
        txtBargeShares.MaxLength = 10
        txtBargeOwn.MaxLength = 10
        txtFishVesselAmt.MaxLength = 10
        txtFishVesselMen.MaxLength = 10
        txtFishBoatsAmt.MaxLength = 10
        txtFishBoatsMen.MaxLength = 10
        txtShoremen.MaxLength = 10
        txtNets.MaxLength = 10
        txtWeir.MaxLength = 10
        txtCod.MaxLength = 10
        txtHaddock.MaxLength = 10
        txtSounds.MaxLength = 10
        txtHerrings.MaxLength = 10
        txtGasPareaux.MaxLength = 10
        txtMackerel.MaxLength = 10
        txtSardines.MaxLength = 10
        txtHalibut.MaxLength = 10
        txtSalmon.MaxLength = 10
        txtShad.MaxLength = 10
        txtEels.MaxLength = 10
        txtWhiteFish.MaxLength = 10
        txtTrout.MaxLength = 10
        txtOtherFish.MaxLength = 10
        txtRoes.MaxLength = 10
        txtOysters.MaxLength = 10
        txtCodLiverOil.MaxLength = 10
        txtOtherFishOil.MaxLength = 10
        txtGold.MaxLength = 10
        txtSilver.MaxLength = 10
        txtCopperOreTons.MaxLength = 10
        txtIronOreTons.MaxLength = 10
        txtPerites.MaxLength = 10
        txtManganeseOre.MaxLength = 10
        txtLeadOre.MaxLength = 10
        txtCoal.MaxLength = 10
        txtPeat.MaxLength = 10
        txtPlumbago.MaxLength = 10
        txtGypsum.MaxLength = 10
        txtPhosphate.MaxLength = 10
        txtMica.MaxLength = 10
        txtCrudePetroleum.MaxLength = 10
        txtSalt.MaxLength = 10
        txtGrainedMarble.MaxLength = 10
        txtBuildingStore.MaxLength = 10
        txtRoofingSlate.MaxLength = 10
        txtOther.MaxLength = 10
        ' Remarks allows up to 65535 characters, far more than any other box on the form.
        txtRemarks.MaxLength = 65535
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        MCommon.MonthComboFill(cboMonth)
        ' The ID columns named here match the SurnameID and GivenID values that FormDataFill
        ' selects with SelectedValue. Given names are shown from the AlternateGiven column.
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ' FormDataGet copies this label into the record's Year field, so every entry saved from
        ' this form gets the year 1871.
        lblDate.Text = "1871"
    End Sub

    ''' <summary>
    ''' Writes one loaded record onto every control, including line, reference line and given name.
    ''' Page and line values are trimmed because FormDataGet stores them through PaddedStr, so the
    ''' boxes show no padding.
    ''' </summary>
    Private Sub FormDataFill(ByVal CensusDetail As CBLCensus.CANCensusDetails_A)
        txtPage.Text = CensusDetail.Page.Trim
        txtLine.Text = CensusDetail.LineNo.Trim
        txtPrePage.Text = CensusDetail.RefPage.Trim
        txtPreLine.Text = CensusDetail.RefLineNo.Trim
        txtDay.Text = CensusDetail.Day
        ' A stored ID of 0 means none, so Nothing is selected and the combo shows no choice. For
        ' example, MonthID 0 leaves the month blank, while MonthID 3 selects the item whose value
        ' is 3. IIf evaluates both branches, which is harmless here.
        cboMonth.SelectedValue = IIf(CensusDetail.MonthID = 0, Nothing, CensusDetail.MonthID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(CensusDetail.GivenID = 0, Nothing, CensusDetail.GivenID)
        ' From here on, every field maps one-to-one onto the box of the same name, with no
        ' conversion.
        txtCompany.Text = CensusDetail.Company
        txtPineWhite.Text = CensusDetail.PineWhite
        txtPineRed.Text = CensusDetail.PineRed
        txtOak.Text = CensusDetail.Oak
        txtTamarac.Text = CensusDetail.Tamarac
        txtBirch.Text = CensusDetail.Birch
        txtElm.Text = CensusDetail.Elm
        txtWalnutBlack.Text = CensusDetail.WalnutBlack
        txtWalnutOther.Text = CensusDetail.WalnutOther
        txtHickory.Text = CensusDetail.Hickory
        txtPineLogs.Text = CensusDetail.PineLogs
        txtSpruceLogs.Text = CensusDetail.SpruceLogs
        txtSpars.Text = CensusDetail.Spars
        txtStaves.Text = CensusDetail.Staves
        txtLathWood.Text = CensusDetail.LathWood
        txtTanBark.Text = CensusDetail.TanBark
        txtFinewood.Text = CensusDetail.Finewood
        txtOtherTimber.Text = CensusDetail.OtherTimber
        txtSteamShares.Text = CensusDetail.SteamShares
        txtSteamOwn.Text = CensusDetail.SteamOwn
        txtSailShares.Text = CensusDetail.SailShares
        txtSailOwn.Text = CensusDetail.SailOwn
        txtBargeShares.Text = CensusDetail.BargeShares
        txtBargeOwn.Text = CensusDetail.BargeOwn
        txtFishVesselAmt.Text = CensusDetail.FishVesselAmt
        txtFishVesselMen.Text = CensusDetail.FishVesselMen
        txtFishBoatsAmt.Text = CensusDetail.FishBoatsAmt
        txtFishBoatsMen.Text = CensusDetail.FishBoatsMen
        txtShoremen.Text = CensusDetail.Shoremen
        txtNets.Text = CensusDetail.Nets
        txtWeir.Text = CensusDetail.Weir
        txtCod.Text = CensusDetail.Cod
        txtHaddock.Text = CensusDetail.Haddock
        txtSounds.Text = CensusDetail.Sounds
        txtHerrings.Text = CensusDetail.Herrings
        txtGasPareaux.Text = CensusDetail.GasPareaux
        txtMackerel.Text = CensusDetail.Mackerel
        txtSardines.Text = CensusDetail.Sardines
        txtHalibut.Text = CensusDetail.Halibut
        txtSalmon.Text = CensusDetail.Salmon
        txtShad.Text = CensusDetail.Shad
        txtEels.Text = CensusDetail.Eels
        txtWhiteFish.Text = CensusDetail.WhiteFish
        txtTrout.Text = CensusDetail.Trout
        txtOtherFish.Text = CensusDetail.OtherFish
        txtRoes.Text = CensusDetail.Roes
        txtOysters.Text = CensusDetail.Oysters
        txtCodLiverOil.Text = CensusDetail.CodLiverOil
        txtOtherFishOil.Text = CensusDetail.OtherFishOil
        txtGold.Text = CensusDetail.Gold
        txtSilver.Text = CensusDetail.Silver
        txtCopperOreTons.Text = CensusDetail.CopperOreTons
        txtIronOreTons.Text = CensusDetail.IronOreTons
        txtPerites.Text = CensusDetail.Perites
        txtManganeseOre.Text = CensusDetail.ManganeseOre
        txtLeadOre.Text = CensusDetail.LeadOre
        txtCoal.Text = CensusDetail.Coal
        txtPeat.Text = CensusDetail.Peat
        txtPlumbago.Text = CensusDetail.Plumbago
        txtGypsum.Text = CensusDetail.Gypsum
        txtPhosphate.Text = CensusDetail.Phosphate
        txtMica.Text = CensusDetail.Mica
        txtCrudePetroleum.Text = CensusDetail.CrudePetroleum
        txtSalt.Text = CensusDetail.Salt
        txtGrainedMarble.Text = CensusDetail.GrainedMarble
        txtBuildingStore.Text = CensusDetail.BuildingStore
        txtRoofingSlate.Text = CensusDetail.RoofingSlate
        txtOther.Text = CensusDetail.Other
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Same as FormDataFill, except that LineNo, RefLineNo and GivenID are skipped. A copied entry
    ''' keeps page, date, surname, company, all quantities and even remarks, but the line, reference
    ''' line and given name start empty.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CensusDetail As CBLCensus.CANCensusDetails_A)
        txtPage.Text = CensusDetail.Page.Trim
        txtPrePage.Text = CensusDetail.RefPage.Trim
        txtDay.Text = CensusDetail.Day
        cboMonth.SelectedValue = IIf(CensusDetail.MonthID = 0, Nothing, CensusDetail.MonthID)
        cboSurname.SelectedValue = IIf(CensusDetail.SurnameID = 0, Nothing, CensusDetail.SurnameID)
        txtCompany.Text = CensusDetail.Company
        txtPineWhite.Text = CensusDetail.PineWhite
        txtPineRed.Text = CensusDetail.PineRed
        txtOak.Text = CensusDetail.Oak
        txtTamarac.Text = CensusDetail.Tamarac
        txtBirch.Text = CensusDetail.Birch
        txtElm.Text = CensusDetail.Elm
        txtWalnutBlack.Text = CensusDetail.WalnutBlack
        txtWalnutOther.Text = CensusDetail.WalnutOther
        txtHickory.Text = CensusDetail.Hickory
        txtPineLogs.Text = CensusDetail.PineLogs
        txtSpruceLogs.Text = CensusDetail.SpruceLogs
        txtSpars.Text = CensusDetail.Spars
        txtStaves.Text = CensusDetail.Staves
        txtLathWood.Text = CensusDetail.LathWood
        txtTanBark.Text = CensusDetail.TanBark
        txtFinewood.Text = CensusDetail.Finewood
        txtOtherTimber.Text = CensusDetail.OtherTimber
        txtSteamShares.Text = CensusDetail.SteamShares
        txtSteamOwn.Text = CensusDetail.SteamOwn
        txtSailShares.Text = CensusDetail.SailShares
        txtSailOwn.Text = CensusDetail.SailOwn
        txtBargeShares.Text = CensusDetail.BargeShares
        txtBargeOwn.Text = CensusDetail.BargeOwn
        txtFishVesselAmt.Text = CensusDetail.FishVesselAmt
        txtFishVesselMen.Text = CensusDetail.FishVesselMen
        txtFishBoatsAmt.Text = CensusDetail.FishBoatsAmt
        txtFishBoatsMen.Text = CensusDetail.FishBoatsMen
        txtShoremen.Text = CensusDetail.Shoremen
        txtNets.Text = CensusDetail.Nets
        txtWeir.Text = CensusDetail.Weir
        txtCod.Text = CensusDetail.Cod
        txtHaddock.Text = CensusDetail.Haddock
        txtSounds.Text = CensusDetail.Sounds
        txtHerrings.Text = CensusDetail.Herrings
        txtGasPareaux.Text = CensusDetail.GasPareaux
        txtMackerel.Text = CensusDetail.Mackerel
        txtSardines.Text = CensusDetail.Sardines
        txtHalibut.Text = CensusDetail.Halibut
        txtSalmon.Text = CensusDetail.Salmon
        txtShad.Text = CensusDetail.Shad
        txtEels.Text = CensusDetail.Eels
        txtWhiteFish.Text = CensusDetail.WhiteFish
        txtTrout.Text = CensusDetail.Trout
        txtOtherFish.Text = CensusDetail.OtherFish
        txtRoes.Text = CensusDetail.Roes
        txtOysters.Text = CensusDetail.Oysters
        txtCodLiverOil.Text = CensusDetail.CodLiverOil
        txtOtherFishOil.Text = CensusDetail.OtherFishOil
        txtGold.Text = CensusDetail.Gold
        txtSilver.Text = CensusDetail.Silver
        txtCopperOreTons.Text = CensusDetail.CopperOreTons
        txtIronOreTons.Text = CensusDetail.IronOreTons
        txtPerites.Text = CensusDetail.Perites
        txtManganeseOre.Text = CensusDetail.ManganeseOre
        txtLeadOre.Text = CensusDetail.LeadOre
        txtCoal.Text = CensusDetail.Coal
        txtPeat.Text = CensusDetail.Peat
        txtPlumbago.Text = CensusDetail.Plumbago
        txtGypsum.Text = CensusDetail.Gypsum
        txtPhosphate.Text = CensusDetail.Phosphate
        txtMica.Text = CensusDetail.Mica
        txtCrudePetroleum.Text = CensusDetail.CrudePetroleum
        txtSalt.Text = CensusDetail.Salt
        txtGrainedMarble.Text = CensusDetail.GrainedMarble
        txtBuildingStore.Text = CensusDetail.BuildingStore
        txtRoofingSlate.Text = CensusDetail.RoofingSlate
        txtOther.Text = CensusDetail.Other
        txtRemarks.Text = CensusDetail.Remarks
    End Sub

    ''' <summary>
    ''' Saves, then always closes, so the Closing handler (and its name check) runs even after a
    ''' failed save.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            mudtCensusDetail = FormDataGet()
            Dim clsCensus As New CBLCensus
            ' The save happens before DialogResult is set. If FormDataGet or CensusUpdate throws,
            ' the next two lines are skipped and mblnValueChange keeps its value.
            clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
            ' Cleared so the Closing handler does not offer to save a second time.
            mblnValueChange = False
            ' Setting DialogResult on a dialog shown with ShowDialog closes it, which runs the
            ' Closing handler. There, the RequireName check can still refuse the close after this
            ' save has already been written.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' This is reached only after a failure. mblnValueChange was not cleared, so if it was
            ' True the Closing handler offers to save again, and the user can retry before the
            ' form closes.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form into the entry loaded in ShowModal; fields the form does not show keep their
    ''' loaded values.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails_A
        ' Only page, line and their reference values go through PaddedStr with width 5.
        ' FormDataFill trims them again when the entry is reopened.
        mudtCensusDetail.Page = MCommon.PaddedStr(txtPage.Text, 5)
        mudtCensusDetail.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
        mudtCensusDetail.RefPage = MCommon.PaddedStr(txtPrePage.Text, 5)
        mudtCensusDetail.RefLineNo = MCommon.PaddedStr(txtPreLine.Text, 5)
        mudtCensusDetail.Day = txtDay.Text
        ' An empty combo text stores 0, the same none value that FormDataFill maps back to no
        ' selection. IIf still reads SelectedValue in that case. If SelectedValue is Nothing, for
        ' example for typed text that matches no list item, CInt turns it into 0.
        mudtCensusDetail.MonthID = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue))
        mudtCensusDetail.Year = lblDate.Text
        ' The ID and the typed text are stored side by side. A surname typed but not found in the
        ' list can therefore save SurnameID 0 with Surname holding the text. GivenID and GivenName
        ' on the next lines work the same way.
        mudtCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        mudtCensusDetail.Surname = cboSurname.Text
        mudtCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCensusDetail.GivenName = cboGiven.Text
        ' The remaining boxes are stored as typed. Empty boxes save empty text, with no numeric
        ' check.
        mudtCensusDetail.Company = txtCompany.Text
        mudtCensusDetail.PineWhite = txtPineWhite.Text
        mudtCensusDetail.PineRed = txtPineRed.Text
        mudtCensusDetail.Oak = txtOak.Text
        mudtCensusDetail.Tamarac = txtTamarac.Text
        mudtCensusDetail.Birch = txtBirch.Text
        mudtCensusDetail.Elm = txtElm.Text
        mudtCensusDetail.WalnutBlack = txtWalnutBlack.Text
        mudtCensusDetail.WalnutOther = txtWalnutOther.Text
        mudtCensusDetail.Hickory = txtHickory.Text
        mudtCensusDetail.PineLogs = txtPineLogs.Text
        mudtCensusDetail.SpruceLogs = txtSpruceLogs.Text
        mudtCensusDetail.Spars = txtSpars.Text
        mudtCensusDetail.Staves = txtStaves.Text
        mudtCensusDetail.LathWood = txtLathWood.Text
        mudtCensusDetail.TanBark = txtTanBark.Text
        mudtCensusDetail.Finewood = txtFinewood.Text
        mudtCensusDetail.OtherTimber = txtOtherTimber.Text
        mudtCensusDetail.SteamShares = txtSteamShares.Text
        mudtCensusDetail.SteamOwn = txtSteamOwn.Text
        mudtCensusDetail.SailShares = txtSailShares.Text
        mudtCensusDetail.SailOwn = txtSailOwn.Text
        mudtCensusDetail.BargeShares = txtBargeShares.Text
        mudtCensusDetail.BargeOwn = txtBargeOwn.Text
        mudtCensusDetail.FishVesselAmt = txtFishVesselAmt.Text
        mudtCensusDetail.FishVesselMen = txtFishVesselMen.Text
        mudtCensusDetail.FishBoatsAmt = txtFishBoatsAmt.Text
        mudtCensusDetail.FishBoatsMen = txtFishBoatsMen.Text
        mudtCensusDetail.Shoremen = txtShoremen.Text
        mudtCensusDetail.Nets = txtNets.Text
        mudtCensusDetail.Weir = txtWeir.Text
        mudtCensusDetail.Cod = txtCod.Text
        mudtCensusDetail.Haddock = txtHaddock.Text
        mudtCensusDetail.Sounds = txtSounds.Text
        mudtCensusDetail.Herrings = txtHerrings.Text
        mudtCensusDetail.GasPareaux = txtGasPareaux.Text
        mudtCensusDetail.Mackerel = txtMackerel.Text
        mudtCensusDetail.Sardines = txtSardines.Text
        mudtCensusDetail.Halibut = txtHalibut.Text
        mudtCensusDetail.Salmon = txtSalmon.Text
        mudtCensusDetail.Shad = txtShad.Text
        mudtCensusDetail.Eels = txtEels.Text
        mudtCensusDetail.WhiteFish = txtWhiteFish.Text
        mudtCensusDetail.Trout = txtTrout.Text
        mudtCensusDetail.OtherFish = txtOtherFish.Text
        mudtCensusDetail.Roes = txtRoes.Text
        mudtCensusDetail.Oysters = txtOysters.Text
        mudtCensusDetail.CodLiverOil = txtCodLiverOil.Text
        mudtCensusDetail.OtherFishOil = txtOtherFishOil.Text
        mudtCensusDetail.Gold = txtGold.Text
        mudtCensusDetail.Silver = txtSilver.Text
        mudtCensusDetail.CopperOreTons = txtCopperOreTons.Text
        mudtCensusDetail.IronOreTons = txtIronOreTons.Text
        mudtCensusDetail.Perites = txtPerites.Text
        mudtCensusDetail.ManganeseOre = txtManganeseOre.Text
        mudtCensusDetail.LeadOre = txtLeadOre.Text
        mudtCensusDetail.Coal = txtCoal.Text
        mudtCensusDetail.Peat = txtPeat.Text
        mudtCensusDetail.Plumbago = txtPlumbago.Text
        mudtCensusDetail.Gypsum = txtGypsum.Text
        mudtCensusDetail.Phosphate = txtPhosphate.Text
        mudtCensusDetail.Mica = txtMica.Text
        mudtCensusDetail.CrudePetroleum = txtCrudePetroleum.Text
        mudtCensusDetail.Salt = txtSalt.Text
        mudtCensusDetail.GrainedMarble = txtGrainedMarble.Text
        mudtCensusDetail.BuildingStore = txtBuildingStore.Text
        mudtCensusDetail.RoofingSlate = txtRoofingSlate.Text
        mudtCensusDetail.Other = txtOther.Text
        mudtCensusDetail.Remarks = txtRemarks.Text
        ' An entry with nothing filled in gets the default date and no user instead of an update stamp.
        If MCommon.IsFormDataFilled(Me) Then
            ' Now.Date drops the time of day, so the stamp records only the day of the change.
            mudtCensusDetail.UpdateDate = Now.Date
            mudtCensusDetail.UpdatedBy = MCommon.gstrUserName
        Else
            mudtCensusDetail.UpdateDate = MCommon.GetDefDate
            mudtCensusDetail.UpdatedBy = ""
        End If
        ' Returns the same field it just filled. Callers assign the result back into
        ' mudtCensusDetail before passing it to CensusUpdate.
        Return mudtCensusDetail
    End Function

    ''' <summary>
    ''' The button's Cancel result skips the name check in Closing; clearing the flag skips the save
    ''' prompt.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles every close: Ok, Cancel or the window's close box. Unsaved edits are offered for
    ''' saving, then an OK close is refused while a required name is missing.
    ''' </summary>
    Private Sub frm1871ManCanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                ' Answering No lets the close continue with the edits discarded, and DialogResult
                ' stays as it was.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtCensusDetail = FormDataGet()
                    Dim clsCensus As New CBLCensus
                    clsCensus.CensusUpdate(menmDocType, mudtCensusDetail)
                    ' Setting OK here means the name check on the next statement also applies to a
                    ' close of any kind that saved through this prompt. The flag is not cleared,
                    ' so if the check refuses the close, the next attempt prompts again.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' And evaluates every operand. The close is refused only when the result is OK, a name
            ' is required, and both names are blank. For example, surname "Smith" with no given
            ' name is accepted. A refusal happens after any save above has already been written.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
            ' A refused close leaves the dialog open, so its handlers stay attached.
            If Not e.Cancel Then MComboFly.AddHandlerToComboEditBox(Me, False)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Any error in the prompt, the save or the name check keeps the dialog open with its
            ' combo handlers still attached.
            e.Cancel = True
        End Try
    End Sub

End Class
