Partial Public Class CBLCensus
    ''' <summary>
    ''' This part of CBLCensus declares names only: stored-query calls, table names, field names and
    ''' list column sets, all as Friend String constants. They are fixed at compile time and visible
    ''' only inside this assembly. The value of each constant, not its name, is what reaches the
    ''' database or the list. Renaming a constant therefore changes nothing stored, while changing a
    ''' value breaks the match unless the stored name changes with it.
    ''' </summary>
    Private mintID As Integer

#Region " Census Query "

#Region " All Census stuff "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' ID, PersonID, DocumentID and DocumentTypeID open every person link set in this class,
    ''' including Persona and US. They tie one person to one document of a given type. The rest of
    ''' each set varies by record kind.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ID As String = "ID"
    ''' <summary>
    ''' PersonID has the same value in every field set of this class: all-census, Documents, UK, FR,
    ''' FOR, CAN, Subst, Persona and US. It is also the last entry of SENSUS_BUSINESS_LINK_SET and
    ''' the first caption of every visible person caption set, so one string serves both as a stored
    ''' field name and as a list caption. The substitute caption sets start with ID instead, so a
    ''' lookup by the caption PersonID finds a column only in the visible family.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PERSONID As String = "PersonID"
    ''' <summary>
    ''' DocumentID has the same value in every field set here. It is second in
    ''' SENSUS_PERSON_LINK_SET and first in SENSUS_BUSINESS_LINK_SET. Code that reads those sets by
    ''' position after a split on commas finds it at index 1 in the person set and at index 0 in the
    ''' business set. Each PFL record kind also has a stored query whose name contains GetByDocID.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DOCUMENTID As String = "DocumentID"
    ''' <summary>
    ''' DocumentTypeID follows DocumentID in both link column sets. It is third in the person set
    ''' and second in the business set. The link set strings name no other type field, so this is
    ''' the one type key shared between the field sets and the link sets.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    ''' <summary>
    ''' Page appears in every census field set and in Documents and Subst. The F caption sets leave
    ''' the Page caption out, in both the person and business forms and in both the visible and
    ''' substitute families, so a list shown with an F set has no Page column even when the record
    ''' carries the field. PrePage, later in this set, is a separate field. It does not start with
    ''' Page but does contain it, so a contains test on Page matches both names while a StartsWith
    ''' test matches only this one.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PAGE As String = "Page"
    ''' <summary>
    ''' The field here is Line, and it is Line in the FR, FOR, CAN and US sets too. The visible CAN
    ''' and E caption sets label that column LineNo, yet the CAN field set declares no LineNo field,
    ''' so a caption string cannot be used as a CAN field name. LineNo is a declared field only in
    ''' the Documents, Subst and UK sets. PreLine, later in this set, is another separate field.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_LINE As String = "Line"
    Friend Const PFL_ALL_CENSUS_DAY As String = "Day"
    ''' <summary>
    ''' Day, Month and Year are three fields that together hold one date. Month here is plain. The
    ''' Enumerated_ and PublicSchool_ date groups later in this set end their middle part in MonthID
    ''' instead, and the US set has MonthBornID and MonthMarriedID. A name built by putting a group
    ''' word before Month, such as Enumerated_Month, matches no declared field. The stored form is
    ''' Enumerated_MonthID, so each date group needs its own three names.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MONTH As String = "Month"
    Friend Const PFL_ALL_CENSUS_YEAR As String = "Year"
    Friend Const PFL_ALL_CENSUS_STREETID As String = "StreetID"
    ''' <summary>
    ''' DwellingNo and FamilyNo are two fields. DW and Fam, further down the same set, are two more
    ''' with different values. Writing a number under DwellingNo leaves DW as it was, and the
    ''' reverse, so code must choose which name of each pair it fills. The US set declares
    ''' DwellingNo, FamilyNo, Dw and Fam as well, so the same choice arises there.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DWELLINGNO As String = "DwellingNo"
    Friend Const PFL_ALL_CENSUS_FAMILYNO As String = "FamilyNo"
    ''' <summary>
    ''' SurnameID and GivenID have the same values as PERSONA_NAMES_SURNAMEID and
    ''' PERSONA_NAMES_GIVENID and as the matching names in every other PFL set. A value read from a
    ''' Persona row under one of these names can therefore be written here under the same string.
    ''' The caption sets show Surname and Given Name, without ID. Those are caption strings, and
    ''' neither is a field name in any set of this class.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_ALL_CENSUS_GIVENID As String = "GivenID"
    ''' <summary>
    ''' Age is one field here. Later in this set, AgeAtDeath_1851, AgeAtDeath_1860 and AgeLeftSchool
    ''' also begin with Age, so StartsWith("Age") matches four fields of this set, not one. Use
    ''' equality when only this field is meant. The UK set has Age, AgeF and AgeM, and the US set
    ''' has both Age and Ages.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_AGE As String = "Age"
    ''' <summary>
    ''' The stored value is MartialStatus. The FR, FOR, CAN and US sets use that same value, so they
    ''' agree with each other. A name typed in any other form matches no field, so take the value
    ''' from a constant rather than retyping it. MS, later in this set, is another field with a
    ''' different value.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MARTIALSTATUS As String = "MartialStatus"
    ''' <summary>
    ''' OccupationID is shared with the Documents, UK, FR, FOR, CAN, Subst and US sets.
    ''' Occupationin1935ID, the last field of this set, also begins with Occupation but is a
    ''' separate field. Its in is lower case, so a case-sensitive comparison against a string with
    ''' In would fail. The US block adds UsualOccID, which does not contain the text OccupationID.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_OCCUPATIONID As String = "OccupationID"
    Friend Const PFL_ALL_CENSUS_CITYID As String = "CityID"
    ''' <summary>
    ''' Remarks has the same value in every PFL set, Documents, UK, Subst and US included. Code that
    ''' reads or writes remarks can use one string for any record kind without mapping it per kind.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_REMARKS As String = "Remarks"
    Friend Const PFL_ALL_CENSUS_NATIONALITY As String = "Nationality"
    ''' <summary>
    ''' ReligionID is one of three fields in this set whose values end in ReligionID.
    ''' Church_ReligionID and SundaySchool_ReligionID come later. EndsWith("ReligionID") matches all
    ''' three, while an equality test matches only this one.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RELIGIONID As String = "ReligionID"
    ''' <summary>
    ''' Disability has the same value here, in FR, FOR, CAN and US, and in PFL_US_DISABILITY.
    ''' Pauper_Disability in the US set is a separate field. It contains Disability but is not equal
    ''' to it, so a contains test would merge the two.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DISABILITY As String = "Disability"
    ''' <summary>
    ''' BirthPlace is shared by the FR, FOR, CAN and US sets. Several similar names elsewhere are
    ''' separate fields: BornPlace in the UK set, Father_PlaceBorn and Mother_PlaceBorn in this set,
    ''' FatherBorn, MotherBorn, FatherBornB and MotherBornB in the US set, and FatherPlace and
    ''' MotherPlace under the PFL_US_ prefix. No two of them are equal, so each needs its own name
    ''' in code.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_BIRTHPLACE As String = "BirthPlace"
    ''' <summary>
    ''' Relationship and RelationID are two fields. The UK set has Relation and RelationID, and the
    ''' FOR set has all three. The value held by PFL_US_RELATINSHIP is Relatinship, which is not
    ''' equal to Relationship. Code copying a relationship value between record kinds must map the
    ''' names pair by pair rather than reuse one constant.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RELATIONSHIP As String = "Relationship"
    Friend Const PFL_ALL_CENSUS_RELATIONID As String = "RelationID"
    ''' <summary>
    ''' EmplType appears here and in the FR, FOR, CAN and US sets. The PFL_US_ block has EmplStatus,
    ''' a different field. Within this set, StartsWith("Empl") matches EmplType and also the six
    ''' Employed_ names, Employers and Employee, so a prefix that short does not single out this
    ''' field.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_EMPLTYPE As String = "EmplType"
    ''' <summary>
    ''' UpdateDate and UpdatedBy close the shared opening block. In this set and in CAN many fields
    ''' follow them. In the FR and UK sets they are the last two names. In Documents and Subst they
    ''' come before Lot and the acre and crop fields. Code that expects them at a fixed position in
    ''' a field list lands on a different field in each set, so look them up by name.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_UPDATEDATE As String = "UpdateDate"
    Friend Const PFL_ALL_CENSUS_UPDATEDBY As String = "UpdatedBy"
    ''' <summary>
    ''' From DwellingHouse down to Occupationin1935ID, this list has the same values in the same
    ''' order as the PFL_CAN_CENSUS set. The CAN set adds four more fields at its end. The sets are
    ''' separate constants, so changing a value here does not change the CAN one.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DWELLINGHOUSE As String = "DwellingHouse"
    ''' <summary>
    ''' Six household count fields: Males_ and Females_, each with Under14, 14to60 and Over60, where
    ''' the middle band has a lower-case to. The US set uses a different scheme, Males_Under10,
    ''' Males_1016 and so on, with nothing between the digits. No name here is reused there, so code
    ''' that handles both record kinds needs both lists.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MALES_UNDER14 As String = "Males_Under14"
    Friend Const PFL_ALL_CENSUS_MALES_14TO60 As String = "Males_14to60"
    Friend Const PFL_ALL_CENSUS_MALES_OVER60 As String = "Males_Over60"
    Friend Const PFL_ALL_CENSUS_FEMALES_UNDER14 As String = "Females_Under14"
    Friend Const PFL_ALL_CENSUS_FEMALES_14TO60 As String = "Females_14to60"
    Friend Const PFL_ALL_CENSUS_FEMALES_OVER60 As String = "Females_Over60"
    Friend Const PFL_ALL_CENSUS_SERVANTS As String = "Servants"
    ''' <summary>
    ''' The constant name ends in mixed-case Under15, unlike its upper-case neighbours, but the
    ''' value FishingBoats_Under15 is what reaches the database. FishingBoats_15to30 uses the same
    ''' lower-case to as the Males_ and Females_ bands above.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FISHINGBOATS_Under15 As String = "FishingBoats_Under15"
    Friend Const PFL_ALL_CENSUS_FISHINGBOATS_15TO30 As String = "FishingBoats_15to30"
    ''' <summary>
    ''' Acres_Over30 through Acres_UnderTons are five fields. The constant ACRES_UNDERPOSSESION has
    ''' one s fewer than its value, Acres_UnderPossession, so a name built from the constant's
    ''' wording would not match. Acres_UnderBushels spells Bushels, while the crop pairs further
    ''' down spell Bushles.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ACRES_OVER30 As String = "Acres_Over30"
    Friend Const PFL_ALL_CENSUS_ACRES_UNDERPOSSESION As String = "Acres_UnderPossession"
    Friend Const PFL_ALL_CENSUS_ACRES_UNDERCULTIVATION As String = "Acres_UnderCultivation"
    Friend Const PFL_ALL_CENSUS_ACRES_UNDERBUSHELS As String = "Acres_UnderBushels"
    Friend Const PFL_ALL_CENSUS_ACRES_UNDERTONS As String = "Acres_UnderTons"
    ''' <summary>
    ''' Horses is one of several horse fields: Stock_HorsesOver3 and VH_Horse in this set, Horse in
    ''' the FOR set and LiveStock_Horses in the US set. Each is a separate field, so a count written
    ''' to one does not appear under the others. In this set StartsWith("Horses") matches only this
    ''' field, because the others start with Stock_ or VH_.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HORSES As String = "Horses"
    Friend Const PFL_ALL_CENSUS_MEATCATTLE As String = "MeatCattle"
    ''' <summary>
    ''' Hogs and the later Pigs are separate fields of this set, and so are Stock_Swine and
    ''' Stock_SwineKilled. The FOR set has Pig and the US set LiveStock_Swine. Documents and Subst
    ''' declare Pigs but not Hogs, so only Pigs can be carried between those sets and this one under
    ''' one string.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HOGS As String = "Hogs"
    Friend Const PFL_ALL_CENSUS_SHEEP As String = "Sheep"
    ''' <summary>
    ''' Protestant and RC are two fields; use RC as written. Sex follows RC in this set. FR places
    ''' Sex after Age and FOR after CountryType, so the position of Sex is not the same across sets.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PROTESTANT As String = "Protestant"
    Friend Const PFL_ALL_CENSUS_RC As String = "RC"
    Friend Const PFL_ALL_CENSUS_SEX As String = "Sex"
    ''' <summary>
    ''' Color has the same value as PFL_US_CENSUS_COLOR and PFL_US_COLOR. MS and BirthMonth follow.
    ''' BirthMonth equals PFL_US_BIRTHMONTH, while the US set's MonthBornID is a different string.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_COLOR As String = "Color"
    Friend Const PFL_ALL_CENSUS_MS As String = "MS"
    Friend Const PFL_ALL_CENSUS_BIRTHMONTH As String = "BirthMonth"
    ''' <summary>
    ''' AgeAtDeath_1851 and AgeAtDeath_1860 are two fields, and the digits are part of each stored
    ''' name. The constant for the second ends in 1960 while its value ends in 1860, so search the
    ''' database by the value. CauseOfDeath equals PFL_US_CENSUS_CAUSEOFDEATH. DeathMonth, later in
    ''' this set, differs from the US MonthOfDeath.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_AGEATDEATH1851 As String = "AgeAtDeath_1851"
    Friend Const PFL_ALL_CENSUS_CAUSEOFDEATH As String = "CauseOfDeath"
    ''' <summary>
    ''' Range and Lot are declared here. Documents declares Range, RangeNo, Lot and LotNo as four
    ''' separate fields, and this set adds Occupied_Range, Occupied_Lot and LotOfPart. A value read
    ''' from a Documents row under RangeNo or LotNo has no field of that name to go to in this set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RANGE As String = "Range"
    Friend Const PFL_ALL_CENSUS_LOT As String = "Lot"
    ''' <summary>
    ''' Acres_Total through Acres_CashValueFarmImplements are eight fields here. Documents and Subst
    ''' declare seven acre fields but not Acres_Total, and three of theirs are spelled differently.
    ''' Acres_CashValueFarm is a prefix of Acres_CashValueFarmImplements, so
    ''' StartsWith("Acres_CashValueFarm") matches both.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ACRESTOTAL As String = "Acres_Total"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERTOTAL As String = "Acres_UnderTotal"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERCROPS As String = "Acres_UnderCrops"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERPASTURE As String = "Acres_UnderPasture"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERORCHARDS As String = "Acres_UnderOrchards"
    ''' <summary>
    ''' The constant name reads UNDERORWOOD, but the value is Acres_Wood, with no Under. Code that
    ''' forms names as Acres_Under plus a word would produce Acres_UnderWood, which matches nothing
    ''' in this set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ACRESUNDERORWOOD As String = "Acres_Wood"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERCASHVALUEFARM As String = "Acres_CashValueFarm"
    Friend Const PFL_ALL_CENSUS_ACRESUNDERCASHVALUEFARMIMPLEMENTS As String = "Acres_CashValueFarmImplements"
    ''' <summary>
    ''' Each crop from Fall to Mangel has one _Acres and one _Bushles field. The order in which a
    ''' pair is declared, such as Barley listing bushels first, does not change which field each
    ''' name means.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FALLACRES As String = "Fall_Acres"
    ''' <summary>
    ''' Eleven crops, Fall through Mangel, give 22 paired names here, and Documents and Subst hold
    ''' the same 22 values. Values match across sets even where constant names differ, as with
    ''' REYACRES here and PFL_DOCUMENTS_Rye_Acres there, so compare sets by value rather than by
    ''' constant name to find the overlap.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FALLBUSHLES As String = "Fall_Bushles"
    Friend Const PFL_ALL_CENSUS_SPRINGACRES As String = "Spring_Acres"
    Friend Const PFL_ALL_CENSUS_SPRINGBUSHLES As String = "Spring_Bushles"
    Friend Const PFL_ALL_CENSUS_BARLEYBUSHLES As String = "Barley_Bushles"
    Friend Const PFL_ALL_CENSUS_BARLEYACRES As String = "Barley_Acres"
    ''' <summary>
    ''' The constant names spell REY, but both values begin with Rye_. A search of the code for RYE
    ''' misses these two constants, and a search of stored field names for Rey finds nothing, so
    ''' search by the value.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_REYACRES As String = "Rye_Acres"
    Friend Const PFL_ALL_CENSUS_REYBUSHLES As String = "Rye_Bushles"
    Friend Const PFL_ALL_CENSUS_PEASACRES As String = "Peas_Acres"
    Friend Const PFL_ALL_CENSUS_PEASBUSHLES As String = "Peas_Bushles"
    Friend Const PFL_ALL_CENSUS_OATSACRES As String = "Oats_Acres"
    Friend Const PFL_ALL_CENSUS_OATSBUSHLES As String = "Oats_Bushles"
    Friend Const PFL_ALL_CENSUS_BUCKACRES As String = "Buck_Acres"
    Friend Const PFL_ALL_CENSUS_BUCKBUSHLES As String = "Buck_Bushles"
    ''' <summary>
    ''' INDIANACRES and INDIANBUSHLES hold IndianCorn_Acres and IndianCorn_Bushles; Corn is in the
    ''' value but not in the constant name. Field_Corn in this set and Produce_IndianCorn in the US
    ''' set are other fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_INDIANACRES As String = "IndianCorn_Acres"
    Friend Const PFL_ALL_CENSUS_INDIANBUSHLES As String = "IndianCorn_Bushles"
    Friend Const PFL_ALL_CENSUS_POTATOESACRES As String = "Potatoes_Acres"
    Friend Const PFL_ALL_CENSUS_POTATOESBUSHLES As String = "Potatoes_Bushles"
    ''' <summary>
    ''' The constant names say TURNIP, but the values say Turnips, plural, as does Field_Turnips.
    ''' The Mangel values stay singular in both places: Mangel_Acres and Field_Mangel.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_TURNIPACRES As String = "Turnips_Acres"
    Friend Const PFL_ALL_CENSUS_TURNIPBUSHLES As String = "Turnips_Bushles"
    Friend Const PFL_ALL_CENSUS_MANGELACRES As String = "Mangel_Acres"
    Friend Const PFL_ALL_CENSUS_MANGELBUSHLES As String = "Mangel_Bushles"
    ''' <summary>
    ''' These two field names have no underscore and end in Bushels, unlike the _Acres and _Bushles
    ''' pairs above. They cannot be built by adding a suffix to the crop name; use the constant.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_CARROTBUSHLES As String = "CarrotsBushels"
    Friend Const PFL_ALL_CENSUS_BEANSBUSHLES As String = "BeansBushels"
    ''' <summary>
    ''' Hops here is a separate field from Plant_Hops in this set and from Produce_Hops in the US
    ''' set. The same holds for Hay against Produce_Hay, CloverSeed against Produce_Clover, and Flax
    ''' against Field_Flax, Field_OtherFlax, Produce_Flax and Produce_Flaxseed. Produce_Flax is a
    ''' prefix of Produce_Flaxseed, so StartsWith("Produce_Flax") matches two US fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HOPS As String = "Hops"
    Friend Const PFL_ALL_CENSUS_HAY As String = "Hay"
    Friend Const PFL_ALL_CENSUS_CLOVERSEED As String = "CloverSeed"
    Friend Const PFL_ALL_CENSUS_FLAX As String = "Flax"
    ''' <summary>
    ''' Wool, MapleSugar and CiderGal are single fields. Stock_Wool and Plant_Maple are different
    ''' names in this set, and the US set has Produce_Wool and Produce_Maple. FulledCloth,
    ''' LinenYards and FlannelYards sit apart from Stock_Cloth and Stock_Linen, which are separate
    ''' fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_WOOL As String = "Wool"
    Friend Const PFL_ALL_CENSUS_MAPLESUGAR As String = "MapleSugar"
    Friend Const PFL_ALL_CENSUS_CIDERGAL As String = "CiderGal"
    Friend Const PFL_ALL_CENSUS_FULLEDCLOTH As String = "FulledCloth"
    Friend Const PFL_ALL_CENSUS_LINENYARDS As String = "LinenYards"
    Friend Const PFL_ALL_CENSUS_FLANNELYARDS As String = "FlannelYards"
    ''' <summary>
    ''' BullsOxen, Steers and MilchCows are three fields. Stock_Milch, Stock_Working, Stock_Cattle,
    ''' MeatCattle, Cows and Cattle, all elsewhere in this set, are further separate fields, and the
    ''' US set adds LiveStock_Milch and LiveStock_Oxes. No name here equals another, so data in one
    ''' is not visible under the others.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_BULLSOXEN As String = "BullsOxen"
    Friend Const PFL_ALL_CENSUS_STEERS As String = "Steers"
    Friend Const PFL_ALL_CENSUS_MILCHCOWS As String = "MilchCows"
    ''' <summary>
    ''' Value is a prefix of ValueLiveStock, three names below, so StartsWith("Value") matches both
    ''' fields. Documents and Subst declare Value but not ValueLiveStock. There, Value is followed
    ''' directly by Colts, Pigs and Butter, while here ValueLiveStock sits between Pigs and Butter.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_VALUE As String = "Value"
    Friend Const PFL_ALL_CENSUS_COLTS As String = "Colts"
    Friend Const PFL_ALL_CENSUS_PIGS As String = "Pigs"
    ''' <summary>
    ''' ValueLiveStock has a capital S in LiveStock, as do the US LiveStock_ names. Of the names
    ''' from Acres_Total to ProduceOrchards, Documents and Subst lack exactly two by value,
    ''' Acres_Total and this one. Three more differ only in spelling.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_VALUELIVESTOCK As String = "ValueLiveStock"
    Friend Const PFL_ALL_CENSUS_BUTTER As String = "Butter"
    Friend Const PFL_ALL_CENSUS_CHEESE As String = "Cheese"
    Friend Const PFL_ALL_CENSUS_BEEF As String = "Beef"
    Friend Const PFL_ALL_CENSUS_PORK As String = "Pork"
    ''' <summary>
    ''' Fish_Dried, Fish_Salted and Fish_Fresh share the prefix Fish_. The Shipping_ fish names
    ''' begin with Shipping_, and Shipping_FishOil contains Fish without starting with it.
    ''' StartsWith("Fish_") therefore matches these three only.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FISHDRIED As String = "Fish_Dried"
    Friend Const PFL_ALL_CENSUS_FISHSALTED As String = "Fish_Salted"
    Friend Const PFL_ALL_CENSUS_FISHFRESH As String = "Fish_Fresh"
    ''' <summary>
    ''' This group mixes two prefixes: Minerals_Kept, Minerals_Value1, Minerals_Value2 and
    ''' Minerals_Value3 against Mineral_Cooper, Mineral_Value and Mineral_Iron. For example,
    ''' Minerals_Kept.StartsWith("Mineral_") is False, because its eighth character is s, not an
    ''' underscore. A filter on Mineral_ therefore skips the four Minerals_ fields, a filter on
    ''' Minerals_ skips every Mineral_ field, and a test on Mineral without the underscore matches
    ''' both kinds.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALSKEPT As String = "Minerals_Kept"
    Friend Const PFL_ALL_CENSUS_MINERALSVALUE1 As String = "Minerals_Value1"
    Friend Const PFL_ALL_CENSUS_MINERALSCOOPER As String = "Mineral_Cooper"
    ''' <summary>
    ''' Mineral_Value has no digit, while the three Minerals_ value fields are numbered 1 to 3. The
    ''' four are separate fields. A loop that builds Minerals_Value plus a counter from 1 to 3
    ''' reaches the three numbered fields and never this one.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALSVALUE As String = "Mineral_Value"
    Friend Const PFL_ALL_CENSUS_MINERALSIRON As String = "Mineral_Iron"
    Friend Const PFL_ALL_CENSUS_MINERALSVALUE2 As String = "Minerals_Value2"
    Friend Const PFL_ALL_CENSUS_MINERALSVALUE3 As String = "Minerals_Value3"
    ''' <summary>
    ''' ProduceOrchards ends the block that Documents and Subst mirror. Those sets stop here, and
    ''' the fields from Concesion onward have no counterpart in them. It is separate from
    ''' Acres_UnderOrchards and from the Plant_ fruit fields below.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PRODUCEORCHARDS As String = "ProduceOrchards"
    ''' <summary>
    ''' Concesion and LotOfPart are stored exactly as written. They appear only in this set and in
    ''' CAN.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_CONCESION As String = "Concesion"
    Friend Const PFL_ALL_CENSUS_LOTOFPART As String = "LotOfPart"
    Friend Const PFL_ALL_CENSUS_AGEATDEATH1960 As String = "AgeAtDeath_1860"
    ''' <summary>
    ''' PrePage and PreLine are fields of their own, separate from Page and Line in the opening
    ''' block, so filling Page does not fill PrePage. Apart from this set, only CAN declares them.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PREPAGE As String = "PrePage"
    Friend Const PFL_ALL_CENSUS_PRELINE As String = "PreLine"
    ''' <summary>
    ''' There are eight Occupied_ fields. Occupied_Acres is a prefix of four others,
    ''' Occupied_AcresImproved, Occupied_AcresPasture, Occupied_AcresSalt and Occupied_AcresGardens,
    ''' so StartsWith("Occupied_Acres") matches five. The constant OCCUPIED_ACRES_PASTURE has an
    ''' underscore before PASTURE, but its value, Occupied_AcresPasture, has none.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_OCCUPIED_RANGE As String = "Occupied_Range"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_LOT As String = "Occupied_Lot"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_OWNER As String = "Occupied_Owner"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_ACRES As String = "Occupied_Acres"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_ACRESIMPROVED As String = "Occupied_AcresImproved"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_ACRES_PASTURE As String = "Occupied_AcresPasture"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_ACRESSALT As String = "Occupied_AcresSalt"
    Friend Const PFL_ALL_CENSUS_OCCUPIED_ACRESGARDENS As String = "Occupied_AcresGardens"
    ''' <summary>
    ''' There are twenty Field_ names. Potatoes is the one crop split into two, Field_PotatoesAcres
    ''' and Field_PotatoesBushles; each other crop has a single Field_ name. Field_Acres is a prefix
    ''' of Field_Acres2, so StartsWith("Field_Acres") matches two fields. Field_Flax does not start
    ''' Field_OtherFlax, so a prefix filter on Field_Flax finds only one of the two flax fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FIELD_ACRES As String = "Field_Acres"
    Friend Const PFL_ALL_CENSUS_FIELD_SPRING As String = "Field_Spring"
    Friend Const PFL_ALL_CENSUS_FIELD_FALL As String = "Field_Fall"
    Friend Const PFL_ALL_CENSUS_FIELD_BARLEY As String = "Field_Barley"
    Friend Const PFL_ALL_CENSUS_FIELD_OATS As String = "Field_Oats"
    Friend Const PFL_ALL_CENSUS_FIELD_RYE As String = "Field_Rye"
    Friend Const PFL_ALL_CENSUS_FIELD_PEAS As String = "Field_Peas"
    Friend Const PFL_ALL_CENSUS_FIELD_BEANS As String = "Field_Beans"
    Friend Const PFL_ALL_CENSUS_FIELD_BUCK As String = "Field_Buck"
    Friend Const PFL_ALL_CENSUS_FIELD_CORN As String = "Field_Corn"
    Friend Const PFL_ALL_CENSUS_FIELD_POTATOESACRES As String = "Field_PotatoesAcres"
    Friend Const PFL_ALL_CENSUS_FIELD_POTATOEBUSHLES As String = "Field_PotatoesBushles"
    Friend Const PFL_ALL_CENSUS_FIELD_TURNIPS As String = "Field_Turnips"
    Friend Const PFL_ALL_CENSUS_FIELD_MANGEL As String = "Field_Mangel"
    Friend Const PFL_ALL_CENSUS_FIELD_CARROTS As String = "Field_Carrots"
    Friend Const PFL_ALL_CENSUS_FIELD_ACRES2 As String = "Field_Acres2"
    Friend Const PFL_ALL_CENSUS_FIELD_TONS As String = "Field_Tons"
    Friend Const PFL_ALL_CENSUS_FIELD_GRASS As String = "Field_Grass"
    Friend Const PFL_ALL_CENSUS_FIELD_FLAX As String = "Field_Flax"
    Friend Const PFL_ALL_CENSUS_FIELD_OTHERFLAX As String = "Field_OtherFlax"
    ''' <summary>
    ''' There are six Plant_ fields: Hops, Tobacco, Grapes, Apples, Pears and Maple. Plant_Tobacco
    ''' resembles the US Produce_Tobacco only in wording; the two are different fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PLANT_HOPS As String = "Plant_Hops"
    Friend Const PFL_ALL_CENSUS_PLANT_TOBACCO As String = "Plant_Tobacco"
    Friend Const PFL_ALL_CENSUS_PLANT_GRAPES As String = "Plant_Grapes"
    Friend Const PFL_ALL_CENSUS_PLANT_APPLES As String = "Plant_Apples"
    Friend Const PFL_ALL_CENSUS_PLANT_PEARS As String = "Plant_Pears"
    Friend Const PFL_ALL_CENSUS_PLANT_MAPLE As String = "Plant_Maple"
    ''' <summary>
    ''' There are twenty-seven Stock_ fields, and three pairs share a stem: Stock_Cattle with
    ''' Stock_CattleKilled, Stock_Sheep with Stock_SheepKilled, and Stock_Swine with
    ''' Stock_SwineKilled. For example, Stock_CattleKilled.StartsWith("Stock_Cattle") is True, so a
    ''' prefix lookup for the cattle count also returns the killed count. Compare names with
    ''' equality instead.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_STOCK_HORSESOVER3 As String = "Stock_HorsesOver3"
    Friend Const PFL_ALL_CENSUS_STOCK_COLTS As String = "Stock_Colts"
    Friend Const PFL_ALL_CENSUS_STOCK_WORKING As String = "Stock_Working"
    Friend Const PFL_ALL_CENSUS_STOCK_MILCH As String = "Stock_Milch"
    Friend Const PFL_ALL_CENSUS_STOCK_CATTLE As String = "Stock_Cattle"
    Friend Const PFL_ALL_CENSUS_STOCK_SHEEP As String = "Stock_Sheep"
    Friend Const PFL_ALL_CENSUS_STOCK_SWINE As String = "Stock_Swine"
    Friend Const PFL_ALL_CENSUS_STOCK_HIVES As String = "Stock_Hives"
    Friend Const PFL_ALL_CENSUS_STOCK_CATTLEKILLED As String = "Stock_CattleKilled"
    Friend Const PFL_ALL_CENSUS_STOCK_SHEEPKILLED As String = "Stock_SheepKilled"
    Friend Const PFL_ALL_CENSUS_STOCK_SWINEKILLED As String = "Stock_SwineKilled"
    Friend Const PFL_ALL_CENSUS_STOCK_BUTTER As String = "Stock_Butter"
    Friend Const PFL_ALL_CENSUS_STOCK_CHEESE As String = "Stock_Cheese"
    Friend Const PFL_ALL_CENSUS_STOCK_HONEY As String = "Stock_Honey"
    Friend Const PFL_ALL_CENSUS_STOCK_WOOL As String = "Stock_Wool"
    Friend Const PFL_ALL_CENSUS_STOCK_CLOTH As String = "Stock_Cloth"
    Friend Const PFL_ALL_CENSUS_STOCK_LINEN As String = "Stock_Linen"
    Friend Const PFL_ALL_CENSUS_STOCK_SKINS As String = "Stock_Skins"
    Friend Const PFL_ALL_CENSUS_STOCK_MUSK As String = "Stock_Musk"
    Friend Const PFL_ALL_CENSUS_STOCK_MINSK As String = "Stock_Minsk"
    Friend Const PFL_ALL_CENSUS_STOCK_OTTERS As String = "Stock_Otters"
    Friend Const PFL_ALL_CENSUS_STOCK_SEALS As String = "Stock_Seals"
    Friend Const PFL_ALL_CENSUS_STOCK_FOXES As String = "Stock_Foxes"
    Friend Const PFL_ALL_CENSUS_STOCK_BEARS As String = "Stock_Bears"
    Friend Const PFL_ALL_CENSUS_STOCK_MOOSE As String = "Stock_Moose"
    Friend Const PFL_ALL_CENSUS_STOCK_FURS As String = "Stock_Furs"
    Friend Const PFL_ALL_CENSUS_STOCK_MARTINS As String = "Stock_Martins"
    ''' <summary>
    ''' Five RS_ fields: Total, Town, Dwelling, Warehouse and Barns. The REOwned_ and REOtherwise_
    ''' groups below reuse Total, Town, Dwelling and Barns, but say Stores where this group says
    ''' Warehouse and add Silos and a manufacturing field. The three groups therefore do not line up
    ''' suffix for suffix.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RS_TOTAL As String = "RS_Total"
    Friend Const PFL_ALL_CENSUS_RS_TOWN As String = "RS_Town"
    Friend Const PFL_ALL_CENSUS_RS_DWELLING As String = "RS_Dwelling"
    Friend Const PFL_ALL_CENSUS_RS_WAREHOUSE As String = "RS_Warehouse"
    Friend Const PFL_ALL_CENSUS_RS_BARNS As String = "RS_Barns"
    ''' <summary>
    ''' INS_ID, INS_Buildings and INS_Inmates are separate from Houses_InstitutionID,
    ''' Houses_Buildings and Houses_Inmates later in this set. The suffixes Buildings and Inmates
    ''' occur under both prefixes, so a lookup that strips the prefix and matches on the suffix
    ''' would merge fields that are stored apart.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_INS_ID As String = "INS_ID"
    Friend Const PFL_ALL_CENSUS_INS_BUILDINGS As String = "INS_Buildings"
    Friend Const PFL_ALL_CENSUS_INS_INMATES As String = "INS_Inmates"
    ''' <summary>
    ''' There are eight VH_ fields. VH_Horse is a different field from Horses and Stock_HorsesOver3
    ''' in this set and from Horse in the FOR set, although a contains test on Horse matches all
    ''' four names.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_VH_CARRIAGE As String = "VH_Carriage"
    Friend Const PFL_ALL_CENSUS_VH_CARS As String = "VH_Cars"
    Friend Const PFL_ALL_CENSUS_VH_PLEASURE As String = "VH_Pleasure"
    Friend Const PFL_ALL_CENSUS_VH_CULTIVATORS As String = "VH_Cultivators"
    Friend Const PFL_ALL_CENSUS_VH_RASPERS As String = "VH_Raspers"
    Friend Const PFL_ALL_CENSUS_VH_HORSE As String = "VH_Horse"
    Friend Const PFL_ALL_CENSUS_VH_TRASHING As String = "VH_Trashing"
    Friend Const PFL_ALL_CENSUS_VH_FLANNING As String = "VH_Flanning"
    ''' <summary>
    ''' MW, Married and School are separate fields. MW has the same value as PFL_US_CENSUS_MW,
    ''' Married as PFL_US_CENSUS_MARRIED, and School as PFL_US_CENSUS_SCHOOL and PFL_US_SCHOOL.
    ''' MarriedMonth, later in this set, starts with Married, so StartsWith("Married") matches two
    ''' fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MW As String = "MW"
    Friend Const PFL_ALL_CENSUS_MARRIED As String = "Married"
    Friend Const PFL_ALL_CENSUS_SCHOOL As String = "School"
    ''' <summary>
    ''' Deaf, Blind and Mind are three fields. Blind has the same value in the UK set and under
    ''' PFL_US_BLIND, and Deaf the same value under PFL_US_DEAF and PFL_US_CENSUS_DEAF. The US names
    ''' also include Blindc, BlindForm and others that start with Blind, so only the exact value
    ''' Blind identifies this field there.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DEAF As String = "Deaf"
    Friend Const PFL_ALL_CENSUS_BLIND As String = "Blind"
    Friend Const PFL_ALL_CENSUS_MIND As String = "Mind"
    ''' <summary>
    ''' The stored value is EhtnicOrigin, character for character. A search of field names for the
    ''' text Ethnic finds nothing. A search for Origin finds it, and also the separate Origin field
    ''' later in this set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_EHTNICOROGIN As String = "EhtnicOrigin"
    ''' <summary>
    ''' House and Farm have the same values as PFL_US_CENSUS_HOUSE, PFL_US_CENSUS_FARM and
    ''' PFL_US_FARM. In this set, House is a prefix of the eight Houses_ fields, so
    ''' StartsWith("House") matches nine names. In the US block, FarmB is separate from Farm but
    ''' starts with it.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HOUSE As String = "House"
    Friend Const PFL_ALL_CENSUS_FARM As String = "Farm"
    ''' <summary>
    ''' FixedCapital and FloatingCapital are two fields. The US set has a single Capital field,
    ''' which equals neither. EndsWith("Capital") over both sets matches all three.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FIXEDCAPITAL As String = "FixedCapital"
    Friend Const PFL_ALL_CENSUS_FLOATINGCAPITAL As String = "FloatingCapital"
    ''' <summary>
    ''' There are six Employed_ fields. The constant EMPLOYED_BOYESUNDER16 holds
    ''' Employed_BoysUnder16, and EMPLOYED_PAYED holds Employed_Payed. The US set's WagesPaid,
    ''' Wages_Male and Wages_Female equal no Employed_ name, so no value here moves to a US row
    ''' under the same string.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_EMPLOYED_MONTHOPERATION As String = "Employed_MonthOperation"
    Friend Const PFL_ALL_CENSUS_EMPLOYED_MALEOVER16 As String = "Employed_MaleOver16"
    Friend Const PFL_ALL_CENSUS_EMPLOYED_FEMALEOVER16 As String = "Employed_FemaleOver16"
    Friend Const PFL_ALL_CENSUS_EMPLOYED_BOYESUNDER16 As String = "Employed_BoysUnder16"
    Friend Const PFL_ALL_CENSUS_EMPLOYED_GIRLSUNDER16 As String = "Employed_GirlsUnder16"
    Friend Const PFL_ALL_CENSUS_EMPLOYED_PAYED As String = "Employed_Payed"
    ''' <summary>
    ''' MovingPower_Kind and MovingPower_Force resemble Motive_Kind and Motive_Horsepower in the US
    ''' set only in wording. The values differ, so each set keeps its own pair of names.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MOVINGPOWER_KIND As String = "MovingPower_Kind"
    Friend Const PFL_ALL_CENSUS_MOVINGPOWER_FORCE As String = "MovingPower_Force"
    ''' <summary>
    ''' Raw_Kind, Raw_Quantities and Raw_Value use the singular forms Kind and Value. The US set has
    ''' Raw_Kinds and Raw_Values, plural, plus Raw_Materials and Raw_Power. For example, Raw_Kind is
    ''' a prefix of Raw_Kinds, so StartsWith("Raw_Kind") on a US field list matches Raw_Kinds, while
    ''' an equality test finds nothing there.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RAW_KIND As String = "Raw_Kind"
    Friend Const PFL_ALL_CENSUS_RAW_QUANTITIES As String = "Raw_Quantities"
    Friend Const PFL_ALL_CENSUS_RAW_VALUE As String = "Raw_Value"
    ''' <summary>
    ''' The constant PRODUCTS_VALUES holds the singular Products_Value. The US set's similar names,
    ''' Production_Kinds, Production_Quantities, Production_Values and Produce_Value, equal no
    ''' Products_ name.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_PRODUCTS_KIND As String = "Products_Kind"
    Friend Const PFL_ALL_CENSUS_PRODUCTS_QUANTITIES As String = "Products_Quantities"
    Friend Const PFL_ALL_CENSUS_PRODUCTS_VALUES As String = "Products_Value"
    ''' <summary>
    ''' BornLast12Month, DeathMonth and MarriedMonth put the event first and Month last. The US set
    ''' reverses that order in MonthBornID, MonthOfDeath and MonthMarriedID, and two of those end in
    ''' ID. Code that maps between the sets needs an explicit table of names, not a rule for
    ''' rewriting one name into the other.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_BORNLAST12MONTH As String = "BornLast12Month"
    Friend Const PFL_ALL_CENSUS_DEATHMONTH As String = "DeathMonth"
    Friend Const PFL_ALL_CENSUS_MARRIEDMONTH As String = "MarriedMonth"
    ''' <summary>
    ''' Vessels is a single field, separate from Shipping_VesselsNum and Shipping_VesselsMen.
    ''' Construction, two names below, is separate from Houses_InConstruction.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_VESSELS As String = "Vessels"
    Friend Const PFL_ALL_CENSUS_CONSTRUCTION As String = "Construction"
    ''' <summary>
    ''' Inhabited and Uninhabited are two fields, and Houses_Inhabited is a third. The UK set uses
    ''' HouseInh and HouseUnInh, which equal none of them. There, the letter after Un is a capital
    ''' I; here, in Uninhabited, it is lower case.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_INHABITED As String = "Inhabited"
    Friend Const PFL_ALL_CENSUS_UNINHABITED As String = "Uninhabited"
    ''' <summary>
    ''' Families here and Houses_Families later are two fields. With FamilyNo and Fam, this set has
    ''' four names that contain Fam, so a contains test on Fam matches four fields, and a contains
    ''' test on Families matches two.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FAMILIES As String = "Families"
    ''' <summary>
    ''' Father_PlaceBorn and Mother_PlaceBorn have an underscore and end in PlaceBorn. The US set
    ''' uses FatherBorn, MotherBorn, FatherBornB and MotherBornB, and the PFL_US_ block uses
    ''' FatherPlace and MotherPlace. None of them equals a name here.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FATHERPLACEBORN As String = "Father_PlaceBorn"
    Friend Const PFL_ALL_CENSUS_MOTHERPLACEBORN As String = "Mother_PlaceBorn"
    ''' <summary>
    ''' FrenchCanadian is separate from French, a later field of this set. French is a prefix of
    ''' FrenchCanadian, so StartsWith("French") matches both fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FRENCHCANADIAN As String = "FrenchCanadian"
    ''' <summary>
    ''' There are seventeen Forest_ fields. Forest_Other is a prefix of Forest_OtherSquare, so
    ''' StartsWith("Forest_Other") matches two. The constant FORESTNHICKORY holds Forest_Hickory,
    ''' and FORESTSPARCE holds Forest_Sparce, which must be used as written.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_FORESTWHITE As String = "Forest_White"
    Friend Const PFL_ALL_CENSUS_FORESTRED As String = "Forest_Red"
    Friend Const PFL_ALL_CENSUS_FORESTSQUARE As String = "Forest_Square"
    Friend Const PFL_ALL_CENSUS_FORESTSIDED As String = "Forest_Sided"
    Friend Const PFL_ALL_CENSUS_FORESTBIRCH As String = "Forest_Birch"
    Friend Const PFL_ALL_CENSUS_FORESTELM As String = "Forest_Elm"
    Friend Const PFL_ALL_CENSUS_FORESTBLACK As String = "Forest_Black"
    Friend Const PFL_ALL_CENSUS_FORESTOTHER As String = "Forest_Other"
    Friend Const PFL_ALL_CENSUS_FORESTNHICKORY As String = "Forest_Hickory"
    Friend Const PFL_ALL_CENSUS_FORESTOTHERSQUARE As String = "Forest_OtherSquare"
    Friend Const PFL_ALL_CENSUS_FORESTPINE As String = "Forest_Pine"
    Friend Const PFL_ALL_CENSUS_FORESTSPRUCE As String = "Forest_Spruce"
    Friend Const PFL_ALL_CENSUS_FORESTSPARCE As String = "Forest_Sparce"
    Friend Const PFL_ALL_CENSUS_FORESTSTAVES As String = "Forest_Staves"
    Friend Const PFL_ALL_CENSUS_FORESTLATH As String = "Forest_Lath"
    Friend Const PFL_ALL_CENSUS_FORESTTANBARK As String = "Forest_Tanbark"
    Friend Const PFL_ALL_CENSUS_FORESTFINEWOOD As String = "Forest_Finewood"
    ''' <summary>
    ''' There are thirty-one Shipping_ fields. The constants BARGESHARES, BARGESTONNAGE, VESSELSNUM,
    ''' VESSELSMEN, BOATSNUM, BOATSMEN, SHOREMEN and SHIPPNGGOD do not contain SHIPPING in their
    ''' names, yet each value begins with Shipping_. A prefix filter on Shipping_ over the values
    ''' catches all 31, while a search of constant names for SHIPPING finds fewer.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_SHIPPINGSTEAMSHARES As String = "Shipping_SteamShares"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSTEAMTONNAGE As String = "Shipping_SteamTonnage"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSAILINGSHARES As String = "Shipping_SailingShares"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSAILINGTONNAGE As String = "Shipping_SailingTonnage"
    Friend Const PFL_ALL_CENSUS_BARGESHARES As String = "Shipping_BargesShares"
    Friend Const PFL_ALL_CENSUS_BARGESTONNAGE As String = "Shipping_BargesTonnage"
    Friend Const PFL_ALL_CENSUS_VESSELSNUM As String = "Shipping_VesselsNum"
    Friend Const PFL_ALL_CENSUS_VESSELSMEN As String = "Shipping_VesselsMen"
    Friend Const PFL_ALL_CENSUS_BOATSNUM As String = "Shipping_BoatsNum"
    Friend Const PFL_ALL_CENSUS_BOATSMEN As String = "Shipping_BoatsMen"
    Friend Const PFL_ALL_CENSUS_SHOREMEN As String = "Shipping_Shoremen"
    Friend Const PFL_ALL_CENSUS_SHIPPINGNETS As String = "Shipping_Nets"
    Friend Const PFL_ALL_CENSUS_SHIPPINGWEIR As String = "Shipping_Weir"
    ''' <summary>
    ''' The constant SHIPPNGGOD holds Shipping_Cod. Shipping_Cod is a prefix of
    ''' Shipping_CodLiverOil, so StartsWith("Shipping_Cod") is True for both; use equality to pick
    ''' one.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_SHIPPNGGOD As String = "Shipping_Cod"
    Friend Const PFL_ALL_CENSUS_SHIPPINGHADDOCK As String = "Shipping_Haddock"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSOUNDS As String = "Shipping_Sounds"
    Friend Const PFL_ALL_CENSUS_SHIPPINGHERRINGS As String = "Shipping_Herrings"
    Friend Const PFL_ALL_CENSUS_SHIPPINGGAS As String = "Shipping_Gas"
    Friend Const PFL_ALL_CENSUS_SHIPPINGMACKEREL As String = "Shipping_Mackerel"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSARDINED As String = "Shipping_Sardines"
    Friend Const PFL_ALL_CENSUS_SHIPPINGHALIBUT As String = "Shipping_Halibut"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSALMON As String = "Shipping_Salmon"
    Friend Const PFL_ALL_CENSUS_SHIPPINGSHAD As String = "Shipping_Shad"
    Friend Const PFL_ALL_CENSUS_SHIPPINGEELS As String = "Shipping_Eels"
    Friend Const PFL_ALL_CENSUS_SHIPPINGWHITEFISH As String = "Shipping_WhiteFish"
    Friend Const PFL_ALL_CENSUS_SHIPPINGTROUT As String = "Shipping_Trout"
    Friend Const PFL_ALL_CENSUS_SHIPPINGOTHERFISHES As String = "Shipping_OtherFishes"
    Friend Const PFL_ALL_CENSUS_SHIPPINGROES As String = "Shipping_Roes"
    Friend Const PFL_ALL_CENSUS_SHIPPINGOYSTERS As String = "Shipping_Oysters"
    Friend Const PFL_ALL_CENSUS_SHIPPINGCODLIVEROIL As String = "Shipping_CodLiverOil"
    Friend Const PFL_ALL_CENSUS_SHIPPINGFISHOIL As String = "Shipping_FishOil"
    ''' <summary>
    ''' From Mineral_Gold to Mineral_Roofing there are 18 constants but only 16 values not seen
    ''' before, because MINERALCOOPER and MINERALIRON repeat Mineral_Cooper and Mineral_Iron from
    ''' the earlier group. A column list built by collecting every constant of this set must drop
    ''' duplicate values, or the same field appears in it twice.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALGOLD As String = "Mineral_Gold"
    Friend Const PFL_ALL_CENSUS_MINERALSILVER As String = "Mineral_Silver"
    ''' <summary>
    ''' This value equals PFL_ALL_CENSUS_MINERALSCOOPER, so both constants address the one
    ''' Mineral_Cooper field. They are separate constants, so changing either value alone would make
    ''' the two names point at different fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALCOOPER As String = "Mineral_Cooper"
    ''' <summary>
    ''' Equal to PFL_ALL_CENSUS_MINERALSIRON, so both names resolve to the single Mineral_Iron
    ''' field. Keep the two values identical, or code using one name and code using the other will
    ''' read and write different fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALIRON As String = "Mineral_Iron"
    ''' <summary>
    ''' Several constant names in this group spell the prefix MINRAL, MINARAL or MINAREAL, but every
    ''' value starts with Mineral_. Values such as Mineral_Phoshpate and Mineral_Petries are the
    ''' stored names, so use the constants rather than retyping them.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALPETRIES As String = "Mineral_Petries"
    Friend Const PFL_ALL_CENSUS_MINERALMANGANESE As String = "Mineral_Manganese"
    Friend Const PFL_ALL_CENSUS_MINERALLEAD As String = "Mineral_Lead"
    Friend Const PFL_ALL_CENSUS_MINRALCOAL As String = "Mineral_Coal"
    Friend Const PFL_ALL_CENSUS_MINERALPEAT As String = "Mineral_Peat"
    Friend Const PFL_ALL_CENSUS_MINERALPLUMBANGO As String = "Mineral_Plumbango"
    Friend Const PFL_ALL_CENSUS_MINARALGYPSUM As String = "Mineral_Gypsum"
    Friend Const PFL_ALL_CENSUS_MINARALPHOSPHATE As String = "Mineral_Phoshpate"
    Friend Const PFL_ALL_CENSUS_MINAREALMICA As String = "Mineral_Mica"
    Friend Const PFL_ALL_CENSUS_MINARALCRUDE As String = "Mineral_Crude"
    Friend Const PFL_ALL_CENSUS_MINERALSALT As String = "Mineral_Salt"
    Friend Const PFL_ALL_CENSUS_MINERALGRAINED As String = "Mineral_Grained"
    ''' <summary>
    ''' The constant MINERALBUILDINGS holds the singular Mineral_Building, while Houses_Buildings
    ''' and INS_Buildings in this set end in the plural Buildings.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MINERALBUILDINGS As String = "Mineral_Building"
    Friend Const PFL_ALL_CENSUS_MINERALROOFING As String = "Mineral_Roofing"
    ''' <summary>
    ''' Habilitation is a single field. Apart from this set, only the CAN set declares it.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HABILITIATION As String = "Habilitation"
    ''' <summary>
    ''' There are eight Houses_ fields. Houses_InConstruction differs from Construction,
    ''' Houses_Inhabited from Inhabited, Houses_Families from Families and Houses_Rooms from Rooms,
    ''' all in this set. Houses_InstitutionID ends in ID but is not INS_ID.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_HOUSES_INCONSTRUCTION As String = "Houses_InConstruction"
    Friend Const PFL_ALL_CENSUS_HOUSES_INMATES As String = "Houses_Inmates"
    Friend Const PFL_ALL_CENSUS_HOUSES_VACANT As String = "Houses_Vacant"
    Friend Const PFL_ALL_CENSUS_HOUSES_INHABITED As String = "Houses_Inhabited"
    Friend Const PFL_ALL_CENSUS_HOUSES_INSTITUTIONID As String = "Houses_InstitutionID"
    Friend Const PFL_ALL_CENSUS_HOUSES_BUILDINGS As String = "Houses_Buildings"
    Friend Const PFL_ALL_CENSUS_HOUSES_FAMILIES As String = "Houses_Families"
    Friend Const PFL_ALL_CENSUS_HOUSES_ROOMS As String = "Houses_Rooms"
    ''' <summary>
    ''' REOwned_ and REOtherwise_ each have seven fields, with suffixes in the same order: Total,
    ''' Town, Dwelling, Stores, Barns, Silos and a manufacturing field. The owned one is stored as
    ''' REOwned_Manifacturing and the other as REOtherwise_Manufacturing. Replacing REOwned_ with
    ''' REOtherwise_ in each owned name therefore gives six declared names and, on the seventh,
    ''' REOtherwise_Manifacturing, which no constant holds.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_REOWNED_TOTAL As String = "REOwned_Total"
    Friend Const PFL_ALL_CENSUS_REOWNED_TOWN As String = "REOwned_Town"
    Friend Const PFL_ALL_CENSUS_REOWNED_DWELLING As String = "REOwned_Dwelling"
    Friend Const PFL_ALL_CENSUS_REOWNED_STORES As String = "REOwned_Stores"
    Friend Const PFL_ALL_CENSUS_REOWNED_BARNS As String = "REOwned_Barns"
    Friend Const PFL_ALL_CENSUS_REOWNED_SILOS As String = "REOwned_Silos"
    Friend Const PFL_ALL_CENSUS_REOWNED_MANUFACTURING As String = "REOwned_Manifacturing"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_TOTAL As String = "REOtherwise_Total"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_TOWN As String = "REOtherwise_Town"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_DWELLING As String = "REOtherwise_Dwelling"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_STORES As String = "REOtherwise_Stores"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_BARNS As String = "REOtherwise_Barns"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_SILOS As String = "REOtherwise_Silos"
    Friend Const PFL_ALL_CENSUS_REOTHERWISE_MANUFACTURING As String = "REOtherwise_Manufacturing"
    ''' <summary>
    ''' Church_ has three fields and SundaySchool_ has three, and each group starts with a
    ''' ReligionID field. PublicSchool_ has six, ending in Day, MonthID and Year, the same
    ''' three-part date layout as the Enumerated_ group after Reason.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_CHURCH_RELIGIONID As String = "Church_ReligionID"
    Friend Const PFL_ALL_CENSUS_CHURCH_COMMUNICANTS As String = "Church_Communicants"
    Friend Const PFL_ALL_CENSUS_CHURCH_CAPACITY As String = "Church_Capacity"
    Friend Const PFL_ALL_CENSUS_SUNDAYSCHOOL_RELIGIONID As String = "SundaySchool_ReligionID"
    Friend Const PFL_ALL_CENSUS_SUNDAYSCHOOL_OFFICERS As String = "SundaySchool_Officers"
    Friend Const PFL_ALL_CENSUS_SUNDAYSCHOOL_SCHOLARS As String = "SundaySchool_Scholars"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_ROOMS As String = "PublicSchool_Rooms"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_TEACHERS As String = "PublicSchool_Teachers"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_SCHOLARS As String = "PublicSchool_Scholars"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_DAY As String = "PublicSchool_Day"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_MONTHID As String = "PublicSchool_MonthID"
    Friend Const PFL_ALL_CENSUS_PUBLICSCHOOL_YEAR As String = "PublicSchool_Year"
    Friend Const PFL_ALL_CENSUS_REASON As String = "Reason"
    Friend Const PFL_ALL_CENSUS_ENUMERATED_DAY As String = "Enumerated_Day"
    Friend Const PFL_ALL_CENSUS_ENUMERATED_MONTHID As String = "Enumerated_MonthID"
    Friend Const PFL_ALL_CENSUS_ENUMERATED_YEAR As String = "Enumerated_Year"
    ''' <summary>
    ''' DW and Fam are separate from DwellingNo and FamilyNo at the top of this set. The US set
    ''' spells its field Dw, which a case-sensitive comparison treats as a different name.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DW As String = "DW"
    Friend Const PFL_ALL_CENSUS_FAM As String = "Fam"
    ''' <summary>
    ''' The constant YEARIMIGRANTED holds YearImmigranted, the same value as PFL_US_YEARIMMIGRANTED.
    ''' YearNat is a separate field. The PFL_US_ block has Nat and Naturalization, and neither
    ''' equals YearNat.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_YEARIMIGRANTED As String = "YearImmigranted"
    Friend Const PFL_ALL_CENSUS_YEARNAT As String = "YearNat"
    ''' <summary>
    ''' Origin, OwnMeans, Employers, Employee and OwnAccount follow. Employers here is plural, while
    ''' the UK set's field is Employer, singular, and both sets have Employee. A value moved between
    ''' the UK and all-census kinds needs Employers and Employer mapped by hand.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ORIGIN As String = "Origin"
    Friend Const PFL_ALL_CENSUS_OWNMEANS As String = "OwnMeans"
    Friend Const PFL_ALL_CENSUS_EMPLOYERS As String = "Employers"
    Friend Const PFL_ALL_CENSUS_EMPLOYEE As String = "Employee"
    Friend Const PFL_ALL_CENSUS_OWNACCOUNT As String = "OwnAccount"
    ''' <summary>
    ''' WorkingTrade, MonthFactory, MonthHome and MonthOther are four fields. In this set
    ''' StartsWith("Month") matches five fields: Month, MonthFactory, MonthHome, MonthOther and
    ''' MonthSchool. Use equality to address the opening Month field.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_WORKINGTRADE As String = "WorkingTrade"
    Friend Const PFL_ALL_CENSUS_MONTHFACTORY As String = "MonthFactory"
    Friend Const PFL_ALL_CENSUS_MONTHHOME As String = "MonthHome"
    Friend Const PFL_ALL_CENSUS_MONTHOTHER As String = "MonthOther"
    ''' <summary>
    ''' Earnings, ExtraEarnings and TotalEarnings are three fields; the constant for the last is
    ''' TOTALEARNING, without an s. EndsWith("Earnings") matches all three. Wages is a separate
    ''' field and is not matched by that test.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_EARNINGS As String = "Earnings"
    Friend Const PFL_ALL_CENSUS_EXTRAEARNINGS As String = "ExtraEarnings"
    Friend Const PFL_ALL_CENSUS_SM As String = "SM"
    ''' <summary>
    ''' Read and Write are two fields, and ReadWrite, later in this set, is a third. Read is a
    ''' prefix of ReadWrite, so StartsWith("Read") matches two fields. FOR, CAN and US share Read
    ''' and Write, and the US set also declares ReadWrite.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_READ As String = "Read"
    Friend Const PFL_ALL_CENSUS_WRITE As String = "Write"
    ''' <summary>
    ''' English, French and MotherTongue are three fields. English and MotherTongue equal
    ''' PFL_US_ENGLISH and PFL_US_MOTHERTONGUE. The PFL_US_ block adds FatherTongue and Language,
    ''' and Language also appears in the UK set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_ENGLISH As String = "English"
    Friend Const PFL_ALL_CENSUS_FRENCH As String = "French"
    Friend Const PFL_ALL_CENSUS_MOTHERTONGUE As String = "MotherTongue"
    Friend Const PFL_ALL_CENSUS_INFIRMITIES As String = "Infirmities"
    Friend Const PFL_ALL_CENSUS_POSTOFFICE As String = "PostOffice"
    ''' <summary>
    ''' Cows and Cattle are two fields, and Cattle has the same value in the FOR set. MeatCattle and
    ''' Stock_Cattle also end in Cattle, so EndsWith("Cattle") matches three fields of this set.
    ''' Stock_CattleKilled is not among them.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_COWS As String = "Cows"
    Friend Const PFL_ALL_CENSUS_CATTLE As String = "Cattle"
    ''' <summary>
    ''' Section has the same value in Documents and Subst. Township differs from their TownshipNo,
    ''' and those sets also declare SectionNo. Meridian appears only in this set and in CAN.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_SECTION As String = "Section"
    Friend Const PFL_ALL_CENSUS_TOWNSHIP As String = "Township"
    Friend Const PFL_ALL_CENSUS_MERIDIAN As String = "Meridian"
    ''' <summary>
    ''' Status also appears in the UK and US sets, BirthYear in Documents and Subst, and Industry in
    ''' Documents, UK, Subst and under PFL_US_INDUSTRY. UsualIndustry in the US block ends in
    ''' Industry but is a separate field, so EndsWith("Industry") over US names matches two.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_STATUS As String = "Status"
    Friend Const PFL_ALL_CENSUS_BIRTHYEAR As String = "BirthYear"
    Friend Const PFL_ALL_CENSUS_INDUSTRY As String = "Industry"
    Friend Const PFL_ALL_CENSUS_OTHERWORK As String = "OtherWork"
    ''' <summary>
    ''' MicianIndian, Radio and ClassWorkers are stored as written. Radio equals PFL_US_RADIO, so
    ''' that field can be carried between this kind and a US row under one string.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_MICIANINDIAN As String = "MicianIndian"
    Friend Const PFL_ALL_CENSUS_RADIO As String = "Radio"
    Friend Const PFL_ALL_CENSUS_CLASSWORKERS As String = "ClassWorkers"
    Friend Const PFL_ALL_CENSUS_READWRITE As String = "ReadWrite"
    Friend Const PFL_ALL_CENSUS_TOTALEARNING As String = "TotalEarnings"
    ''' <summary>
    ''' The constant AMMOUNT holds Ammount. Rooms, also declared in the UK set, is separate from
    ''' Houses_Rooms here. Kind is a suffix of MovingPower_Kind, Raw_Kind and Products_Kind, so
    ''' EndsWith("Kind") matches four fields of this set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_AMMOUNT As String = "Ammount"
    Friend Const PFL_ALL_CENSUS_ROOMS As String = "Rooms"
    Friend Const PFL_ALL_CENSUS_KIND As String = "Kind"
    ''' <summary>
    ''' Residence1935 keeps its digits as part of the stored name. YearResidence, two names below,
    ''' also contains Residence. The FOR set's Residence equals neither, so a contains test on
    ''' Residence across sets matches three different fields.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RESIDENCE1935 As String = "Residence1935"
    ''' <summary>
    ''' Race, YearResidence, YearSchool, AgeLeftSchool, IfSchool and MonthSchool are six fields. The
    ''' constant AGEAFTERLEFTSCHOOL holds AgeLeftSchool. School, YearSchool, AgeLeftSchool, IfSchool
    ''' and MonthSchool all end in School, so EndsWith("School") matches five fields of this set.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_RACE As String = "Race"
    Friend Const PFL_ALL_CENSUS_YEARRESIDENCE As String = "YearResidence"
    Friend Const PFL_ALL_CENSUS_YEARSCHOOL As String = "YearSchool"
    Friend Const PFL_ALL_CENSUS_AGEAFTERLEFTSCHOOL As String = "AgeLeftSchool"
    Friend Const PFL_ALL_CENSUS_IFSCHOOL As String = "IfSchool"
    Friend Const PFL_ALL_CENSUS_MONTHSCHOOL As String = "MonthSchool"
    ''' <summary>
    ''' TbLast5Years and TBNow begin with the same two letters in different case, Tb and TB. A
    ''' case-sensitive StartsWith("TB") finds TBNow only, while a case-insensitive one finds both.
    ''' ChestXRay follows as a separate field.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_TBLAST5YEARS As String = "TbLast5Years"
    Friend Const PFL_ALL_CENSUS_TBNOW As String = "TBNow"
    Friend Const PFL_ALL_CENSUS_CHESTXRAY As String = "ChestXRay"
    ''' <summary>
    ''' The constant WEEKSUNMPLOYER holds WeeksUnemployer. Wages has the same value as
    ''' PFL_US_CENSUS_WAGES and PFL_US_WAGES. Per is a separate field.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_WEEKSUNMPLOYER As String = "WeeksUnemployer"
    Friend Const PFL_ALL_CENSUS_WAGES As String = "Wages"
    Friend Const PFL_ALL_CENSUS_PER As String = "Per"
    Friend Const PFL_ALL_CENSUS_OCCUPATIONIN1935 As String = "Occupationin1935ID"
#End Region

#Region " Delete "
    ''' <summary>
    ''' Stored-query names follow one pattern: qryPeopleFileLink, then the record kind, then the
    ''' action. For example, AllCensus plus Delete gives qryPeopleFileLinkAllCensusDelete.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_DELETE As String = "qryPeopleFileLinkAllCensusDelete"
