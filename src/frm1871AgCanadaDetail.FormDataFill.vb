' Loads one agricultural census detail record into the form's text boxes, can overlay the fields
' of a second record to copy, shows the form modally and saves the edited values on exit.
' ShowModal drives the sequence: ControlsInit clears the form, sets input limits and loads
' dictionaries. Then the record fetched by ID is kept in mudtCANCensusDetail and written to the
' controls by FormDataFill. When a copy ID is given, the form is cleared again and
' FormDataFillCopy writes the copied record's values. btnExit_Click reads the controls back
' through FormDataGet, passes the result to CensusUpdate and sets DialogResult; DetailData then
' exposes the class-level record to the caller, and Option Strict Off lets each field be assigned
' to a Text property through implicit conversion.
Option Strict Off
Option Explicit On

Imports Clooz.CBLCensus
Imports Clooz.CDataAccess
Partial Public Class frm1871AgCanadaDetail
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the class-level record: the one loaded by ID until btnExit_Click replaces it with
    ''' the values read back from the controls. On the copy path it still holds the ID record, not
    ''' the copied one, until that replacement happens.
    ''' </summary>
    Public ReadOnly Property DetailData() As CBLCensus.CANCensusDetails_A
        Get
            DetailData = mudtCANCensusDetail
        End Get
    End Property


    ''' <summary>
    ''' Blocks until the form closes, because it ends in ShowDialog. CopyDataID of -1, the default,
    ''' means no copy; any other value is fetched as a second record. The caller's form reference is
    ''' stored in mclsForm before any loading starts.
    ''' </summary>
    Public Overloads Sub ShowModal(ByRef Form As Form, ByVal ID As Long, Optional ByVal CopyDataID As Integer = -1)

        'Print the controls to print the tab order
        'To change the tab order of the controls right click
        'on the controls and select "Set Tab Order" and then click
        'on the controls in the order that you want.

        MCommon.PrintControlsList(TabStock, True)
        MCommon.PrintControlsList(TabCultivated, True)

        mclsForm = Form

        MComboFly.AddHandlerToComboEditBox(Me, True)

        ' ControlsInit has to run before the fill because it clears the controls; calling it after
        ' FormDataFill would wipe the loaded values.
        Call ControlsInit()

        Dim lCanada As New CBLCensus

        'Get Census details data
        mudtCANCensusDetail = lCanada.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, ID)
        'Set the data on the form from the class level Census details
        Call FormDataFill(mudtCANCensusDetail)

        'copy
        If CopyDataID <> -1 Then
            ' The controls are cleared after the ID record was already written, so the boxes
            ' FormDataFillCopy leaves unset, txtLine and txtPreLine, keep whatever the clear left
            ' rather than the ID record's line numbers. For example, copying record 7 into record
            ' 12 shows record 7's page, reference page and field values, but not record 12's line
            ' or reference line.
            Call FormDataClear(Me)

            Dim mudtCensusDetailCopy As CBLCensus.CANCensusDetails_A = lCanada.CANCensusGet(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CopyDataID)

            Call FormDataFillCopy(mudtCensusDetailCopy)

        End If

        ' Reset after every programmatic fill, so values written by FormDataFill or
        ' FormDataFillCopy are not counted as user edits when the dialog opens.
        mblnValueChange = False

        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs once per ShowModal, before any record is loaded. It clears the form, caps input lengths
    ''' and loads four dictionaries into class fields through mclsDict, which must already exist
    ''' when this runs.
    ''' </summary>
    Private Sub ControlsInit()

        Call FormDataClear(Me)

        ' The page and line boxes, and each numeric field box below, accept at most 10 typed
        ' characters. MaxLength limits only what the user types, so values set through Text in the
        ' fill methods are not cut to 10.
        txtPreLine.MaxLength = 10
        txtPrePage.MaxLength = 10
        txtLine.MaxLength = 10
        txtPage.MaxLength = 10

        txtFurs_OtherFurs.MaxLength = 10
        txtFurs_Moose.MaxLength = 10
        txtFurs_Bears.MaxLength = 10
        txtFurs_Foxes.MaxLength = 10
        txtFurs_Martins.MaxLength = 10
        txtFurs_Seals.MaxLength = 10
        txtFurs_Otters.MaxLength = 10
        txtFurs_Minsk.MaxLength = 10
        txtFurs_SkinsMuskRats.MaxLength = 10
        txtFurs_Skins.MaxLength = 10

        txtAnimal_Linen.MaxLength = 10
        txtAnimal_Flannel.MaxLength = 10
        txtAnimal_Wool.MaxLength = 10
        txtAnimal_Honey.MaxLength = 10
        txtAnimal_HomeMadeCheese.MaxLength = 10
        txtAnimal_Butter.MaxLength = 10
        txtAnimal_SwineKilled.MaxLength = 10
        txtAnimal_SheepKilled.MaxLength = 10
        txtAnimal_Cattle.MaxLength = 10

        txtLiveStock_Hives.MaxLength = 10
        txtLiveStock_Swine.MaxLength = 10
        txtLiveStock_Sheep.MaxLength = 10
        txtLiveStock_Cattle.MaxLength = 10
        txtLiveStock_Milch.MaxLength = 10
        txtLiveStock_Oxen.MaxLength = 10
        txtLiveStock_Colts.MaxLength = 10
        txtLiveStock_Horse.MaxLength = 10

        txtOtherProducts_Sugar.MaxLength = 10
        txtOtherProducts_Pears.MaxLength = 10
        txtOtherProducts_Apples.MaxLength = 10
        txtOtherProducts_Grapes.MaxLength = 10
        txtOtherProducts_Tobacco.MaxLength = 10
        txtOtherProducts_Haps.MaxLength = 10
        txtOtherProducts_Flax.MaxLength = 10

        txtHayCrop_Flax.MaxLength = 10
        txtHayCrop_Grass.MaxLength = 10
        txtHayCrop_Tons.MaxLength = 10
        txtHayCrop_Acres.MaxLength = 10

        txtRootCrops_Carrots.MaxLength = 10
        txtRootCrops_Mangel.MaxLength = 10
        txtRootCrops_Turnips.MaxLength = 10
        txtRootCrops_Bushles.MaxLength = 10
        txtRootCrops_Acres.MaxLength = 10

        txtWheat_Corn.MaxLength = 10
        txtWheat_Wheat.MaxLength = 10
        txtWheat_Beans.MaxLength = 10
        txtWheat_Peas.MaxLength = 10
        txtWheat_Rye.MaxLength = 10
        txtWheat_Oats.MaxLength = 10
        txtWheat_Barley.MaxLength = 10
        txtWheat_Fall.MaxLength = 10
        txtWheat_Spring.MaxLength = 10
        txtWheat_Acres.MaxLength = 10

        txtOccupied_Gardens.MaxLength = 10
        txtOccupied_Salt.MaxLength = 10
        txtOccupied_Pasture.MaxLength = 10
        txtOccupied_Improved.MaxLength = 10
        txtOccupied_Acres.MaxLength = 10
        txtOccupied_Owner.MaxLength = 10
        txtOccupied_Lot.MaxLength = 10
        txtOccupied_Range.MaxLength = 10

        ' Remarks allows up to 65535 characters, far above the 10-character cap on the field
        ' boxes.
        txtRemarks.MaxLength = 65535
        'Load Dictionaries
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsOccupation = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmOccupation)
        mdsReligion = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmReligion)

    End Sub

    ''' <summary>
    ''' Writes a second record's values onto a form that ShowModal has just cleared. Unlike
    ''' FormDataFill it sets page and reference page but not line or reference line, so the copy
    ''' brings the land, crop, livestock, produce and fur fields and the remarks without the entry's
    ''' line position.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)

        ' Only the page values are trimmed here; every other field is assigned as it comes from
        ' the record.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtPrePage.Text = CANCensusDetail.RefPage.Trim


        ' Box names and record field names differ in several places, such as txtOccupied_Range
        ' receiving Concession, txtWheat_Acres receiving SpringWheatAcres and txtHayCrop_Grass
        ' receiving CloverSeedBush. These pairings are the mapping to keep when renaming either
        ' side.
        txtOccupied_Range.Text = CANCensusDetail.Concession
        txtOccupied_Lot.Text = CANCensusDetail.Lot
        txtOccupied_Owner.Text = CANCensusDetail.Owner
        txtOccupied_Acres.Text = CANCensusDetail.AcresOccupied
        txtOccupied_Improved.Text = CANCensusDetail.AcresImproved
        txtOccupied_Pasture.Text = CANCensusDetail.AcresUnderPasture
        txtOccupied_Salt.Text = CANCensusDetail.AcresSalt
        txtOccupied_Gardens.Text = CANCensusDetail.AcresOrchards

        txtWheat_Acres.Text = CANCensusDetail.SpringWheatAcres
        txtWheat_Spring.Text = CANCensusDetail.SpringWheatBush
        txtWheat_Fall.Text = CANCensusDetail.FallWheatAcres
        txtWheat_Barley.Text = CANCensusDetail.BarleyAcres
        txtWheat_Oats.Text = CANCensusDetail.OatsAcres
        txtWheat_Rye.Text = CANCensusDetail.RyeAcres
        txtWheat_Peas.Text = CANCensusDetail.PeasAcres
        txtWheat_Beans.Text = CANCensusDetail.BeansBush
        txtWheat_Wheat.Text = CANCensusDetail.BuckWheatAcres
        txtWheat_Corn.Text = CANCensusDetail.Corn

        txtRootCrops_Acres.Text = CANCensusDetail.PotatoesAcres
        txtRootCrops_Bushles.Text = CANCensusDetail.PotatoesBush
        txtRootCrops_Turnips.Text = CANCensusDetail.TurnipsAcres
        txtRootCrops_Mangel.Text = CANCensusDetail.MangelAcres
        txtRootCrops_Carrots.Text = CANCensusDetail.CarrotsBush

        txtHayCrop_Acres.Text = CANCensusDetail.HayAcres
        txtHayCrop_Tons.Text = CANCensusDetail.HayTons
        txtHayCrop_Grass.Text = CANCensusDetail.CloverSeedBush
        txtHayCrop_Flax.Text = CANCensusDetail.FlaxLbs

        txtOtherProducts_Flax.Text = CANCensusDetail.FlaxHemp
        txtOtherProducts_Haps.Text = CANCensusDetail.HopsLbs
        txtOtherProducts_Tobacco.Text = CANCensusDetail.Tobacco
        txtOtherProducts_Grapes.Text = CANCensusDetail.Grapes
        txtOtherProducts_Apples.Text = CANCensusDetail.Apples
        txtOtherProducts_Pears.Text = CANCensusDetail.Pears
        txtOtherProducts_Sugar.Text = CANCensusDetail.MapleSugarLbs

        txtLiveStock_Horse.Text = CANCensusDetail.Horses
        txtLiveStock_Colts.Text = CANCensusDetail.Colts
        txtLiveStock_Oxen.Text = CANCensusDetail.Oxen
        txtLiveStock_Milch.Text = CANCensusDetail.Cows
        txtLiveStock_Cattle.Text = CANCensusDetail.Cattle
        txtLiveStock_Sheep.Text = CANCensusDetail.Sheep
        txtLiveStock_Swine.Text = CANCensusDetail.Swine
        txtLiveStock_Hives.Text = CANCensusDetail.Hives

        txtAnimal_Cattle.Text = CANCensusDetail.CattleKilled
        txtAnimal_SheepKilled.Text = CANCensusDetail.SheepKilled
        txtAnimal_SwineKilled.Text = CANCensusDetail.SwineKilled
        txtAnimal_Butter.Text = CANCensusDetail.ButterLbs
        txtAnimal_HomeMadeCheese.Text = CANCensusDetail.CheeseLbs
        txtAnimal_Honey.Text = CANCensusDetail.Honey
        txtAnimal_Wool.Text = CANCensusDetail.WoolLbs
        txtAnimal_Flannel.Text = CANCensusDetail.FlannelYards
        txtAnimal_Linen.Text = CANCensusDetail.LinenYards

        txtFurs_Skins.Text = CANCensusDetail.BeaversSkin
        txtFurs_SkinsMuskRats.Text = CANCensusDetail.MuskRats
        txtFurs_Minsk.Text = CANCensusDetail.Minks
        txtFurs_Otters.Text = CANCensusDetail.Otters
        txtFurs_Seals.Text = CANCensusDetail.Seals
        txtFurs_Foxes.Text = CANCensusDetail.Foxes
        txtFurs_Bears.Text = CANCensusDetail.Bears
        txtFurs_Moose.Text = CANCensusDetail.Moose
        txtFurs_OtherFurs.Text = CANCensusDetail.Other
        txtFurs_Martins.Text = CANCensusDetail.Martins

        txtRemarks.Text = CANCensusDetail.Remarks


    End Sub

    ''' <summary>
    ''' Writes each shown field of the record to its control, including line and reference line that
    ''' the copy path omits. Apart from those two, the control-to-field pairings match
    ''' FormDataFillCopy line for line, so a change to one pairing needs the same change in both
    ''' methods.
    ''' </summary>
    Private Sub FormDataFill(ByVal CANCensusDetail As CBLCensus.CANCensusDetails_A)

        ' Trim is applied only to the four position fields, page, line, reference line and
        ' reference page; the other fields keep any surrounding spaces.
        txtPage.Text = CANCensusDetail.Page.Trim
        txtLine.Text = CANCensusDetail.LineNo.Trim

        txtPreLine.Text = CANCensusDetail.RefLineNo.Trim
        txtPrePage.Text = CANCensusDetail.RefPage.Trim


        txtOccupied_Range.Text = CANCensusDetail.Concession
        txtOccupied_Lot.Text = CANCensusDetail.Lot
        txtOccupied_Owner.Text = CANCensusDetail.Owner
        txtOccupied_Acres.Text = CANCensusDetail.AcresOccupied
        txtOccupied_Improved.Text = CANCensusDetail.AcresImproved
        txtOccupied_Pasture.Text = CANCensusDetail.AcresUnderPasture
        txtOccupied_Salt.Text = CANCensusDetail.AcresSalt
        txtOccupied_Gardens.Text = CANCensusDetail.AcresOrchards

        txtWheat_Acres.Text = CANCensusDetail.SpringWheatAcres
        txtWheat_Spring.Text = CANCensusDetail.SpringWheatBush
        txtWheat_Fall.Text = CANCensusDetail.FallWheatAcres
        txtWheat_Barley.Text = CANCensusDetail.BarleyAcres
        txtWheat_Oats.Text = CANCensusDetail.OatsAcres
        txtWheat_Rye.Text = CANCensusDetail.RyeAcres
        txtWheat_Peas.Text = CANCensusDetail.PeasAcres
        txtWheat_Beans.Text = CANCensusDetail.BeansBush
        txtWheat_Wheat.Text = CANCensusDetail.BuckWheatAcres
        txtWheat_Corn.Text = CANCensusDetail.Corn

        txtRootCrops_Acres.Text = CANCensusDetail.PotatoesAcres
        txtRootCrops_Bushles.Text = CANCensusDetail.PotatoesBush
        txtRootCrops_Turnips.Text = CANCensusDetail.TurnipsAcres
        txtRootCrops_Mangel.Text = CANCensusDetail.MangelAcres
        txtRootCrops_Carrots.Text = CANCensusDetail.CarrotsBush

        txtHayCrop_Acres.Text = CANCensusDetail.HayAcres
        txtHayCrop_Tons.Text = CANCensusDetail.HayTons
        txtHayCrop_Grass.Text = CANCensusDetail.CloverSeedBush
        txtHayCrop_Flax.Text = CANCensusDetail.FlaxLbs

        txtOtherProducts_Flax.Text = CANCensusDetail.FlaxHemp
        txtOtherProducts_Haps.Text = CANCensusDetail.HopsLbs
        txtOtherProducts_Tobacco.Text = CANCensusDetail.Tobacco
        txtOtherProducts_Grapes.Text = CANCensusDetail.Grapes
        txtOtherProducts_Apples.Text = CANCensusDetail.Apples
        txtOtherProducts_Pears.Text = CANCensusDetail.Pears
        txtOtherProducts_Sugar.Text = CANCensusDetail.MapleSugarLbs

        txtLiveStock_Horse.Text = CANCensusDetail.Horses
        txtLiveStock_Colts.Text = CANCensusDetail.Colts
        txtLiveStock_Oxen.Text = CANCensusDetail.Oxen
        txtLiveStock_Milch.Text = CANCensusDetail.Cows
        txtLiveStock_Cattle.Text = CANCensusDetail.Cattle
        txtLiveStock_Sheep.Text = CANCensusDetail.Sheep
        txtLiveStock_Swine.Text = CANCensusDetail.Swine
        txtLiveStock_Hives.Text = CANCensusDetail.Hives

        txtAnimal_Cattle.Text = CANCensusDetail.CattleKilled
        txtAnimal_SheepKilled.Text = CANCensusDetail.SheepKilled
        txtAnimal_SwineKilled.Text = CANCensusDetail.SwineKilled
        txtAnimal_Butter.Text = CANCensusDetail.ButterLbs
        txtAnimal_HomeMadeCheese.Text = CANCensusDetail.CheeseLbs
        txtAnimal_Honey.Text = CANCensusDetail.Honey
        txtAnimal_Wool.Text = CANCensusDetail.WoolLbs
        txtAnimal_Flannel.Text = CANCensusDetail.FlannelYards
        txtAnimal_Linen.Text = CANCensusDetail.LinenYards

        txtFurs_Skins.Text = CANCensusDetail.BeaversSkin
        txtFurs_SkinsMuskRats.Text = CANCensusDetail.MuskRats
        txtFurs_Minsk.Text = CANCensusDetail.Minks
        txtFurs_Otters.Text = CANCensusDetail.Otters
        txtFurs_Seals.Text = CANCensusDetail.Seals
        txtFurs_Foxes.Text = CANCensusDetail.Foxes
        txtFurs_Bears.Text = CANCensusDetail.Bears
        txtFurs_Moose.Text = CANCensusDetail.Moose
        txtFurs_OtherFurs.Text = CANCensusDetail.Other
        txtFurs_Martins.Text = CANCensusDetail.Martins

        txtRemarks.Text = CANCensusDetail.Remarks
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' Save and close are one step. The form also closes when FormDataGet or CensusUpdate
            ' throws, in which case the error box appears first and DialogResult is never set to
            ' OK.
            mudtCANCensusDetail = FormDataGet()

            ' mudtCANCensusDetail was replaced just before this line. If CensusUpdate throws,
            ' DetailData returns the form's unsaved values together with a Cancel result; if
            ' FormDataGet throws, it keeps the record loaded by ShowModal.
            Dim lclsCensus As New CBLCensus

            Dim llngCensusDetailId As Integer
            llngCensusDetailId = lclsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1871AgCensus, mudtCANCensusDetail)

            ' DialogResult is set to OK only after CensusUpdate returns without throwing, so the
            ' caller can tell whether the save happened.
            ' Cleared after a successful save so the saved values do not count as pending changes.
            mblnValueChange = False
            ' On a form shown with ShowDialog, setting DialogResult to any value other than None
            ' hides the form and returns control to the line after ShowDialog in ShowModal.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The message names the failing method through TargetSite, as declaring type name, a
            ' dot, then method name, followed by the exception text.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Cancel tells the caller nothing was saved; Close ends the dialog only after the
            ' message box has been dismissed.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps mbRequireName with no checks on either get or set; the caller can set it before or
    ''' after calling ShowModal.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal Value As Boolean)
            mbRequireName = Value
        End Set
    End Property

End Class
