' Builds the parameter list for a census detail record's insert or update statement on the shared
' command held by gclsDAClooz. USCensusDetailParametersFill_E3 copies each field of a
' USCensusDetails_E onto gclsDAClooz.mcomCommand.Parameters in a fixed order, turning
' default-valued fields into DBNull. The record ID goes first for an add and last for an update,
' so the caller's SQL must list its placeholders in that same order. The routine only appends, so
' the collection should hold nothing left over from an earlier call when it runs.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FWClooz1

Partial Public Class CBLCensus

    ''' <summary>
    ''' Actiontype decides where the ID goes, and USCensus supplies every value. Nothing is
    ''' returned; the method's whole effect is the parameters left on the shared command. If
    ''' Actiontype is neither atAdd nor atUpdate, the list gets no ID at all.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_E3(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails_E)
        ' The With block targets the one command object shared through gclsDAClooz, so whatever is
        ' added here is what the code that later runs that command will bind.
        With gclsDAClooz.mcomCommand.Parameters
            ' For an add, the ID leads the list, matching an insert whose first placeholder is the
            ' ID. Where parameters bind by position, as OleDb parameters do, moving this line
            ' would shift every later value by one slot.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                .Add(FieldNameToParamName("ID"), USCensus.ID)
            End If
            ' Each IIf sends DBNull when the field equals Nothing. Comparing with Nothing means
            ' comparing with the type's default, so for a numeric field Gangs = 0 is stored as
            ' NULL while Gangs = 3 is stored as 3, and a recorded zero reads back as NULL. IIf
            ' evaluates both branches, which here only means two plain property reads.
            .Add("@Gangs", IIf(USCensus.Gangs = Nothing, System.DBNull.Value, USCensus.Gangs))
            .Add("@SawsInGang", IIf(USCensus.SawsInGang = Nothing, System.DBNull.Value, USCensus.SawsInGang))
            .Add("@CircularSaws", IIf(USCensus.CircularSaws = Nothing, System.DBNull.Value, USCensus.CircularSaws))
            .Add("@MuleySaws", IIf(USCensus.MuleySaws = Nothing, System.DBNull.Value, USCensus.MuleySaws))
            .Add("@BandSaws", IIf(USCensus.BandSaws = Nothing, System.DBNull.Value, USCensus.BandSaws))
            .Add("@ValueOfLogs", IIf(USCensus.ValueOfLogs = Nothing, System.DBNull.Value, USCensus.ValueOfLogs))
            .Add("@ValueMillSuppliers", IIf(USCensus.ValueMillSuppliers = Nothing, System.DBNull.Value, USCensus.ValueMillSuppliers))
            .Add("@TotalValueLumberMat", IIf(USCensus.TotalValueLumberMat = Nothing, System.DBNull.Value, USCensus.TotalValueLumberMat))
            .Add("@Lumber", IIf(USCensus.Lumber = Nothing, System.DBNull.Value, USCensus.Lumber))
            .Add("@Laths", IIf(USCensus.Laths = Nothing, System.DBNull.Value, USCensus.Laths))
            .Add("@Shingles", IIf(USCensus.Shingles = Nothing, System.DBNull.Value, USCensus.Shingles))
            .Add("@Staves", IIf(USCensus.Staves = Nothing, System.DBNull.Value, USCensus.Staves))
            .Add("@Headings", IIf(USCensus.Headings = Nothing, System.DBNull.Value, USCensus.Headings))
            .Add("@Bobbin", IIf(USCensus.Bobbin = Nothing, System.DBNull.Value, USCensus.Bobbin))
            .Add("@TotalValueLumberProd", IIf(USCensus.TotalValueLumberProd = Nothing, System.DBNull.Value, USCensus.TotalValueLumberProd))
            .Add("@TotalValueOtherLumberProd", IIf(USCensus.TotalValueOtherLumberProd = Nothing, System.DBNull.Value, USCensus.TotalValueOtherLumberProd))
            ' Remanufacture skips the DBNull mapping, so its default value is sent as a real value
            ' rather than NULL. DoOwnLogging and ShipInOwnVessel below are handled the same way.
            .Add("@Remanufacture", USCensus.Remanufacture)
            .Add("@TotalValueRemanufacture", IIf(USCensus.TotalValueRemanufacture = Nothing, System.DBNull.Value, USCensus.TotalValueRemanufacture))
            .Add("@Hands", IIf(USCensus.Hands = Nothing, System.DBNull.Value, USCensus.Hands))
            ' If Region is a String, comparing it with Nothing is also true for an empty string,
            ' so both Nothing and "" end up as NULL.
            .Add("@Region", IIf(USCensus.Region = Nothing, System.DBNull.Value, USCensus.Region))
            .Add("@DoOwnLogging", USCensus.DoOwnLogging)
            .Add("@ProportionLogs", IIf(USCensus.ProportionLogs = Nothing, System.DBNull.Value, USCensus.ProportionLogs))
            .Add("@ShipInOwnVessel", USCensus.ShipInOwnVessel)
            .Add("@CordsWood", IIf(USCensus.CordsWood = Nothing, System.DBNull.Value, USCensus.CordsWood))
            .Add("@ValueOtherBrickMat", IIf(USCensus.ValueOtherBrickMat = Nothing, System.DBNull.Value, USCensus.ValueOtherBrickMat))
            .Add("@TotalValueBrickMat", IIf(USCensus.TotalValueBrickMat = Nothing, System.DBNull.Value, USCensus.TotalValueBrickMat))
            .Add("@CommonBrick", IIf(USCensus.CommonBrick = Nothing, System.DBNull.Value, USCensus.CommonBrick))
            .Add("@FireBrick", IIf(USCensus.FireBrick = Nothing, System.DBNull.Value, USCensus.FireBrick))
            .Add("@PressedBrick", IIf(USCensus.PressedBrick = Nothing, System.DBNull.Value, USCensus.PressedBrick))
            .Add("@ValueTile", IIf(USCensus.ValueTile = Nothing, System.DBNull.Value, USCensus.ValueTile))
            .Add("@ValueDrainPipe", IIf(USCensus.ValueDrainPipe = Nothing, System.DBNull.Value, USCensus.ValueDrainPipe))
            .Add("@TotalValueOtherBrickProd", IIf(USCensus.TotalValueOtherBrickProd = Nothing, System.DBNull.Value, USCensus.TotalValueOtherBrickProd))
            .Add("@TotalValueBrickProd", IIf(USCensus.TotalValueBrickProd = Nothing, System.DBNull.Value, USCensus.TotalValueBrickProd))
            ' Slaughtering fields follow, and the salt fields come after them. The order of these
            ' Add calls must follow the placeholder order in the statement text, so a new field
            ' has to be inserted at the same position in both places.
            .Add("@BeevesSlaught", IIf(USCensus.BeevesSlaught = Nothing, System.DBNull.Value, USCensus.BeevesSlaught))
            .Add("@WeightBeeves", IIf(USCensus.WeightBeeves = Nothing, System.DBNull.Value, USCensus.WeightBeeves))
            .Add("@ValueBeeves", IIf(USCensus.ValueBeeves = Nothing, System.DBNull.Value, USCensus.ValueBeeves))
            .Add("@SheepSlaught", IIf(USCensus.SheepSlaught = Nothing, System.DBNull.Value, USCensus.SheepSlaught))
            .Add("@WeightSheep", IIf(USCensus.WeightSheep = Nothing, System.DBNull.Value, USCensus.WeightSheep))
            .Add("@ValueSheep", IIf(USCensus.ValueSheep = Nothing, System.DBNull.Value, USCensus.ValueSheep))
            .Add("@HogsSlaught", IIf(USCensus.HogsSlaught = Nothing, System.DBNull.Value, USCensus.HogsSlaught))
            .Add("@WeightHogs", IIf(USCensus.WeightHogs = Nothing, System.DBNull.Value, USCensus.WeightHogs))
            .Add("@ValueHogs", IIf(USCensus.ValueHogs = Nothing, System.DBNull.Value, USCensus.ValueHogs))
            .Add("@ValueSlaught", IIf(USCensus.ValueSlaught = Nothing, System.DBNull.Value, USCensus.ValueSlaught))
            .Add("@ValueOtherSlaughtMat", IIf(USCensus.ValueOtherSlaughtMat = Nothing, System.DBNull.Value, USCensus.ValueOtherSlaughtMat))
            .Add("@TotalValueSlaughtMat", IIf(USCensus.TotalValueSlaughtMat = Nothing, System.DBNull.Value, USCensus.TotalValueSlaughtMat))
            .Add("@FreshBeefLbs", IIf(USCensus.FreshBeefLbs = Nothing, System.DBNull.Value, USCensus.FreshBeefLbs))
            .Add("@CannedBeefLbs", IIf(USCensus.CannedBeefLbs = Nothing, System.DBNull.Value, USCensus.CannedBeefLbs))
            .Add("@CuredBeefLbs", IIf(USCensus.CuredBeefLbs = Nothing, System.DBNull.Value, USCensus.CuredBeefLbs))
            .Add("@FreshMuttonLbs", IIf(USCensus.FreshMuttonLbs = Nothing, System.DBNull.Value, USCensus.FreshMuttonLbs))
            .Add("@FreshPorkLbs", IIf(USCensus.FreshPorkLbs = Nothing, System.DBNull.Value, USCensus.FreshPorkLbs))
            .Add("@SaltedPorkLbs", IIf(USCensus.SaltedPorkLbs = Nothing, System.DBNull.Value, USCensus.SaltedPorkLbs))
            .Add("@BaconHam", IIf(USCensus.BaconHam = Nothing, System.DBNull.Value, USCensus.BaconHam))
            .Add("@LardLbs", IIf(USCensus.LardLbs = Nothing, System.DBNull.Value, USCensus.LardLbs))
            .Add("@ValueOtherSlaughtProd", IIf(USCensus.ValueOtherSlaughtProd = Nothing, System.DBNull.Value, USCensus.ValueOtherSlaughtProd))
            .Add("@TotalValueSlaughtProd", IIf(USCensus.TotalValueSlaughtProd = Nothing, System.DBNull.Value, USCensus.TotalValueSlaughtProd))
            ' Blocks through ValueSalt use the same zero-or-Nothing to DBNull mapping. The last
            ' value added here sits directly before the update's ID, so a field appended at the
            ' end still lands ahead of that ID.
            .Add("@Blocks", IIf(USCensus.Blocks = Nothing, System.DBNull.Value, USCensus.Blocks))
            .Add("@BoilersSalt", IIf(USCensus.BoilersSalt = Nothing, System.DBNull.Value, USCensus.BoilersSalt))
            .Add("@CapacityBoilers", IIf(USCensus.CapacityBoilers = Nothing, System.DBNull.Value, USCensus.CapacityBoilers))
            .Add("@Kettles", IIf(USCensus.Kettles = Nothing, System.DBNull.Value, USCensus.Kettles))
            .Add("@CapacityKettles", IIf(USCensus.CapacityKettles = Nothing, System.DBNull.Value, USCensus.CapacityKettles))
            .Add("@Pans", IIf(USCensus.Pans = Nothing, System.DBNull.Value, USCensus.Pans))
            .Add("@CapacityPans", IIf(USCensus.CapacityPans = Nothing, System.DBNull.Value, USCensus.CapacityPans))
            .Add("@TonsCoal", IIf(USCensus.TonsCoal = Nothing, System.DBNull.Value, USCensus.TonsCoal))
            .Add("@ValueCoal", IIf(USCensus.ValueCoal = Nothing, System.DBNull.Value, USCensus.ValueCoal))
            .Add("@CordsWoodSalt", IIf(USCensus.CordsWoodSalt = Nothing, System.DBNull.Value, USCensus.CordsWoodSalt))
            .Add("@ValueWood", IIf(USCensus.ValueWood = Nothing, System.DBNull.Value, USCensus.ValueWood))
            .Add("@ValueOtherSaltMat", IIf(USCensus.ValueOtherSaltMat = Nothing, System.DBNull.Value, USCensus.ValueOtherSaltMat))
            .Add("@TotalValueSaltMat", IIf(USCensus.TotalValueSaltMat = Nothing, System.DBNull.Value, USCensus.TotalValueSaltMat))
            .Add("@Vats", IIf(USCensus.Vats = Nothing, System.DBNull.Value, USCensus.Vats))
            .Add("@AggrArea", IIf(USCensus.AggrArea = Nothing, System.DBNull.Value, USCensus.AggrArea))
            .Add("@TotalValueSolarMat", IIf(USCensus.TotalValueSolarMat = Nothing, System.DBNull.Value, USCensus.TotalValueSolarMat))
            .Add("@BushelsSalt", IIf(USCensus.BushelsSalt = Nothing, System.DBNull.Value, USCensus.BushelsSalt))
            .Add("@ValueSalt", IIf(USCensus.ValueSalt = Nothing, System.DBNull.Value, USCensus.ValueSalt))

            ' For an update, the ID is added after every value, matching a statement whose SET
            ' list comes before a condition on the ID. This branch and the add branch exclude each
            ' other, so the ID appears at most once.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .Add(FieldNameToParamName("ID"), USCensus.ID)
            End If
        End With

    End Sub

End Class