#End Region

#Region " Update"
    ''' <summary>
    ''' With the delete, insert and select by document ID, this update makes four calls for the
    ''' AllCensus kind. Every other PFL kind in this class also declares a select by ID; this kind
    ''' does not.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_UPDATE As String = "qryPeopleFileLinkAllCensusUpdate"
#End Region

#Region " Insert "
    ''' <summary>
    ''' Table names follow the pattern tblPeopleFileLink plus the record kind. The query names in
    ''' this set carry the same kind, here AllCensus.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkAllCensus"
    ''' <summary>
    ''' The insert carries AllCensus, like the table name above it. Keep the table and all four
    ''' calls on that same kind.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_INSERT As String = "qryPeopleFileLinkAllCensusInsert"
#End Region

#Region " Select "
    ''' <summary>
    ''' Records of this kind are read back through this select by document ID; no AllCensus constant
    ''' names a read by record ID.
    ''' </summary>
    Friend Const PFL_ALL_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkAllCensusGetByDocID"

#End Region
#End Region

#Region " Documents "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' The Documents field list and the Census Subst list have the same values in the same order.
    ''' They are separate constants, so changing one set leaves the other as it was.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_ID As String = "ID"
    ''' <summary>
    ''' The Documents constants use mixed-case names such as PersonID, where most other sets use
    ''' upper case. The values still equal those of the other sets, so PFL_DOCUMENTS_PersonID and
    ''' PFL_ALL_CENSUS_PERSONID give the same string.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_PersonID As String = "PersonID"
    Friend Const PFL_DOCUMENTS_DocumentID As String = "DocumentID"
    Friend Const PFL_DOCUMENTS_DocumentTypeID As String = "DocumentTypeID"
    Friend Const PFL_DOCUMENTS_Page As String = "Page"
    ''' <summary>
    ''' BusinessName is a field only in Documents and Subst. The business caption sets show
    ''' Business/Organization Name, which is a different string and is not a field name.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_BusinessName As String = "BusinessName"
    Friend Const PFL_DOCUMENTS_Day As String = "Day"
    Friend Const PFL_DOCUMENTS_Month As String = "Month"
    Friend Const PFL_DOCUMENTS_Year As String = "Year"
    Friend Const PFL_DOCUMENTS_Industry As String = "Industry"
    Friend Const PFL_DOCUMENTS_Remarks As String = "Remarks"
    Friend Const PFL_DOCUMENTS_SurnameID As String = "SurnameID"
    Friend Const PFL_DOCUMENTS_GivenID As String = "GivenID"
    Friend Const PFL_DOCUMENTS_CityID As String = "CityID"
    ''' <summary>
    ''' CountryID and CountyID differ by one letter, the r, and both are fields here and in Subst.
    ''' Because a mix-up between them still yields a declared name, it is not exposed by the name
    ''' being unknown. StateID, ParishID and DistrictID are further ID fields. FOR also declares
    ''' ParishID, and FOR's CountryType is a different name again.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_StateID As String = "StateID"
    Friend Const PFL_DOCUMENTS_StreetID As String = "StreetID"
    Friend Const PFL_DOCUMENTS_ParishID As String = "ParishID"
    Friend Const PFL_DOCUMENTS_CountryID As String = "CountryID"
    Friend Const PFL_DOCUMENTS_CountyID As String = "CountyID"
    Friend Const PFL_DOCUMENTS_DistrictID As String = "DistrictID"
    ''' <summary>
    ''' RoleID appears only in Documents and Subst. OccupationID, which follows, equals the census
    ''' value.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_RoleID As String = "RoleID"
    Friend Const PFL_DOCUMENTS_OccupationID As String = "OccupationID"
    ''' <summary>
    ''' Plain Acres is separate from every Acres_ field below it. StartsWith("Acres") in this set
    ''' matches it and all seven Acres_ fields, eight in all, so use equality for the plain field.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_LandDesc As String = "LandDesc"
    Friend Const PFL_DOCUMENTS_Section As String = "Section"
    Friend Const PFL_DOCUMENTS_TownshipNo As String = "TownshipNo"
    Friend Const PFL_DOCUMENTS_Range As String = "Range"
    Friend Const PFL_DOCUMENTS_Acres As String = "Acres"
    ''' <summary>
    ''' Employed, OwnsHome, RentsHome and Boards are four separate fields. The census Employed_
    ''' fields start with Employed but are not declared in this set.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Employed As String = "Employed"
    Friend Const PFL_DOCUMENTS_OwnsHome As String = "OwnsHome"
    Friend Const PFL_DOCUMENTS_RentsHome As String = "RentsHome"
    Friend Const PFL_DOCUMENTS_Boards As String = "Boards"
    ''' <summary>
    ''' WardNo, PostalCode, PlaceNameID and PhoneNumber are four fields. PostalCode differs from the
    ''' UK set's PostalAddress.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_WardNo As String = "WardNo"
    Friend Const PFL_DOCUMENTS_PostalCode As String = "PostalCode"
    Friend Const PFL_DOCUMENTS_PlaceNameID As String = "PlaceNameID"
    Friend Const PFL_DOCUMENTS_PhoneNumber As String = "PhoneNumber"
    ''' <summary>
    ''' BirthYear, Sex and Age have the same values as in the census sets, so these three can be
    ''' carried between a Documents row and an all-census row under the same strings.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_BirthYear As String = "BirthYear"
    Friend Const PFL_DOCUMENTS_Sex As String = "Sex"
    Friend Const PFL_DOCUMENTS_Age As String = "Age"
    ''' <summary>
    ''' This set's line field is LineNo, not Line, so code reusing names from the census sets'
    ''' opening block must map Line to LineNo here.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_OnBallotNo As String = "OnBallotNo"
    Friend Const PFL_DOCUMENTS_PollTax As String = "PollTax"
    Friend Const PFL_DOCUMENTS_Qualification As String = "Qualification"
    Friend Const PFL_DOCUMENTS_LineNo As String = "LineNo"
    ''' <summary>
    ''' DESC is an SQL keyword, the descending sort direction, so SQL text that names this field
    ''' must quote it. Unquoted, the parser takes it as the keyword, not as the column, and the
    ''' statement either fails to parse or means something else.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Desc As String = "Desc"
    ''' <summary>
    ''' LotNo, BlockNo and LotSize are three fields. Lot itself is declared later, after UpdatedBy.
    ''' LotNo and LotSize both start with Lot, so StartsWith("Lot") in this set matches three
    ''' fields.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_LotNo As String = "LotNo"
    Friend Const PFL_DOCUMENTS_BlockNo As String = "BlockNo"
    Friend Const PFL_DOCUMENTS_LotSize As String = "LotSize"
    ''' <summary>
    ''' RangeNo and SectionNo sit alongside the plain Range and Section above, and each pair is two
    ''' separate fields.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_RangeNo As String = "RangeNo"
    Friend Const PFL_DOCUMENTS_SectionNo As String = "SectionNo"
    ''' <summary>
    ''' PropReal is a prefix of PropRealCash, and PropPers is a prefix of PropPersCash. StartsWith
    ''' on either plain name therefore matches two fields.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_PropRealCash As String = "PropRealCash"
    Friend Const PFL_DOCUMENTS_PropPersCash As String = "PropPersCash"
    Friend Const PFL_DOCUMENTS_PropReal As String = "PropReal"
    Friend Const PFL_DOCUMENTS_PropPers As String = "PropPers"
    ''' <summary>
    ''' There are seven tax fields: TaxGen, TaxHigh, TaxElec, TaxOther1 to TaxOther3 and TaxTotal. A
    ''' loop that builds TaxOther plus a counter must stop at 3, since no TaxOther4 is declared.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_TaxGen As String = "TaxGen"
    Friend Const PFL_DOCUMENTS_TaxHigh As String = "TaxHigh"
    Friend Const PFL_DOCUMENTS_TaxElec As String = "TaxElec"
    Friend Const PFL_DOCUMENTS_TaxOther1 As String = "TaxOther1"
    Friend Const PFL_DOCUMENTS_TaxOther2 As String = "TaxOther2"
    Friend Const PFL_DOCUMENTS_TaxOther3 As String = "TaxOther3"
    Friend Const PFL_DOCUMENTS_TaxTotal As String = "TaxTotal"
    ''' <summary>
    ''' TownlandID, MapNo, MapRef and ImmedLessorsID are four fields. MapNo and MapRef share the Map
    ''' prefix, so StartsWith("Map") matches both.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_TownlandID As String = "TownlandID"
    Friend Const PFL_DOCUMENTS_MapNo As String = "MapNo"
    Friend Const PFL_DOCUMENTS_MapRef As String = "MapRef"
    Friend Const PFL_DOCUMENTS_ImmedLessorsID As String = "ImmedLessorsID"
    ''' <summary>
    ''' ContA, ContR and ContP are three separate fields that differ only in the final letter.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_ContA As String = "ContA"
    Friend Const PFL_DOCUMENTS_ContR As String = "ContR"
    Friend Const PFL_DOCUMENTS_ContP As String = "ContP"
    ''' <summary>
    ''' LandJ, LandS and LandD open four groups, Land, Build, Rail and Total, each with J, S and D
    ''' in that order. The tithe names that follow break this pattern: TitheAcre has only S and D,
    ''' while TitheAnn has all three. A loop over J, S and D for TitheAcre would ask for TitheAcreJ,
    ''' which is not declared here.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_LandJ As String = "LandJ"
    Friend Const PFL_DOCUMENTS_LandS As String = "LandS"
    Friend Const PFL_DOCUMENTS_LandD As String = "LandD"
    Friend Const PFL_DOCUMENTS_BuildJ As String = "BuildJ"
    Friend Const PFL_DOCUMENTS_BuildS As String = "BuildS"
    Friend Const PFL_DOCUMENTS_BuildD As String = "BuildD"
    Friend Const PFL_DOCUMENTS_RailJ As String = "RailJ"
    Friend Const PFL_DOCUMENTS_RailS As String = "RailS"
    Friend Const PFL_DOCUMENTS_RailD As String = "RailD"
    Friend Const PFL_DOCUMENTS_TotalJ As String = "TotalJ"
    Friend Const PFL_DOCUMENTS_TotalS As String = "TotalS"
    Friend Const PFL_DOCUMENTS_TotalD As String = "TotalD"
    Friend Const PFL_DOCUMENTS_TitheAcreS As String = "TitheAcreS"
    Friend Const PFL_DOCUMENTS_TitheAcreD As String = "TitheAcreD"
    Friend Const PFL_DOCUMENTS_TitheAnnJ As String = "TitheAnnJ"
    Friend Const PFL_DOCUMENTS_TitheAnnS As String = "TitheAnnS"
    Friend Const PFL_DOCUMENTS_TitheAnnD As String = "TitheAnnD"
    ''' <summary>
    ''' Extra1 to Extra5 are numbered fields, Extra plus a digit from 1 to 5.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Extra1 As String = "Extra1"
    Friend Const PFL_DOCUMENTS_Extra2 As String = "Extra2"
    Friend Const PFL_DOCUMENTS_Extra3 As String = "Extra3"
    Friend Const PFL_DOCUMENTS_Extra4 As String = "Extra4"
    Friend Const PFL_DOCUMENTS_Extra5 As String = "Extra5"
    Friend Const PFL_DOCUMENTS_UpdateDate As String = "UpdateDate"
    Friend Const PFL_DOCUMENTS_UpdatedBy As String = "UpdatedBy"
    ''' <summary>
    ''' Lot is declared here, after UpdatedBy, although LotNo came earlier. Lot has the same value
    ''' as PFL_ALL_CENSUS_LOT.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Lot As String = "Lot"
    ''' <summary>
    ''' The crop, pasture and orchard acre fields in this set are Acres_UderCrops, Acres_UderPasture
    ''' and Acres_UderOrchard, not the Acres_Under names of the census sets. A field name copied
    ''' from one set does not match in the other. Acres_UnderTotal and Acres_Wood are spelled the
    ''' same in both.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Acres_UnderTotal As String = "Acres_UnderTotal"
    Friend Const PFL_DOCUMENTS_Acres_UderCrops As String = "Acres_UderCrops"
    Friend Const PFL_DOCUMENTS_Acres_UderPasture As String = "Acres_UderPasture"
    Friend Const PFL_DOCUMENTS_Acres_UderOrchard As String = "Acres_UderOrchard"
    Friend Const PFL_DOCUMENTS_Acres_Wood As String = "Acres_Wood"
    ''' <summary>
    ''' Acres_CashValueFarm and Acres_CashValueFarmImplements have the same values as in the census
    ''' sets, unlike the three Uder names above.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Acres_CashValueFarm As String = "Acres_CashValueFarm"
    Friend Const PFL_DOCUMENTS_Acres_CashValueFarmImplements As String = "Acres_CashValueFarmImplements"

    ''' <summary>
    ''' Here each crop pair lists Acres before Bushles, Barley included, while the census sets
    ''' declare Barley_Bushles before Barley_Acres. Only the order of declaration differs; the 22
    ''' values are the same.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Fall_Acres As String = "Fall_Acres"
    Friend Const PFL_DOCUMENTS_Fall_Bushles As String = "Fall_Bushles"
    Friend Const PFL_DOCUMENTS_Spring_Acres As String = "Spring_Acres"
    ''' <summary>
    ''' The constant name ends in Bushlese, but the value is Spring_Bushles, equal to
    ''' PFL_ALL_CENSUS_SPRINGBUSHLES.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Spring_Bushlese As String = "Spring_Bushles"
    Friend Const PFL_DOCUMENTS_Barley_Acres As String = "Barley_Acres"
    Friend Const PFL_DOCUMENTS_Barley_Bushles As String = "Barley_Bushles"
    Friend Const PFL_DOCUMENTS_Rye_Acres As String = "Rye_Acres"
    Friend Const PFL_DOCUMENTS_Rye_Bushles As String = "Rye_Bushles"
    Friend Const PFL_DOCUMENTS_Peas_Acres As String = "Peas_Acres"
    Friend Const PFL_DOCUMENTS_Peas_Bushles As String = "Peas_Bushles"
    Friend Const PFL_DOCUMENTS_Oats_Acres As String = "Oats_Acres"
    Friend Const PFL_DOCUMENTS_Oats_Bushles As String = "Oats_Bushles"
    Friend Const PFL_DOCUMENTS_Buck_Acres As String = "Buck_Acres"
    Friend Const PFL_DOCUMENTS_Buck_Bushles As String = "Buck_Bushles"
    Friend Const PFL_DOCUMENTS_IndianCorn_Acres As String = "IndianCorn_Acres"
    Friend Const PFL_DOCUMENTS_IndianCorn_Bushles As String = "IndianCorn_Bushles"
    Friend Const PFL_DOCUMENTS_Potatoes_Acres As String = "Potatoes_Acres"
    Friend Const PFL_DOCUMENTS_Potatoes_Bushles As String = "Potatoes_Bushles"
    Friend Const PFL_DOCUMENTS_Turnips_Acres As String = "Turnips_Acres"
    Friend Const PFL_DOCUMENTS_Turnips_Bushles As String = "Turnips_Bushles"
    Friend Const PFL_DOCUMENTS_Mangel_Acres As String = "Mangel_Acres"
    Friend Const PFL_DOCUMENTS_Mangel_Bushles As String = "Mangel_Bushles"
    Friend Const PFL_DOCUMENTS_CarrotsBushels As String = "CarrotsBushels"
    Friend Const PFL_DOCUMENTS_BeansBushels As String = "BeansBushels"
    Friend Const PFL_DOCUMENTS_Hops As String = "Hops"
    Friend Const PFL_DOCUMENTS_Hay As String = "Hay"
    Friend Const PFL_DOCUMENTS_CloverSeed As String = "CloverSeed"
    Friend Const PFL_DOCUMENTS_Flax As String = "Flax"
    Friend Const PFL_DOCUMENTS_Wool As String = "Wool"
    Friend Const PFL_DOCUMENTS_MapleSugar As String = "MapleSugar"
    Friend Const PFL_DOCUMENTS_CiderGal As String = "CiderGal"
    Friend Const PFL_DOCUMENTS_FulledCloth As String = "FulledCloth"
    Friend Const PFL_DOCUMENTS_LinenYards As String = "LinenYards"
    Friend Const PFL_DOCUMENTS_FlannelYards As String = "FlannelYards"
    Friend Const PFL_DOCUMENTS_BullsOxen As String = "BullsOxen"
    Friend Const PFL_DOCUMENTS_Steers As String = "Steers"
    Friend Const PFL_DOCUMENTS_MilchCows As String = "MilchCows"
    Friend Const PFL_DOCUMENTS_Value As String = "Value"
    Friend Const PFL_DOCUMENTS_Colts As String = "Colts"
    Friend Const PFL_DOCUMENTS_Pigs As String = "Pigs"
    Friend Const PFL_DOCUMENTS_Butter As String = "Butter"
    Friend Const PFL_DOCUMENTS_Cheese As String = "Cheese"
    Friend Const PFL_DOCUMENTS_Beef As String = "Beef"
    Friend Const PFL_DOCUMENTS_Pork As String = "Pork"
    Friend Const PFL_DOCUMENTS_Fish_Dried As String = "Fish_Dried"
    Friend Const PFL_DOCUMENTS_Fish_Salted As String = "Fish_Salted"
    Friend Const PFL_DOCUMENTS_Fish_Fresh As String = "Fish_Fresh"
    ''' <summary>
    ''' The seven mineral names have the same values as in the census sets, including the mix of
    ''' Minerals_ and Mineral_ prefixes, so the same prefix caution applies here.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_Minerals_Kept As String = "Minerals_Kept"
    Friend Const PFL_DOCUMENTS_Minerals_Value1 As String = "Minerals_Value1"
    Friend Const PFL_DOCUMENTS_Mineral_Cooper As String = "Mineral_Cooper"
    Friend Const PFL_DOCUMENTS_Mineral_Value As String = "Mineral_Value"
    Friend Const PFL_DOCUMENTS_Mineral_Iron As String = "Mineral_Iron"
    Friend Const PFL_DOCUMENTS_Minerals_Value2 As String = "Minerals_Value2"
    Friend Const PFL_DOCUMENTS_Minerals_Value3 As String = "Minerals_Value3"
    Friend Const PFL_DOCUMENTS_ProduceOrchards As String = "ProduceOrchards"
#End Region

#Region " Insert "
    ''' <summary>
    ''' Document links use tblPeopleFileLinkDocument. The by-document select is declared in this
    ''' Insert region next to the insert call, and the Select region below holds the Detail query.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_TABLE_NAME As String = "tblPeopleFileLinkDocument"
    ''' <summary>
    ''' This is the insert for tblPeopleFileLinkDocument. The Documents kind also has a select by
    ''' document ID, the Detail select, a delete and an update.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_INSERT As String = "qryPeopleFileLinkDocumentInsert"
    ''' <summary>
    ''' The value follows the GetByDocID pattern. Its partner PFL_DOCUMENTS_GET_BY_ID holds a
    ''' DetailGetByDocID name, not a GetByID name, so the two Documents selects cannot be told apart
    ''' by searching for GetByID.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_GET_BY_DOC_ID As String = "qryPeopleFileLinkDocumentGetByDocID"
#End Region

#Region " Select "
    ''' <summary>
    ''' This constant holds qryPeopleFileLinkDocumentDetailGetByDocID. That is a different stored
    ''' query from the one in PFL_DOCUMENTS_GET_BY_DOC_ID, so swapping the two constants at a call
    ''' site runs the other query and returns whatever that one returns.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_GET_BY_ID As String = "qryPeopleFileLinkDocumentDetailGetByDocID"

#End Region

#Region " Delete "
    ''' <summary>
    ''' The value names the kind Document, singular, although the constant prefix is DOCUMENTS. A
    ''' name built from the constant prefix would not match the stored query.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_DELETE As String = "qryPeopleFileLinkDocumentDelete"
