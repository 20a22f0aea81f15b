' Copies one US census detail record into the parameter collection of the shared command
' gclsDAClooz.mcomCommand so that an add or update statement can use it. Each field is appended
' under its own "@" name, and empty or unset values are turned into either 0 or DBNull according
' to the kind of field. The ID parameter is placed first for an add and last for an update, and it
' is left out for any other action type. The routine only appends parameters: it neither clears
' the collection beforehand nor executes the command, so both steps are left to the caller.
Option Explicit On 

Partial Public Class CBLCensus
#Region "Field Repository Inteface Implementation"
#Region "Censuses Maint"
  ''' <summary>
  ''' Actiontype decides only where the ID parameter goes and whether it is included at all; every
  ''' other parameter is added the same way for both actions. Values are read from the USCensus
  ''' object and passed through as Objects, so the parameter types come from whatever values end up
  ''' in them.
  ''' </summary>
  Public Sub USCensusDetailParametersFill_E1(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails_E)
    ' The With block targets a shared command object, so these parameters are added after anything
    ' the command already holds; calling this twice without clearing would add every name a second
    ' time.
    With gclsDAClooz.mcomCommand.Parameters
      ' For an add, the ID comes first and its name comes from MCommon.FieldNameToParamName rather
      ' than from a literal like the other parameters.
      If Actiontype = frmMain.enmActionTypes.atAdd Then .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
      ' Link-style fields such as PersonID are compared with vbNullString, and in VB that
      ' comparison is true for both Nothing and "", so a blank link is sent as 0 rather than
      ' DBNull. For example, "" becomes 0, while "17" is passed through unchanged. IIf evaluates
      ' both branches every time, which is harmless here because both are plain property reads.
      .Add("@PersonID", IIf(USCensus.PersonID = vbNullString, 0, USCensus.PersonID))
      .Add("@DocumentID", IIf(USCensus.DocumentID = vbNullString, 0, USCensus.DocumentID))
      .Add("@BusinesslinkedID", IIf(USCensus.BusinessLinkedID = vbNullString, 0, USCensus.BusinessLinkedID))
      ' Optional fields compared with Nothing are sent as DBNull when blank. If a field is a
      ' String, both Nothing and "" count as blank. If it is a numeric type, Nothing means its
      ' zero value, so a real 0 would also be stored as DBNull.
      .Add("@Page", IIf(USCensus.Page = Nothing, DBNull.Value, USCensus.Page))
      .Add("@Day", IIf(USCensus.Day = Nothing, DBNull.Value, USCensus.Day))
      ' MonthID follows the same rule as the other link fields: a blank month becomes 0, not
      ' DBNull.
      .Add("@MonthID", IIf(USCensus.MonthID = vbNullString, 0, USCensus.MonthID))
      .Add("@Year", IIf(USCensus.Year = Nothing, DBNull.Value, USCensus.Year))
      .Add("@LineNo", IIf(USCensus.LineNo = Nothing, DBNull.Value, USCensus.LineNo))
      ' SurnameID and GivenID also default to 0 when blank, so a name link is never sent as
      ' DBNull.
      .Add("@SurnameID", IIf(USCensus.SurnameID = vbNullString, 0, USCensus.SurnameID))
      .Add("@GivenID", IIf(USCensus.GivenID = vbNullString, 0, USCensus.GivenID))
      ' Owner has no blank check and is passed exactly as held on the record.
      .Add("@Owner", USCensus.Owner)
      .Add("@Remarks", IIf(USCensus.Remarks = Nothing, DBNull.Value, USCensus.Remarks))
      ' RentsMoney and RentsShares are also passed as held, with no DBNull mapping, unlike the
      ' acreage and value fields that follow.
      .Add("@RentsMoney", USCensus.RentsMoney)
      .Add("@RentsShares", USCensus.RentsShares)
      ' From here to the end of the record, every census measure uses the same Nothing-to-DBNull
      ' rule. Adding a new column means adding a matching line somewhere between UpdatedBy and the
      ' update-only ID.
      .Add("@Tilled", IIf(USCensus.Tilled = Nothing, DBNull.Value, USCensus.Tilled))
      .Add("@OtherImproved", IIf(USCensus.OtherImproved = Nothing, DBNull.Value, USCensus.OtherImproved))
      .Add("@WoodLand", IIf(USCensus.WoodLand = Nothing, DBNull.Value, USCensus.WoodLand))
      .Add("@OtherUnImproved", IIf(USCensus.OtherUnImproved = Nothing, DBNull.Value, USCensus.OtherUnImproved))
      .Add("@Farm", IIf(USCensus.Farm = Nothing, DBNull.Value, USCensus.Farm))
      .Add("@Implement", IIf(USCensus.Implement = Nothing, DBNull.Value, USCensus.Implement))
      .Add("@LiveStock", IIf(USCensus.LiveStock = Nothing, DBNull.Value, USCensus.LiveStock))
      .Add("@Fences", IIf(USCensus.Fences = Nothing, DBNull.Value, USCensus.Fences))
      .Add("@Fertilizers", IIf(USCensus.Fertilizers = Nothing, DBNull.Value, USCensus.Fertilizers))
      .Add("@Wages", IIf(USCensus.Wages = Nothing, DBNull.Value, USCensus.Wages))
      .Add("@WeeksHired", IIf(USCensus.WeeksHired = Nothing, DBNull.Value, USCensus.WeeksHired))
      .Add("@EstValue", IIf(USCensus.EstValue = Nothing, DBNull.Value, USCensus.EstValue))
      .Add("@Mown", IIf(USCensus.Mown = Nothing, DBNull.Value, USCensus.Mown))
      .Add("@NotMown", IIf(USCensus.NotMown = Nothing, DBNull.Value, USCensus.NotMown))
      .Add("@Hay", IIf(USCensus.Hay = Nothing, DBNull.Value, USCensus.Hay))
      .Add("@CloverSeed", IIf(USCensus.CloverSeed = Nothing, DBNull.Value, USCensus.CloverSeed))
      .Add("@GrassSeed", IIf(USCensus.GrassSeed = Nothing, DBNull.Value, USCensus.GrassSeed))
      ' Livestock counts follow the same rule, so a count of 0 in a numeric field is stored the
      ' same way as an unrecorded one.
      .Add("@Horses", IIf(USCensus.Horses = Nothing, DBNull.Value, USCensus.Horses))
      .Add("@Mules", IIf(USCensus.Mules = Nothing, DBNull.Value, USCensus.Mules))
      .Add("@WorkOxes", IIf(USCensus.WorkOxes = Nothing, DBNull.Value, USCensus.WorkOxes))
      .Add("@MilchCows", IIf(USCensus.MilchCows = Nothing, DBNull.Value, USCensus.MilchCows))
      .Add("@OtherCattle", IIf(USCensus.OtherCattle = Nothing, DBNull.Value, USCensus.OtherCattle))
      .Add("@CalvesDrop", IIf(USCensus.CalvesDrop = Nothing, DBNull.Value, USCensus.CalvesDrop))
      .Add("@CalvesPurch", IIf(USCensus.CalvesPurch = Nothing, DBNull.Value, USCensus.CalvesPurch))
      .Add("@Sold", IIf(USCensus.Sold = Nothing, DBNull.Value, USCensus.Sold))
      .Add("@Slaught", IIf(USCensus.Slaught = Nothing, DBNull.Value, USCensus.Slaught))
      .Add("@Died", IIf(USCensus.Died = Nothing, DBNull.Value, USCensus.Died))
      .Add("@Milk", IIf(USCensus.Milk = Nothing, DBNull.Value, USCensus.Milk))
      .Add("@Butter", IIf(USCensus.Butter = Nothing, DBNull.Value, USCensus.Butter))
      .Add("@Cheese", IIf(USCensus.Cheese = Nothing, DBNull.Value, USCensus.Cheese))
      .Add("@OnHand", IIf(USCensus.OnHand = Nothing, DBNull.Value, USCensus.OnHand))
      .Add("@LambsDrop", IIf(USCensus.LambsDrop = Nothing, DBNull.Value, USCensus.LambsDrop))
      .Add("@SheepPurch", IIf(USCensus.SheepPurch = Nothing, DBNull.Value, USCensus.SheepPurch))
      .Add("@SoldSheep", IIf(USCensus.SoldSheep = Nothing, DBNull.Value, USCensus.SoldSheep))
      .Add("@SlaughtSheep", IIf(USCensus.SlaughtSheep = Nothing, DBNull.Value, USCensus.SlaughtSheep))
      .Add("@KilledBuDogs", IIf(USCensus.KilledBuDogs = Nothing, DBNull.Value, USCensus.KilledBuDogs))
      .Add("@DiedDisease", IIf(USCensus.DiedDisease = Nothing, DBNull.Value, USCensus.DiedDisease))
      .Add("@DiedWeather", IIf(USCensus.DiedWeather = Nothing, DBNull.Value, USCensus.DiedWeather))
      .Add("@Fleeces", IIf(USCensus.Fleeces = Nothing, DBNull.Value, USCensus.Fleeces))
      .Add("@Weight", IIf(USCensus.Weight = Nothing, DBNull.Value, USCensus.Weight))
      .Add("@Swine", IIf(USCensus.Swine = Nothing, DBNull.Value, USCensus.Swine))
      .Add("@BarnYard", IIf(USCensus.BarnYard = Nothing, DBNull.Value, USCensus.BarnYard))
      .Add("@Other", IIf(USCensus.Other = Nothing, DBNull.Value, USCensus.Other))
      .Add("@Eggs", IIf(USCensus.Eggs = Nothing, DBNull.Value, USCensus.Eggs))
      ' Crops come in pairs, such as acreage (Acr) with yield (Bush, Lbs or Ton). Each half of a
      ' pair is mapped to DBNull independently, so one half can be stored while the other is
      ' empty.
      .Add("@BarleyAcr", IIf(USCensus.BarleyAcr = Nothing, DBNull.Value, USCensus.BarleyAcr))
      .Add("@BarleyBush", IIf(USCensus.BarleyBush = Nothing, DBNull.Value, USCensus.BarleyBush))
      .Add("@BuckWheatAcr", IIf(USCensus.BuckWheatAcr = Nothing, DBNull.Value, USCensus.BuckWheatAcr))
      .Add("@BuckWheatBush", IIf(USCensus.BuckWheatBush = Nothing, DBNull.Value, USCensus.BuckWheatBush))
      .Add("@IndianCornAcr", IIf(USCensus.IndianCornAcr = Nothing, DBNull.Value, USCensus.IndianCornAcr))
      .Add("@IndianCornBush", IIf(USCensus.IndianCornBush = Nothing, DBNull.Value, USCensus.IndianCornBush))
      .Add("@OatsAcr", IIf(USCensus.OatsAcr = Nothing, DBNull.Value, USCensus.OatsAcr))
      .Add("@OatsBush", IIf(USCensus.OatsBush = Nothing, DBNull.Value, USCensus.OatsBush))
      .Add("@RyeAcr", IIf(USCensus.RyeAcr = Nothing, DBNull.Value, USCensus.RyeAcr))
      .Add("@RyeBush", IIf(USCensus.RyeBush = Nothing, DBNull.Value, USCensus.RyeBush))
      .Add("@WheatAcr", IIf(USCensus.WheatAcr = Nothing, DBNull.Value, USCensus.WheatAcr))
      .Add("@WheatBush", IIf(USCensus.WheatBush = Nothing, DBNull.Value, USCensus.WheatBush))
      .Add("@Peas", IIf(USCensus.Peas = Nothing, DBNull.Value, USCensus.Peas))
      .Add("@Beans", IIf(USCensus.Beans = Nothing, DBNull.Value, USCensus.Beans))
      .Add("@FlaxAcr", IIf(USCensus.FlaxAcr = Nothing, DBNull.Value, USCensus.FlaxAcr))
      .Add("@Seed", IIf(USCensus.Seed = Nothing, DBNull.Value, USCensus.Seed))
      .Add("@Straw", IIf(USCensus.Straw = Nothing, DBNull.Value, USCensus.Straw))
      .Add("@Fiber", IIf(USCensus.Fiber = Nothing, DBNull.Value, USCensus.Fiber))
      .Add("@HempAcr", IIf(USCensus.HempAcr = Nothing, DBNull.Value, USCensus.HempAcr))
      .Add("@HempTon", IIf(USCensus.HempTon = Nothing, DBNull.Value, USCensus.HempTon))
      .Add("@SorghumAcr", IIf(USCensus.SorghumAcr = Nothing, DBNull.Value, USCensus.SorghumAcr))
      .Add("@SorghumSugar", IIf(USCensus.SorghumSugar = Nothing, DBNull.Value, USCensus.SorghumSugar))
      .Add("@SorghumMol", IIf(USCensus.SorghumMol = Nothing, DBNull.Value, USCensus.SorghumMol))
      .Add("@MapleSugar", IIf(USCensus.MapleSugar = Nothing, DBNull.Value, USCensus.MapleSugar))
      .Add("@MapleMol", IIf(USCensus.MapleMol = Nothing, DBNull.Value, USCensus.MapleMol))
      .Add("@BroomAcr", IIf(USCensus.BroomAcr = Nothing, DBNull.Value, USCensus.BroomAcr))
      .Add("@BroomLbs", IIf(USCensus.BroomLbs = Nothing, DBNull.Value, USCensus.BroomLbs))
      .Add("@HopsAcr", IIf(USCensus.HopsAcr = Nothing, DBNull.Value, USCensus.HopsAcr))
      .Add("@HopsLbs", IIf(USCensus.HopsLbs = Nothing, DBNull.Value, USCensus.HopsLbs))
      .Add("@IrishPotAcr", IIf(USCensus.IrishPotAcr = Nothing, DBNull.Value, USCensus.IrishPotAcr))
      .Add("@IrishPotBush", IIf(USCensus.IrishPotBush = Nothing, DBNull.Value, USCensus.IrishPotBush))
      .Add("@SweetPotAcr", IIf(USCensus.SweetPotAcr = Nothing, DBNull.Value, USCensus.SweetPotAcr))
      .Add("@SweetPotBush", IIf(USCensus.SweetPotBush = Nothing, DBNull.Value, USCensus.SweetPotBush))
      .Add("@TobaccoAcr", IIf(USCensus.TobaccoAcr = Nothing, DBNull.Value, USCensus.TobaccoAcr))
      .Add("@TobaccoLbs", IIf(USCensus.TobaccoLbs = Nothing, DBNull.Value, USCensus.TobaccoLbs))
      ' Orchard fields come in groups of three (acreage, trees and bushels), and each is
      ' null-mapped on its own.
      .Add("@AppleAcr", IIf(USCensus.AppleAcr = Nothing, DBNull.Value, USCensus.AppleAcr))
      .Add("@AppleTrees", IIf(USCensus.AppleTrees = Nothing, DBNull.Value, USCensus.AppleTrees))
      .Add("@AppleBush", IIf(USCensus.AppleBush = Nothing, DBNull.Value, USCensus.AppleBush))
      .Add("@PeachAcr", IIf(USCensus.PeachAcr = Nothing, DBNull.Value, USCensus.PeachAcr))
      .Add("@PeachTrees", IIf(USCensus.PeachTrees = Nothing, DBNull.Value, USCensus.PeachTrees))
      .Add("@PeachBush", IIf(USCensus.PeachBush = Nothing, DBNull.Value, USCensus.PeachBush))
      .Add("@ValueOrchProds", IIf(USCensus.ValueOrchProds = Nothing, DBNull.Value, USCensus.ValueOrchProds))
      .Add("@NurseriesAcr", IIf(USCensus.NurseriesAcr = Nothing, DBNull.Value, USCensus.NurseriesAcr))
      .Add("@NurseriesValue", IIf(USCensus.NurseriesValue = Nothing, DBNull.Value, USCensus.NurseriesValue))
      .Add("@VineyardsAcr", IIf(USCensus.VineyardsAcr = Nothing, DBNull.Value, USCensus.VineyardsAcr))
      .Add("@VineyardsGrapes", IIf(USCensus.VineyardsGrapes = Nothing, DBNull.Value, USCensus.VineyardsGrapes))
      .Add("@VineyardsWine", IIf(USCensus.VineyardsWine = Nothing, DBNull.Value, USCensus.VineyardsWine))
      .Add("@ValueProduce", IIf(USCensus.ValueProduce = Nothing, DBNull.Value, USCensus.ValueProduce))
      .Add("@BeesHoney", IIf(USCensus.BeesHoney = Nothing, DBNull.Value, USCensus.BeesHoney))
      .Add("@BeesWax", IIf(USCensus.BeesWax = Nothing, DBNull.Value, USCensus.BeesWax))
      .Add("@WoodCut", IIf(USCensus.WoodCut = Nothing, DBNull.Value, USCensus.WoodCut))
      .Add("@ForestProdValue", IIf(USCensus.ForestProdValue = Nothing, DBNull.Value, USCensus.ForestProdValue))
      ' UpdateDate and UpdatedBy are passed unchanged, so the caller must set them on the record
      ' before this runs.
      .Add("@UpdateDate", USCensus.UpdateDate)
      .Add("@UpdatedBy", USCensus.UpdatedBy)
      ' For an update, the ID is appended after every data parameter, which is the opposite
      ' position from the add case. The statement run for each action has to be built around that
      ' position.
      If Actiontype = frmMain.enmActionTypes.atUpdate Then .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
    End With
  End Sub
#End Region
#End Region
End Class
