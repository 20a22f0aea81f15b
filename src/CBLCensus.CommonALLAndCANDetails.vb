' Declares seven value-type record structures nested in the partial class CBLCensus. Each holds
' the fields of one census, substitute or general document entry for a person. They carry data
' only and have no methods, so all filling, checking and saving happens in code that uses them.
' Every structure starts with ID, PersonID, DocumentID and DocumentTypeID, then mixes Integer
' fields named with an ID suffix, transcribed text kept as String, a few Booleans and Dates.
' Assigning one to another variable copies every field, but an ArrayList field copies only its
' reference, so both copies share one list. Option Strict Off lets strings, numbers and Booleans
' convert implicitly when these fields are read or assigned.
Option Strict Off
Option Explicit On
Partial Public Class CBLCensus
#Region "Structures"

    ''' <summary>
    ''' One flat set of fields used across several kinds of document. Any field the caller never
    ''' assigns keeps its default: Nothing for String, 0 for Integer and False for Boolean. Because
    ''' it is a Structure, a method that receives it ByVal and fills it changes only its own copy.
    ''' To fill the caller's value, it must be passed ByRef or returned.
    ''' </summary>
    Public Structure CommonDocumentsDetails
        ''' <summary>
        ''' Dim inside a Structure declares a Public field. Callers read and write each member
        ''' directly, and nothing checks a value when it is assigned.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        ''' <summary>
        ''' Page and LineNo are held as text, so what was transcribed survives as written, including
        ''' leading zeros and letters. Under Option Strict Off, assigning one to an Integer converts
        ''' implicitly: "012" becomes 12, while non-numeric text throws InvalidCastException.
        ''' </summary>
        Dim Page As String
        Dim LineNo As String
        Dim Day As String
        ''' <summary>
        ''' The date is split into Day and Year as String and MonthID as Integer rather than one
        ''' Date, so each part can be set on its own. Nothing here checks that MonthID lies from 1
        ''' to 12, or that the day exists in that month.
        ''' </summary>
        Dim MonthID As Integer
        Dim Year As String
        Dim BirthYear As String
        Dim Sex As String
        Dim Age As String
        ''' <summary>
        ''' The square brackets make this an escaped identifier. The member's name is Desc, and it
        ''' is referenced from other code as .Desc.
        ''' </summary>
        Dim [Desc] As String
        Dim Remarks As String
        ''' <summary>
        ''' Every Integer ID field in a newly declared value is 0. A reader cannot tell from the
        ''' field alone whether 0 was never set or was stored on purpose.
        ''' </summary>
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim PlaceNameID As Integer
        Dim StreetID As Integer
        Dim TownshipID As Integer
        Dim CityID As Integer
        Dim ParishID As Integer
        Dim CountyID As Integer
        Dim StateID As Integer
        Dim CountryID As Integer
        Dim OccupationID As Integer
        Dim RoleID As Integer
        ''' <summary>
        ''' The father and mother groups repeat place fields per parent, but not identically: only
        ''' the mother group has a street number field (MotherStreetNo). Code copying place data
        ''' between the groups must map each field by name.
        ''' </summary>
        Dim Parents_FatherID As Integer
        Dim Parents_MotherID As Integer
        Dim FBirthPlace As String
        Dim MBirthPlace As String
        Dim MAge As String
        Dim MColor As String
        Dim Occupation_FatherID As Integer

        Dim Occupation_MotherID As Integer
        Dim Street_FatherID As Integer
        Dim Township_FatherID As Integer
        Dim Parish_FatherID As Integer
        Dim City_FatherID As Integer
        Dim County_FatherID As Integer
        Dim State_FatherID As Integer
        Dim Country_FatherID As Integer
        Dim MotherStreetNo As String
        Dim Street_MotherID As Integer
        Dim Township_MotherID As Integer
        Dim City_MotherID As Integer

        Dim Parish_MotherID As Integer
        Dim County_MotherID As Integer
        Dim State_MotherID As Integer
        Dim Country_MotherID As Integer
        Dim PlaceID As Integer
        ''' <summary>
        ''' Primary defaults to False, so a record whose caller never sets it reads as not primary.
        ''' </summary>
        Dim Primary As Boolean
        ''' <summary>
        ''' Dead, Noborn and Stillborn hold text, not Boolean. Reading one as Boolean under Option
        ''' Strict Off converts "True", "False" or a numeric string, and throws InvalidCastException
        ''' for other text.
        ''' </summary>
        Dim Dead As String
        Dim Noborn As String
        Dim Physadd As String
        Dim Stillborn As String
        Dim StreetNo As String
        Dim Time As String
        ''' <summary>
        ''' These ID fields sit beside text fields such as BurialAddress and BurialDate. The
        ''' structure does not link an ID to its matching text, so code that changes one must update
        ''' the other itself.
        ''' </summary>
        Dim BillPayerID As Integer
        Dim BurialID As Integer
        Dim City_2ID As Integer
        Dim City_3ID As Integer
        Dim Country_2ID As Integer
        Dim CourtID As Integer
        Dim Month_DiedID As Integer
        Dim KinID As Integer
        Dim SpouseID As Integer
        Dim AKA As String
        Dim Baggage As String
        Dim benefit As String
        Dim Billadd As String
        ''' <summary>
        ''' Birthdate, BurialDate and Deathdate are free text, unlike the split Day/MonthID/Year
        ''' fields above. Nothing converts between the two forms, so a date kept in both places can
        ''' disagree.
        ''' </summary>
        Dim Birthdate As String
        Dim BirthPlace As String
        Dim BurialAddress As String
        Dim BurialDate As String
        Dim Cabin As String
        Dim Cause As String
        Dim Certificate As String
        Dim complex As String
        Dim Complexion As String
        Dim Contributory As String
        Dim Cost As String
        Dim crippled As String
        Dim dday As String
        Dim Deathdate As String
        Dim DeathPlace As String
        Dim Description As String
        Dim Died As String
        Dim Duration As String
        Dim dyear As String
        Dim Funeral As String
        Dim Injury As String
        Dim issued As String
        Dim Joining As String
        Dim Language As String
        Dim Left As String
        Dim Line As String
        Dim M As String
        Dim Marital As String
        Dim MarriageNo As String
        Dim Nationality As String
        Dim Otherdate As String
        Dim Passage As String
        Dim Petition As String
        Dim Residence As String
        Dim SSN As String
        Dim Uaddress As String
        Dim Weight As String
    End Structure

    '2013-01-09

    Public Structure CommonSubstDetails
        ''' <summary>
        ''' Record for a substitute-source entry. It uses Month where CommonDocumentsDetails uses
        ''' MonthID, so moving data between the two structures must be done field by field.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        Dim Day As String
        Dim Month As Integer
        Dim Year As String
        Dim StreetID As Integer
        Dim DwellingNo As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        ''' <summary>
        ''' The structure holds both an ID and a text form of each name. Neither is derived from the
        ''' other here, so whichever the caller sets is all that is stored.
        ''' </summary>
        Dim ActualSurname As String
        Dim ActualGiven As String
        Dim Age As String
        Dim Sex As String
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        Dim SourceDetail As String
        Dim Role As String
        ''' <summary>
        ''' Role keeps the role as text, and RoleIsRelation is a separate flag that defaults to
        ''' False. Nothing ties the flag to the text, so the caller sets both.
        ''' </summary>
        Dim RoleIsRelation As Boolean
        ''' <summary>
        ''' A Date field defaults to Date.MinValue when never assigned. This is distinct from the
        ''' Day/Month/Year text fields above, which default to Nothing and 0.
        ''' </summary>
        Dim ResidenceDate As Date
        ''' <summary>
        ''' Both ArrayList fields start as Nothing in a new value. Calling Add before assigning New
        ''' ArrayList throws NullReferenceException. Copying the structure shares the same list
        ''' objects between both copies. The lists are untyped, so elements come back as Object and
        ''' are late-bound under Option Strict Off.
        ''' </summary>
        Dim ResidenceLocList As ArrayList
        Dim ResidenceLocTypes As ArrayList
        Dim ResidenceStreet As String
        Dim BirthYear As String
        Dim Description As String
        Dim YearInSchool As String
        '2015-02-27
        Dim PlaceNameID As Integer
        Dim ParishID As Integer
        ''' <summary>
        ''' Declared UInteger, unlike the other ID fields, so it holds only values from 0 up. Under
        ''' Option Strict Off, an Integer assigned here converts implicitly, and a negative value
        ''' throws OverflowException.
        ''' </summary>
        Dim StateID As UInteger
    End Structure

    ''' <summary>
    ''' Census line record for one person. It keeps names in three forms (IDs, Surname/GivenName and
    ''' ActualSurname/ActualGiven) and can carry up to two residence groups plus a death location
    ''' group.
    ''' </summary>
    Public Structure CommonCensusDetails
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        Dim Line As String
        Dim Day As String
        Dim Month As Integer
        Dim Year As String
        Dim StreetID As Integer
        Dim DwellingNo As String
        Dim FamilyNo As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        ''' <summary>
        ''' The three name forms are independent fields. Updating one does not refresh the others,
        ''' so code that edits a name must decide which forms to set.
        ''' </summary>
        Dim Surname As String
        Dim GivenName As String
        Dim ActualSurname As String
        Dim ActualGiven As String
        Dim Age As String
        Dim Sex As String
        Dim MaritalStatus As String
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        Dim NationalityID As Integer
        Dim ReligionID As Integer
        Dim Disability As String
        Dim BirthPlace As String
        Dim Relationship As String
        ''' <summary>
        ''' Relationship keeps the text and RelationID the Integer. A new value has Relationship
        ''' Nothing and RelationID 0 until the caller sets each.
        ''' </summary>
        Dim RelationID As Integer
        Dim SourceDetail As String
        Dim Role As String
        Dim RoleIsRelation As Boolean

        Dim FatherBirthPlace As String
        Dim MotherBirthPlace As String
        Dim AgeAtDeath As String ' Only in Eastbourne census
        Dim CauseOfDeath As String  ' Only in Eastbourne census
        Dim DeathMonth As Integer  ' Only in Eastbourne census
        ''' <summary>
        ''' Like the residence lists, both death location lists start as Nothing and must be created
        ''' before items are added. A copy of the structure shares them with the original.
        ''' </summary>
        Dim DeathLocList As ArrayList 'City, State, Country, 
        Dim DeathLocTypes As ArrayList
        Dim BirthMonth As Integer  ' Only in Eastbourne census

        ''' <summary>
        ''' Each residence group has its own Date, two ArrayLists and a street text. The second
        ''' group follows the same rules, with its lists also Nothing until created.
        ''' </summary>
        Dim ResidenceDate As Date
        Dim ResidenceLocList As ArrayList 'City, State, Country, 
        Dim ResidenceLocTypes As ArrayList
        Dim ResidenceStreet As String
        Dim ResidenceDate2 As Date
        Dim ResidenceLocList2 As ArrayList 'City, State, Country, 
        Dim ResidenceLocTypes2 As ArrayList
        Dim ResidenceStreet2 As String
        Dim ImmigrationYear As String ' in 1791 Hampshire Census
        Dim Naturalization As String ' in 1791 Hampshire Census
        '-- Swedish  2010-01-24
        '— Canadian -- 2010-01-27
        Dim BirthYear As String
        Dim BirthDay As String
        '------- 2012-04-26
        Dim Occupation As String
        Dim RealEstate As String
        Dim PersonalEstate As String
        Dim MarriedYears As String
        Dim ChildrenBorn As String
        Dim ChildrenLiving As String
        '2012-05-03
        Dim MarriageAge As String
        ''' <summary>
        ''' Own is a Boolean defaulting to False. A value where it was never set reads the same as
        ''' one explicitly set to False.
        ''' </summary>
        Dim Own As Boolean
    End Structure

    ''' <summary>
    ''' Wide census record with several hundred fields covering individual, household, farm,
    ''' livestock and other columns. Passing it ByVal copies every field on each call, and a method
    ''' that fills a ByVal parameter leaves the caller's value unchanged. Most counts and quantities
    ''' are kept as String, so arithmetic on them relies on implicit conversion.
    ''' </summary>
    Public Structure ALLCensusDetails
        Dim ID As Integer

        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        Dim Line As String
        Dim Day As String 'Eastbourne:  separate line no
        Dim Month As Integer
        Dim Year As String
        Dim StreetID As Integer

        Dim DwellingNo As String
        Dim FamilyNo As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim Age As String
        Dim MartialStatus As String
        '-------- new for 1851 -----------
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        ''' <summary>
        ''' Nationality is an Integer here, whereas CommonCensusDetails uses NationalityID and
        ''' CANCensusDetails has both a String Nationality and an Integer NationalityID. Mapping
        ''' between these structures must pick the matching field by hand.
        ''' </summary>
        Dim Nationality As Integer
        Dim ReligionID As Integer
        Dim Disability As String
        Dim BirthPlace As String
        Dim Relationship As String
        '---------- new for 1881 UK Census--------
        Dim RelationID As Integer
        Dim EmplType As String
        '---------- new for 1841 UK Census--------
        Dim UpdateDate As Date
        Dim UpdatedBy As String

        Dim DwellingHouse As String
        ''' <summary>
        ''' Counts are stored as text. Summing them converts each string under Option Strict Off:
        ''' "3" plus "4" as strings with + concatenates to "34", while converting each first
        ''' (CInt("3") + CInt("4")) gives 7.
        ''' </summary>
        Dim Males_Under14 As String
        Dim Males_14to60 As String
        Dim Males_Over60 As String
        Dim Females_Under14 As String
        Dim Females_14to60 As String
        Dim Females_Over60 As String
        Dim Servants As String
        Dim FishingBoats_Under15 As String
        Dim FishingBoats_15to30 As String
        Dim Acres_Over30 As String
        Dim Acres_UnderPossession As String
        Dim Acres_UnderCultivation As String
        Dim Acres_UnderBushels As String
        Dim Acres_UnderTons As String
        Dim Horses As String
        Dim MeatCattle As String
        Dim Hogs As String
        Dim Sheep As String
        Dim Protestant As String
        Dim RC As String
        Dim Sex As String
        Dim MS As String
        Dim BirthMonth As Integer
        Dim AgeAtDeath_1851 As String
        Dim CauseOfDeath As String
        Dim Range As String
        Dim Lot As String
        Dim Acres_Total As String
        Dim Acres_UnderTotal As String
        Dim Acres_UnderCrops As String
        Dim Acres_UnderPasture As String
        Dim Acres_UnderOrchards As String
        Dim Acres_Wood As String
        Dim Acres_CashValueFarm As String
        Dim Acres_CashValueFarmImplements As String
        Dim Fall_Acres As String
        Dim Fall_Bushles As String
        Dim Spring_Acres As String
        Dim Spring_Bushles As String
        Dim Barley_Acres As String
        Dim Barley_Bushles As String
        Dim Rye_Acres As String
        Dim Rye_Bushles As String
        Dim Peas_Acres As String
        Dim Peas_Bushles As String
        Dim Oats_Acres As String
        Dim Oats_Bushles As String
        Dim Buck_Acres As String
        Dim Buck_Bushles As String
        Dim IndianCorn_Acres As String
        Dim IndianCorn_Bushles As String
        Dim Potatoes_Acres As String
        Dim Potatoes_Bushles As String
        Dim Turnips_Acres As String
        Dim Turnips_Bushles As String
        Dim Mangel_Acres As String
        Dim Mangel_Bushles As String
        Dim CarrotsBushels As String
        Dim BeansBushels As String
        Dim Hops As String
        Dim Hay As String
        Dim CloverSeed As String
        Dim Flax As String
        Dim Wool As String
        Dim MapleSugar As String
        Dim CiderGal As String
        Dim FulledCloth As String
        Dim LinenYards As String
        Dim FlannelYards As String
        Dim BullsOxen As String
        Dim Steers As String
        Dim MilchCows As String
        Dim Value As String
        Dim Colts As String
        Dim Pigs As String
        Dim ValueLiveStock As String
        Dim Butter As String
        Dim Cheese As String
        Dim Beef As String
        Dim Pork As String
        Dim Fish_Dried As String
        Dim Fish_Salted As String
        Dim Fish_Fresh As String
        Dim Minerals_Kept As String
        Dim Minerals_Value1 As String
        Dim Mineral_Cooper As String
        Dim Mineral_Value As String
        Dim Mineral_Iron As String
        Dim Minerals_Value2 As String
        Dim Minerals_Value3 As String
        Dim ProduceOrchards As String
        Dim Concesion As String
        Dim LotOfPart As String
        Dim AgeAtDeath_1860 As String
        Dim PrePage As String
        Dim PreLine As String
        Dim Occupied_Range As String
        Dim Occupied_Lot As String
        Dim Occupied_Owner As String
        Dim Occupied_Acres As String
        Dim Occupied_AcresImproved As String
        Dim Occupied_AcresPasture As String
        Dim Occupied_AcresSalt As String
        Dim Occupied_AcresGardens As String
        Dim Field_Acres As String
        Dim Field_Spring As String
        Dim Field_Fall As String
        Dim Field_Barley As String
        Dim Field_Oats As String
        Dim Field_Rye As String
        Dim Field_Peas As String
        Dim Field_Beans As String
        Dim Field_Buck As String
        Dim Field_Corn As String
        Dim Field_PotatoesAcres As String
        Dim Field_PotatoesBushles As String
        Dim Field_Turnips As String
        Dim Field_Mangel As String
        Dim Field_Carrots As String
        Dim Field_Acres2 As String
        Dim Field_Tons As String
        Dim Field_Grass As String
        Dim Field_Flax As String
        Dim Field_OtherFlax As String
        Dim Plant_Hops As String
        Dim Plant_Tobacco As String
        Dim Plant_Grapes As String
        Dim Plant_Apples As String
        Dim Plant_Pears As String
        Dim Plant_Maple As String
        Dim Stock_HorsesOver3 As String
        Dim Stock_Colts As String
        Dim Stock_Working As String
        Dim Stock_Milch As String
        Dim Stock_Cattle As String
        Dim Stock_Sheep As String
        Dim Stock_Swine As String
        Dim Stock_Hives As String
        Dim Stock_CattleKilled As String
        Dim Stock_SheepKilled As String
        Dim Stock_SwineKilled As String
        Dim Stock_Butter As String
        Dim Stock_Cheese As String
        Dim Stock_Honey As String
        Dim Stock_Wool As String
        Dim Stock_Cloth As String
        Dim Stock_Linen As String
        Dim Stock_Skins As String
        Dim Stock_Musk As String
        Dim Stock_Minsk As String
        Dim Stock_Otters As String
        Dim Stock_Seals As String
        Dim Stock_Foxes As String
        Dim Stock_Bears As String
        Dim Stock_Moose As String
        Dim Stock_Furs As String
        Dim Stock_Martins As String
        Dim RS_Total As String
        Dim RS_Town As String
        Dim RS_Dwelling As String
        Dim RS_Warehouse As String
        Dim RS_Barns As String
        ''' <summary>
        ''' INS_ID is an Integer among mostly String fields, so a number assigned to the
        ''' neighbouring String fields becomes text while this one stays numeric.
        ''' </summary>
        Dim INS_ID As Integer
        Dim INS_Buildings As String
        Dim INS_Inmates As String
        Dim VH_Carriage As String
        Dim VH_Cars As String
        Dim VH_Pleasure As String
        Dim VH_Cultivators As String
        Dim VH_Raspers As String
        Dim VH_Horse As String
        Dim VH_Trashing As String
        Dim VH_Fanning As String
        Dim MW As String
        ''' <summary>
        ''' These Boolean answers all default to False, so an unrecorded answer cannot be told from
        ''' a recorded "no" by the field alone.
        ''' </summary>
        Dim Married As Boolean
        Dim School As Boolean
        Dim Deaf As Boolean
        Dim Blind As Boolean
        Dim Mind As Boolean

        '*************** 1891 Canada ******************************
        Dim EhtnicOrigin As String
        Dim House As String
        Dim Farm As String
        Dim FixedCapital As String
        Dim FloatingCapital As String
        Dim Employed_MonthOperation As String
        Dim Employed_MaleOver16 As String
        Dim Employed_FemaleOver16 As String
        Dim Employed_BoysUnder16 As String
        Dim Employed_GirlsUnder16 As String
        '------------------
        Dim Employed_Payed As String

        Dim MovingPower_Kind As String
        Dim MovingPower_Force As String
        Dim Raw_Kind As String
        Dim Raw_Quantities As String
        Dim Raw_Value As String
        Dim Products_Kind As String
        Dim Products_Quantities As String
        Dim Products_Value As String

        '*****************1861 Canada - Page 36*****************************
        Dim BornLast12Month As Integer
        Dim DeathMonth As Integer
        Dim MarriedMonth As Integer
        Dim Vessels As String
        Dim Construction As String
        Dim Inhabited As String
        Dim Uninhabited As String
        Dim Families As String

        '*****************1861 Canada - Page 37************************************
        Dim Father_PlaceBorn As String
        Dim Mother_PlaceBorn As String
        Dim FrenchCanadian As Boolean

        Dim Forest_White As String
        Dim Forest_Red As String
        Dim Forest_Square As String
        Dim Forest_Sided As String
        Dim Forest_Birch As String
        Dim Forest_Elm As String
        Dim Forest_Black As String
        Dim Forest_Other As String
        Dim Forest_Hickory As String
        Dim Forest_OtherSquare As String
        Dim Forest_Pine As String
        Dim Forest_Spruce As String
        Dim Forest_Sparce As String
        Dim Forest_Staves As String
        Dim Forest_Lath As String
        Dim Forest_Tanbark As String
        Dim Forest_Finewood As String

        Dim Shipping_SteamShares As String
        Dim Shipping_SteamTonnage As String
        Dim Shipping_SailingShares As String
        Dim Shipping_SailingTonnage As String
        Dim Shipping_BargesShares As String
        Dim Shipping_BargesTonnage As String
        Dim Shipping_VesselsNum As String
        Dim Shipping_VesselsMen As String
        Dim Shipping_BoatsMen As String
        Dim Shipping_BoatsNum As String
        Dim Shipping_Shoremen As String
        Dim Shipping_Nets As String
        Dim Shipping_Weir As String
        Dim Shipping_Cod As String
        Dim Shipping_Haddock As String
        Dim Shipping_Sounds As String
        Dim Shipping_Herrings As String
        Dim Shipping_Gas As String
        Dim Shipping_Mackerel As String
        Dim Shipping_Sardines As String
        Dim Shipping_Halibut As String
        Dim Shipping_Salmon As String
        Dim Shipping_Shad As String
        Dim Shipping_Eels As String
        Dim Shipping_WhiteFish As String
        Dim Shipping_Trout As String
        Dim Shipping_OtherFishes As String
        Dim Shipping_Roes As String
        Dim Shipping_Oysters As String
        Dim Shipping_CodLiverOil As String
        Dim Shipping_FishOil As String
        Dim Mineral_Gold As String
        Dim Mineral_Silver As String
        Dim Mineral_Petries As String
        Dim Mineral_Manganese As String
        Dim Mineral_Lead As String
        Dim Mineral_Coal As String
        Dim Mineral_Peat As String
        Dim Mineral_Plumbango As String
        Dim Mineral_Gypsum As String
        Dim Mineral_Phoshpate As String
        Dim Mineral_Mica As String
        Dim Mineral_Crude As String
        Dim Mineral_Salt As String
        Dim Mineral_Grained As String
        Dim Mineral_Building As String
        Dim Mineral_Roofing As String
        Dim Habilitation As String
        Dim Houses_InConstruction As String
        Dim Houses_Vacant As String
        Dim Houses_Inhabited As String
        ''' <summary>
        ''' Houses_InstitutionID is a String, unlike the Integer ID fields elsewhere. An Integer
        ''' assigned to it is stored as its decimal text, for example 42 becomes "42".
        ''' </summary>
        Dim Houses_InstitutionID As String
        Dim Houses_Buildings As String
        Dim Houses_Families As String
        Dim Houses_Rooms As String
        Dim Houses_Inmates As String
        Dim REOwned_Total As String
        Dim REOwned_Town As String
        Dim REOwned_Dwelling As String
        Dim REOwned_Stores As String
        Dim REOwned_Barns As String
        Dim REOwned_Silos As String
        Dim REOwned_Manifacturing As String
        Dim REOtherwise_Total As String
        Dim REOtherwise_Town As String
        Dim REOtherwise_Dwelling As String
        Dim REOtherwise_Stores As String
        Dim REOtherwise_Barns As String
        Dim REOtherwise_Silos As String
        Dim REOtherwise_Manufacturing As String
        ''' <summary>
        ''' Church_ReligionID and SundaySchool_ReligionID are Integer beside String count fields.
        ''' They default to 0 when unset.
        ''' </summary>
        Dim Church_ReligionID As Integer
        Dim Church_Communicants As String
        Dim Church_Capacity As String
        Dim SundaySchool_ReligionID As Integer
        Dim SundaySchool_Officers As String
        Dim SundaySchool_Scholars As String

        Dim PublicSchool_Rooms As String
        Dim PublicSchool_Teachers As String
        Dim PublicSchool_Scholars As String
        Dim PublicSchool_Day As String
        ''' <summary>
        ''' The school date is split into Day, MonthID and Year parts, the same way as the record
        ''' date, and no part is checked against the others.
        ''' </summary>
        Dim PublicSchool_MonthID As Integer
        Dim PublicSchool_Year As String
        Dim Reason As String
        Dim Enumerated_Day As String
        Dim Enumerated_MonthID As Integer
        Dim Enumerated_Year As String
        Dim Color As String
        Dim DW As String
        Dim SM As String
        Dim Fam As String
        Dim YearImmigranted As String
        Dim YearNat As String
        Dim Origin As String
        ''' <summary>
        ''' These employment Booleans are separate fields with no rule here that only one is True.
        ''' The caller decides which combination to store.
        ''' </summary>
        Dim OwnMeans As Boolean
        Dim Employers As Boolean
        Dim Employee As Boolean
        Dim OwnAccount As Boolean
        Dim WorkingTrade As String
        Dim MonthFactory As String
        Dim MonthHome As String
        Dim MonthOther As String
        Dim Earnings As String
        Dim ExtraEarnings As String
        Dim Read As Boolean
        Dim Write As Boolean
        Dim English As Boolean
        Dim French As Boolean
        Dim MotherTongue As String
        Dim Infirmities As String
        Dim PostOffice As String
        '------ new fields for Schaghticoke 1840 Census -----------
        Dim Cows As String
        Dim Cattle As String
        '---------- new for 1850 LaGrange Census--------
        Dim Section As String
        Dim Township As String
        Dim Meridian As String
        Dim Status As String
        Dim BirthYear As String
        Dim Industry As String
        Dim OtherWork As String
        '----- ADD for 191 Census
        Dim MicianIndian As Boolean
        Dim Radio As Boolean
        Dim ClassWorkers As String
        Dim ReadWrite As String
        Dim TotalEarnings As String
        Dim Ammount As String
        Dim Rooms As String
        Dim Kind As String
        Dim Residence1935 As String
        Dim Race As String
        Dim YearResidence As String
        Dim YearSchool As String
        Dim AgeLeftSchool As String
        Dim IfSchool As Boolean
        Dim MonthSchool As String
        Dim TbLast5Years As Boolean
        Dim TBNow As Boolean
        Dim ChestXRay As Boolean
        Dim WeeksUnemployer As String
        Dim Wages As String
        Dim Per As String
        '----- ADD for 1931 Census
        Dim Occupationin1935ID As Integer

    End Structure

    ''' <summary>
    ''' Census record with many of the same columns as ALLCensusDetails under different names, for
    ''' example MalesUnder14 against Males_Under14. Data moved between the two structures must be
    ''' copied field by field. A ByVal parameter of this type is also a full copy.
    ''' </summary>
    Public Structure CANCensusDetails
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer

        Dim Page As String
        Dim Day As String
        Dim MonthID As Integer
        Dim Year As String
        Dim LineNo As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim OccupationID As Integer
        Dim DwellingNo As String
        Dim MalesUnder14 As String
        Dim Males14_60 As String
        Dim Males_Over60 As String 'new
        Dim FemalesUnder14 As String
        Dim Females14_60 As String
        Dim Females_Over60 As String 'new
        Dim Servants As String
        Dim FishBoatsUnder15 As String
        Dim FishBoats15_30 As String
        Dim FishBoatsOver30 As String
        Dim AcresUnderPoss As String
        Dim AcresUnderCult As String
        ' new for 1851 Canada
        Dim Potato As String
        Dim Hay As String 'new 1851 Canada
        Dim Horses As String
        Dim Cattle As String
        Dim Hogs As String
        Dim Sheep As String
        ' new for 1851 Canada
        Dim Cows As String  ' new for 1851 Canada
        Dim Pigs As String
        Dim ValueCattle As String
        Dim ReligionProtestant As String
        Dim ReligionRC As String
        Dim Remarks As String
        Dim ReligionID As Integer ' new for 1851 Canada
        Dim BirthPlace As String
        Dim Residence As String
        Dim Age As String
        Dim Sex As String
        Dim M_S As String
        Dim Colored As String
        Dim Indians As String
        Dim ResMember As String
        Dim ResNotMember As String
        Dim MemberAbsent As String
        ''' <summary>
        ''' Deaf and Blind are String, while DeafChk and BlindChk further down are Boolean. The
        ''' structure keeps both forms and does not sync them.
        ''' </summary>
        Dim Deaf As String
        Dim Blind As String
        Dim Lunatics As String
        Dim School As String
        Dim Birth1851 As String
        Dim BirthMonth As Integer ' new for 1851 Canada
        Dim AgeAtDeath As String
        Dim CauseOfDeath As String
        Dim KindOfResidence As String
        Dim Stories As String
        Dim Families As String
        Dim Vacant As String
        Dim Building As String
        Dim Shops As String
        Dim PublicBuilding As String
        Dim PlacesWorship As String
        Dim Mills As String
        Dim Employees As String
        ''' <summary>
        ''' MarriedInYear is Boolean, while the similarly placed Married12MonthID further down is an
        ''' Integer. Both default to False and 0 respectively.
        ''' </summary>
        Dim MarriedInYear As Boolean
        Dim CannotRead As String
        '---------------1861 Somerset Census---new fields-------------
        Dim BornIn1860 As String
        Dim CarriagePleasure As String
        Dim CarriagePleasureValue As String
        Dim CarriageHire As String
        Dim CarriageHireValue As String
        Dim QuantityLand As String
        Dim BusinessName As String
        Dim Capital As String
        Dim RawQty As String
        Dim RawKinds As String
        Dim RawValue As String
        Dim RawMotive As String
        Dim EmpM As String
        Dim EmpF As String
        Dim CostMale As String
        Dim CostFemale As String
        Dim AnnProductQty As String
        Dim AnnProductKinds As String
        Dim AnnProductValue As String

        '-------------------
        Dim Vessels As String
        Dim Shanties As String
        Dim Constraction As String
        Dim Uninhabited As String
        Dim Inhabited As String
        ''' <summary>
        ''' BirthID and OriginID are Integer fields beside the text BirthPlace and Origin. Each pair
        ''' is set independently.
        ''' </summary>
        Dim BirthID As Integer
        Dim OriginID As Integer
        Dim MaritalStatus As String
        Dim UnableRead As Boolean
        Dim UnableWrite As Boolean
        Dim DeafChk As Boolean
        Dim BlindChk As Boolean
        Dim Unsound As Boolean
        Dim Relation As String ' as in other household member
        Dim RelationID As Integer ' as in other household member
        Dim French As Boolean

        Dim FatherBirthPlace As String
        Dim MotherBirthPlace As String
        Dim Employer As Boolean
        Dim WageChk As Boolean
        Dim Unemployed As Boolean

        Dim Read As Boolean
        Dim Write As Boolean
        Dim YearImmi As String
        Dim YearNat As String
        Dim Origin As String
        ''' <summary>
        ''' NationalityID (Integer) and Nationality (String, declared further down) both exist. Code
        ''' reading nationality must choose which one it uses.
        ''' </summary>
        Dim NationalityID As Integer
        Dim OwnMeans As Boolean
        Dim EmployeeChk As Boolean
        Dim OwnAcc As Boolean
        Dim WorkingAtTrade As String
        Dim MonthsFactory As String
        Dim MonthsHome As String
        Dim MonthsOther As String
        Dim Earnigs As String
        Dim Extra As String
        Dim MosAtSchool As String
        Dim English As Boolean
        Dim MotherTongue As String
        Dim Infirmities As String
        Dim PostAddress As String
        '----- ADD for 191 Census
        Dim Section As String
        Dim Township As String
        Dim Range As String
        Dim Meridian As String
        Dim Nationality As String
        Dim Micinac As Boolean
        Dim Industry As String
        Dim OtherWork As String

        '1891 Canada
        Dim StreetID As Integer
        Dim HouseNo As String
        Dim O_R As String
        Dim Amount As String
        Dim Rooms As String
        Dim Radio As Boolean
        Dim Read_Write As String
        Dim MonthsSchool As String
        Dim ClassWorker As String
        Dim TotalEarnings As String
        Dim Kind As String
        Dim Residence1935 As String
        Dim Race As String
        Dim YearsResident As String
        Dim YearsSchool As String
        Dim AgeSchool As String
        Dim SchoolChk As Boolean
        Dim TB5Years As Boolean
        Dim TBNow As Boolean
        Dim ChestXray As Boolean

        '----1931 Canada 2010-01-27
        Dim Occupation1935ID As Integer
        Dim WeeksUnemployed As String
        Dim Wage As String
        Dim Per As String
        '----1901 Canada 2010-02-09
        Dim DeathMonthID As Integer
        Dim Married12MonthID As Integer
        Dim MilSvc As String
        Dim WhereEmployed As String

        '---- 2011-11-30 -- Modify
        Dim UpdateDate As Date
        Dim UpdatedBy As String

    End Structure

    ''' <summary>
    ''' Record keyed to a business or holding rather than one person's census line. It has
    ''' BusinessID and Company beside the person and document IDs, plus many farm, livestock,
    ''' fishing, mineral and establishment quantities, all as text.
    ''' </summary>
    Public Structure CANCensusDetails_A
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim BusinessID As Integer
        Dim Company As String  'Was Business Name

        Dim Page As String
        Dim LineNo As String
        Dim RefPage As String
        Dim RefLineNo As String
        Dim Remarks As String

        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim Day As String
        Dim MonthID As Integer
        Dim Year As String

        ''' <summary>
        ''' Value1 to Value5 are untyped text slots with no meaning fixed by the structure. What
        ''' each holds is decided by the code that fills and reads it.
        ''' </summary>
        Dim Value1 As String
        Dim Value2 As String
        Dim Value3 As String
        Dim Value4 As String
        Dim Value5 As String
        Dim Concession As String

        Dim Lot As String
        Dim AcresTotal As String
        Dim AcresUnderCult As String
        Dim AcresUnderCrops As String
        Dim AcresUnderPasture As String
        Dim AcresOrchards As String
        Dim AcresWood As String
        Dim AcresOccupied As String
        Dim AcresImproved As String
        Dim AcresSalt As String

        Dim CashFarm As String
        Dim CashFarmImp As String
        Dim FallWheatAcres As String
        Dim FallWheatBush As String
        Dim SpringWheatAcres As String
        Dim SpringWheatBush As String
        Dim BarleyAcres As String
        Dim BarleyBush As String
        Dim RyeAcres As String
        Dim ReyBush As String
        Dim PeasAcres As String
        Dim PeasBush As String
        Dim OatsAcres As String
        Dim OatsBush As String
        Dim Corn As String
        Dim BuckWheatAcres As String
        Dim BuckWheatBush As String

        Dim IndianCornAcres As String
        Dim IndianCornBush As String
        Dim PotatoesAcres As String
        Dim PotatoesBush As String
        Dim TurnipsAcres As String
        Dim TurnipsBush As String
        Dim MangelAcres As String
        Dim MangelBush As String
        Dim CarrotsBush As String
        Dim BeansBush As String
        Dim HopsLbs As String
        Dim HayTons As String
        Dim HayAcres As String
        Dim CloverSeedBush As String
        Dim FlaxLbs As String
        Dim FlaxHemp As String
        Dim Tobacco As String

        Dim Grapes As String
        Dim Apples As String
        Dim Pears As String
        Dim WoolLbs As String
        Dim MapleSugarLbs As String
        Dim CiderGal As String
        Dim FulledClothYards As String
        Dim LinenYards As String
        Dim FlannelYards As String
        Dim Bulls As String
        Dim Steers As String
        Dim Cows As String
        Dim Horses As String
        Dim Colts As String
        Dim Oxen As String
        Dim Cattle As String
        Dim Sheep As String
        Dim Pigs As String
        Dim Hives As String
        Dim Swine As String
        Dim SwineKilled As String
        Dim SheepKilled As String
        Dim CattleKilled As String
        Dim ButterLbs As String
        Dim CheeseLbs As String
        Dim Honey As String
        Dim BeaversSkin As String
        Dim MuskRats As String
        Dim Minks As String
        Dim Otters As String
        Dim Seals As String
        Dim Martins As String
        Dim Foxes As String
        Dim Bears As String
        Dim Moose As String
        Dim Other As String
        Dim BeefBar As String
        Dim PorkBar As String
        Dim FishDried As String
        Dim FishSalted As String
        Dim FishFresh As String
        Dim Carriage As String
        Dim CopperOreTons As String
        Dim IronOreTons As String
        Dim ProduceOrchads As String
        Dim Owner As String

        Dim Buildings As String
        Dim Families As String
        Dim Rooms As String
        Dim Inmates As String


        Dim RealEstateTotalAcres As String
        Dim RealEstateTown As String
        Dim RealEstateHouses As String
        Dim RealEstateWarehouses As String
        Dim RealEstateBarns As String
        Dim RealEstateSilos As String
        Dim RealEstateMan As String
        Dim RealEstateOthTotalAcres As String
        Dim RealEstateOthTown As String
        Dim RealEstateOthHouses As String
        Dim RealEstateOthWarehouses As String
        Dim RealEstateOthBarns As String
        Dim RealEstateOthSilos As String
        Dim RealEstateOthMan As String
        Dim VehiclesCarriages As String
        Dim VehiclesCars As String
        Dim VehiclesPleasureBoats As String
        Dim VehiclesPloughs As String
        Dim VehiclesRaspers As String
        Dim VehiclesHorseRakes As String
        Dim VehiclesTrashMach As String
        Dim VehiclesFanMills As String
        Dim HousesConstruction As String
        Dim HousesVacant As String
        Dim HousesInhabited As String
        Dim PlaceOfHabitation As String

        Dim ChurchReligionID As Integer
        Dim ChurchCom As String
        Dim ChurchSeats As String
        Dim SunSchoolReligionID As Integer
        Dim SunSchoolOffices As String
        Dim SunSchoolScholars As String
        Dim PubSchoolRooms As String
        Dim PubSchoolTeachers As String
        Dim PubSchoolScholars As String
        Dim PubSchoolDay As String
        Dim PubSchoolMonthID As Integer
        Dim PubSchoolYear As String
        Dim Reason As String


        Dim PineWhite As String
        Dim PineRed As String
        Dim Oak As String
        Dim Tamarac As String
        Dim Birch As String
        Dim Elm As String
        Dim WalnutBlack As String
        Dim WalnutOther As String
        Dim Hickory As String
        Dim PineLogs As String
        Dim SpruceLogs As String
        Dim Spars As String
        Dim Staves As String
        Dim LathWood As String
        Dim TanBark As String
        Dim Finewood As String

        Dim SteamShares As String
        Dim SteamOwn As String
        Dim SailShares As String
        Dim SailOwn As String
        Dim BargeShares As String
        Dim BargeOwn As String
        Dim FishVesselAmt As String
        Dim FishVesselMen As String
        Dim FishBoatsAmt As String
        Dim FishBoatsMen As String
        Dim Shoremen As String
        Dim Nets As String
        Dim Weir As String
        Dim Cod As String
        Dim Haddock As String
        Dim Sounds As String
        Dim Herrings As String
        Dim GasPareaux As String
        Dim Mackerel As String
        Dim Sardines As String
        Dim Halibut As String
        Dim Salmon As String
        Dim Shad As String
        Dim Eels As String
        Dim WhiteFish As String
        Dim Trout As String
        Dim OtherFish As String
        Dim Roes As String
        Dim Oysters As String
        Dim CodLiverOil As String
        Dim OtherFishOil As String
        Dim Gold As String
        Dim Silver As String
        Dim Perites As String
        Dim ManganeseOre As String
        Dim LeadOre As String
        Dim Coal As String
        Dim Peat As String
        Dim Plumbago As String
        Dim Gypsum As String
        Dim Phosphate As String
        Dim Mica As String
        Dim CrudePetroleum As String
        Dim Salt As String
        Dim GrainedMarble As String
        Dim BuildingStore As String
        Dim RoofingSlate As String


        ''' <summary>
        ''' KindEstab is an Integer among text fields and defaults to 0 when unset.
        ''' </summary>
        Dim KindEstab As Integer
        Dim FixedCapital As String
        Dim FloatCapital As String
        Dim MonthOperation As String
        Dim MaleOver16 As String
        Dim FemaleOver16 As String
        Dim BoysUnder16 As String
        Dim GirlsUnder16 As String
        Dim YearlyWages As String
        Dim MovingPowerKind As String
        Dim MovingPowerForce As String
        Dim RawKind As String
        Dim RawQty As String
        Dim ProductsKind As String
        Dim ProductsQty As String
        Dim OtherTimber As String

        Dim UpdateDate As Date
        Dim UpdatedBy As String

    End Structure

    '2016-12-03
    Public Structure CensusSubstDetails
        ''' <summary>
        ''' Record for substitute sources such as directory, tax or land lists. It holds name IDs
        ''' and text, many place IDs, land and tax amounts as text, and Extra1 to Extra5 for further
        ''' values.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        ''' <summary>
        ''' BusinessName and Company are two separate String fields, and nothing here copies one
        ''' into the other.
        ''' </summary>
        Dim BusinessName As String
        Dim Day As String
        Dim Month As Integer
        Dim Year As String
        Dim Industry As String
        Dim Remarks As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim Company As String
        Dim CityID As Integer
        Dim StateID As Integer
        Dim StreetID As Integer
        Dim ParishID As Integer
        Dim CountryID As Integer
        Dim CountyID As Integer
        Dim DistrictID As Integer
        Dim RoleID As Integer
        Dim OccupationID As Integer
        Dim LandDesc As String
        Dim Section As String
        Dim TownshipNo As String
        Dim Range As String
        Dim Acres As String
        Dim Employed As String
        Dim OwnsHome As String
        Dim RentsHome As String
        Dim Boards As String

        Dim WardNo As String
        Dim PostalCode As String
        Dim PlaceNameID As Integer
        Dim PhoneNumber As String
        Dim BirthYear As String
        Dim Sex As String
        Dim Age As String
        Dim OnBallotNo As String
        Dim PollTax As String
        Dim Qualification As String
        Dim LineNo As String
        ''' <summary>
        ''' Escaped identifier again; the member is named Desc and is referenced as .Desc.
        ''' </summary>
        Dim [Desc] As String
        Dim LotNo As String
        Dim BlockNo As String
        Dim LotSize As String
        Dim RangeNo As String
        Dim SectionNo As String
        Dim PropRealCash As String
        Dim PropPersCash As String
        Dim PropReal As String
        Dim PropPers As String
        Dim TaxGen As String
        Dim TaxHigh As String
        Dim TaxElec As String
        Dim TaxOther1 As String
        Dim TaxOther2 As String
        Dim TaxOther3 As String
        ''' <summary>
        ''' TaxTotal, like the other Total fields in this structure, is plain text set by the
        ''' caller. Nothing here computes it from the other tax fields, so it may not match them.
        ''' </summary>
        Dim TaxTotal As String
        Dim TownlandID As Integer
        Dim MapNo As String
        Dim MapRef As String
        Dim ImmedLessorsID As Integer
        Dim ContA As String
        Dim ContR As String
        Dim ContP As String
        Dim LandJ As String
        Dim LandS As String
        Dim LandD As String
        Dim BuildJ As String
        Dim BuildS As String
        Dim BuildD As String
        Dim RailJ As String
        Dim RailS As String
        Dim RailD As String
        ''' <summary>
        ''' TotalJ, TotalS and TotalD are stored, not calculated. Changing LandJ, BuildJ or RailJ
        ''' does not update them.
        ''' </summary>
        Dim TotalJ As String
        Dim TotalS As String
        Dim TotalD As String
        Dim TitheAcreS As String
        Dim TitheAcreD As String
        Dim TitheAnnJ As String
        Dim TitheAnnS As String
        Dim TitheAnnD As String

        ''' <summary>
        ''' Extra1 to Extra5 carry no fixed meaning in the structure. Their content depends entirely
        ''' on the code that writes and reads them.
        ''' </summary>
        Dim Extra1 As String
        Dim Extra2 As String
        Dim Extra3 As String
        Dim Extra4 As String
        Dim Extra5 As String

        ''' <summary>
        ''' UpdateDate defaults to Date.MinValue and UpdatedBy to Nothing until a caller sets them.
        ''' </summary>
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure
#End Region

End Class