#End Region

#Region " Update"
    ''' <summary>
    ''' The update uses the same singular Document kind in its value as the delete and insert.
    ''' </summary>
    Friend Const PFL_DOCUMENTS_UPDATE As String = "qryPeopleFileLinkDocumentUpdate"
#End Region

#End Region

#Region " UK Census "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' The UK set has no Line, Day, Month or Year fields. Alongside Page it carries Order, LineNo,
    ''' Folio and SheduleNo, so code written for the line-based sets cannot reuse its Line field
    ''' here.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_ID As String = "ID"
    Friend Const PFL_UK_CENSUS_PERSONID As String = "PersonID"
    Friend Const PFL_UK_CENSUS_DOCUMENTID As String = "DocumentID"
    Friend Const PFL_UK_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    Friend Const PFL_UK_CENSUS_PAGE As String = "Page"
    ''' <summary>
    ''' ORDER is an SQL keyword, so any SQL text that names this field, whether in a stored query or
    ''' built in code, has to quote it as an identifier. SQLite accepts double quotes or square
    ''' brackets for that. Left bare, the parser reads it as the start of an ORDER BY clause and the
    ''' statement fails. The UK caption sets for the person lists use the same word, Order, where
    ''' the other census kinds show Line.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_ORDER As String = "Order"
    ''' <summary>
    ''' LocationID is declared in no other set of this class. HouseInh and HouseUnInh likewise have
    ''' no equal in another set.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_LOCATIONID As String = "LocationID"
    Friend Const PFL_UK_CENSUS_HOUSEINH As String = "HouseInh"
    Friend Const PFL_UK_CENSUS_HOUSEUNINH As String = "HouseUnInh"
    Friend Const PFL_UK_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_UK_CENSUS_GIVENID As String = "GivenID"
    ''' <summary>
    ''' Age, AgeF and AgeM are three fields. Age is a prefix of the other two, so StartsWith("Age")
    ''' matches all three; use equality for Age alone.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_AGE As String = "Age"
    Friend Const PFL_UK_CENSUS_AGEF As String = "AgeF"
    Friend Const PFL_UK_CENSUS_AGEM As String = "AgeM"
    Friend Const PFL_UK_CENSUS_SEX As String = "Sex"
    Friend Const PFL_UK_CENSUS_OCCUPATIONID As String = "OccupationID"
    ''' <summary>
    ''' BornInSameCountry and BornPlace are UK names. The other census sets use BirthPlace, which
    ''' equals neither of them.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_BORNINSAMECOUNTRY As String = "BornInSameCountry"
    Friend Const PFL_UK_CENSUS_BORNPLACE As String = "BornPlace"
    Friend Const PFL_UK_CENSUS_REMARKS As String = "Remarks"
    ''' <summary>
    ''' The value is SheduleNo. The PFL_US_ block has Shedule, without No, which is a different
    ''' field.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_SHEDULENO As String = "SheduleNo"
    ''' <summary>
    ''' The UK set has Relation and RelationID but no Relationship field. Condition, Blind and
    ''' Status follow; Blind and Status have the same values as in the all-census set.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_RELATION As String = "Relation"
    Friend Const PFL_UK_CENSUS_RELATIONID As String = "RelationID"
    Friend Const PFL_UK_CENSUS_CONDITION As String = "Condition"
    Friend Const PFL_UK_CENSUS_BLIND As String = "Blind"
    Friend Const PFL_UK_CENSUS_STATUS As String = "Status"
    ''' <summary>
    ''' LineNo is a field of its own, separate from Order above. Folio, later in this set, is a
    ''' further separate field.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_LINENO As String = "LineNo"
    Friend Const PFL_UK_CENSUS_BEINGBUILT As String = "BeingBuilt"
    ''' <summary>
    ''' Employer, Employee, AtHome and NeitherChk are followed later by EmployerTxt and AtHomeTxt.
    ''' Employer is a prefix of EmployerTxt, and AtHome of AtHomeTxt, so a StartsWith lookup on
    ''' either short name matches two fields.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_EMPLOYER As String = "Employer"
    Friend Const PFL_UK_CENSUS_EMPLOYEE As String = "Employee"
    Friend Const PFL_UK_CENSUS_ATHOME As String = "AtHome"
    Friend Const PFL_UK_CENSUS_NEITHERCHK As String = "NeitherChk"
    ''' <summary>
    ''' Rooms has the same value as in the all-census set. UnOcc and UnNotOcc are two separate
    ''' fields.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_ROOMS As String = "Rooms"
    Friend Const PFL_UK_CENSUS_UNOCC As String = "UnOcc"
    Friend Const PFL_UK_CENSUS_UNNOTOCC As String = "UnNotOcc"
    Friend Const PFL_UK_CENSUS_EMPLOYERTXT As String = "EmployerTxt"
    Friend Const PFL_UK_CENSUS_ATHOMETXT As String = "AtHomeTxt"
    ''' <summary>
    ''' YearsMarried equals the FOR value and PFL_US_YEARSMARRIED. TotalChildBorn, TotalStillAlive
    ''' and TotalDied are UK-only; FOR's ChildrenBorn and ChildrenLiving and PFL_US_CHILDRENBORN are
    ''' different strings.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_YEARSMARRIED As String = "YearsMarried"
    Friend Const PFL_UK_CENSUS_TOTALCHILDBORN As String = "TotalChildBorn"
    Friend Const PFL_UK_CENSUS_TOTALSTILLALIVE As String = "TotalStillAlive"
    Friend Const PFL_UK_CENSUS_TOTALDIED As String = "TotalDied"
    Friend Const PFL_UK_CENSUS_INDUSTRY As String = "Industry"
    Friend Const PFL_UK_CENSUS_NATIONALITY As String = "Nationality"
    ''' <summary>
    ''' NumMales, NumFemales and TotalPersons are three fields. TotalPersons, TotalChildBorn,
    ''' TotalStillAlive and TotalDied all start with Total, so StartsWith("Total") matches four
    ''' fields of this set.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_NUMMALES As String = "NumMales"
    Friend Const PFL_UK_CENSUS_NUMFEMALES As String = "NumFemales"
    Friend Const PFL_UK_CENSUS_TOTALPERSONS As String = "TotalPersons"
    ''' <summary>
    ''' Language equals PFL_US_LANGUAGE. PostalAddress differs from the Documents PostalCode, and
    ''' Signature has no equal in another set.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_POSTALADDRESS As String = "PostalAddress"
    Friend Const PFL_UK_CENSUS_SIGNATURE As String = "Signature"
    Friend Const PFL_UK_CENSUS_LANGUAGE As String = "Language"
    Friend Const PFL_UK_CENSUS_FOLIO As String = "Folio"
    Friend Const PFL_UK_CENSUS_UPDATEDATE As String = "UpdateDate"
    Friend Const PFL_UK_CENSUS_UPDATEDBY As String = "UpdatedBy"
#End Region

#Region " Insert "
    ''' <summary>
    ''' UK names: the table, insert and by-document select sit together in this Insert region; the
    ''' by-ID select, delete and update follow in their own regions.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkUKCensus"
    ''' <summary>
    ''' The UK kind has all six names: table, insert, select by document ID, select by ID, delete
    ''' and update. Each query value carries UKCensus.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_INSERT As String = "qryPeopleFileLinkUKCensusInsert"
    Friend Const PFL_UK_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkUKCensusGetByDocID"
#End Region

#Region " Select "
    ''' <summary>
    ''' The select by ID for UK links. Its value follows the GetByID pattern that the Documents
    ''' Detail select does not.
    ''' </summary>
    Friend Const PFL_UK_CENSUS_GET_BY_ID As String = "qryPeopleFileLinkUKCensusGetByID"

#End Region

#Region " Delete "
    Friend Const PFL_UK_CENSUS_DELETE As String = "qryPeopleFileLinkUKCensusDelete"
#End Region

#Region " Update"
    Friend Const PFL_UK_CENSUS_UPDATE As String = "qryPeopleFileLinkUKCensusUpdate"
#End Region

#End Region

#Region " FR Census "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' Same opening fields as the CAN and FOR sets, plus Sex after Age, for 29 names. The FR field
    ''' list ends at UpdatedBy.
    ''' </summary>
    Friend Const PFL_FR_CENSUS_ID As String = "ID"
    Friend Const PFL_FR_CENSUS_PERSONID As String = "PersonID"
    Friend Const PFL_FR_CENSUS_DOCUMENTID As String = "DocumentID"
    Friend Const PFL_FR_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    Friend Const PFL_FR_CENSUS_PAGE As String = "Page"
    Friend Const PFL_FR_CENSUS_LINE As String = "Line"
    Friend Const PFL_FR_CENSUS_DAY As String = "Day"
    Friend Const PFL_FR_CENSUS_MONTH As String = "Month"
    Friend Const PFL_FR_CENSUS_YEAR As String = "Year"
    Friend Const PFL_FR_CENSUS_STREETID As String = "StreetID"
    Friend Const PFL_FR_CENSUS_DWELLINGNO As String = "DwellingNo"
    Friend Const PFL_FR_CENSUS_FAMILYNO As String = "FamilyNo"
    Friend Const PFL_FR_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_FR_CENSUS_GIVENID As String = "GivenID"
    Friend Const PFL_FR_CENSUS_AGE As String = "Age"
    Friend Const PFL_FR_CENSUS_SEX As String = "Sex"
    Friend Const PFL_FR_CENSUS_MARTIALSTATUS As String = "MartialStatus"
    Friend Const PFL_FR_CENSUS_OCCUPATIONID As String = "OccupationID"
    Friend Const PFL_FR_CENSUS_CITYID As String = "CityID"
    Friend Const PFL_FR_CENSUS_REMARKS As String = "Remarks"
    Friend Const PFL_FR_CENSUS_NATIONALITY As String = "Nationality"
    Friend Const PFL_FR_CENSUS_RELIGIONID As String = "ReligionID"
    Friend Const PFL_FR_CENSUS_DISABILITY As String = "Disability"
    Friend Const PFL_FR_CENSUS_BIRTHPLACE As String = "BirthPlace"
    Friend Const PFL_FR_CENSUS_RELATIONSHIP As String = "Relationship"
    Friend Const PFL_FR_CENSUS_RELATIONID As String = "RelationID"
    Friend Const PFL_FR_CENSUS_EMPLTYPE As String = "EmplType"
    Friend Const PFL_FR_CENSUS_UPDATEDATE As String = "UpdateDate"
    ''' <summary>
    ''' UpdatedBy is the last FR field. None of the names that follow UpdatedBy in the all-census
    ''' and CAN sets is declared for FR, so a field list taken from those sets names fields that FR
    ''' does not declare.
    ''' </summary>
    Friend Const PFL_FR_CENSUS_UPDATEDBY As String = "UpdatedBy"
