' Holds, inside the partial class CBLCensus, a value-type record that gathers one schedule's
' answers into public fields: four integer keys for linking, then page 5 and page 6 groups
' covering paper mills, agricultural implements, flour mills, cheese and butter making, coal mines
' and quarries, and finally update details. The structure has no methods, so it neither checks nor
' calculates anything, and every value is set and read directly by callers. Because it is a
' Structure, assigning it or passing it ByVal copies the whole field set, so a change made to a
' copy is not seen by the original. Fields declared with Dim inside a Structure are Public.
Partial Public Class CBLCensus


   Public Structure USCensusDetails_F

      ''' <summary>
      ''' In a newly declared structure this Integer starts at 0, so from this code alone an unset
      ''' record looks the same as one whose key is 0.
      ''' </summary>
      Dim ID As Integer                          'ID Identifier
      ''' <summary>
      ''' PersonID, DocumentID and BusinessLinkedID are plain integers that also start at 0, and
      ''' nothing here checks that they refer to existing records.
      ''' </summary>
      Dim PersonID As Integer                    ' PersonID For Linking
      Dim DocumentID As Integer                  ' Document ID for Linking
      Dim BusinessLinkedID As Integer            'Busniness ID for linking
      'Page 5
      Dim SuperIntendant As String               'Number
      ''' <summary>
      ''' The page 5 fields, from SuperIntendant onward, are Strings even where the trailing comment
      ''' says Number. A fresh structure holds Nothing in each of them, so numeric use needs a parse
      ''' that copes with Nothing, empty or non-numeric text.
      ''' </summary>
      Dim Machinist As String                    'Number
      Dim MachineTender As String                'Number
      Dim RagEngineer As String                  'Number
      Dim ForemanLoft As String                  'Number
      Dim ForemanFish As String                  'Number
      Dim OtherSkilledLabor As String            'Number
      Dim Washers As String                      'Number
      ''' <summary>
      ''' The length, diameter and capacity fields for washers are kept apart from the Washers
      ''' count, and nothing requires them to be filled when a count is given.
      ''' </summary>
      Dim WashersLengthRollBar As String         'Number
      Dim WashersRollDiam As String              'Number
      Dim WashersMaxCapacity As String           'Number
      Dim Beaters As String                      'Number
      Dim BeatersLengthRollBar As String         'Number
      Dim BeatersRollDiam As String              'Number
      Dim BeatersMaxCapacity As String           'Number
      Dim KingslandEngines As String             'Number
      Dim JordanEngines As String                'Number
      Dim GouldEngines As String                 'Number
      ''' <summary>
      ''' The six numbered name slots give a fixed capacity of six; any further entry has no field
      ''' to go in.
      ''' </summary>
      Dim NameOtherEngines1 As String            'Text
      Dim NameOtherEngines2 As String            'Text
      Dim NameOtherEngines3 As String            'Text
      Dim NameOtherEngines4 As String            'Text
      Dim NameOtherEngines5 As String            'Text
      Dim NameOtherEngines6 As String            'Text
      Dim Rags As String                         'Number
      Dim OldPaper As String                     'Number
      Dim CottonWaste As String                  'Number
      Dim ManilaStock As String                  'Number
      Dim Straw As String                        'Number
      Dim CornStock As String                    'Number
      Dim EspartoGrass As String                 'Number
      Dim PoplarWood As String                   'Number
      Dim OtherWood As String                    'Number
      Dim ValueChemicals As String               'Number
      Dim ValuePaperMat As String                'Number
      ''' <summary>
      ''' PulpValue has no type note, unlike its neighbours, but it is still a String.
      ''' </summary>
      Dim PulpValue As String
      ''' <summary>
      ''' The total is stored as its own field and is not worked out from the lines above it, so it
      ''' can disagree with their sum unless the caller keeps them in step.
      ''' </summary>
      Dim TotalValuePaperMat As String           'Number
      ''' <summary>
      ''' These paper product values through TotalValuePaperProd carry no Number or Text note. They
      ''' are Strings like the rest, and their total is likewise stored rather than computed.
      ''' </summary>
      Dim PrintingPaper As String
      Dim WritingPaper As String
      Dim WrappingPaper As String
      Dim BindersBoard As String
      Dim WallPaper As String
      Dim ColoredPaper As String
      Dim BaklNotePaper As String
      Dim TissuePaper As String
      Dim AllOtherPaper As String
      Dim TotalValuePaperProd As String
      ''' <summary>
      ''' FourMachine, FourWidth, CylMachine, CylWidth and Emp are kept here as they are named, all
      ''' as Strings with no unit stated in the code.
      ''' </summary>
      Dim FourMachine As String
      Dim FourWidth As String
      Dim CylMachine As String
      Dim CylWidth As String
      Dim Emp As String
      ''' <summary>
      ''' Value fields for lumber, iron and other materials sit beside ValueAllAgMat, which is again
      ''' a stored total rather than a computed one.
      ''' </summary>
      Dim ValueLumber As String               'Number
      Dim ValueIron As String                 'Number
      Dim ValueOtherAgMat As String           'Number
      Dim ValueAllAgMat As String             'Number
      Dim CornPlanters As String              'Number
      Dim CottonPlanters As String            'Number
      Dim FertilizerDistr As String           'Number
      Dim GrainDrills As String               'Number
      Dim GrainSowers As String               'Number
      Dim SeedSowers As String                'Number
      Dim Transplanters As String             'Number
      Dim ClodCrushers As String              'Number
      Dim CottonChoppers As String            'Number
      Dim Cultivators As String               'Number
      Dim Harrows As String                   'Number
      Dim Hoes As String                      'Number
      Dim Plows As String                     'Number
      Dim Shovels As String                   'Number
      Dim Rollers As String                   'Number
      Dim CornShuckers As String              'Number
      Dim FruitGatherers As String            'Number
      Dim GrainCradles As String              'Number
      Dim Harvesters As String                'Number
      Dim Handrakes As String                 'Number
      Dim HayForks As String                  'Number
      Dim HayLoaders As String                'Number
      Dim HayTedders As String                'Number
      Dim HorseRakes As String                'Number
      Dim LawmMowers As String                'Number
      Dim Mowers As String                    'Number
      Dim PotatoDiggers As String             'Number
      Dim Reapers As String                   'Number
      Dim ReapersMowers As String             'Number
      Dim Scythes As String                   'Number
      Dim ScytheSnaths As String              'Number
      Dim Sickles As String                   'Number
      Dim CloverHullers As String             'Number
      Dim CornHuskers As String               'Number
      Dim CornShellers As String              'Number
      Dim FanningMills As String              'Number
      Dim Separators As String                'Number
      Dim Threshers As String                 'Number
      Dim CaneMills As String                 'Number
      Dim CiderMills As String                'Number
      Dim Steamers As String                  'Number
      Dim Cutters As String                   'Number
      Dim HayPresses As String                'Number
      Dim HorsePowers As String               'Number
      Dim StalkPullers As String              'Number
      Dim StoneGatherers As String            'Number
      Dim StampPullers As String              'Number
      Dim SyrupEvaporators As String          'Number
      ''' <summary>
      ''' There are only five slots for other products, one fewer than the six engine and machine
      ''' name slots.
      ''' </summary>
      Dim SpecifyAndKindOtherProd1 As String  'Text
      Dim SpecifyAndKindOtherProd2 As String  'Text
      Dim SpecifyAndKindOtherProd3 As String  'Text
      Dim SpecifyAndKindOtherProd4 As String  'Text
      Dim SpecifyAndKindOtherProd5 As String  'Text
      Dim ValueAllAgNotSpecProd As String     'Number
      ''' <summary>
      ''' TotalValueAgProd is stored independently of the implement counts and values above it.
      ''' </summary>
      Dim TotalValueAgProd As String          'Number
      ''' <summary>
      ''' The flour mill group runs from here to TotalValueFlourProd, and its sub-totals and totals
      ''' are stored separately.
      ''' </summary>
      Dim RunsStone As String                 'Number
      Dim MaxCapDay As String                 'Number
      Dim CustomWork As String                'Number
      Dim Elevator As String                  'Number
      Dim WheatBush As String                 'Number
      Dim WheatValue As String                'Number
      Dim OtherBush As String                 'Number
      Dim OtherValueFlour As String           'Number
      Dim ValueMillSupplies As String         'Number
      Dim TotalValueFlourMat As String        'Number
      Dim WheatFlour As String                'Number
      Dim RyeFlour As String                  'Number
      Dim BuckWheatFlour As String            'Number
      Dim BarleyMeal As String                'Number
      Dim CornMeal As String                  'Number
      Dim Feed As String                      'Number
      Dim Hominy As String                    'Number
      Dim TotalValueOtherFlourProd As String  'Number
      ''' <summary>
      ''' TotalValueFlourProd and TotalValueOtherFlourProd are separate fields, and no relation
      ''' between them is enforced.
      ''' </summary>
      Dim TotalValueFlourProd As String       'Number
      'Page 6
      Dim DateSeasonOpened As String          'Text
      ''' <summary>
      ''' Season dates are held as Text strings rather than DateTime, so they follow no fixed format
      ''' and cannot be compared as dates without parsing.
      ''' </summary>
      Dim DateSeasonEnded As String           'Text
      Dim Cows As String                      'Number
      Dim CostOfMilk As String                'Number
      Dim TotalMilkUsed As String             'Number
      Dim Cheese As String                    'Number
      Dim KindsOfCheese As String             'Text
      Dim MilkCheese As String                'Number
      Dim PriceCheese As String               'Number
      Dim PriceToMakeCheese As String         'Number
      Dim CostCheese As String                'Number
      Dim Butter As String                    'Number
      Dim MilkButter As String                'Number
      Dim PriceButter As String               'Number
      Dim PriceToMakeButter As String         'Number
      Dim CostButter As String                'Number
      Dim ValueSoldButter As String           'Number
      ''' <summary>
      ''' ButterCombo and CheeseCombo are marked True/False but are Strings. Reading them as flags
      ''' means interpreting the text, unlike FireThisYear, which is a real Boolean.
      ''' </summary>
      Dim ButterCombo As String                  'True/False
      Dim CheeseCombo As String                  'True/False
      ''' <summary>
      ''' The Combo fields that follow are untyped Strings separate from the plain butter and cheese
      ''' fields above, so the same quantity can be held in two places.
      ''' </summary>
      Dim MilkButterCombo As String
      Dim MilkCheeseCombo As String
      Dim PriceButterCombo As String
      Dim PriceCheeseCombo As String
      Dim MakeButter As String
      Dim MakeCheese As String
      Dim ButterCost As String
      Dim CheeseCost As String
      Dim ValueSoldCombo As String
      Dim Condensed As String                 'Number
      Dim ValueCondensed As String            'Number
      Dim YearMineOpened As String            'Text
      Dim KindCoalMined As String             'Text
      Dim AcresWorked As String               'Number
      ''' <summary>
      ''' A Boolean defaults to False, so an unanswered question reads the same as a No.
      ''' </summary>
      Dim FireThisYear As Boolean             'True/False
      ''' <summary>
      ''' Nothing in the structure ties Cause or AmtOfLoss to FireThisYear, so either can hold text
      ''' whatever the flag says.
      ''' </summary>
      Dim Cause As String                     'Text
      Dim AmtOfLoss As String                 'Number
      Dim PrincipalMarketCoal As String       'Text
      Dim ModeTransportationCoal As String    'Text
      ''' <summary>
      ''' Killed, permanently disabled and disabled counts are kept separately for coal, and
      ''' matching fields exist for quarries.
      ''' </summary>
      Dim KilledCoal As String                'Number
      Dim PermDisabledCoal As String          'Number
      Dim DisabledCoal As String              'Number
      Dim YearlyCapacity As String            'Number
      Dim MineDepth As String                 'Number
      Dim ShaftDepth As String                'Number
      Dim TunnelLength As String              'Number
      ''' <summary>
      ''' The four worker fields split underground and above ground by the Plus16 and Minus16 names,
      ''' and no total field combines them.
      ''' </summary>
      Dim UndegroundPlus16 As String          'Number
      Dim UndegroundMinus16 As String         'Number
      Dim AboveGroundPlus16 As String         'Number
      Dim AboveGroundMinus16 As String        'Number
      Dim Hoisting As String                  'Number
      Dim Drainage As String                  'Number
      Dim Breaking As String                  'Number
      Dim CordsWoodCoal As String             'Number
      Dim ValueExplosives As String           'Number
      Dim OtherCoalMat As String              'Number
      ''' <summary>
      ''' TotalValueCoalMat is stored rather than summed from the coal material fields above.
      ''' </summary>
      Dim TotalValueCoalMat As String         'Number
      Dim BitCoal As String                   'Number
      Dim BitCoalValue As String              'Number
      Dim AnthCoal As String                  'Number
      Dim AnthCoalValue As String             'Number
      Dim YearQuarryOpened As String          'Text
      Dim AcresExcavated As String            'Number
      Dim KindRockQuarried As String          'Text
      ''' <summary>
      ''' RockDressedAtRotary and SteamUsed are real Booleans, so they default to False just as
      ''' FireThisYear does.
      ''' </summary>
      Dim RockDressedAtRotary As Boolean      'True/False
      Dim PrincipalMarketQuarry As String     'Text
      Dim ModeTransportationQuarry As String  'Text
      Dim SteamUsed As Boolean                'True/False
      Dim KilledQuarry As String              'Number
      Dim PermDisabledQuarry As String        'Number
      Dim DisabledQuarry As String            'Number
      Dim SteamDrills As String               'Number
      Dim SteamCranes As String               'Number
      ''' <summary>
      ''' These six numbered slots cap the other-machine entries at six.
      ''' </summary>
      Dim SpecifyAndKindOtherMach1 As String  'Text
      Dim SpecifyAndKindOtherMach2 As String  'Text
      Dim SpecifyAndKindOtherMach3 As String  'Text
      Dim SpecifyAndKindOtherMach4 As String  'Text
      Dim SpecifyAndKindOtherMach5 As String  'Text
      Dim SpecifyAndKindOtherMach6 As String  'Text
      Dim TonsCoal As String                  'Number
      Dim CordsWoodQuarry As String           'Number
      ''' <summary>
      ''' The quarry materials total is stored as its own field, like the other totals.
      ''' </summary>
      Dim ToatlValueQuarryMat As String       'Number
      Dim YardsProductRemoved As String       'Number
      Dim YardsProductRemovedValue As String  'Number
      ''' <summary>
      ''' UpdateDate is a DateTime whose default in a fresh structure is DateTime.MinValue, and
      ''' nothing here sets it automatically.
      ''' </summary>
      Dim UpdateDate As DateTime
      ''' <summary>
      ''' UpdatedBy is free text, and nothing here fills it or checks it against UpdateDate.
      ''' </summary>
      Dim UpdatedBy As String
   End Structure


End Class
