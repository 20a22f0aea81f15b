<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1871ManCanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrePage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPreLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPineWhite As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPineRed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOak As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTamarac As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtElm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWalnutBlack As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWalnutOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHickory As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPineLogs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSpruceLogs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSpars As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStaves As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLathWood As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTanBark As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFinewood As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherTimber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSteamShares As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSteamOwn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSailShares As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSailOwn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBargeShares As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBargeOwn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishVesselAmt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishVesselMen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishBoatsAmt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishBoatsMen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShoremen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNets As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeir As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCod As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHaddock As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSounds As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHerrings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGasPareaux As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMackerel As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSardines As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHalibut As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSalmon As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShad As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWhiteFish As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTrout As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherFish As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRoes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOysters As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCodLiverOil As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherFishOil As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGold As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSilver As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCopperOreTons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIronOreTons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPerites As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtManganeseOre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLeadOre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCoal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPeat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPlumbago As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGypsum As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPhosphate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMica As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCrudePetroleum As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSalt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGrainedMarble As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuildingStore As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRoofingSlate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem

    'The fields are placed by MCensusDetailLayout: one caption beside each control.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPrePage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPreLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPineWhite = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPineRed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOak = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTamarac = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtElm = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWalnutBlack = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWalnutOther = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHickory = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPineLogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpruceLogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpars = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStaves = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLathWood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTanBark = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFinewood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherTimber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSteamShares = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSteamOwn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSailShares = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSailOwn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBargeShares = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBargeOwn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishVesselAmt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishVesselMen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishBoatsAmt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishBoatsMen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtShoremen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNets = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWeir = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCod = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHaddock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSounds = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHerrings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtGasPareaux = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMackerel = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSardines = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHalibut = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSalmon = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtShad = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtEels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhiteFish = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTrout = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherFish = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRoes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOysters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCodLiverOil = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherFishOil = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtGold = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSilver = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCopperOreTons = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtIronOreTons = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPerites = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtManganeseOre = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLeadOre = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPeat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPlumbago = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtGypsum = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPhosphate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMica = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCrudePetroleum = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSalt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtGrainedMarble = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBuildingStore = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRoofingSlate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOther = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Text = "Copy"
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Text = "Paste"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Text = "List Editor"
        '
        'fields
        '
        Me.txtPage.Name = "txtPage"
        Me.txtLine.Name = "txtLine"
        Me.txtPrePage.Name = "txtPrePage"
        Me.txtPreLine.Name = "txtPreLine"
        Me.txtDay.Name = "txtDay"
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.ContextMenuStrip = Me.cmsCombos
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.txtCompany.Name = "txtCompany"
        Me.txtPineWhite.Name = "txtPineWhite"
        Me.txtPineRed.Name = "txtPineRed"
        Me.txtOak.Name = "txtOak"
        Me.txtTamarac.Name = "txtTamarac"
        Me.txtBirch.Name = "txtBirch"
        Me.txtElm.Name = "txtElm"
        Me.txtWalnutBlack.Name = "txtWalnutBlack"
        Me.txtWalnutOther.Name = "txtWalnutOther"
        Me.txtHickory.Name = "txtHickory"
        Me.txtPineLogs.Name = "txtPineLogs"
        Me.txtSpruceLogs.Name = "txtSpruceLogs"
        Me.txtSpars.Name = "txtSpars"
        Me.txtStaves.Name = "txtStaves"
        Me.txtLathWood.Name = "txtLathWood"
        Me.txtTanBark.Name = "txtTanBark"
        Me.txtFinewood.Name = "txtFinewood"
        Me.txtOtherTimber.Name = "txtOtherTimber"
        Me.txtSteamShares.Name = "txtSteamShares"
        Me.txtSteamOwn.Name = "txtSteamOwn"
        Me.txtSailShares.Name = "txtSailShares"
        Me.txtSailOwn.Name = "txtSailOwn"
        Me.txtBargeShares.Name = "txtBargeShares"
        Me.txtBargeOwn.Name = "txtBargeOwn"
        Me.txtFishVesselAmt.Name = "txtFishVesselAmt"
        Me.txtFishVesselMen.Name = "txtFishVesselMen"
        Me.txtFishBoatsAmt.Name = "txtFishBoatsAmt"
        Me.txtFishBoatsMen.Name = "txtFishBoatsMen"
        Me.txtShoremen.Name = "txtShoremen"
        Me.txtNets.Name = "txtNets"
        Me.txtWeir.Name = "txtWeir"
        Me.txtCod.Name = "txtCod"
        Me.txtHaddock.Name = "txtHaddock"
        Me.txtSounds.Name = "txtSounds"
        Me.txtHerrings.Name = "txtHerrings"
        Me.txtGasPareaux.Name = "txtGasPareaux"
        Me.txtMackerel.Name = "txtMackerel"
        Me.txtSardines.Name = "txtSardines"
        Me.txtHalibut.Name = "txtHalibut"
        Me.txtSalmon.Name = "txtSalmon"
        Me.txtShad.Name = "txtShad"
        Me.txtEels.Name = "txtEels"
        Me.txtWhiteFish.Name = "txtWhiteFish"
        Me.txtTrout.Name = "txtTrout"
        Me.txtOtherFish.Name = "txtOtherFish"
        Me.txtRoes.Name = "txtRoes"
        Me.txtOysters.Name = "txtOysters"
        Me.txtCodLiverOil.Name = "txtCodLiverOil"
        Me.txtOtherFishOil.Name = "txtOtherFishOil"
        Me.txtGold.Name = "txtGold"
        Me.txtSilver.Name = "txtSilver"
        Me.txtCopperOreTons.Name = "txtCopperOreTons"
        Me.txtIronOreTons.Name = "txtIronOreTons"
        Me.txtPerites.Name = "txtPerites"
        Me.txtManganeseOre.Name = "txtManganeseOre"
        Me.txtLeadOre.Name = "txtLeadOre"
        Me.txtCoal.Name = "txtCoal"
        Me.txtPeat.Name = "txtPeat"
        Me.txtPlumbago.Name = "txtPlumbago"
        Me.txtGypsum.Name = "txtGypsum"
        Me.txtPhosphate.Name = "txtPhosphate"
        Me.txtMica.Name = "txtMica"
        Me.txtCrudePetroleum.Name = "txtCrudePetroleum"
        Me.txtSalt.Name = "txtSalt"
        Me.txtGrainedMarble.Name = "txtGrainedMarble"
        Me.txtBuildingStore.Name = "txtBuildingStore"
        Me.txtRoofingSlate.Name = "txtRoofingSlate"
        Me.txtOther.Name = "txtOther"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1871ManCanadaDetail
        '
        Me.KeyPreview = True
        Me.Name = "frm1871ManCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1871 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Line #", Me.txtLine, _
            "Ref. page", Me.txtPrePage, _
            "Ref. line #", Me.txtPreLine, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Company", Me.txtCompany, _
            "Square white pine", Me.txtPineWhite, _
            "Square red pine", Me.txtPineRed, _
            "Oak", Me.txtOak, _
            "Tamarack", Me.txtTamarac, _
            "Birch and maple", Me.txtBirch, _
            "Elm", Me.txtElm, _
            "Black walnut", Me.txtWalnutBlack, _
            "Other walnut", Me.txtWalnutOther, _
            "Hickory", Me.txtHickory, _
            "Pine logs", Me.txtPineLogs, _
            "Spruce and other logs", Me.txtSpruceLogs, _
            "Masts and spars", Me.txtSpars, _
            "Staves", Me.txtStaves, _
            "Lath wood", Me.txtLathWood, _
            "Tan bark", Me.txtTanBark, _
            "Firewood", Me.txtFinewood, _
            "Other timber", Me.txtOtherTimber, _
            "Steam vessels: shares", Me.txtSteamShares, _
            "Steam vessels: owned", Me.txtSteamOwn, _
            "Sailing vessels: shares", Me.txtSailShares, _
            "Sailing vessels: owned", Me.txtSailOwn, _
            "Barges: shares", Me.txtBargeShares, _
            "Barges: owned", Me.txtBargeOwn, _
            "Fishing vessels", Me.txtFishVesselAmt, _
            "Men on fishing vessels", Me.txtFishVesselMen, _
            "Fishing boats", Me.txtFishBoatsAmt, _
            "Men on fishing boats", Me.txtFishBoatsMen, _
            "Shoremen", Me.txtShoremen, _
            "Nets and seines", Me.txtNets, _
            "Weirs", Me.txtWeir, _
            "Cod", Me.txtCod, _
            "Haddock", Me.txtHaddock, _
            "Fish sounds", Me.txtSounds, _
            "Herrings", Me.txtHerrings, _
            "Gaspereaux", Me.txtGasPareaux, _
            "Mackerel", Me.txtMackerel, _
            "Sardines", Me.txtSardines, _
            "Halibut", Me.txtHalibut, _
            "Salmon", Me.txtSalmon, _
            "Shad", Me.txtShad, _
            "Eels", Me.txtEels, _
            "Whitefish", Me.txtWhiteFish, _
            "Trout", Me.txtTrout, _
            "Other fish", Me.txtOtherFish, _
            "Fish roes", Me.txtRoes, _
            "Oysters", Me.txtOysters, _
            "Cod liver oil", Me.txtCodLiverOil, _
            "Other fish oil", Me.txtOtherFishOil, _
            "Gold", Me.txtGold, _
            "Silver", Me.txtSilver, _
            "Copper ore (tons)", Me.txtCopperOreTons, _
            "Iron ore (tons)", Me.txtIronOreTons, _
            "Pyrites", Me.txtPerites, _
            "Manganese ore", Me.txtManganeseOre, _
            "Lead ore", Me.txtLeadOre, _
            "Coal", Me.txtCoal, _
            "Peat", Me.txtPeat, _
            "Plumbago", Me.txtPlumbago, _
            "Gypsum", Me.txtGypsum, _
            "Phosphate", Me.txtPhosphate, _
            "Mica", Me.txtMica, _
            "Crude petroleum", Me.txtCrudePetroleum, _
            "Salt", Me.txtSalt, _
            "Grained marble", Me.txtGrainedMarble, _
            "Building stone", Me.txtBuildingStore, _
            "Roofing slate", Me.txtRoofingSlate, _
            "Other minerals", Me.txtOther)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