#End Region

#Region " Insert "
    ''' <summary>
    ''' FR table and calls. The FR delete and update are declared after the first FOR Census region,
    ''' not in this block.
    ''' </summary>
    Friend Const PFL_FR_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkFRCensus"
    ''' <summary>
    ''' The FR insert. With the two selects here and the delete and update declared further down, FR
    ''' has five calls plus the table name.
    ''' </summary>
    Friend Const PFL_FR_CENSUS_INSERT As String = "qryPeopleFileLinkFRCensusInsert"
    Friend Const PFL_FR_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkFRCensusGetByDocID"

#End Region

#Region " Select "
    Friend Const PFL_FR_CENSUS_GET_BY_ID As String = "qryPeopleFileLinkFRCensusGetByID"

#End Region

#End Region

#Region " FOR Census "
#Region " Person Link Field Constants "
#Region " Insert "
    ''' <summary>
    ''' This first FOR Census region is nested inside the FR region and holds only the FOR table,
    ''' insert and select names. The FOR delete, update and field names are in the second FOR Census
    ''' region that follows the FR calls. Look in both places when changing the FOR set.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkFORCensus"
    Friend Const PFL_FOR_CENSUS_INSERT As String = "qryPeopleFileLinkFORCensusInsert"
    Friend Const PFL_FOR_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkFORCensusGetByDocID"

#End Region

#Region " Select "
    Friend Const PFL_FOR_CENSUS_GET_BY_ID As String = "qryPeopleFileLinkFORCensusGetByID"

#End Region


#End Region

#Region " Delete "
    ''' <summary>
    ''' These FR delete and update names sit here, after the first FOR Census region but still
    ''' inside the FR region. The FR set's calls are therefore split: table, insert and both selects
    ''' above, delete and update here.
    ''' </summary>
    Friend Const PFL_FR_CENSUS_DELETE As String = "qryPeopleFileLinkFRCensusDelete"
#End Region

#Region " Update"
    Friend Const PFL_FR_CENSUS_UPDATE As String = "qryPeopleFileLinkFRCensusUpdate"
#End Region

#End Region

#Region " FOR Census "
#Region " Person Link Field Constants "
#Region " Delete"
    ''' <summary>
    ''' In this second FOR Census region, the delete and update calls come before the field names,
    ''' while the FOR table, insert and selects are in the earlier FOR region.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_DELETE As String = "qryPeopleFileLinkFORCensusDelete"

#End Region

#Region " Update"
    ''' <summary>
    ''' FOR has a single update name. Unlike CAN and US kinds E and F, it has no numbered update
    ''' parts.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_UPDATE As String = "qryPeopleFileLinkFORCensusUpdate"

#End Region

    ''' <summary>
    ''' FOR opens with the same 28 names as CAN, ID through UpdatedBy, then adds its own fields from
    ''' CountryType on.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_ID As String = "ID"
    Friend Const PFL_FOR_CENSUS_PERSONID As String = "PersonID"
    Friend Const PFL_FOR_CENSUS_DOCUMENTID As String = "DocumentID"
    Friend Const PFL_FOR_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    Friend Const PFL_FOR_CENSUS_PAGE As String = "Page"
    Friend Const PFL_FOR_CENSUS_LINE As String = "Line"
    Friend Const PFL_FOR_CENSUS_DAY As String = "Day"
    Friend Const PFL_FOR_CENSUS_MONTH As String = "Month"
    Friend Const PFL_FOR_CENSUS_YEAR As String = "Year"
    Friend Const PFL_FOR_CENSUS_STREETID As String = "StreetID"
    Friend Const PFL_FOR_CENSUS_DWELLINGNO As String = "DwellingNo"
    Friend Const PFL_FOR_CENSUS_FAMILYNO As String = "FamilyNo"
    Friend Const PFL_FOR_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_FOR_CENSUS_GIVENID As String = "GivenID"
    Friend Const PFL_FOR_CENSUS_AGE As String = "Age"
    Friend Const PFL_FOR_CENSUS_MARTIALSTATUS As String = "MartialStatus"
    Friend Const PFL_FOR_CENSUS_OCCUPATIONID As String = "OccupationID"
    Friend Const PFL_FOR_CENSUS_CITYID As String = "CityID"
    Friend Const PFL_FOR_CENSUS_REMARKS As String = "Remarks"
    Friend Const PFL_FOR_CENSUS_NATIONALITY As String = "Nationality"
    Friend Const PFL_FOR_CENSUS_RELIGIONID As String = "ReligionID"
    Friend Const PFL_FOR_CENSUS_DISABILITY As String = "Disability"
    Friend Const PFL_FOR_CENSUS_BIRTHPLACE As String = "BirthPlace"
    Friend Const PFL_FOR_CENSUS_RELATIONSHIP As String = "Relationship"
    Friend Const PFL_FOR_CENSUS_RELATIONID As String = "RelationID"
    Friend Const PFL_FOR_CENSUS_EMPLTYPE As String = "EmplType"
    Friend Const PFL_FOR_CENSUS_UPDATEDATE As String = "UpdateDate"
    Friend Const PFL_FOR_CENSUS_UPDATEDBY As String = "UpdatedBy"
    ''' <summary>
    ''' CountryType is FOR-only and differs from CountryID in Documents and Subst. Sex follows it
    ''' here, whereas FR declares Sex after Age.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_COUNTRYTYPE As String = "CountryType"
    Friend Const PFL_FOR_CENSUS_SEX As String = "Sex"
    ''' <summary>
    ''' RealEstate equals PFL_US_CENSUS_REALESTATE. BirthDate is a single field and differs from
    ''' BirthYear, BirthMonth and BirthPlace.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_REALESTATE As String = "RealEstate"
    Friend Const PFL_FOR_CENSUS_BIRTHDATE As String = "BirthDate"
    ''' <summary>
    ''' FOR declares Relation as well as the Relationship and RelationID of its opening block, so
    ''' this one set has three relation names. Marriage follows as its own field.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_RELATION As String = "Relation"
    Friend Const PFL_FOR_CENSUS_MARRIAGE As String = "Marriage"
    Friend Const PFL_FOR_CENSUS_INFIRMITIES As String = "Infirmities"
    ''' <summary>
    ''' ChildrenBorn equals PFL_US_CHILDRENBORN. The PFL_US_ block also has Children, which is a
    ''' prefix of both ChildrenBorn and ChildrenLiving, so StartsWith("Children") matches all three
    ''' names.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_IRISHLANGUAGE As String = "IrishLanguage"
    Friend Const PFL_FOR_CENSUS_YEARSMARRIED As String = "YearsMarried"
    Friend Const PFL_FOR_CENSUS_CHILDRENBORN As String = "ChildrenBorn"
    Friend Const PFL_FOR_CENSUS_CHILDRENLIVING As String = "ChildrenLiving"
    ''' <summary>
    ''' HouseNumber differs from DwellingNo in the opening block and from the US House.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_HOUSENUMBER As String = "HouseNumber"
    ''' <summary>
    ''' Horse, Cattle, Sheep, Pig, Oats, Potatoes, Rye and Barley are one-word fields. Cattle and
    ''' Sheep equal the all-census values. Horse and Pig are singular where the all-census set has
    ''' Horses and Pigs. Oats, Rye and Barley have no _Acres or _Bushles suffix, so none of the crop
    ''' pair names fits a FOR row.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_HORSE As String = "Horse"
    Friend Const PFL_FOR_CENSUS_CATTLE As String = "Cattle"
    Friend Const PFL_FOR_CENSUS_SHEEP As String = "Sheep"
    Friend Const PFL_FOR_CENSUS_PIG As String = "Pig"
    Friend Const PFL_FOR_CENSUS_OATS As String = "Oats"
    Friend Const PFL_FOR_CENSUS_POTATOES As String = "Potatoes"
    ''' <summary>
    ''' LivingStatus and Residence are two fields. Residence differs from the all-census
    ''' Residence1935 and YearResidence.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_LIVINGSTATUS As String = "LivingStatus"
    Friend Const PFL_FOR_CENSUS_RESIDENCE As String = "Residence"
    Friend Const PFL_FOR_CENSUS_RYE As String = "Rye"
    Friend Const PFL_FOR_CENSUS_BARLEY As String = "Barley"
    ''' <summary>
    ''' Outbuilding and Outbuildings differ only by the final s and are two fields.
    ''' StartsWith("Outbuilding") matches both, so compare with equality.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_OUTBUILDING As String = "Outbuilding"
    Friend Const PFL_FOR_CENSUS_OUTBUILDINGS As String = "Outbuildings"
    ''' <summary>
    ''' Type is a suffix of CountryType and EmplType, so EndsWith("Type") in this set matches three
    ''' fields. PersonsNumber, PersonsPresent and PersonsResiding all start with Persons.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_TYPE As String = "Type"
    Friend Const PFL_FOR_CENSUS_PERSONSNUMBER As String = "PersonsNumber"
    Friend Const PFL_FOR_CENSUS_PERSONSPRESENT As String = "PersonsPresent"
    Friend Const PFL_FOR_CENSUS_PERSONSRESIDING As String = "PersonsResiding"
    ''' <summary>
    ''' Orchard here is singular. The census sets have Acres_UnderOrchards and ProduceOrchards, and
    ''' Documents has Acres_UderOrchard; none of them equals this name.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_POULTRY As String = "Poultry"
    Friend Const PFL_FOR_CENSUS_BEEHIVE As String = "Beehive"
    Friend Const PFL_FOR_CENSUS_KITCHENGARDEN As String = "KitchenGarden"
    Friend Const PFL_FOR_CENSUS_ORCHARD As String = "Orchard"
    ''' <summary>
    ''' Citizenship is FOR-only. Read and Write match the all-census, CAN and US values.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_CITIZENSHIP As String = "Citizenship"
    Friend Const PFL_FOR_CENSUS_READ As String = "Read"
    Friend Const PFL_FOR_CENSUS_WRITE As String = "Write"
    ''' <summary>
    ''' MaidenNameID is FOR-only. Persona carries SurnameID and GivenID but not this name.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_MAIDEN_NAME_ID As String = "MaidenNameID"
    ''' <summary>
    ''' ParishID has the same value as PFL_DOCUMENTS_ParishID and PFL_CENSUS_SUBST_ParishID, so the
    ''' three sets share one field name for it.
    ''' </summary>
    Friend Const PFL_FOR_CENSUS_PARISH_ID As String = "ParishID"

#End Region

#End Region

#Region " CAN Census "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' The opening names, ID through UpdatedBy, match the all-census and FOR sets value for value,
    ''' 28 names in all. FR adds Sex after Age, while CAN declares Sex further down, after RC.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_ID As String = "ID"
    Friend Const PFL_CAN_CENSUS_PERSONID As String = "PersonID"
    Friend Const PFL_CAN_CENSUS_DOCUMENTID As String = "DocumentID"
    Friend Const PFL_CAN_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    Friend Const PFL_CAN_CENSUS_PAGE As String = "Page"
    Friend Const PFL_CAN_CENSUS_LINE As String = "Line"
    Friend Const PFL_CAN_CENSUS_DAY As String = "Day"
    Friend Const PFL_CAN_CENSUS_MONTH As String = "Month"
    Friend Const PFL_CAN_CENSUS_YEAR As String = "Year"
    Friend Const PFL_CAN_CENSUS_STREETID As String = "StreetID"
    Friend Const PFL_CAN_CENSUS_DWELLINGNO As String = "DwellingNo"
    Friend Const PFL_CAN_CENSUS_FAMILYNO As String = "FamilyNo"
    Friend Const PFL_CAN_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_CAN_CENSUS_GIVENID As String = "GivenID"
    Friend Const PFL_CAN_CENSUS_AGE As String = "Age"
    Friend Const PFL_CAN_CENSUS_MARTIALSTATUS As String = "MartialStatus"
    Friend Const PFL_CAN_CENSUS_OCCUPATIONID As String = "OccupationID"
    Friend Const PFL_CAN_CENSUS_CITYID As String = "CityID"
    Friend Const PFL_CAN_CENSUS_REMARKS As String = "Remarks"
    Friend Const PFL_CAN_CENSUS_NATIONALITY As String = "Nationality"
    Friend Const PFL_CAN_CENSUS_RELIGIONID As String = "ReligionID"
    Friend Const PFL_CAN_CENSUS_DISABILITY As String = "Disability"
    Friend Const PFL_CAN_CENSUS_BIRTHPLACE As String = "BirthPlace"
    Friend Const PFL_CAN_CENSUS_RELATIONSHIP As String = "Relationship"
    Friend Const PFL_CAN_CENSUS_RELATIONID As String = "RelationID"
    Friend Const PFL_CAN_CENSUS_EMPLTYPE As String = "EmplType"
    Friend Const PFL_CAN_CENSUS_UPDATEDATE As String = "UpdateDate"
    Friend Const PFL_CAN_CENSUS_UPDATEDBY As String = "UpdatedBy"

    ''' <summary>
    ''' From DwellingHouse on, this list has the same values in the same order as the all-census
    ''' set. A change here does not reach the PFL_ALL_CENSUS_ names.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_DWELLINGHOUSE As String = "DwellingHouse"
    Friend Const PFL_CAN_CENSUS_MALES_UNDER14 As String = "Males_Under14"
    Friend Const PFL_CAN_CENSUS_MALES_14TO60 As String = "Males_14to60"
    Friend Const PFL_CAN_CENSUS_MALES_OVER60 As String = "Males_Over60"
    Friend Const PFL_CAN_CENSUS_FEMALES_UNDER14 As String = "Females_Under14"
    Friend Const PFL_CAN_CENSUS_FEMALES_14TO60 As String = "Females_14to60"
    Friend Const PFL_CAN_CENSUS_FEMALES_OVER60 As String = "Females_Over60"
    Friend Const PFL_CAN_CENSUS_SERVANTS As String = "Servants"
    Friend Const PFL_CAN_CENSUS_FISHINGBOATS_Under15 As String = "FishingBoats_Under15"
    Friend Const PFL_CAN_CENSUS_FISHINGBOATS_15TO30 As String = "FishingBoats_15to30"
    Friend Const PFL_CAN_CENSUS_ACRES_OVER30 As String = "Acres_Over30"
    Friend Const PFL_CAN_CENSUS_ACRES_UNDERPOSSESION As String = "Acres_UnderPossession"
    Friend Const PFL_CAN_CENSUS_ACRES_UNDERCULTIVATION As String = "Acres_UnderCultivation"
    Friend Const PFL_CAN_CENSUS_ACRES_UNDERBUSHELS As String = "Acres_UnderBushels"
    Friend Const PFL_CAN_CENSUS_ACRES_UNDERTONS As String = "Acres_UnderTons"
    Friend Const PFL_CAN_CENSUS_HORSES As String = "Horses"
    Friend Const PFL_CAN_CENSUS_MEATCATTLE As String = "MeatCattle"
    Friend Const PFL_CAN_CENSUS_HOGS As String = "Hogs"
    Friend Const PFL_CAN_CENSUS_SHEEP As String = "Sheep"
    Friend Const PFL_CAN_CENSUS_PROTESTANT As String = "Protestant"
    Friend Const PFL_CAN_CENSUS_RC As String = "RC"
    Friend Const PFL_CAN_CENSUS_SEX As String = "Sex"
    Friend Const PFL_CAN_CENSUS_COLOR As String = "Color"
    Friend Const PFL_CAN_CENSUS_MS As String = "MS"
    Friend Const PFL_CAN_CENSUS_BIRTHMONTH As String = "BirthMonth"
    Friend Const PFL_CAN_CENSUS_AGEATDEATH1851 As String = "AgeAtDeath_1851"
    Friend Const PFL_CAN_CENSUS_CAUSEOFDEATH As String = "CauseOfDeath"
    Friend Const PFL_CAN_CENSUS_RANGE As String = "Range"
    Friend Const PFL_CAN_CENSUS_LOT As String = "Lot"
    Friend Const PFL_CAN_CENSUS_ACRESTOTAL As String = "Acres_Total"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERTOTAL As String = "Acres_UnderTotal"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERCROPS As String = "Acres_UnderCrops"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERPASTURE As String = "Acres_UnderPasture"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERORCHARDS As String = "Acres_UnderOrchards"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERORWOOD As String = "Acres_Wood"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERCASHVALUEFARM As String = "Acres_CashValueFarm"
    Friend Const PFL_CAN_CENSUS_ACRESUNDERCASHVALUEFARMIMPLEMENTS As String = "Acres_CashValueFarmImplements"
    Friend Const PFL_CAN_CENSUS_FALLACRES As String = "Fall_Acres"
    Friend Const PFL_CAN_CENSUS_FALLBUSHLES As String = "Fall_Bushles"
    Friend Const PFL_CAN_CENSUS_SPRINGACRES As String = "Spring_Acres"
    Friend Const PFL_CAN_CENSUS_SPRINGBUSHLES As String = "Spring_Bushles"
    Friend Const PFL_CAN_CENSUS_BARLEYBUSHLES As String = "Barley_Bushles"
    Friend Const PFL_CAN_CENSUS_BARLEYACRES As String = "Barley_Acres"
    Friend Const PFL_CAN_CENSUS_REYACRES As String = "Rye_Acres"
    Friend Const PFL_CAN_CENSUS_REYBUSHLES As String = "Rye_Bushles"
    Friend Const PFL_CAN_CENSUS_PEASACRES As String = "Peas_Acres"
    Friend Const PFL_CAN_CENSUS_PEASBUSHLES As String = "Peas_Bushles"
    Friend Const PFL_CAN_CENSUS_OATSACRES As String = "Oats_Acres"
    Friend Const PFL_CAN_CENSUS_OATSBUSHLES As String = "Oats_Bushles"
    Friend Const PFL_CAN_CENSUS_BUCKACRES As String = "Buck_Acres"
    Friend Const PFL_CAN_CENSUS_BUCKBUSHLES As String = "Buck_Bushles"
    Friend Const PFL_CAN_CENSUS_INDIANACRES As String = "IndianCorn_Acres"
    Friend Const PFL_CAN_CENSUS_INDIANBUSHLES As String = "IndianCorn_Bushles"
    Friend Const PFL_CAN_CENSUS_POTATOESACRES As String = "Potatoes_Acres"
    Friend Const PFL_CAN_CENSUS_POTATOESBUSHLES As String = "Potatoes_Bushles"
    Friend Const PFL_CAN_CENSUS_TURNIPACRES As String = "Turnips_Acres"
    Friend Const PFL_CAN_CENSUS_TURNIPBUSHLES As String = "Turnips_Bushles"
    Friend Const PFL_CAN_CENSUS_MANGELACRES As String = "Mangel_Acres"
    Friend Const PFL_CAN_CENSUS_MANGELBUSHLES As String = "Mangel_Bushles"
    Friend Const PFL_CAN_CENSUS_CARROTBUSHLES As String = "CarrotsBushels"
    Friend Const PFL_CAN_CENSUS_BEANSBUSHLES As String = "BeansBushels"
    Friend Const PFL_CAN_CENSUS_HOPS As String = "Hops"
    Friend Const PFL_CAN_CENSUS_HAY As String = "Hay"
    Friend Const PFL_CAN_CENSUS_CLOVERSEED As String = "CloverSeed"
    Friend Const PFL_CAN_CENSUS_FLAX As String = "Flax"
    Friend Const PFL_CAN_CENSUS_WOOL As String = "Wool"
    Friend Const PFL_CAN_CENSUS_MAPLESUGAR As String = "MapleSugar"
    Friend Const PFL_CAN_CENSUS_CIDERGAL As String = "CiderGal"
    Friend Const PFL_CAN_CENSUS_FULLEDCLOTH As String = "FulledCloth"
    Friend Const PFL_CAN_CENSUS_LINENYARDS As String = "LinenYards"
    Friend Const PFL_CAN_CENSUS_FLANNELYARDS As String = "FlannelYards"
    Friend Const PFL_CAN_CENSUS_BULLSOXEN As String = "BullsOxen"
    Friend Const PFL_CAN_CENSUS_STEERS As String = "Steers"
    Friend Const PFL_CAN_CENSUS_MILCHCOWS As String = "MilchCows"
    Friend Const PFL_CAN_CENSUS_VALUE As String = "Value"
    Friend Const PFL_CAN_CENSUS_COLTS As String = "Colts"
    Friend Const PFL_CAN_CENSUS_PIGS As String = "Pigs"
    Friend Const PFL_CAN_CENSUS_VALUELIVESTOCK As String = "ValueLiveStock"
    Friend Const PFL_CAN_CENSUS_BUTTER As String = "Butter"
    Friend Const PFL_CAN_CENSUS_CHEESE As String = "Cheese"
    Friend Const PFL_CAN_CENSUS_BEEF As String = "Beef"
    Friend Const PFL_CAN_CENSUS_PORK As String = "Pork"
    Friend Const PFL_CAN_CENSUS_FISHDRIED As String = "Fish_Dried"
    Friend Const PFL_CAN_CENSUS_FISHSALTED As String = "Fish_Salted"
    Friend Const PFL_CAN_CENSUS_FISHFRESH As String = "Fish_Fresh"
    Friend Const PFL_CAN_CENSUS_MINERALSKEPT As String = "Minerals_Kept"
    Friend Const PFL_CAN_CENSUS_MINERALSVALUE1 As String = "Minerals_Value1"
    Friend Const PFL_CAN_CENSUS_MINERALSCOOPER As String = "Mineral_Cooper"
    Friend Const PFL_CAN_CENSUS_MINERALSVALUE As String = "Mineral_Value"
    Friend Const PFL_CAN_CENSUS_MINERALSIRON As String = "Mineral_Iron"
    Friend Const PFL_CAN_CENSUS_MINERALSVALUE2 As String = "Minerals_Value2"
    Friend Const PFL_CAN_CENSUS_MINERALSVALUE3 As String = "Minerals_Value3"
    Friend Const PFL_CAN_CENSUS_PRODUCEORCHARDS As String = "ProduceOrchards"
    Friend Const PFL_CAN_CENSUS_CONCESION As String = "Concesion"
    Friend Const PFL_CAN_CENSUS_LOTOFPART As String = "LotOfPart"
    ''' <summary>
    ''' The value ends in 1860 while the constant name ends in 1960, the same as in the all-census
    ''' set. PrePage and PreLine follow in the same order as in that set.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_AGEATDEATH1960 As String = "AgeAtDeath_1860"

    Friend Const PFL_CAN_CENSUS_PREPAGE As String = "PrePage"
    Friend Const PFL_CAN_CENSUS_PRELINE As String = "PreLine"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_RANGE As String = "Occupied_Range"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_LOT As String = "Occupied_Lot"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_OWNER As String = "Occupied_Owner"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_ACRES As String = "Occupied_Acres"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_ACRESIMPROVED As String = "Occupied_AcresImproved"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_ACRES_PASTURE As String = "Occupied_AcresPasture"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_ACRESSALT As String = "Occupied_AcresSalt"
    Friend Const PFL_CAN_CENSUS_OCCUPIED_ACRESGARDENS As String = "Occupied_AcresGardens"
    Friend Const PFL_CAN_CENSUS_FIELD_ACRES As String = "Field_Acres"
    Friend Const PFL_CAN_CENSUS_FIELD_SPRING As String = "Field_Spring"
    Friend Const PFL_CAN_CENSUS_FIELD_FALL As String = "Field_Fall"
    Friend Const PFL_CAN_CENSUS_FIELD_BARLEY As String = "Field_Barley"
    Friend Const PFL_CAN_CENSUS_FIELD_OATS As String = "Field_Oats"
    Friend Const PFL_CAN_CENSUS_FIELD_RYE As String = "Field_Rye"
    Friend Const PFL_CAN_CENSUS_FIELD_PEAS As String = "Field_Peas"
    Friend Const PFL_CAN_CENSUS_FIELD_BEANS As String = "Field_Beans"
    Friend Const PFL_CAN_CENSUS_FIELD_BUCK As String = "Field_Buck"
    Friend Const PFL_CAN_CENSUS_FIELD_CORN As String = "Field_Corn"
    Friend Const PFL_CAN_CENSUS_FIELD_POTATOESACRES As String = "Field_PotatoesAcres"
    Friend Const PFL_CAN_CENSUS_FIELD_POTATOEBUSHLES As String = "Field_PotatoesBushles"
    Friend Const PFL_CAN_CENSUS_FIELD_TURNIPS As String = "Field_Turnips"
    Friend Const PFL_CAN_CENSUS_FIELD_MANGEL As String = "Field_Mangel"
    Friend Const PFL_CAN_CENSUS_FIELD_CARROTS As String = "Field_Carrots"
    Friend Const PFL_CAN_CENSUS_FIELD_ACRES2 As String = "Field_Acres2"
    Friend Const PFL_CAN_CENSUS_FIELD_TONS As String = "Field_Tons"
    Friend Const PFL_CAN_CENSUS_FIELD_GRASS As String = "Field_Grass"
    Friend Const PFL_CAN_CENSUS_FIELD_FLAX As String = "Field_Flax"
    Friend Const PFL_CAN_CENSUS_FIELD_OTHERFLAX As String = "Field_OtherFlax"
    Friend Const PFL_CAN_CENSUS_PLANT_HOPS As String = "Plant_Hops"
    Friend Const PFL_CAN_CENSUS_PLANT_TOBACCO As String = "Plant_Tobacco"
    Friend Const PFL_CAN_CENSUS_PLANT_GRAPES As String = "Plant_Grapes"
    Friend Const PFL_CAN_CENSUS_PLANT_APPLES As String = "Plant_Apples"
    Friend Const PFL_CAN_CENSUS_PLANT_PEARS As String = "Plant_Pears"
    Friend Const PFL_CAN_CENSUS_PLANT_MAPLE As String = "Plant_Maple"
    Friend Const PFL_CAN_CENSUS_STOCK_HORSESOVER3 As String = "Stock_HorsesOver3"
    Friend Const PFL_CAN_CENSUS_STOCK_COLTS As String = "Stock_Colts"
    Friend Const PFL_CAN_CENSUS_STOCK_WORKING As String = "Stock_Working"
    Friend Const PFL_CAN_CENSUS_STOCK_MILCH As String = "Stock_Milch"
    Friend Const PFL_CAN_CENSUS_STOCK_CATTLE As String = "Stock_Cattle"
    Friend Const PFL_CAN_CENSUS_STOCK_SHEEP As String = "Stock_Sheep"
    Friend Const PFL_CAN_CENSUS_STOCK_SWINE As String = "Stock_Swine"
    Friend Const PFL_CAN_CENSUS_STOCK_HIVES As String = "Stock_Hives"
    Friend Const PFL_CAN_CENSUS_STOCK_CATTLEKILLED As String = "Stock_CattleKilled"
    Friend Const PFL_CAN_CENSUS_STOCK_SHEEPKILLED As String = "Stock_SheepKilled"
    Friend Const PFL_CAN_CENSUS_STOCK_SWINEKILLED As String = "Stock_SwineKilled"
    Friend Const PFL_CAN_CENSUS_STOCK_BUTTER As String = "Stock_Butter"
    Friend Const PFL_CAN_CENSUS_STOCK_CHEESE As String = "Stock_Cheese"
    Friend Const PFL_CAN_CENSUS_STOCK_HONEY As String = "Stock_Honey"
    Friend Const PFL_CAN_CENSUS_STOCK_WOOL As String = "Stock_Wool"
    Friend Const PFL_CAN_CENSUS_STOCK_CLOTH As String = "Stock_Cloth"
    Friend Const PFL_CAN_CENSUS_STOCK_LINEN As String = "Stock_Linen"
    Friend Const PFL_CAN_CENSUS_STOCK_SKINS As String = "Stock_Skins"
    Friend Const PFL_CAN_CENSUS_STOCK_MUSK As String = "Stock_Musk"
    Friend Const PFL_CAN_CENSUS_STOCK_MINSK As String = "Stock_Minsk"
    Friend Const PFL_CAN_CENSUS_STOCK_OTTERS As String = "Stock_Otters"
    Friend Const PFL_CAN_CENSUS_STOCK_SEALS As String = "Stock_Seals"
    Friend Const PFL_CAN_CENSUS_STOCK_FOXES As String = "Stock_Foxes"
    Friend Const PFL_CAN_CENSUS_STOCK_BEARS As String = "Stock_Bears"
    Friend Const PFL_CAN_CENSUS_STOCK_MOOSE As String = "Stock_Moose"
    Friend Const PFL_CAN_CENSUS_STOCK_FURS As String = "Stock_Furs"
    Friend Const PFL_CAN_CENSUS_STOCK_MARTINS As String = "Stock_Martins"
    Friend Const PFL_CAN_CENSUS_RS_TOTAL As String = "RS_Total"
    Friend Const PFL_CAN_CENSUS_RS_TOWN As String = "RS_Town"
    Friend Const PFL_CAN_CENSUS_RS_DWELLING As String = "RS_Dwelling"
    Friend Const PFL_CAN_CENSUS_RS_WAREHOUSE As String = "RS_Warehouse"
    Friend Const PFL_CAN_CENSUS_RS_BARNS As String = "RS_Barns"
    Friend Const PFL_CAN_CENSUS_INS_ID As String = "INS_ID"
    Friend Const PFL_CAN_CENSUS_INS_BUILDINGS As String = "INS_Buildings"
    Friend Const PFL_CAN_CENSUS_INS_INMATES As String = "INS_Inmates"
    Friend Const PFL_CAN_CENSUS_VH_CARRIAGE As String = "VH_Carriage"
    Friend Const PFL_CAN_CENSUS_VH_CARS As String = "VH_Cars"
    Friend Const PFL_CAN_CENSUS_VH_PLEASURE As String = "VH_Pleasure"
    Friend Const PFL_CAN_CENSUS_VH_CULTIVATORS As String = "VH_Cultivators"
    Friend Const PFL_CAN_CENSUS_VH_RASPERS As String = "VH_Raspers"
    Friend Const PFL_CAN_CENSUS_VH_HORSE As String = "VH_Horse"
    Friend Const PFL_CAN_CENSUS_VH_TRASHING As String = "VH_Trashing"
    Friend Const PFL_CAN_CENSUS_VH_FLANNING As String = "VH_Flanning"
    Friend Const PFL_CAN_CENSUS_MW As String = "MW"
    Friend Const PFL_CAN_CENSUS_MARRIED As String = "Married"
    Friend Const PFL_CAN_CENSUS_SCHOOL As String = "School"
    Friend Const PFL_CAN_CENSUS_DEAF As String = "Deaf"
    Friend Const PFL_CAN_CENSUS_BLIND As String = "Blind"
    Friend Const PFL_CAN_CENSUS_MIND As String = "Mind"
    Friend Const PFL_CAN_CENSUS_EHTNICOROGIN As String = "EhtnicOrigin"
    Friend Const PFL_CAN_CENSUS_HOUSE As String = "House"
    Friend Const PFL_CAN_CENSUS_FARM As String = "Farm"
    Friend Const PFL_CAN_CENSUS_FIXEDCAPITAL As String = "FixedCapital"
    Friend Const PFL_CAN_CENSUS_FLOATINGCAPITAL As String = "FloatingCapital"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_MONTHOPERATION As String = "Employed_MonthOperation"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_MALEOVER16 As String = "Employed_MaleOver16"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_FEMALEOVER16 As String = "Employed_FemaleOver16"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_BOYESUNDER16 As String = "Employed_BoysUnder16"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_GIRLSUNDER16 As String = "Employed_GirlsUnder16"
    Friend Const PFL_CAN_CENSUS_EMPLOYED_PAYED As String = "Employed_Payed"
    Friend Const PFL_CAN_CENSUS_MOVINGPOWER_KIND As String = "MovingPower_Kind"
    Friend Const PFL_CAN_CENSUS_MOVINGPOWER_FORCE As String = "MovingPower_Force"
    Friend Const PFL_CAN_CENSUS_RAW_KIND As String = "Raw_Kind"
    Friend Const PFL_CAN_CENSUS_RAW_QUANTITIES As String = "Raw_Quantities"
    Friend Const PFL_CAN_CENSUS_RAW_VALUE As String = "Raw_Value"
    Friend Const PFL_CAN_CENSUS_PRODUCTS_KIND As String = "Products_Kind"
    Friend Const PFL_CAN_CENSUS_PRODUCTS_QUANTITIES As String = "Products_Quantities"
    Friend Const PFL_CAN_CENSUS_PRODUCTS_VALUES As String = "Products_Value"
    Friend Const PFL_CAN_CENSUS_BORNLAST12MONTH As String = "BornLast12Month"
    Friend Const PFL_CAN_CENSUS_DEATHMONTH As String = "DeathMonth"
    Friend Const PFL_CAN_CENSUS_MARRIEDMONTH As String = "MarriedMonth"
    Friend Const PFL_CAN_CENSUS_VESSELS As String = "Vessels"
    Friend Const PFL_CAN_CENSUS_CONSTRUCTION As String = "Construction"
    Friend Const PFL_CAN_CENSUS_INHABITED As String = "Inhabited"
    Friend Const PFL_CAN_CENSUS_UNINHABITED As String = "Uninhabited"
    Friend Const PFL_CAN_CENSUS_FAMILIES As String = "Families"
    Friend Const PFL_CAN_CENSUS_FATHERPLACEBORN As String = "Father_PlaceBorn"
    Friend Const PFL_CAN_CENSUS_MOTHERPLACEBORN As String = "Mother_PlaceBorn"
    Friend Const PFL_CAN_CENSUS_FRENCHCANADIAN As String = "FrenchCanadian"
    Friend Const PFL_CAN_CENSUS_FORESTWHITE As String = "Forest_White"
    Friend Const PFL_CAN_CENSUS_FORESTRED As String = "Forest_Red"
    Friend Const PFL_CAN_CENSUS_FORESTSQUARE As String = "Forest_Square"
    Friend Const PFL_CAN_CENSUS_FORESTSIDED As String = "Forest_Sided"
    Friend Const PFL_CAN_CENSUS_FORESTBIRCH As String = "Forest_Birch"
    Friend Const PFL_CAN_CENSUS_FORESTELM As String = "Forest_Elm"
    Friend Const PFL_CAN_CENSUS_FORESTBLACK As String = "Forest_Black"
    Friend Const PFL_CAN_CENSUS_FORESTOTHER As String = "Forest_Other"
    Friend Const PFL_CAN_CENSUS_FORESTNHICKORY As String = "Forest_Hickory"
    Friend Const PFL_CAN_CENSUS_FORESTOTHERSQUARE As String = "Forest_OtherSquare"
    Friend Const PFL_CAN_CENSUS_FORESTPINE As String = "Forest_Pine"
    Friend Const PFL_CAN_CENSUS_FORESTSPRUCE As String = "Forest_Spruce"
    Friend Const PFL_CAN_CENSUS_FORESTSPARCE As String = "Forest_Sparce"
    Friend Const PFL_CAN_CENSUS_FORESTSTAVES As String = "Forest_Staves"
    Friend Const PFL_CAN_CENSUS_FORESTLATH As String = "Forest_Lath"
    Friend Const PFL_CAN_CENSUS_FORESTTANBARK As String = "Forest_Tanbark"
    Friend Const PFL_CAN_CENSUS_FORESTFINEWOOD As String = "Forest_Finewood"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSTEAMSHARES As String = "Shipping_SteamShares"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSTEAMTONNAGE As String = "Shipping_SteamTonnage"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSAILINGSHARES As String = "Shipping_SailingShares"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSAILINGTONNAGE As String = "Shipping_SailingTonnage"
    Friend Const PFL_CAN_CENSUS_BARGESHARES As String = "Shipping_BargesShares"
    Friend Const PFL_CAN_CENSUS_BARGESTONNAGE As String = "Shipping_BargesTonnage"
    Friend Const PFL_CAN_CENSUS_VESSELSNUM As String = "Shipping_VesselsNum"
    Friend Const PFL_CAN_CENSUS_VESSELSMEN As String = "Shipping_VesselsMen"
    Friend Const PFL_CAN_CENSUS_BOATSNUM As String = "Shipping_BoatsNum"
    Friend Const PFL_CAN_CENSUS_BOATSMEN As String = "Shipping_BoatsMen"
    Friend Const PFL_CAN_CENSUS_SHOREMEN As String = "Shipping_Shoremen"
    Friend Const PFL_CAN_CENSUS_SHIPPINGNETS As String = "Shipping_Nets"
    Friend Const PFL_CAN_CENSUS_SHIPPINGWEIR As String = "Shipping_Weir"
    Friend Const PFL_CAN_CENSUS_SHIPPNGGOD As String = "Shipping_Cod"
    Friend Const PFL_CAN_CENSUS_SHIPPINGHADDOCK As String = "Shipping_Haddock"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSOUNDS As String = "Shipping_Sounds"
    Friend Const PFL_CAN_CENSUS_SHIPPINGHERRINGS As String = "Shipping_Herrings"
    Friend Const PFL_CAN_CENSUS_SHIPPINGGAS As String = "Shipping_Gas"
    Friend Const PFL_CAN_CENSUS_SHIPPINGMACKEREL As String = "Shipping_Mackerel"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSARDINED As String = "Shipping_Sardines"
    Friend Const PFL_CAN_CENSUS_SHIPPINGHALIBUT As String = "Shipping_Halibut"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSALMON As String = "Shipping_Salmon"
    Friend Const PFL_CAN_CENSUS_SHIPPINGSHAD As String = "Shipping_Shad"
    Friend Const PFL_CAN_CENSUS_SHIPPINGEELS As String = "Shipping_Eels"
    Friend Const PFL_CAN_CENSUS_SHIPPINGWHITEFISH As String = "Shipping_WhiteFish"
    Friend Const PFL_CAN_CENSUS_SHIPPINGTROUT As String = "Shipping_Trout"
    Friend Const PFL_CAN_CENSUS_SHIPPINGOTHERFISHES As String = "Shipping_OtherFishes"
    Friend Const PFL_CAN_CENSUS_SHIPPINGROES As String = "Shipping_Roes"
    Friend Const PFL_CAN_CENSUS_SHIPPINGOYSTERS As String = "Shipping_Oysters"
    Friend Const PFL_CAN_CENSUS_SHIPPINGCODLIVEROIL As String = "Shipping_CodLiverOil"
    Friend Const PFL_CAN_CENSUS_SHIPPINGFISHOIL As String = "Shipping_FishOil"
    Friend Const PFL_CAN_CENSUS_MINERALGOLD As String = "Mineral_Gold"
    Friend Const PFL_CAN_CENSUS_MINERALSILVER As String = "Mineral_Silver"
    ''' <summary>
    ''' Same value as PFL_CAN_CENSUS_MINERALSCOOPER, so two constants in the CAN set name one
    ''' Mineral_Cooper field. Editing one without the other splits them.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_MINERALCOOPER As String = "Mineral_Cooper"
    ''' <summary>
    ''' Same value as PFL_CAN_CENSUS_MINERALSIRON, so both constants reach the one Mineral_Iron
    ''' field.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_MINERALIRON As String = "Mineral_Iron"
    Friend Const PFL_CAN_CENSUS_MINERALPETRIES As String = "Mineral_Petries"
    Friend Const PFL_CAN_CENSUS_MINERALMANGANESE As String = "Mineral_Manganese"
    Friend Const PFL_CAN_CENSUS_MINERALLEAD As String = "Mineral_Lead"
    Friend Const PFL_CAN_CENSUS_MINRALCOAL As String = "Mineral_Coal"
    Friend Const PFL_CAN_CENSUS_MINERALPEAT As String = "Mineral_Peat"
    Friend Const PFL_CAN_CENSUS_MINERALPLUMBANGO As String = "Mineral_Plumbango"
    Friend Const PFL_CAN_CENSUS_MINARALGYPSUM As String = "Mineral_Gypsum"
    Friend Const PFL_CAN_CENSUS_MINARALPHOSPHATE As String = "Mineral_Phoshpate"
    Friend Const PFL_CAN_CENSUS_MINAREALMICA As String = "Mineral_Mica"
    Friend Const PFL_CAN_CENSUS_MINARALCRUDE As String = "Mineral_Crude"
    Friend Const PFL_CAN_CENSUS_MINERALSALT As String = "Mineral_Salt"
    Friend Const PFL_CAN_CENSUS_MINERALGRAINED As String = "Mineral_Grained"
    Friend Const PFL_CAN_CENSUS_MINERALBUILDINGS As String = "Mineral_Building"
    Friend Const PFL_CAN_CENSUS_MINERALROOFING As String = "Mineral_Roofing"
    Friend Const PFL_CAN_CENSUS_HABILITIATION As String = "Habilitation"
    Friend Const PFL_CAN_CENSUS_HOUSES_INCONSTRUCTION As String = "Houses_InConstruction"
    Friend Const PFL_CAN_CENSUS_HOUSES_INMATES As String = "Houses_Inmates"
    Friend Const PFL_CAN_CENSUS_HOUSES_VACANT As String = "Houses_Vacant"
    Friend Const PFL_CAN_CENSUS_HOUSES_INHABITED As String = "Houses_Inhabited"
    Friend Const PFL_CAN_CENSUS_HOUSES_INSTITUTIONID As String = "Houses_InstitutionID"
    Friend Const PFL_CAN_CENSUS_HOUSES_BUILDINGS As String = "Houses_Buildings"
    Friend Const PFL_CAN_CENSUS_HOUSES_FAMILIES As String = "Houses_Families"
    Friend Const PFL_CAN_CENSUS_HOUSES_ROOMS As String = "Houses_Rooms"
    Friend Const PFL_CAN_CENSUS_REOWNED_TOTAL As String = "REOwned_Total"
    Friend Const PFL_CAN_CENSUS_REOWNED_TOWN As String = "REOwned_Town"
    Friend Const PFL_CAN_CENSUS_REOWNED_DWELLING As String = "REOwned_Dwelling"
    Friend Const PFL_CAN_CENSUS_REOWNED_STORES As String = "REOwned_Stores"
    Friend Const PFL_CAN_CENSUS_REOWNED_BARNS As String = "REOwned_Barns"
    Friend Const PFL_CAN_CENSUS_REOWNED_SILOS As String = "REOwned_Silos"
    ''' <summary>
    ''' The value is REOwned_Manifacturing, equal to PFL_ALL_CENSUS_REOWNED_MANUFACTURING. The CAN
    ''' REOtherwise_ counterpart below ends in Manufacturing.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_REOWNED_MANUFACTURING As String = "REOwned_Manifacturing"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_TOTAL As String = "REOtherwise_Total"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_TOWN As String = "REOtherwise_Town"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_DWELLING As String = "REOtherwise_Dwelling"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_STORES As String = "REOtherwise_Stores"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_BARNS As String = "REOtherwise_Barns"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_SILOS As String = "REOtherwise_Silos"
    Friend Const PFL_CAN_CENSUS_REOTHERWISE_MANUFACTURING As String = "REOtherwise_Manufacturing"
    Friend Const PFL_CAN_CENSUS_CHURCH_RELIGIONID As String = "Church_ReligionID"
    Friend Const PFL_CAN_CENSUS_CHURCH_COMMUNICANTS As String = "Church_Communicants"
    Friend Const PFL_CAN_CENSUS_CHURCH_CAPACITY As String = "Church_Capacity"
    Friend Const PFL_CAN_CENSUS_SUNDAYSCHOOL_RELIGIONID As String = "SundaySchool_ReligionID"
    Friend Const PFL_CAN_CENSUS_SUNDAYSCHOOL_OFFICERS As String = "SundaySchool_Officers"
    Friend Const PFL_CAN_CENSUS_SUNDAYSCHOOL_SCHOLARS As String = "SundaySchool_Scholars"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_ROOMS As String = "PublicSchool_Rooms"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_TEACHERS As String = "PublicSchool_Teachers"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_SCHOLARS As String = "PublicSchool_Scholars"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_DAY As String = "PublicSchool_Day"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_MONTHID As String = "PublicSchool_MonthID"
    Friend Const PFL_CAN_CENSUS_PUBLICSCHOOL_YEAR As String = "PublicSchool_Year"
    Friend Const PFL_CAN_CENSUS_REASON As String = "Reason"
    Friend Const PFL_CAN_CENSUS_ENUMERATED_DAY As String = "Enumerated_Day"
    Friend Const PFL_CAN_CENSUS_ENUMERATED_MONTHID As String = "Enumerated_MonthID"
    Friend Const PFL_CAN_CENSUS_ENUMERATED_YEAR As String = "Enumerated_Year"
    Friend Const PFL_CAN_CENSUS_DW As String = "DW"
    Friend Const PFL_CAN_CENSUS_FAM As String = "Fam"
    Friend Const PFL_CAN_CENSUS_YEARIMIGRANTED As String = "YearImmigranted"
    Friend Const PFL_CAN_CENSUS_YEARNAT As String = "YearNat"
    Friend Const PFL_CAN_CENSUS_ORIGIN As String = "Origin"
    Friend Const PFL_CAN_CENSUS_OWNMEANS As String = "OwnMeans"
    Friend Const PFL_CAN_CENSUS_EMPLOYERS As String = "Employers"
    Friend Const PFL_CAN_CENSUS_EMPLOYEE As String = "Employee"
    Friend Const PFL_CAN_CENSUS_OWNACCOUNT As String = "OwnAccount"
    Friend Const PFL_CAN_CENSUS_WORKINGTRADE As String = "WorkingTrade"
    Friend Const PFL_CAN_CENSUS_MONTHFACTORY As String = "MonthFactory"
    Friend Const PFL_CAN_CENSUS_MONTHHOME As String = "MonthHome"
    Friend Const PFL_CAN_CENSUS_MONTHOTHER As String = "MonthOther"
    Friend Const PFL_CAN_CENSUS_EARNINGS As String = "Earnings"
    Friend Const PFL_CAN_CENSUS_EXTRAEARNINGS As String = "ExtraEarnings"
    Friend Const PFL_CAN_CENSUS_SM As String = "SM"
    Friend Const PFL_CAN_CENSUS_READ As String = "Read"
    Friend Const PFL_CAN_CENSUS_WRITE As String = "Write"
    Friend Const PFL_CAN_CENSUS_ENGLISH As String = "English"
    Friend Const PFL_CAN_CENSUS_FRENCH As String = "French"
    Friend Const PFL_CAN_CENSUS_MOTHERTONGUE As String = "MotherTongue"
    Friend Const PFL_CAN_CENSUS_INFIRMITIES As String = "Infirmities"
    Friend Const PFL_CAN_CENSUS_POSTOFFICE As String = "PostOffice"
    Friend Const PFL_CAN_CENSUS_COWS As String = "Cows"
    Friend Const PFL_CAN_CENSUS_CATTLE As String = "Cattle"
    Friend Const PFL_CAN_CENSUS_SECTION As String = "Section"
    Friend Const PFL_CAN_CENSUS_TOWNSHIP As String = "Township"
    Friend Const PFL_CAN_CENSUS_MERIDIAN As String = "Meridian"
    Friend Const PFL_CAN_CENSUS_STATUS As String = "Status"
    Friend Const PFL_CAN_CENSUS_BIRTHYEAR As String = "BirthYear"
    Friend Const PFL_CAN_CENSUS_INDUSTRY As String = "Industry"
    Friend Const PFL_CAN_CENSUS_OTHERWORK As String = "OtherWork"
    Friend Const PFL_CAN_CENSUS_MICIANINDIAN As String = "MicianIndian"
    Friend Const PFL_CAN_CENSUS_RADIO As String = "Radio"
    Friend Const PFL_CAN_CENSUS_CLASSWORKERS As String = "ClassWorkers"
    Friend Const PFL_CAN_CENSUS_READWRITE As String = "ReadWrite"
    Friend Const PFL_CAN_CENSUS_TOTALEARNING As String = "TotalEarnings"
    Friend Const PFL_CAN_CENSUS_AMMOUNT As String = "Ammount"
    Friend Const PFL_CAN_CENSUS_ROOMS As String = "Rooms"
    Friend Const PFL_CAN_CENSUS_KIND As String = "Kind"
    Friend Const PFL_CAN_CENSUS_RESIDENCE1935 As String = "Residence1935"
    Friend Const PFL_CAN_CENSUS_RACE As String = "Race"
    Friend Const PFL_CAN_CENSUS_YEARRESIDENCE As String = "YearResidence"
    Friend Const PFL_CAN_CENSUS_YEARSCHOOL As String = "YearSchool"
    Friend Const PFL_CAN_CENSUS_AGEAFTERLEFTSCHOOL As String = "AgeLeftSchool"
    Friend Const PFL_CAN_CENSUS_IFSCHOOL As String = "IfSchool"
    Friend Const PFL_CAN_CENSUS_MONTHSCHOOL As String = "MonthSchool"
    Friend Const PFL_CAN_CENSUS_TBLAST5YEARS As String = "TbLast5Years"
    Friend Const PFL_CAN_CENSUS_TBNOW As String = "TBNow"
    Friend Const PFL_CAN_CENSUS_CHESTXRAY As String = "ChestXRay"
    Friend Const PFL_CAN_CENSUS_WEEKSUNMPLOYER As String = "WeeksUnemployer"
    Friend Const PFL_CAN_CENSUS_WAGES As String = "Wages"
    Friend Const PFL_CAN_CENSUS_PER As String = "Per"
    Friend Const PFL_CAN_CENSUS_OCCUPATIONIN1935 As String = "Occupationin1935ID"
    ''' <summary>
    ''' MilSvc, WhereEmployed, EstablishmentID and Company appear in the CAN set but not in the
    ''' all-census set. Company also appears in the US set.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_MILSVC As String = "MilSvc"
    Friend Const PFL_CAN_CENSUS_WHEREEMPLOYED As String = "WhereEmployed"
    Friend Const PFL_CAN_CENSUS_ESTABLISHMENT_ID As String = "EstablishmentID"
    ''' <summary>
    ''' Company equals PFL_US_CENSUS_COMPANY. The US set also has CompanyT, which starts with
    ''' Company, so StartsWith("Company") over US names matches two fields.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_COMPANY As String = "Company"
#End Region

#Region " Delete "
    ''' <summary>
    ''' The value is the plain CAN delete. Its _A partner differs only by the trailing _A, so
    ''' passing the wrong one of the two runs the other table's stored query.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_DELETE As String = "qryPeopleFileLinkCANCensusDelete"
    ''' <summary>
    ''' Delete for the _A table, paired with the plain CAN delete above. Deleting a CAN record of
    ''' one table kind does not reach the other table through this name.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_DELETE_A As String = "qryPeopleFileLinkCANCensusDelete_A"
#End Region

#Region " Update "
    ''' <summary>
    ''' The plain CAN update is declared next to the three numbered updates _1 to _3. All four are
    ''' separate stored queries, and each caller names the one it runs.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_UPDATE As String = "qryPeopleFileLinkCANCensusUpdate"
    ''' <summary>
    ''' Besides the plain update, the plain CAN table has three numbered update calls, _1 to _3.
    ''' They are separate stored queries, each named on its own.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_UPDATE_1 As String = "qryPeopleFileLinkCANCensusUpdate_1"
    Friend Const PFL_CAN_CENSUS_UPDATE_2 As String = "qryPeopleFileLinkCANCensusUpdate_2"
    Friend Const PFL_CAN_CENSUS_UPDATE_3 As String = "qryPeopleFileLinkCANCensusUpdate_3"
    ''' <summary>
    ''' The _A table's update names are the two numbered parts A1 and A2. It has no single _A update
    ''' name, so the A update is not formed by adding _A to the plain update name, unlike insert,
    ''' delete and the selects.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_UPDATE_A1 As String = "qryPeopleFileLinkCANCensusUpdate_A1"
    Friend Const PFL_CAN_CENSUS_UPDATE_A2 As String = "qryPeopleFileLinkCANCensusUpdate_A2"
#End Region

#Region " Insert "
    ''' <summary>
    ''' The plain CAN table. Its _A partner is this value plus _A, and the CAN inserts, deletes and
    ''' selects are named the same way.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkCANCensus"
    ''' <summary>
    ''' CAN records use two tables: the plain one and _A. Insert, delete and both selects each come
    ''' in a plain form and an _A form. Update splits further into numbered calls.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_TABLE_NAME_A As String = "tblPeopleFileLinkCANCensus_A"
    Friend Const PFL_CAN_CENSUS_INSERT As String = "qryPeopleFileLinkCANCensusInsert"
    ''' <summary>
    ''' The _A insert pairs with tblPeopleFileLinkCANCensus_A. Passing the plain insert for an _A
    ''' record runs the plain table's stored query instead.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_INSERT_A As String = "qryPeopleFileLinkCANCensusInsert_A"

    ''' <summary>
    ''' The CAN select calls are declared inside this Insert region. The select by ID and the select
    ''' by document ID each come in a plain and an _A form.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_GET_BY_ID As String = "qryPeopleFileLinkCANCensusGetByID"
    Friend Const PFL_CAN_CENSUS_GET_BY_ID_A As String = "qryPeopleFileLinkCANCensusGetByID_A"

    Friend Const PFL_CAN_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkCANCensusGetByDocID"
    ''' <summary>
    ''' The _A select by document ID. The business select declared below extends this value with
    ''' _Business, which is the only CAN business select.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_GET_BY_DOC_ID_A As String = "qryPeopleFileLinkCANCensusGetByDocID_A"

    ''' <summary>
    ''' The one CAN business select is for the _A table. The plain table has only its select by
    ''' document ID.
    ''' </summary>
    Friend Const PFL_CAN_CENSUS_GET_BY_DOC_ID_A_BUS As String = "qryPeopleFileLinkCANCensusGetByDocID_A_Business"


#End Region
#End Region

#Region " Census Subst "
#Region " Person Link Field Constants "
    ''' <summary>
    ''' Mirrors the Documents list value for value, from the link keys through ProduceOrchards.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_ID As String = "ID"
    ''' <summary>
    ''' The Subst constants use mixed-case names like the Documents ones, and their values equal the
    ''' Documents values.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_PersonID As String = "PersonID"
    Friend Const PFL_CENSUS_SUBST_DocumentID As String = "DocumentID"
    Friend Const PFL_CENSUS_SUBST_DocumentTypeID As String = "DocumentTypeID"
    Friend Const PFL_CENSUS_SUBST_Page As String = "Page"
    Friend Const PFL_CENSUS_SUBST_BusinessName As String = "BusinessName"
    Friend Const PFL_CENSUS_SUBST_Day As String = "Day"
    Friend Const PFL_CENSUS_SUBST_Month As String = "Month"
    Friend Const PFL_CENSUS_SUBST_Year As String = "Year"
    Friend Const PFL_CENSUS_SUBST_Industry As String = "Industry"
    Friend Const PFL_CENSUS_SUBST_Remarks As String = "Remarks"
    Friend Const PFL_CENSUS_SUBST_SurnameID As String = "SurnameID"
    Friend Const PFL_CENSUS_SUBST_GivenID As String = "GivenID"
    Friend Const PFL_CENSUS_SUBST_CityID As String = "CityID"
    Friend Const PFL_CENSUS_SUBST_StateID As String = "StateID"
    Friend Const PFL_CENSUS_SUBST_StreetID As String = "StreetID"
    Friend Const PFL_CENSUS_SUBST_ParishID As String = "ParishID"
    Friend Const PFL_CENSUS_SUBST_CountryID As String = "CountryID"
    Friend Const PFL_CENSUS_SUBST_CountyID As String = "CountyID"
    Friend Const PFL_CENSUS_SUBST_DistrictID As String = "DistrictID"
    Friend Const PFL_CENSUS_SUBST_RoleID As String = "RoleID"
    Friend Const PFL_CENSUS_SUBST_OccupationID As String = "OccupationID"
    Friend Const PFL_CENSUS_SUBST_LandDesc As String = "LandDesc"
    Friend Const PFL_CENSUS_SUBST_Section As String = "Section"
    Friend Const PFL_CENSUS_SUBST_TownshipNo As String = "TownshipNo"
    Friend Const PFL_CENSUS_SUBST_Range As String = "Range"
    Friend Const PFL_CENSUS_SUBST_Acres As String = "Acres"
    Friend Const PFL_CENSUS_SUBST_Employed As String = "Employed"
    Friend Const PFL_CENSUS_SUBST_OwnsHome As String = "OwnsHome"
    Friend Const PFL_CENSUS_SUBST_RentsHome As String = "RentsHome"
    Friend Const PFL_CENSUS_SUBST_Boards As String = "Boards"
    Friend Const PFL_CENSUS_SUBST_WardNo As String = "WardNo"
    Friend Const PFL_CENSUS_SUBST_PostalCode As String = "PostalCode"
    Friend Const PFL_CENSUS_SUBST_PlaceNameID As String = "PlaceNameID"
    Friend Const PFL_CENSUS_SUBST_PhoneNumber As String = "PhoneNumber"
    Friend Const PFL_CENSUS_SUBST_BirthYear As String = "BirthYear"
    Friend Const PFL_CENSUS_SUBST_Sex As String = "Sex"
    Friend Const PFL_CENSUS_SUBST_Age As String = "Age"
    Friend Const PFL_CENSUS_SUBST_OnBallotNo As String = "OnBallotNo"
    Friend Const PFL_CENSUS_SUBST_PollTax As String = "PollTax"
    Friend Const PFL_CENSUS_SUBST_Qualification As String = "Qualification"
    ''' <summary>
    ''' Subst uses LineNo, as Documents does. The census sets' Line is a different string.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_LineNo As String = "LineNo"
    ''' <summary>
    ''' Same field name as PFL_DOCUMENTS_Desc, so the same quoting rule for the DESC keyword applies
    ''' wherever SQL names this field.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_Desc As String = "Desc"
    Friend Const PFL_CENSUS_SUBST_LotNo As String = "LotNo"
    Friend Const PFL_CENSUS_SUBST_BlockNo As String = "BlockNo"
    Friend Const PFL_CENSUS_SUBST_LotSize As String = "LotSize"
    Friend Const PFL_CENSUS_SUBST_RangeNo As String = "RangeNo"
    Friend Const PFL_CENSUS_SUBST_SectionNo As String = "SectionNo"
    Friend Const PFL_CENSUS_SUBST_PropRealCash As String = "PropRealCash"
    Friend Const PFL_CENSUS_SUBST_PropPersCash As String = "PropPersCash"
    Friend Const PFL_CENSUS_SUBST_PropReal As String = "PropReal"
    Friend Const PFL_CENSUS_SUBST_PropPers As String = "PropPers"
    Friend Const PFL_CENSUS_SUBST_TaxGen As String = "TaxGen"
    Friend Const PFL_CENSUS_SUBST_TaxHigh As String = "TaxHigh"
    Friend Const PFL_CENSUS_SUBST_TaxElec As String = "TaxElec"
    Friend Const PFL_CENSUS_SUBST_TaxOther1 As String = "TaxOther1"
    Friend Const PFL_CENSUS_SUBST_TaxOther2 As String = "TaxOther2"
    Friend Const PFL_CENSUS_SUBST_TaxOther3 As String = "TaxOther3"
    Friend Const PFL_CENSUS_SUBST_TaxTotal As String = "TaxTotal"
    Friend Const PFL_CENSUS_SUBST_TownlandID As String = "TownlandID"
    Friend Const PFL_CENSUS_SUBST_MapNo As String = "MapNo"
    Friend Const PFL_CENSUS_SUBST_MapRef As String = "MapRef"
    Friend Const PFL_CENSUS_SUBST_ImmedLessorsID As String = "ImmedLessorsID"
    Friend Const PFL_CENSUS_SUBST_ContA As String = "ContA"
    Friend Const PFL_CENSUS_SUBST_ContR As String = "ContR"
    Friend Const PFL_CENSUS_SUBST_ContP As String = "ContP"
    Friend Const PFL_CENSUS_SUBST_LandJ As String = "LandJ"
    Friend Const PFL_CENSUS_SUBST_LandS As String = "LandS"
    Friend Const PFL_CENSUS_SUBST_LandD As String = "LandD"
    Friend Const PFL_CENSUS_SUBST_BuildJ As String = "BuildJ"
    Friend Const PFL_CENSUS_SUBST_BuildS As String = "BuildS"
    Friend Const PFL_CENSUS_SUBST_BuildD As String = "BuildD"
    Friend Const PFL_CENSUS_SUBST_RailJ As String = "RailJ"
    Friend Const PFL_CENSUS_SUBST_RailS As String = "RailS"
    Friend Const PFL_CENSUS_SUBST_RailD As String = "RailD"
    Friend Const PFL_CENSUS_SUBST_TotalJ As String = "TotalJ"
    Friend Const PFL_CENSUS_SUBST_TotalS As String = "TotalS"
    Friend Const PFL_CENSUS_SUBST_TotalD As String = "TotalD"
    Friend Const PFL_CENSUS_SUBST_TitheAcreS As String = "TitheAcreS"
    Friend Const PFL_CENSUS_SUBST_TitheAcreD As String = "TitheAcreD"
    Friend Const PFL_CENSUS_SUBST_TitheAnnJ As String = "TitheAnnJ"
    Friend Const PFL_CENSUS_SUBST_TitheAnnS As String = "TitheAnnS"
    Friend Const PFL_CENSUS_SUBST_TitheAnnD As String = "TitheAnnD"
    Friend Const PFL_CENSUS_SUBST_Extra1 As String = "Extra1"
    Friend Const PFL_CENSUS_SUBST_Extra2 As String = "Extra2"
    Friend Const PFL_CENSUS_SUBST_Extra3 As String = "Extra3"
    Friend Const PFL_CENSUS_SUBST_Extra4 As String = "Extra4"
    Friend Const PFL_CENSUS_SUBST_Extra5 As String = "Extra5"
    Friend Const PFL_CENSUS_SUBST_UpdateDate As String = "UpdateDate"
    Friend Const PFL_CENSUS_SUBST_UpdatedBy As String = "UpdatedBy"
    Friend Const PFL_CENSUS_SUBST_Lot As String = "Lot"
    Friend Const PFL_CENSUS_SUBST_Acres_UnderTotal As String = "Acres_UnderTotal"
    Friend Const PFL_CENSUS_SUBST_Acres_UderCrops As String = "Acres_UderCrops"
    Friend Const PFL_CENSUS_SUBST_Acres_UderPasture As String = "Acres_UderPasture"
    Friend Const PFL_CENSUS_SUBST_Acres_UderOrchard As String = "Acres_UderOrchard"
    Friend Const PFL_CENSUS_SUBST_Acres_Wood As String = "Acres_Wood"
    Friend Const PFL_CENSUS_SUBST_Acres_CashValueFarm As String = "Acres_CashValueFarm"
    Friend Const PFL_CENSUS_SUBST_Acres_CashValueFarmImplements As String = "Acres_CashValueFarmImplements"
    Friend Const PFL_CENSUS_SUBST_Fall_Acres As String = "Fall_Acres"
    Friend Const PFL_CENSUS_SUBST_Fall_Bushles As String = "Fall_Bushles"
    Friend Const PFL_CENSUS_SUBST_Spring_Acres As String = "Spring_Acres"
    ''' <summary>
    ''' The constant ends in Bushlese, but the value is Spring_Bushles, as in Documents and the
    ''' census sets.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_Spring_Bushlese As String = "Spring_Bushles"
    Friend Const PFL_CENSUS_SUBST_Barley_Acres As String = "Barley_Acres"
    Friend Const PFL_CENSUS_SUBST_Barley_Bushles As String = "Barley_Bushles"
    Friend Const PFL_CENSUS_SUBST_Rye_Acres As String = "Rye_Acres"
    Friend Const PFL_CENSUS_SUBST_Rye_Bushles As String = "Rye_Bushles"
    Friend Const PFL_CENSUS_SUBST_Peas_Acres As String = "Peas_Acres"
    Friend Const PFL_CENSUS_SUBST_Peas_Bushles As String = "Peas_Bushles"
    Friend Const PFL_CENSUS_SUBST_Oats_Acres As String = "Oats_Acres"
    Friend Const PFL_CENSUS_SUBST_Oats_Bushles As String = "Oats_Bushles"
    Friend Const PFL_CENSUS_SUBST_Buck_Acres As String = "Buck_Acres"
    Friend Const PFL_CENSUS_SUBST_Buck_Bushles As String = "Buck_Bushles"
    Friend Const PFL_CENSUS_SUBST_IndianCorn_Acres As String = "IndianCorn_Acres"
    Friend Const PFL_CENSUS_SUBST_IndianCorn_Bushles As String = "IndianCorn_Bushles"
    Friend Const PFL_CENSUS_SUBST_Potatoes_Acres As String = "Potatoes_Acres"
    Friend Const PFL_CENSUS_SUBST_Potatoes_Bushles As String = "Potatoes_Bushles"
    Friend Const PFL_CENSUS_SUBST_Turnips_Acres As String = "Turnips_Acres"
    Friend Const PFL_CENSUS_SUBST_Turnips_Bushles As String = "Turnips_Bushles"
    Friend Const PFL_CENSUS_SUBST_Mangel_Acres As String = "Mangel_Acres"
    Friend Const PFL_CENSUS_SUBST_Mangel_Bushles As String = "Mangel_Bushles"
    Friend Const PFL_CENSUS_SUBST_CarrotsBushels As String = "CarrotsBushels"
    Friend Const PFL_CENSUS_SUBST_BeansBushels As String = "BeansBushels"
    Friend Const PFL_CENSUS_SUBST_Hops As String = "Hops"
    Friend Const PFL_CENSUS_SUBST_Hay As String = "Hay"
    Friend Const PFL_CENSUS_SUBST_CloverSeed As String = "CloverSeed"
    Friend Const PFL_CENSUS_SUBST_Flax As String = "Flax"
    Friend Const PFL_CENSUS_SUBST_Wool As String = "Wool"
    Friend Const PFL_CENSUS_SUBST_MapleSugar As String = "MapleSugar"
    Friend Const PFL_CENSUS_SUBST_CiderGal As String = "CiderGal"
    Friend Const PFL_CENSUS_SUBST_FulledCloth As String = "FulledCloth"
    Friend Const PFL_CENSUS_SUBST_LinenYards As String = "LinenYards"
    Friend Const PFL_CENSUS_SUBST_FlannelYards As String = "FlannelYards"
    Friend Const PFL_CENSUS_SUBST_BullsOxen As String = "BullsOxen"
    Friend Const PFL_CENSUS_SUBST_Steers As String = "Steers"
    Friend Const PFL_CENSUS_SUBST_MilchCows As String = "MilchCows"
    Friend Const PFL_CENSUS_SUBST_Value As String = "Value"
    Friend Const PFL_CENSUS_SUBST_Colts As String = "Colts"
    Friend Const PFL_CENSUS_SUBST_Pigs As String = "Pigs"
    Friend Const PFL_CENSUS_SUBST_Butter As String = "Butter"
    Friend Const PFL_CENSUS_SUBST_Cheese As String = "Cheese"
    Friend Const PFL_CENSUS_SUBST_Beef As String = "Beef"
    Friend Const PFL_CENSUS_SUBST_Pork As String = "Pork"
    Friend Const PFL_CENSUS_SUBST_Fish_Dried As String = "Fish_Dried"
    Friend Const PFL_CENSUS_SUBST_Fish_Salted As String = "Fish_Salted"
    Friend Const PFL_CENSUS_SUBST_Fish_Fresh As String = "Fish_Fresh"
    Friend Const PFL_CENSUS_SUBST_Minerals_Kept As String = "Minerals_Kept"
    Friend Const PFL_CENSUS_SUBST_Minerals_Value1 As String = "Minerals_Value1"
    Friend Const PFL_CENSUS_SUBST_Mineral_Cooper As String = "Mineral_Cooper"
    Friend Const PFL_CENSUS_SUBST_Mineral_Value As String = "Mineral_Value"
    Friend Const PFL_CENSUS_SUBST_Mineral_Iron As String = "Mineral_Iron"
    Friend Const PFL_CENSUS_SUBST_Minerals_Value2 As String = "Minerals_Value2"
    Friend Const PFL_CENSUS_SUBST_Minerals_Value3 As String = "Minerals_Value3"
    ''' <summary>
    ''' ProduceOrchards is the last Subst field, as it is the last Documents field.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_ProduceOrchards As String = "ProduceOrchards"
#End Region

#Region " Insert "
    ''' <summary>
    ''' Substitute-record table and calls, one per action: insert, select by document ID, select by
    ''' ID, delete and update.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_TABLE_NAME As String = "tblPeopleFileLinkCensusSubst"
    ''' <summary>
    ''' The Subst insert. The query values carry CensusSubst, matching the table
    ''' tblPeopleFileLinkCensusSubst.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_INSERT As String = "qryPeopleFileLinkCensusSubstInsert"
    Friend Const PFL_CENSUS_SUBST_GET_BY_DOC_ID As String = "qryPeopleFileLinkCensusSubstGetByDocID"
#End Region

#Region " Select "
    ''' <summary>
    ''' Unlike the Documents Detail name, the Subst select by ID follows the GetByID pattern.
    ''' </summary>
    Friend Const PFL_CENSUS_SUBST_GET_BY_ID As String = "qryPeopleFileLinkCensusSubstGetByID"
#End Region

#Region " Delete "
    Friend Const PFL_CENSUS_SUBST_DELETE As String = "qryPeopleFileLinkCensusSubstDelete"
#End Region

#Region " Update"
    Friend Const PFL_CENSUS_SUBST_UPDATE As String = "qryPeopleFileLinkCensusSubstUpdate"
#End Region

#End Region

#Region " Persona / Business Link "
#Region " Person list View "
    ''' <summary>
    ''' Column captions for the person list, as one comma-separated string. The variants differ only
    ''' in the line column and whether Page appears. The base set shows Line, UK shows Order, CAN
    ''' and E show LineNo, SUB has no line column, and F has neither Page nor a line column. Every
    ''' variant starts with PersonID and Alternate ID and ends with Details. Counted: 10 captions in
    ''' the base set, 9 in SUB and 8 in F.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET As String = "PersonID,Alternate ID,Page,Line,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
    ''' <summary>
    ''' The UK variant carries Order where the base set has Line, matching the UK field name Order.
    ''' Order is the only difference from the base string.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET_UK As String = "PersonID,Alternate ID,Page,Order,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
    ''' <summary>
    ''' Same string as SENSUS_PERSON_COL_VIS_SET_E. The two are separate constants, so a change to
    ''' one does not carry over to the other.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET_CAN As String = "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
    ''' <summary>
    ''' With no line column, the captions from Surname onward sit one place earlier than in the base
    ''' set. Code that finds a column by position rather than by caption would land on a different
    ''' column.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET_SUB As String = "PersonID,Alternate ID,Page,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
    ''' <summary>
    ''' Splitting on commas gives 10 captions, with LineNo at index 3 and Surname at index 4, the
    ''' same positions as in the base set. No caption contains a comma, so Split(","c) returns whole
    ''' captions, spaces inside them included, such as Given Name.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET_E As String = "PersonID,Alternate ID,Page,LineNo,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
    ''' <summary>
    ''' Neither Page nor a line caption, leaving 8 captions against 10 in the base set. Surname
    ''' therefore comes third here, not fifth.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_VIS_SET_F As String = "PersonID,Alternate ID,Surname,Given Name,Birth/Baptism Date,Marriage Date,Death/Burial Date,Details"
#End Region
#Region " Business list View "
    ''' <summary>
    ''' Business captions follow the person sets, but start with BusinessID and end with business
    ''' name, owner, opening and closing dates and Details. That gives 9 captions in the base set.
    ''' Business sets come in base, CAN, SUB, E and F forms; the UK form exists only for the person
    ''' lists.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_VIS_SET As String = "BusinessID,Alternate ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Identical to SENSUS_BUSINESS_COL_VIS_SET_E, but held as its own constant.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_VIS_SET_CAN As String = "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Eight captions. With no line caption, Business/Organization Name is at index 3 here, against
    ''' index 4 in the base business set.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_VIS_SET_SUB As String = "BusinessID,Alternate ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Nine captions, with LineNo at index 3, as in the CAN business set.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_VIS_SET_E As String = "BusinessID,Alternate ID,Page,LineNo,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Seven captions: Page and the line column are both left out, as in the F person set.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_VIS_SET_F As String = "BusinessID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
#End Region

#Region " Person list subst"
    ''' <summary>
    ''' The substitute-record caption sets use the short forms ID, Alt. ID, Birth Date and Death
    ''' Date. They replace PersonID, Alternate ID, Birth/Baptism Date and Death/Burial Date in the
    ''' visible sets. A lookup written for one caption family finds nothing in the other.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET As String = "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
    ''' <summary>
    ''' The UK substitute captions again use Order in place of Line.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET_UK As String = "ID,Alt. ID,Page,Order,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
    ''' <summary>
    ''' In this family CAN captions the line column Line, while SENSUS_PERSON_COL_VIS_SET_CAN uses
    ''' LineNo. The base, CAN and E strings are identical here.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET_CAN As String = "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
    ''' <summary>
    ''' Nine captions, with Surname at index 3, one place earlier than in the base substitute set.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET_SUB As String = "ID,Alt. ID,Page,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
    ''' <summary>
    ''' The same string as the base and CAN substitute person sets, with Line at index 3.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET_E As String = "ID,Alt. ID,Page,Line,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
    ''' <summary>
    ''' Eight captions, with Surname at index 2, since both Page and Line are left out.
    ''' </summary>
    Friend Const SENSUS_PERSON_COL_SUBST_SET_F As String = "ID,Alt. ID,Surname,Given Name,Birth Date,Marriage Date,Death Date,Details"
#End Region


#Region " Business list subst"
    ''' <summary>
    ''' Business substitute captions. The base, CAN and E strings are identical; SUB leaves out
    ''' Line, and F leaves out both Page and Line. As in the visible family, there is no UK form.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_SUBST_SET As String = "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' The CAN business substitute set uses Line, while the visible CAN business set uses LineNo.
    ''' This follows the same split as in the person caption families.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_SUBST_SET_CAN As String = "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Eight captions, with no line column.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_SUBST_SET_SUB As String = "ID,Alt. ID,Page,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    Friend Const SENSUS_BUSINESS_COL_SUBST_SET_E As String = "ID,Alt. ID,Page,Line,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
    ''' <summary>
    ''' Seven captions, with Business/Organization Name at index 2.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_COL_SUBST_SET_F As String = "ID,Alt. ID,Business/Organization Name,Owner Name,Date Opened,Date Closed,Details"
#End Region

#Region " Person Link Set "
    ''' <summary>
    ''' Link column sets. The person set ends with BusinessID and the business set ends with
    ''' PersonID, so each side names the other side's key. Only the person set starts with ID; the
    ''' business set starts at DocumentID.
    ''' </summary>
    Friend Const SENSUS_PERSON_LINK_SET As String = "ID,DocumentID,DocumentTypeID,BusinessID"
    ''' <summary>
    ''' Splitting on commas gives three names here and four in the person set. PersonID is at index
    ''' 2 in this set, and BusinessID at index 3 in the person set. DocumentID is at index 0 here
    ''' and index 1 there, so code that reads the link sets must not assume the same index in both.
    ''' </summary>
    Friend Const SENSUS_BUSINESS_LINK_SET As String = "DocumentID,DocumentTypeID,PersonID"
#End Region
#End Region

#End Region

#Region " Persona "
    ''' <summary>
    ''' Persona rows hold the link keys plus SurnameID, GivenID and DetailID. The calls below select
    ''' and delete either by DetailID or by PersonID.
    ''' </summary>
    Friend Const PERSONA_NAMES_ID As String = "ID"
    ''' <summary>
    ''' PersonID is the key in the names of the by-person select and delete, qryPersonaGetByPersonID
    ''' and qryPersonaDeleteByPersonID.
    ''' </summary>
    Friend Const PERSONA_NAMES_PERSONID As String = "PersonID"
    Friend Const PERSONA_NAMES_DOCUMENTID As String = "DocumentID"
    Friend Const PERSONA_NAMES_DOCUMENTTYPEID As String = "DocumentTypeID"
    Friend Const PERSONA_NAMES_SURNAMEID As String = "SurnameID"
    Friend Const PERSONA_NAMES_GIVENID As String = "GivenID"
    ''' <summary>
    ''' DetailID is Persona-only. The by-detail select and delete carry DetailID in their query
    ''' names.
    ''' </summary>
    Friend Const PERSONA_NAMES_DETAILID As String = "DetailID"
    ''' <summary>
    ''' These selects are declared outside any Select region: one by detail ID and one by person ID.
    ''' </summary>
    Friend Const PERSONA_NAMES_BY_DETAIL As String = "qryPersonaGetByDetailID"
    ''' <summary>
    ''' The select by person ID, paired with PERSONA_NAMES_DELETE_BY_PERSON.
    ''' </summary>
    Friend Const PERSONA_NAMES_BY_PERSON As String = "qryPersonaGetByPersonID"

#Region " Insert "
    ''' <summary>
    ''' Persona has one insert, with no by-detail or by-person form.
    ''' </summary>
    Friend Const PERSONA_NAMES_INSERT As String = "qryPersonaInsert"

#End Region

#Region " Delete "
    ''' <summary>
    ''' Deletes come in the same two forms as the selects, by detail ID and by person ID. There is
    ''' one insert and one update.
    ''' </summary>
    Friend Const PERSONA_NAMES_DELETE_BY_DETAIL As String = "qryPersonaDeleteByDetailID"
    ''' <summary>
    ''' The delete by person ID. It pairs with the select by person ID above, as the by-detail
    ''' delete pairs with the by-detail select.
    ''' </summary>
    Friend Const PERSONA_NAMES_DELETE_BY_PERSON As String = "qryPersonaDeleteByPersonID"
#End Region

#Region " Update "
    ''' <summary>
    ''' The stored query behind this name is qryPersonaUpdate, with no ByDetailID in the value. A
    ''' search of the database for a name built from the constant's wording will not find it; search
    ''' by the value.
    ''' </summary>
    Friend Const PERSONA_NAMES_UPDATE_BY_DETAIL As String = "qryPersonaUpdate"

#End Region
#End Region

#Region " US Census "
#Region " Persona Field Constants "
    ''' <summary>
    ''' The US set adds BusinessLinkedID right after the link keys and Company after Line. It
    ''' carries both Age and Ages as separate fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_ID As String = "ID"
    Friend Const PFL_US_CENSUS_PERSONID As String = "PersonID"
    Friend Const PFL_US_CENSUS_DOCUMENTID As String = "DocumentID"
    Friend Const PFL_US_CENSUS_DOCUMENTTYPEID As String = "DocumentTypeID"
    ''' <summary>
    ''' BusinessLinkedID and the later BusinessID are two distinct field names in the US set. One
    ''' cannot stand in for the other.
    ''' </summary>
    Friend Const PFL_US_CENSUS_BUSINESSLINKEDID As String = "BusinessLinkedID"
    ''' <summary>
    ''' Page here is separate from PageN, declared later in the US block.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PAGE As String = "Page"
    Friend Const PFL_US_CENSUS_LINE As String = "Line"
    Friend Const PFL_US_CENSUS_COMPANY As String = "Company"
    Friend Const PFL_US_CENSUS_DAY As String = "Day"
    Friend Const PFL_US_CENSUS_MONTH As String = "Month"
    Friend Const PFL_US_CENSUS_YEAR As String = "Year"
    Friend Const PFL_US_CENSUS_STREETID As String = "StreetID"
    Friend Const PFL_US_CENSUS_DWELLINGNO As String = "DwellingNo"
    Friend Const PFL_US_CENSUS_FAMILYNO As String = "FamilyNo"
    Friend Const PFL_US_CENSUS_SURNAMEID As String = "SurnameID"
    Friend Const PFL_US_CENSUS_GIVENID As String = "GivenID"
    Friend Const PFL_US_CENSUS_AGE As String = "Age"
    ''' <summary>
    ''' Ages equals PFL_US_AGES, and both are separate from Age.
    ''' </summary>
    Friend Const PFL_US_CENSUS_AGES As String = "Ages"
    Friend Const PFL_US_CENSUS_MARTIALSTATUS As String = "MartialStatus"
    Friend Const PFL_US_CENSUS_OCCUPATIONID As String = "OccupationID"
    Friend Const PFL_US_CENSUS_CITYID As String = "CityID"
    Friend Const PFL_US_CENSUS_REMARKS As String = "Remarks"
    Friend Const PFL_US_CENSUS_NATIONALITY As String = "Nationality"
    Friend Const PFL_US_CENSUS_RELIGIONID As String = "ReligionID"
    Friend Const PFL_US_CENSUS_DISABILITY As String = "Disability"
    Friend Const PFL_US_CENSUS_BIRTHPLACE As String = "BirthPlace"
    Friend Const PFL_US_CENSUS_RELATIONSHIP As String = "Relationship"
    Friend Const PFL_US_CENSUS_RELATIONID As String = "RelationID"
    Friend Const PFL_US_CENSUS_EMPLTYPE As String = "EmplType"
    Friend Const PFL_US_CENSUS_UPDATEDATE As String = "UpdateDate"
    Friend Const PFL_US_CENSUS_UPDATEDBY As String = "UpdatedBy"

    ''' <summary>
    ''' Each name in the US blocks below is a field name exactly as stored. Digits and suffixes such
    ''' as 1016 or 100P are part of the name and must be kept as written.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALES16ANDOVER As String = "Males16andOver"
    ''' <summary>
    ''' Males16andOver and MalesUnder16 have no underscore, unlike Males_Under10 below. The
    ''' lower-case and is part of the stored name.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESUNDER16 As String = "MalesUnder16"
    Friend Const PFL_US_CENSUS_FEMALES As String = "Females"
    ''' <summary>
    ''' Slaves is a prefix of Slaves_Under14, Slaves_Under1425, Slaves_Under25 and Slaves_Blind
    ''' later in this set, so StartsWith("Slaves") matches five fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_ALLOTHER As String = "AllOther"
    Friend Const PFL_US_CENSUS_SLAVES As String = "Slaves"

    ''' <summary>
    ''' Ten Males_ and Females_ names follow, each with the suffixes Under10, 1016, 1626, 2645 and
    ''' Over45. Females is a prefix of each Females_ name, so StartsWith("Females") matches six
    ''' fields, including Females itself.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESUNDER10 As String = "Males_Under10"
    Friend Const PFL_US_CENSUS_MALES1016 As String = "Males_1016"
    Friend Const PFL_US_CENSUS_MALES1626 As String = "Males_1626"
    Friend Const PFL_US_CENSUS_MALES2645 As String = "Males_2645"
    Friend Const PFL_US_CENSUS_MALESOVER45 As String = "Males_Over45"
    Friend Const PFL_US_CENSUS_FEMALESUNDER10 As String = "Females_Under10"
    Friend Const PFL_US_CENSUS_FEMALES1016 As String = "Females_1016"
    Friend Const PFL_US_CENSUS_FEMALES1626 As String = "Females_1626"
    Friend Const PFL_US_CENSUS_FEMALES2645 As String = "Females_2645"
    Friend Const PFL_US_CENSUS_FEMALESOVER45 As String = "Females_Over45"


    ''' <summary>
    ''' MaleSlaves_ appears in two band schemes: the set starting with Under14 here and the set
    ''' starting with Under10 further down. They are separate fields, so a value written under one
    ''' scheme is not found under the other.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESLAVES_UNDER14 As String = "MaleSlaves_Under14"
    ''' <summary>
    ''' Both male groups in this scheme, MaleSlaves_ and FreeColoredMales_, have the suffixes
    ''' Under14, 1426, 2645 and Over45.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESLAVES_1426 As String = "MaleSlaves_1426"
    Friend Const PFL_US_CENSUS_MALESLAVES_2645 As String = "MaleSlaves_2645"
    Friend Const PFL_US_CENSUS_MALESLAVES_OVER45 As String = "MaleSlaves_Over45"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_UNDER14 As String = "FreeColoredMales_Under14"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_1426 As String = "FreeColoredMales_1426"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_2645 As String = "FreeColoredMales_2645"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_OVER45 As String = "FreeColoredMales_Over45"

    ''' <summary>
    ''' The female values do not mirror the male ones. FEMALESLAVES_UNDER14 holds FemaleSlaves_14
    ''' and FEMALESLAVES_OVER45 holds FemaleSlaves_45, where the male values are MaleSlaves_Under14
    ''' and MaleSlaves_Over45. For example, replacing Male with Female in MaleSlaves_Under14 gives
    ''' FemaleSlaves_Under14, which no constant holds.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FEMALESLAVES_UNDER14 As String = "FemaleSlaves_14"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_1426 As String = "FemaleSlaves_1426"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_2645 As String = "FemaleSlaves_2645"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_OVER45 As String = "FemaleSlaves_45"
    ''' <summary>
    ''' FreeColoredFemales_14 drops Under, as the slave list above does, but
    ''' FreeColoredFemales_Over45 keeps Over. The constants FREECOLOREDFEMALES_UNDER1426 and
    ''' UNDER2645 hold _1426 and _2645, with no Under.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER14 As String = "FreeColoredFemales_14"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER1426 As String = "FreeColoredFemales_1426"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER2645 As String = "FreeColoredFemales_2645"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_OVER45 As String = "FreeColoredFemales_Over45"

    ''' <summary>
    ''' The male list here includes FreeWhiteMales_1618, which has no female counterpart in this
    ''' block. So the male and female lists are not parallel, and pairing them one for one by
    ''' position misaligns every female entry after the third.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_UNDER10 As String = "FreeWhiteMales_10"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_1016 As String = "FreeWhiteMales_1016"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_1618 As String = "FreeWhiteMales_1618"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_1626 As String = "FreeWhiteMales_1626"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_2645 As String = "FreeWhiteMales_2645"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_OVER45 As String = "FreeWhiteMales_45"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_UNDER10 As String = "FreeWhiteFemales_10"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_1016 As String = "FreeWhiteFemales_1016"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_1626 As String = "FreeWhiteFemales_1626"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_2645 As String = "FreeWhiteFemales_2645"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_OVER45 As String = "FreeWhiteFemales_45"
    ''' <summary>
    ''' The constant AGRICULTURAL holds Agriculture. Manufactures is separate from the later
    ''' Manufactured and from Produce_Manufactures.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FOREIGNERSNOTNATURALIZED As String = "ForeignersNotNaturalized"
    Friend Const PFL_US_CENSUS_AGRICULTURAL As String = "Agriculture"
    Friend Const PFL_US_CENSUS_COMMERCE As String = "Commerce"
    Friend Const PFL_US_CENSUS_MANUFACTURES As String = "Manufactures"
    ''' <summary>
    ''' This set spells the field Dw, while the all-census and CAN sets spell it DW. SQLite matches
    ''' column names without regard to ASCII case, so either spelling reaches the column inside SQL.
    ''' .NET string equality and the default dictionary comparer are case-sensitive, though, so code
    ''' that compares field names as plain strings treats Dw and DW as two different names.
    ''' </summary>
    Friend Const PFL_US_CENSUS_DW As String = "Dw"
    ''' <summary>
    ''' House, Fam, School, ReadWrite, Status, Married, Sex and Color, from here to the end of this
    ''' region, equal the all-census values. Those eight can be read from an all-census or a US row
    ''' with the same string.
    ''' </summary>
    Friend Const PFL_US_CENSUS_HOUSE As String = "House"
    Friend Const PFL_US_CENSUS_FAM As String = "Fam"
    Friend Const PFL_US_CENSUS_REALESTATE As String = "RealEstate"
    Friend Const PFL_US_CENSUS_SCHOOL As String = "School"
    Friend Const PFL_US_CENSUS_READWRITE As String = "ReadWrite"
    Friend Const PFL_US_CENSUS_STATUS As String = "Status"
    Friend Const PFL_US_CENSUS_MARRIED As String = "Married"
    Friend Const PFL_US_CENSUS_SEX As String = "Sex"
    Friend Const PFL_US_CENSUS_COLOR As String = "Color"
#End Region
#Region " in process"
    ''' <summary>
    ''' This male list and the female list that follows have the same thirteen suffixes, Under5
    ''' through 100, in the same order. Unlike the earlier free-white bands, they pair one for one.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_UNDER5 As String = "FreeWhiteMales_Under5"
    ''' <summary>
    ''' This block starts FreeWhiteMales_Under5 with Under, while the block above begins
    ''' FreeWhiteMales_10 without it. Both blocks are in one set, so StartsWith("FreeWhiteMales_")
    ''' matches 19 fields: six from that block and thirteen from this one.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_5102 As String = "FreeWhiteMales_5102"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_1015 As String = "FreeWhiteMales_1015"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_1520 As String = "FreeWhiteMales_1520"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_2030 As String = "FreeWhiteMales_2030"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_3040 As String = "FreeWhiteMales_3040"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_4050 As String = "FreeWhiteMales_4050"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_5060 As String = "FreeWhiteMales_5060"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_6070 As String = "FreeWhiteMales_6070"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_7080 As String = "FreeWhiteMales_7080"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_8090 As String = "FreeWhiteMales_8090"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_90100 As String = "FreeWhiteMales_90100"
    Friend Const PFL_US_CENSUS_FREEWHITEMALES_100 As String = "FreeWhiteMales_100"

    ''' <summary>
    ''' StartsWith("FreeWhiteFemales_") matches 18 fields: five from the earlier block and thirteen
    ''' here.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_UNDER5 As String = "FreeWhiteFemales_Under5"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_5102 As String = "FreeWhiteFemales_5102"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_1015 As String = "FreeWhiteFemales_1015"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_1520 As String = "FreeWhiteFemales_1520"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_2030 As String = "FreeWhiteFemales_2030"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_3040 As String = "FreeWhiteFemales_3040"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_4050 As String = "FreeWhiteFemales_4050"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_5060 As String = "FreeWhiteFemales_5060"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_6070 As String = "FreeWhiteFemales_6070"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_7080 As String = "FreeWhiteFemales_7080"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_8090 As String = "FreeWhiteFemales_8090"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_90100 As String = "FreeWhiteFemales_90100"
    Friend Const PFL_US_CENSUS_FREEWHITEFEMALES_100 As String = "FreeWhiteFemales_100"

    ''' <summary>
    ''' The slave and free coloured lists from here share six suffixes, Under10, 1024, 2436, 3655,
    ''' 55100 and 100P, across all four male and female lists.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESLAVES_UNDER10 As String = "MaleSlaves_Under10"
    ''' <summary>
    ''' MaleSlaves_Under10, just above, and the earlier MaleSlaves_Under14 both begin with
    ''' MaleSlaves_Under1, so StartsWith("MaleSlaves_Under1") matches fields from two different
    ''' schemes.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESLAVES_1024 As String = "MaleSlaves_1024"
    Friend Const PFL_US_CENSUS_MALESLAVES_2436 As String = "MaleSlaves_2436"
    Friend Const PFL_US_CENSUS_MALESLAVES_3655 As String = "MaleSlaves_3655"
    Friend Const PFL_US_CENSUS_MALESLAVES_55100 As String = "MaleSlaves_55100"
    ''' <summary>
    ''' The P in 100P is part of the stored name. The free white blocks end in _100 with no P, so
    ''' one suffix list cannot serve both.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALESLAVES_100P As String = "MaleSlaves_100P"

    ''' <summary>
    ''' FemaleSlaves_Under10 keeps Under here, unlike FemaleSlaves_14 in the earlier scheme.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FEMALESLAVES_UNDER10 As String = "FemaleSlaves_Under10"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_1024 As String = "FemaleSlaves_1024"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_2436 As String = "FemaleSlaves_2436"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_3655 As String = "FemaleSlaves_3655"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_55100 As String = "FemaleSlaves_55100"
    Friend Const PFL_US_CENSUS_FEMALESLAVES_100P As String = "FemaleSlaves_100P"

    ''' <summary>
    ''' StartsWith("FreeColoredMales_") matches ten fields, four from the earlier scheme and six
    ''' here.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_UNDER10 As String = "FreeColoredMales_Under10"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_1024 As String = "FreeColoredMales_1024"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_2436 As String = "FreeColoredMales_2436"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_3655 As String = "FreeColoredMales_3655"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_55100 As String = "FreeColoredMales_55100"
    Friend Const PFL_US_CENSUS_FREECOLOREDMALES_100P As String = "FreeColoredMales_100P"

    ''' <summary>
    ''' StartsWith("FreeColoredFemales_") also matches ten fields, four earlier and six here.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER10 As String = "FreeColoredFemales_Under10"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_1024 As String = "FreeColoredFemales_1024"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_2436 As String = "FreeColoredFemales_2436"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_3655 As String = "FreeColoredFemales_3655"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_55100 As String = "FreeColoredFemales_55100"
    Friend Const PFL_US_CENSUS_FREECOLOREDFEMALES_100P As String = "FreeColoredFemales_100P"


    ''' <summary>
    ''' The WhitePerson_ names here and the WhitePersons_ names further down are different fields;
    ''' the extra s is part of the stored name. WhitePerson25 has no underscore, while its
    ''' counterpart WhitePersons_25 has one.
    ''' </summary>
    Friend Const PFL_US_CENSUS_WHITEPERSON_UNDER14 As String = "WhitePerson_Under14"
    ''' <summary>
    ''' WhitePerson is a prefix of every WhitePersons_ name, so StartsWith("WhitePerson") matches
    ''' twelve fields: five WhitePerson names and seven WhitePersons_ names.
    ''' </summary>
    Friend Const PFL_US_CENSUS_WHITEPERSON_1425 As String = "WhitePerson_1425"
    Friend Const PFL_US_CENSUS_WHITEPERSON25 As String = "WhitePerson25"
    Friend Const PFL_US_CENSUS_WHITEPERSON_BLIND As String = "WhitePerson_Blind"
    Friend Const PFL_US_CENSUS_WHITEPERSON_ALIENS As String = "WhitePerson_Aliens"
    Friend Const PFL_US_CENSUS_SLAVES_UNDER14 As String = "Slaves_Under14"
    ''' <summary>
    ''' Slaves_Under1425 and Slaves_Under25 keep Under where WhitePerson_1425 and WhitePerson25 do
    ''' not, so the two groups are not parallel by suffix.
    ''' </summary>
    Friend Const PFL_US_CENSUS_SLAVES_UNDER1425 As String = "Slaves_Under1425"
    Friend Const PFL_US_CENSUS_SLAVES_UNDER25 As String = "Slaves_Under25"
    Friend Const PFL_US_CENSUS_SLAVES_BLIND As String = "Slaves_Blind"
    ''' <summary>
    ''' Total is a prefix of TotalTime and TotalAttack, declared later in this class, so
    ''' StartsWith("Total") over US names matches three fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_TOTAL As String = "Total"


    ''' <summary>
    ''' Mining, Manufactured, OceanNavigation, OtherNavigation and Engineers are five fields.
    ''' EndsWith("Navigation") matches two of them.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MINING As String = "Mining"
    Friend Const PFL_US_CENSUS_MANUFACTURED As String = "Manufactured"
    Friend Const PFL_US_CENSUS_OCEANNAVIGATION As String = "OceanNavigation"
    Friend Const PFL_US_CENSUS_OTHERNAVIGATION As String = "OtherNavigation"
    Friend Const PFL_US_CENSUS_ENGINEERS As String = "Engineers"

    ''' <summary>
    ''' PensionersName is a single field and has no equal in another set.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PENSIONERSNAME As String = "PensionersName"

    Friend Const PFL_US_CENSUS_WHITEPERSONS_UNDER14 As String = "WhitePersons_Under14"
    Friend Const PFL_US_CENSUS_WHITEPERSONS_1425 As String = "WhitePersons_1425"
    Friend Const PFL_US_CENSUS_WHITEPERSONS_25 As String = "WhitePersons_25"
    Friend Const PFL_US_CENSUS_WHITEPERSONS_BLIND As String = "WhitePersons_Blind"
    ''' <summary>
    ''' Insanepublic and Insaneprivate use a lower-case p. ColoredPersons_ has three names against
    ''' seven for WhitePersons_, with no age or Deafdumb fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_WHITEPERSONS_INSANEPUBLIC As String = "WhitePersons_Insanepublic"
    Friend Const PFL_US_CENSUS_WHITEPERSONS_INSANEPRIVATE As String = "WhitePersons_Insaneprivate"
    Friend Const PFL_US_CENSUS_WHITEPERSONS_DEAFDUMB As String = "WhitePersons_Deafdumb"
    Friend Const PFL_US_CENSUS_COLOREDPERSONS_BLIND As String = "ColoredPersons_Blind"
    Friend Const PFL_US_CENSUS_COLOREDPERSONS_INSANEPUBLIC As String = "ColoredPersons_Insanepublic"
    Friend Const PFL_US_CENSUS_COLOREDPERSONS_INSANEPRIVATE As String = "ColoredPersons_Insaneprivate"


    ''' <summary>
    ''' There are seven Schools_ fields. The PFL_US_SCHOOLS value Schools is a prefix of each, so
    ''' StartsWith("Schools") over the US names matches eight.
    ''' </summary>
    Friend Const PFL_US_CENSUS_SCHOOLS_COLLEGES As String = "Schools_Colleges"
    Friend Const PFL_US_CENSUS_SCHOOLS_STUDENTS As String = "Schools_Students"
    Friend Const PFL_US_CENSUS_SCHOOLS_ACADEMIES As String = "Schools_Academies"
    Friend Const PFL_US_CENSUS_SCHOOLS_SCHOLARS As String = "Schools_Scholars"
    Friend Const PFL_US_CENSUS_SCHOOLS_PRIMARYSCHOOL As String = "Schools_PrimarySchool"
    Friend Const PFL_US_CENSUS_SCHOOLS_NUMBERSCHOOL As String = "Schools_NumberSchool"
    Friend Const PFL_US_CENSUS_SCHOOLS_NUMBEROVER20 As String = "Schools_NumberOver20"


    ''' <summary>
    ''' There are eight LiveStock_ fields, with a capital S. LiveStock_Value differs from
    ''' Produce_Value and from the census ValueLiveStock, which puts LiveStock second, so no prefix
    ''' test links them.
    ''' </summary>
    Friend Const PFL_US_CENSUS_LIVESTOCK_HORSES As String = "LiveStock_Horses"
    Friend Const PFL_US_CENSUS_LIVESTOCK_ASSES As String = "LiveStock_Asses"
    Friend Const PFL_US_CENSUS_LIVESTOCK_MILCH As String = "LiveStock_Milch"
    Friend Const PFL_US_CENSUS_LIVESTOCK_OXES As String = "LiveStock_Oxes"
    Friend Const PFL_US_CENSUS_LIVESTOCK_CATTLE As String = "LiveStock_Cattle"
    Friend Const PFL_US_CENSUS_LIVESTOCK_SHEEP As String = "LiveStock_Sheep"
    Friend Const PFL_US_CENSUS_LIVESTOCK_SWINE As String = "LiveStock_Swine"
    Friend Const PFL_US_CENSUS_LIVESTOCK_VALUE As String = "LiveStock_Value"

    ''' <summary>
    ''' There are thirty-three Produce_ fields. Produce_MarketGradens and Produce_Besswax are the
    ''' stored names, so use the constants rather than retyping them.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PRODUCE_WHEAT As String = "Produce_Wheat"
    Friend Const PFL_US_CENSUS_PRODUCE_RYE As String = "Produce_Rye"
    Friend Const PFL_US_CENSUS_PRODUCE_INDIANCORN As String = "Produce_IndianCorn"
    Friend Const PFL_US_CENSUS_PRODUCE_OATS As String = "Produce_Oats"
    Friend Const PFL_US_CENSUS_PRODUCE_RICE As String = "Produce_Rice"
    Friend Const PFL_US_CENSUS_PRODUCE_TOBACCO As String = "Produce_Tobacco"
    Friend Const PFL_US_CENSUS_PRODUCE_GINNED As String = "Produce_Ginned"
    Friend Const PFL_US_CENSUS_PRODUCE_WOOL As String = "Produce_Wool"
    Friend Const PFL_US_CENSUS_PRODUCE_PEAS As String = "Produce_Peas"
    Friend Const PFL_US_CENSUS_PRODUCE_IRISH As String = "Produce_Irish"
    Friend Const PFL_US_CENSUS_PRODUCE_SWEET As String = "Produce_Sweet"
    Friend Const PFL_US_CENSUS_PRODUCE_BARLEY As String = "Produce_Barley"
    Friend Const PFL_US_CENSUS_PRODUCE_BUCK As String = "Produce_Buck"
    Friend Const PFL_US_CENSUS_PRODUCE_VALUE As String = "Produce_Value"
    Friend Const PFL_US_CENSUS_PRODUCE_WINE As String = "Produce_Wine"
    Friend Const PFL_US_CENSUS_PRODUCE_MARKETGRADENS As String = "Produce_MarketGradens"
    Friend Const PFL_US_CENSUS_PRODUCE_BUTTER As String = "Produce_Butter"
    Friend Const PFL_US_CENSUS_PRODUCE_CHEESE As String = "Produce_Cheese"
    Friend Const PFL_US_CENSUS_PRODUCE_HAY As String = "Produce_Hay"
    Friend Const PFL_US_CENSUS_PRODUCE_CLOVER As String = "Produce_Clover"
    Friend Const PFL_US_CENSUS_PRODUCE_GRASS As String = "Produce_Grass"
    Friend Const PFL_US_CENSUS_PRODUCE_HOPS As String = "Produce_Hops"
    Friend Const PFL_US_CENSUS_PRODUCE_DEW As String = "Produce_Dew"
    Friend Const PFL_US_CENSUS_PRODUCE_WATER As String = "Produce_Water"
    Friend Const PFL_US_CENSUS_PRODUCE_FLAX As String = "Produce_Flax"
    Friend Const PFL_US_CENSUS_PRODUCE_FLAXSEED As String = "Produce_Flaxseed"
    Friend Const PFL_US_CENSUS_PRODUCE_SILK As String = "Produce_Silk"
    Friend Const PFL_US_CENSUS_PRODUCE_MAPLE As String = "Produce_Maple"
    Friend Const PFL_US_CENSUS_PRODUCE_CANE As String = "Produce_Cane"
    Friend Const PFL_US_CENSUS_PRODUCE_MOLASSES As String = "Produce_Molasses"
    Friend Const PFL_US_CENSUS_PRODUCE_BESSWAX As String = "Produce_Besswax"
    Friend Const PFL_US_CENSUS_PRODUCE_MANUFACTURES As String = "Produce_Manufactures"
    Friend Const PFL_US_CENSUS_PRODUCE_ANIMALS As String = "Produce_Animals"

    ''' <summary>
    ''' BusinessID equals the last entry of SENSUS_PERSON_LINK_SET.
    ''' </summary>
    Friend Const PFL_US_CENSUS_BUSINESSID As String = "BusinessID"
    Friend Const PFL_US_CENSUS_RAW_MATERIALS As String = "Raw_Materials"
    Friend Const PFL_US_CENSUS_RAW_KINDS As String = "Raw_Kinds"
    Friend Const PFL_US_CENSUS_RAW_VALUES As String = "Raw_Values"
    ''' <summary>
    ''' Raw_Power is separate from Motive_Horsepower below.
    ''' </summary>
    Friend Const PFL_US_CENSUS_RAW_POWER As String = "Raw_Power"

    ''' <summary>
    ''' Avg_Male, Avg_Female, Wages_Male and Wages_Female are four fields. With Wages and WagesPaid
    ''' later, StartsWith("Wages") over US names matches four fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_AVG_MALE As String = "Avg_Male"
    Friend Const PFL_US_CENSUS_AVG_FEMALE As String = "Avg_Female"
    Friend Const PFL_US_CENSUS_WAGES_MALE As String = "Wages_Male"
    Friend Const PFL_US_CENSUS_WAGES_FEMALE As String = "Wages_Female"


    ''' <summary>
    ''' Annual_Quantities, Annual_Kinds and Annual_Values mix singular and plural in the same way as
    ''' the Materials_ group below.
    ''' </summary>
    Friend Const PFL_US_CENSUS_ANNUAL_QUANTITIES As String = "Annual_Quantities"
    Friend Const PFL_US_CENSUS_ANNUAL_KINDS As String = "Annual_Kinds"
    Friend Const PFL_US_CENSUS_ANNUAL_VALUES As String = "Annual_Values"
    Friend Const PFL_US_CENSUS_CAPITAL As String = "Capital"
    Friend Const PFL_US_CENSUS_FREESLAVE As String = "FreeSlave"
    Friend Const PFL_US_CENSUS_MW As String = "MW"
    Friend Const PFL_US_CENSUS_CAUSEOFDEATH As String = "CauseOfDeath"
    ''' <summary>
    ''' The constant MONTHDEATH holds MonthOfDeath, which differs from the census DeathMonth.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MONTHDEATH As String = "MonthOfDeath"


    ''' <summary>
    ''' The constant ACRESUNIMROVED holds AcresOfLandUnimproved. CashValue is separate from the
    ''' census Acres_CashValueFarm, and WoodLand from Acres_Wood.
    ''' </summary>
    Friend Const PFL_US_CENSUS_ACRESIMPROVED As String = "AcresOfLandImproved"
    Friend Const PFL_US_CENSUS_ACRESUNIMROVED As String = "AcresOfLandUnimproved"
    Friend Const PFL_US_CENSUS_CASHVALUE As String = "CashValue"
    Friend Const PFL_US_CENSUS_VALUEIMPLEMENTS As String = "ValueImplements"
    Friend Const PFL_US_CENSUS_WOODLAND As String = "WoodLand"
    Friend Const PFL_US_CENSUS_FARM As String = "Farm"
    Friend Const PFL_US_CENSUS_WAGES As String = "Wages"
    ''' <summary>
    ''' ForestProducts, Animals, EstimatedValue and PersonalEstate are four fields. Animals differs
    ''' from Produce_Animals, and PersonalEstate and RealEstate both end in Estate.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FORESTPRODUCTS As String = "ForestProducts"
    Friend Const PFL_US_CENSUS_ANIMALS As String = "Animals"
    Friend Const PFL_US_CENSUS_ESTIMATEDVALUE As String = "EstimatedValue"
    Friend Const PFL_US_CENSUS_PERSONALESTATE As String = "PersonalEstate"


    ''' <summary>
    ''' FatherBorn and MotherBorn are prefixes of FatherBornB and MotherBornB below, so a StartsWith
    ''' lookup on either short name matches two fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_FATHERBORN As String = "FatherBorn"
    Friend Const PFL_US_CENSUS_MOTHERBORN As String = "MotherBorn"
    Friend Const PFL_US_CENSUS_MONTHBORNID As String = "MonthBornID"
    Friend Const PFL_US_CENSUS_MONTHMARRIEDID As String = "MonthMarriedID"
    Friend Const PFL_US_CENSUS_READ As String = "Read"
    Friend Const PFL_US_CENSUS_WRITE As String = "Write"
    ''' <summary>
    ''' StartsWith("Males") over the US names matches nine fields: Males16andOver, MalesUnder16, the
    ''' five Males_ names, Males21 and MalesNoVote.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALES21 As String = "Males21"
    Friend Const PFL_US_CENSUS_MALESNOVOTE As String = "MalesNoVote"

    Friend Const PFL_US_CENSUS_MOTIVE_KIND As String = "Motive_Kind"
    Friend Const PFL_US_CENSUS_MOTIVE_HORSEPOWER As String = "Motive_Horsepower"

    ''' <summary>
    ''' MashinesName and MashinesOf are stored as written.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MASHINESNAME As String = "MashinesName"
    Friend Const PFL_US_CENSUS_MASHINESOF As String = "MashinesOf"

    ''' <summary>
    ''' Male and Female are prefixes of many US names, including MaleSlaves_ and FemaleSlaves_, so
    ''' only equality finds these two. MonthOparation differs from the census
    ''' Employed_MonthOperation.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MALE As String = "Male"
    Friend Const PFL_US_CENSUS_FEMALE As String = "Female"
    Friend Const PFL_US_CENSUS_CHILDREN As String = "Children"
    Friend Const PFL_US_CENSUS_WAGESPAID As String = "WagesPaid"
    Friend Const PFL_US_CENSUS_MONTHOPARATION As String = "MonthOparation"

    ''' <summary>
    ''' Materials_Value is singular while Materials_Kinds and Materials_Quantities are plural, and
    ''' all three Production_ names are plural. Code that builds these names from one suffix list
    ''' needs a separate list per group.
    ''' </summary>
    Friend Const PFL_US_CENSUS_MATERIALS_KINDS As String = "Materials_Kinds"
    Friend Const PFL_US_CENSUS_MATERIALS_QUANTITIES As String = "Materials_Quantities"
    Friend Const PFL_US_CENSUS_MATERIALS_VALUE As String = "Materials_Value"
    Friend Const PFL_US_CENSUS_PRODUCTION_KINDS As String = "Production_Kinds"
    Friend Const PFL_US_CENSUS_PRODUCTION_QUANTITIES As String = "Production_Quantities"
    Friend Const PFL_US_CENSUS_PRODUCTION_VALUES As String = "Production_Values"

    Friend Const PFL_US_CENSUS_FATHERBORNB As String = "FatherBornB"
    Friend Const PFL_US_CENSUS_MOTHERBORNB As String = "MotherBornB"

    ''' <summary>
    ''' Widow, Rank, CompanyT and Regiment are four fields. CompanyT is separate from Company.
    ''' </summary>
    Friend Const PFL_US_CENSUS_WIDOW As String = "Widow"
    Friend Const PFL_US_CENSUS_RANK As String = "Rank"
    Friend Const PFL_US_CENSUS_COMPANYT As String = "CompanyT"
    Friend Const PFL_US_CENSUS_REGIMENT As String = "Regiment"

    ''' <summary>
    ''' The constant ENLISHMENT holds Enlisment, and LEGTH holds Length. Discharge is separate from
    ''' YearDischarge later in this class.
    ''' </summary>
    Friend Const PFL_US_CENSUS_ENLISHMENT As String = "Enlisment"
    Friend Const PFL_US_CENSUS_DISCHARGE As String = "Discharge"
    Friend Const PFL_US_CENSUS_LEGTH As String = "Length"

#End Region

#Region "US Census  Class "
#Region "Construct"
    ''' <summary>
    ''' Several names in this block have the same value as a PFL_US_CENSUS_ constant: Color, Sex,
    ''' Ages, Read, Write, Children, School, Farm, Wages, Disability and Deaf. Either constant
    ''' reaches the same field name. They are separate constants, so editing one value leaves the
    ''' other unchanged and the two then address different fields.
    ''' </summary>
    Friend Const PFL_US_RELATINSHIP As String = "Relatinship"
    ''' <summary>
    ''' The constant declared just above holds Relatinship, which does not equal the Relationship
    ''' field of the census sets. Color here equals PFL_US_CENSUS_COLOR.
    ''' </summary>
    Friend Const PFL_US_COLOR As String = "Color"
    Friend Const PFL_US_SEX As String = "Sex"
    Friend Const PFL_US_BIRTHMONTH As String = "BirthMonth"
    ''' <summary>
    ''' Years is separate from Prison_Years, and Ages equals PFL_US_CENSUS_AGES.
    ''' </summary>
    Friend Const PFL_US_YEARS As String = "Years"
    Friend Const PFL_US_AGES As String = "Ages"
    Friend Const PFL_US_WD As String = "Wd"
    ''' <summary>
    ''' YearsMarried equals the UK and FOR values, and ChildrenBorn equals the FOR value.
    ''' </summary>
    Friend Const PFL_US_YEARSMARRIED As String = "YearsMarried"
    Friend Const PFL_US_CHILDRENBORN As String = "ChildrenBorn"
    Friend Const PFL_US_FATHERPLACE As String = "FatherPlace"
    Friend Const PFL_US_MOTHERPLACE As String = "MotherPlace"
    ''' <summary>
    ''' YearImmigranted equals the all-census value. In the US names, StartsWith("Nat") matches
    ''' three fields: Nationality, Naturalization and Nat.
    ''' </summary>
    Friend Const PFL_US_YEARIMMIGRANTED As String = "YearImmigranted"
    Friend Const PFL_US_YEARUS As String = "YearUS"
    Friend Const PFL_US_NATURALIZATION As String = "Naturalization"
    ''' <summary>
    ''' NumMonths and the later Monthes are two separate fields.
    ''' </summary>
    Friend Const PFL_US_NUMMONTHS As String = "NumMonths"
    Friend Const PFL_US_SCHOOLS As String = "Schools"
    Friend Const PFL_US_READ As String = "Read"
    Friend Const PFL_US_WRITE As String = "Write"
    Friend Const PFL_US_ENGLISH As String = "English"
    ''' <summary>
    ''' ORS, MF, FH, OA and FM are used exactly as written.
    ''' </summary>
    Friend Const PFL_US_ORS As String = "ORS"
    Friend Const PFL_US_MF As String = "MF"
    Friend Const PFL_US_FH As String = "FH"
    ''' <summary>
    ''' Houses here and House under PFL_US_CENSUS_HOUSE are two fields.
    ''' </summary>
    Friend Const PFL_US_HOUSES As String = "Houses"
    Friend Const PFL_US_MONTHES As String = "Monthes"
    Friend Const PFL_US_CHILDREN As String = "Children"
    Friend Const PFL_US_NAT As String = "Nat"
    Friend Const PFL_US_LANGUAGE As String = "Language"
    ''' <summary>
    ''' Weeks is a prefix of WeeksWorked below, so StartsWith("Weeks") matches both.
    ''' </summary>
    Friend Const PFL_US_OUTWORK As String = "OutWork"
    Friend Const PFL_US_WEEKS As String = "Weeks"
    ''' <summary>
    ''' Veteran is a prefix of VeteranB, declared at the end of this block.
    ''' </summary>
    Friend Const PFL_US_VETERAN As String = "Veteran"
    Friend Const PFL_US_BLIND As String = "Blind"
    Friend Const PFL_US_DEAF As String = "Deaf"
    Friend Const PFL_US_INDUSTRY As String = "Industry"
    ''' <summary>
    ''' StartsWith("School") over the US names matches nine fields: School, Schools and the seven
    ''' Schools_ names.
    ''' </summary>
    Friend Const PFL_US_SCHOOL As String = "School"
    Friend Const PFL_US_OA As String = "OA"
    ''' <summary>
    ''' Farm is a prefix of FarmB below.
    ''' </summary>
    Friend Const PFL_US_FARM As String = "Farm"
    Friend Const PFL_US_FM As String = "FM"
    Friend Const PFL_US_MOTHERTONGUE As String = "MotherTongue"
    Friend Const PFL_US_FATHERTONGUE As String = "FatherTongue"
    ''' <summary>
    ''' Value1 is separate from Minerals_Value1 in the census sets.
    ''' </summary>
    Friend Const PFL_US_VALUE1 As String = "Value1"
    Friend Const PFL_US_RADIO As String = "Radio"
    Friend Const PFL_US_FARMB As String = "FarmB"
    Friend Const PFL_US_WPA As String = "WPA"
    Friend Const PFL_US_JOB As String = "Job"
    ''' <summary>
    ''' EmplStatus differs from EmplType in the opening block.
    ''' </summary>
    Friend Const PFL_US_EMPLSTATUS As String = "EmplStatus"
    Friend Const PFL_US_HOURS As String = "Hours"
    Friend Const PFL_US_WEEKSWORKED As String = "WeeksWorked"
    Friend Const PFL_US_WAGES As String = "Wages"
    ''' <summary>
    ''' UnearnedIncome, ChildVetB, SSB, DeductIns and TypeDeduct are five fields. DeductIns and
    ''' TypeDeduct share the word Deduct in different positions.
    ''' </summary>
    Friend Const PFL_US_UNEARNEDINCOME As String = "UnearnedIncome"
    Friend Const PFL_US_CHILDVETB As String = "ChildVetB"
    Friend Const PFL_US_SSB As String = "SSB"
    Friend Const PFL_US_DEDUCTINS As String = "DeductIns"
    Friend Const PFL_US_TYPEDEDUCT As String = "TypeDeduct"
    ''' <summary>
    ''' UsualOccID, UsualIndustry and UsualOA resemble OccupationID, Industry and OA in wording but
    ''' are separate fields.
    ''' </summary>
    Friend Const PFL_US_USUALOCCID As String = "UsualOccID"
    Friend Const PFL_US_USUALINDUSTRY As String = "UsualIndustry"
    Friend Const PFL_US_USUALOA As String = "UsualOA"
    Friend Const PFL_US_MULTIPLEMARRIAGE As String = "MultipleMarriage"
    Friend Const PFL_US_WAR As String = "War"
    Friend Const PFL_US_WORK As String = "Work"
    Friend Const PFL_US_SHEDULE As String = "Shedule"
    Friend Const PFL_US_VETERANB As String = "VeteranB"

    ''' <summary>
    ''' Disability equals PFL_US_CENSUS_DISABILITY, so two US constants name the same field.
    ''' </summary>
    Friend Const PFL_US_DISABILITY As String = "Disability"
    ''' <summary>
    ''' From here the block returns to the PFL_US_CENSUS_ prefix. PageN and LineN are field names of
    ''' their own, separate from Page and Line in this set; the trailing N is part of the stored
    ''' name.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PAGEN As String = "PageN"
    Friend Const PFL_US_CENSUS_LINEN As String = "LineN"
    ''' <summary>
    ''' SelfSupporting, IllnessOccured, TotalTime, YearDischarge, PayPatient, FormDisease,
    ''' DurationAttack and AgeFirstAttack are stored as written.
    ''' </summary>
    Friend Const PFL_US_CENSUS_SELFSUPPORTING As String = "SelfSupporting"
    Friend Const PFL_US_CENSUS_ILLNESSOCCURED As String = "IllnessOccured"
    Friend Const PFL_US_CENSUS_TOTALTIME As String = "TotalTime"
    Friend Const PFL_US_CENSUS_YEARDISCHARGE As String = "YearDischarge"
    Friend Const PFL_US_CENSUS_PAYPATIENT As String = "PayPatient"
    Friend Const PFL_US_CENSUS_FORMDISEASE As String = "FormDisease"
    Friend Const PFL_US_CENSUS_DURATIONATTACK As String = "DurationAttack"
    Friend Const PFL_US_CENSUS_AGEFIRSTATTACK As String = "AgeFirstAttack"
    ''' <summary>
    ''' LocakedCell and RequireRestaran are the stored names, so use the constants rather than
    ''' retyping them.
    ''' </summary>
    Friend Const PFL_US_CENSUS_LOCAKEDCELL As String = "LocakedCell"
    Friend Const PFL_US_CENSUS_REQUIRERESTARAN As String = "RequireRestaran"

    ''' <summary>
    ''' Epileptic appears in Idiots_Epileptic, Epileptic and Pauper_Epileptic, so
    ''' EndsWith("Epileptic") matches three fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_IDIOTS_EPILEPTIC As String = "Idiots_Epileptic"
    Friend Const PFL_US_CENSUS_IDIOTS_SUICIDAL As String = "Idiots_Suicidal"
    Friend Const PFL_US_CENSUS_IDIOTS_HOMICIDAL As String = "Idiots_Homicidal"
    Friend Const PFL_US_CENSUS_CAUSEOFIDIOCY As String = "CauseOfIdiocy"
    Friend Const PFL_US_CENSUS_SIZEHEAD As String = "SizeHead"
    Friend Const PFL_US_CENSUS_INSANE As String = "Insane"
    ''' <summary>
    ''' Blindc is separate from Blind.
    ''' </summary>
    Friend Const PFL_US_CENSUS_BLINDC As String = "Blindc"
    Friend Const PFL_US_CENSUS_DEAF As String = "Deaf"
    Friend Const PFL_US_CENSUS_EPILEPTIC As String = "Epileptic"
    Friend Const PFL_US_CENSUS_PARALYZED As String = "Paralyzed"


    ''' <summary>
    ''' Rigth and Lefts are stored as written.
    ''' </summary>
    Friend Const PFL_US_CENSUS_RIGTH As String = "Rigth"
    Friend Const PFL_US_CENSUS_LEFTS As String = "Lefts"

    Friend Const PFL_US_CENSUS_SEMIMUTE As String = "SemiMute"

    ''' <summary>
    ''' SemiMute and SemiDeaf both start with Semi. Deaf is a prefix of DeafInsane, DeafIdiotic and
    ''' DeafBlind, so StartsWith("Deaf") matches four fields.
    ''' </summary>
    Friend Const PFL_US_CENSUS_SEMIDEAF As String = "SemiDeaf"
    Friend Const PFL_US_CENSUS_DEAFINSANE As String = "DeafInsane"
    Friend Const PFL_US_CENSUS_DEAFIDIOTIC As String = "DeafIdiotic"
    Friend Const PFL_US_CENSUS_DEAFBLIND As String = "DeafBlind"

    ''' <summary>
    ''' A case-sensitive StartsWith("Blind") over the US names matches eight fields: Blind, Blindc,
    ''' BlindForm, BlindDeafMute, BlindCause, BlindTotallyBlind, BlindInsane and BlindIdiotic. It
    ''' does not match chlBlindSemi.
    ''' </summary>
    Friend Const PFL_US_CENSUS_BLINDFORM As String = "BlindForm"
    Friend Const PFL_US_CENSUS_BLINDDEAFMUTE As String = "BlindDeafMute"
    Friend Const PFL_US_CENSUS_BLINDCAUSE As String = "BlindCause"
    Friend Const PFL_US_CENSUS_BLINDTOTALLYBLIND As String = "BlindTotallyBlind"
    ''' <summary>
    ''' This value begins in lower case, unlike its neighbours. The note on Dw applies: SQL ignores
    ''' the case, but a case-sensitive .NET string comparison does not.
    ''' </summary>
    Friend Const PFL_US_CENSUS_CHLBLINDSEMI As String = "chlBlindSemi"
    Friend Const PFL_US_CENSUS_BLINDINSANE As String = "BlindInsane"
    Friend Const PFL_US_CENSUS_BLINDIDIOTIC As String = "BlindIdiotic"


    ''' <summary>
    ''' There are fifteen Homeless_ fields. Homeless_Illegimate and Homeless_EverArested are stored
    ''' as written. Homeless_YearAdmitted differs from Pauper_DateAdmitted.
    ''' </summary>
    Friend Const PFL_US_CENSUS_HOMELESS_FATHER As String = "Homeless_Father"
    Friend Const PFL_US_CENSUS_HOMELESS_MOTHER As String = "Homeless_Mother"
    Friend Const PFL_US_CENSUS_HOMELESS_ABANDONED As String = "Homeless_Abandoned"
    Friend Const PFL_US_CENSUS_HOMELESS_PARENTS As String = "Homeless_Parents"
    Friend Const PFL_US_CENSUS_HOMELESS_BORN As String = "Homeless_Born"
    Friend Const PFL_US_CENSUS_HOMELESS_YEARADMITTED As String = "Homeless_YearAdmitted"
    Friend Const PFL_US_CENSUS_HOMELESS_ILLEGIMATE As String = "Homeless_Illegimate"
    Friend Const PFL_US_CENSUS_HOMELESS_SEPARATED As String = "Homeless_Separated"
    Friend Const PFL_US_CENSUS_HOMELESS_EVERARESTED As String = "Homeless_EverArested"
    Friend Const PFL_US_CENSUS_HOMELESS_CONVICTED As String = "Homeless_Convicted"
    Friend Const PFL_US_CENSUS_HOMELESS_RESPECTABLE As String = "Homeless_Respectable"
    Friend Const PFL_US_CENSUS_HOMELESS_RESCUED As String = "Homeless_Rescued"
    Friend Const PFL_US_CENSUS_HOMELESS_BLIND As String = "Homeless_Blind"
    Friend Const PFL_US_CENSUS_HOMELESS_DEAF As String = "Homeless_Deaf"
    Friend Const PFL_US_CENSUS_HOMELESS_IDIOT As String = "Homeless_Idiot"

    ''' <summary>
    ''' There are seventeen Prison_ fields across this group and the next. Prison_Awaiting is a
    ''' prefix of Prison_AwaitingExecution and Prison_AwaitingRemoval, Prison_Serving of
    ''' Prison_ServingFine, and Prison_Imprisoned of Prison_ImprisonedInsarity.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PRISON_US As String = "Prison_US"
    Friend Const PFL_US_CENSUS_PRISON_AWAITING As String = "Prison_Awaiting"
    Friend Const PFL_US_CENSUS_PRISON_SERVING As String = "Prison_Serving"
    Friend Const PFL_US_CENSUS_PRISON_SERVINGFINE As String = "Prison_ServingFine"
    Friend Const PFL_US_CENSUS_PRISON_AWAITINGEXECUTION As String = "Prison_AwaitingExecution"
    Friend Const PFL_US_CENSUS_PRISON_AWAITINGREMOVAL As String = "Prison_AwaitingRemoval"
    Friend Const PFL_US_CENSUS_PRISON_HELD As String = "Prison_Held"
    Friend Const PFL_US_CENSUS_PRISON_IMPRISONED As String = "Prison_Imprisoned"
    Friend Const PFL_US_CENSUS_PRISON_IMPRISONEDINSARITY As String = "Prison_ImprisonedInsarity"

    ''' <summary>
    ''' Prison_Days and Prison_Years are separate from the plain Years field.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PRISON_DATE As String = "Prison_Date"
    Friend Const PFL_US_CENSUS_PRISON_ALLEGED As String = "Prison_Alleged"
    Friend Const PFL_US_CENSUS_PRISON_FINE As String = "Prison_Fine"
    Friend Const PFL_US_CENSUS_PRISON_DAYS As String = "Prison_Days"
    Friend Const PFL_US_CENSUS_PRISON_YEARS As String = "Prison_Years"
    Friend Const PFL_US_CENSUS_PRISON_PRISONER As String = "Prison_Prisoner"
    Friend Const PFL_US_CENSUS_PRISON_INSIDE As String = "Prison_Inside"
    Friend Const PFL_US_CENSUS_PRISON_LABOR As String = "Prison_Labor"


    ''' <summary>
    ''' There are twenty-three Pauper_ fields. Pauper_Cost is a prefix of Pauper_CostCountry,
    ''' Pauper_CostState and Pauper_CostInstitution, so StartsWith("Pauper_Cost") matches four.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PAUPER_COST As String = "Pauper_Cost"
    Friend Const PFL_US_CENSUS_PAUPER_COSTCOUNTRY As String = "Pauper_CostCountry"
    Friend Const PFL_US_CENSUS_PAUPER_COSTSTATE As String = "Pauper_CostState"
    Friend Const PFL_US_CENSUS_PAUPER_COSTINSTITUTION As String = "Pauper_CostInstitution"
    Friend Const PFL_US_CENSUS_PAUPER_ABLEBODIED As String = "Pauper_AbleBodied"
    Friend Const PFL_US_CENSUS_PAUPER_HABITUALLY As String = "Pauper_Habitually"
    Friend Const PFL_US_CENSUS_PAUPER_EPILEPTIC As String = "Pauper_Epileptic"
    Friend Const PFL_US_CENSUS_PAUPER_CONVICTED As String = "Pauper_Convicted"
    Friend Const PFL_US_CENSUS_PAUPER_DISABILITY As String = "Pauper_Disability"
    Friend Const PFL_US_CENSUS_PAUPER_BORN As String = "Pauper_Born"
    Friend Const PFL_US_CENSUS_PAUPER_DATEADMITTED As String = "Pauper_DateAdmitted"
    Friend Const PFL_US_CENSUS_PAUPER_HUSBAND As String = "Pauper_Husband"
    Friend Const PFL_US_CENSUS_PAUPER_WIFE As String = "Pauper_Wife"
    Friend Const PFL_US_CENSUS_PAUPER_MOTHER As String = "Pauper_Mother"
    ''' <summary>
    ''' Pauper_Fother and Pauper_Dauther are stored as written.
    ''' </summary>
    Friend Const PFL_US_CENSUS_PAUPER_FOTHER As String = "Pauper_Fother"
    Friend Const PFL_US_CENSUS_PAUPER_SONS As String = "Pauper_Sons"
    Friend Const PFL_US_CENSUS_PAUPER_DAUTHER As String = "Pauper_Dauther"
    Friend Const PFL_US_CENSUS_PAUPER_BROTHERS As String = "Pauper_Brothers"
    Friend Const PFL_US_CENSUS_PAUPER_SISTERS As String = "Pauper_Sisters"
    Friend Const PFL_US_CENSUS_PAUPER_BLIND As String = "Pauper_Blind"
    Friend Const PFL_US_CENSUS_PAUPER_INSANE As String = "Pauper_Insane"
    Friend Const PFL_US_CENSUS_PAUPER_IDIOTIC As String = "Pauper_Idiotic"
    Friend Const PFL_US_CENSUS_PAUPER_DEAF As String = "Pauper_Deaf"

    Friend Const PFL_US_CENSUS_TOTALATTACK As String = "TotalAttack"

#End Region
#End Region
#End Region

#Region " Update "
    ''' <summary>
    ''' Despite the region title, this block names every US census table and stored query: insert,
    ''' select, delete and update. There are seven tables under one prefix: the plain one and the
    ''' suffixes _A to _F. Each suffix has its own call for each action. For example, kind C is held
    ''' in tblPeopleFileLinkUSCensus_C and inserted by qryPeopleFileLinkUSCensusInsert_C. Using a
    ''' table name from one suffix with a query from another mixes two record kinds.
    ''' </summary>
    Friend Const PFL_US_CENSUS_TABLE_NAME As String = "tblPeopleFileLinkUSCensus"
    ''' <summary>
    ''' For example, kind B uses seven names: tblPeopleFileLinkUSCensus_B, Insert_B, GetByDocID_B,
    ''' GetByDocID_B_Business, GetByID_B, Delete_B and Update_B.
    ''' </summary>
    Friend Const PFL_US_CENSUS_TABLE_NAME_A As String = "tblPeopleFileLinkUSCensus_A"
    Friend Const PFL_US_CENSUS_TABLE_NAME_B As String = "tblPeopleFileLinkUSCensus_B"
    Friend Const PFL_US_CENSUS_TABLE_NAME_C As String = "tblPeopleFileLinkUSCensus_C"
    Friend Const PFL_US_CENSUS_TABLE_NAME_D As String = "tblPeopleFileLinkUSCensus_D"
    Friend Const PFL_US_CENSUS_TABLE_NAME_E As String = "tblPeopleFileLinkUSCensus_E"
    Friend Const PFL_US_CENSUS_TABLE_NAME_F As String = "tblPeopleFileLinkUSCensus_F"

    ''' <summary>
    ''' One insert call per US table. The suffix of each query matches the suffix of its table, so
    ''' kind D pairs tblPeopleFileLinkUSCensus_D with qryPeopleFileLinkUSCensusInsert_D.
    ''' </summary>
    Friend Const PFL_US_CENSUS_INSERT As String = "qryPeopleFileLinkUSCensusInsert"
    ''' <summary>
    ''' The _A insert pairs with tblPeopleFileLinkUSCensus_A.
    ''' </summary>
    Friend Const PFL_US_CENSUS_INSERT_A As String = "qryPeopleFileLinkUSCensusInsert_A"
    Friend Const PFL_US_CENSUS_INSERT_B As String = "qryPeopleFileLinkUSCensusInsert_B"
    Friend Const PFL_US_CENSUS_INSERT_C As String = "qryPeopleFileLinkUSCensusInsert_C"
    Friend Const PFL_US_CENSUS_INSERT_D As String = "qryPeopleFileLinkUSCensusInsert_D"
    Friend Const PFL_US_CENSUS_INSERT_E As String = "qryPeopleFileLinkUSCensusInsert_E"
    Friend Const PFL_US_CENSUS_INSERT_F As String = "qryPeopleFileLinkUSCensusInsert_F"

    ''' <summary>
    ''' Selects by document ID, one per kind and suffixed like the tables. The Business variants are
    ''' interleaved with them, next to the kind they belong to.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID As String = "qryPeopleFileLinkUSCensusGetByDocID"
    ''' <summary>
    ''' The select by document ID for kind A, which has no Business variant.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_A As String = "qryPeopleFileLinkUSCensusGetByDocID_A"
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_B As String = "qryPeopleFileLinkUSCensusGetByDocID_B"
    ''' <summary>
    ''' A separate Business select by document ID exists for kinds B, E and F. The plain kind and
    ''' kinds A, C and D each have the one select by document ID.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_B_BUS As String = "qryPeopleFileLinkUSCensusGetByDocID_B_Business"
    ''' <summary>
    ''' Kind C has one select by document ID and no Business variant.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_C As String = "qryPeopleFileLinkUSCensusGetByDocID_C"

    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_D As String = "qryPeopleFileLinkUSCensusGetByDocID_D"

    ''' <summary>
    ''' Kind E has both a plain and a Business select by document ID.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_E As String = "qryPeopleFileLinkUSCensusGetByDocID_E"
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_E_BUS As String = "qryPeopleFileLinkUSCensusGetByDocID_E_Business"
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_F As String = "qryPeopleFileLinkUSCensusGetByDocID_F"
    Friend Const PFL_US_CENSUS_GET_BY_DOC_ID_F_BUS As String = "qryPeopleFileLinkUSCensusGetByDocID_F_Business"

    ''' <summary>
    ''' Selects by ID, one per kind, with the same suffixes as the tables. Each ID select belongs
    ''' with the table of the same suffix.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_ID As String = "qryPeopleFileLinkUSCensusGetByID"
    ''' <summary>
    ''' The select by ID for kind A.
    ''' </summary>
    Friend Const PFL_US_CENSUS_GET_BY_ID_A As String = "qryPeopleFileLinkUSCensusGetByID_A"
    Friend Const PFL_US_CENSUS_GET_BY_ID_B As String = "qryPeopleFileLinkUSCensusGetByID_B"
    Friend Const PFL_US_CENSUS_GET_BY_ID_C As String = "qryPeopleFileLinkUSCensusGetByID_C"
    Friend Const PFL_US_CENSUS_GET_BY_ID_D As String = "qryPeopleFileLinkUSCensusGetByID_D"
    Friend Const PFL_US_CENSUS_GET_BY_ID_E As String = "qryPeopleFileLinkUSCensusGetByID_E"
    Friend Const PFL_US_CENSUS_GET_BY_ID_F As String = "qryPeopleFileLinkUSCensusGetByID_F"

    ''' <summary>
    ''' Deletes, one per kind including the plain one. Each suffix matches the table the delete
    ''' belongs to.
    ''' </summary>
    Friend Const PFL_US_CENSUS_DELETE As String = "qryPeopleFileLinkUSCensusDelete"
    ''' <summary>
    ''' The delete for kind A.
    ''' </summary>
    Friend Const PFL_US_CENSUS_DELETE_A As String = "qryPeopleFileLinkUSCensusDelete_A"
    Friend Const PFL_US_CENSUS_DELETE_B As String = "qryPeopleFileLinkUSCensusDelete_B"
    Friend Const PFL_US_CENSUS_DELETE_C As String = "qryPeopleFileLinkUSCensusDelete_C"
    Friend Const PFL_US_CENSUS_DELETE_D As String = "qryPeopleFileLinkUSCensusDelete_D"
    Friend Const PFL_US_CENSUS_DELETE_E As String = "qryPeopleFileLinkUSCensusDelete_E"
    Friend Const PFL_US_CENSUS_DELETE_F As String = "qryPeopleFileLinkUSCensusDelete_F"

    ''' <summary>
    ''' Update calls. The plain kind and kinds A to D each have one update name. Kinds E and F have
    ''' numbered parts instead, listed after these.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE As String = "qryPeopleFileLinkUSCensusUpdate"
    ''' <summary>
    ''' The single update for kind A.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE_A As String = "qryPeopleFileLinkUSCensusUpdate_A"
    Friend Const PFL_US_CENSUS_UPDATE_B As String = "qryPeopleFileLinkUSCensusUpdate_B"
    Friend Const PFL_US_CENSUS_UPDATE_C As String = "qryPeopleFileLinkUSCensusUpdate_C"
    Friend Const PFL_US_CENSUS_UPDATE_D As String = "qryPeopleFileLinkUSCensusUpdate_D"
    ''' <summary>
    ''' Kind E's update names are the three numbered parts E1, E2 and E3. So the E update cannot be
    ''' reached by appending the bare suffix E to the update prefix the way the other kinds can. A
    ''' save of kind E has to name the numbered parts explicitly.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE_E1 As String = "qryPeopleFileLinkUSCensusUpdate_E1"
    ''' <summary>
    ''' Kind E has nine names in all: the table, insert, two selects by document ID, the select by
    ''' ID, the delete and the three updates E1 to E3.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE_E2 As String = "qryPeopleFileLinkUSCensusUpdate_E2"
    Friend Const PFL_US_CENSUS_UPDATE_E3 As String = "qryPeopleFileLinkUSCensusUpdate_E3"
    ''' <summary>
    ''' Kind F likewise has numbered update parts, F1 and F2, rather than a single F name.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE_F1 As String = "qryPeopleFileLinkUSCensusUpdate_F1"
    ''' <summary>
    ''' F2 is the last of kind F's two numbered updates.
    ''' </summary>
    Friend Const PFL_US_CENSUS_UPDATE_F2 As String = "qryPeopleFileLinkUSCensusUpdate_F2"


#End Region

End Class
