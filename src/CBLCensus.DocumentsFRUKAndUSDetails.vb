' Declares seven record structures nested in the partial class CBLCensus, each a flat set of
' fields with no methods, constructors or validation, so every rule about their contents lives in
' the code that fills and reads them. Fields declared with Dim inside a Structure are Public, and
' a Structure is a value type: assignment and ByVal passing copy every field, and a change made to
' the copy never reaches the original. All seven carry ID, PersonID, DocumentID and
' DocumentTypeID, and all except PersonaNames also carry UpdateDate and UpdatedBy. A fresh
' instance holds 0 in each Integer, False in each Boolean, Nothing in each String and #1/1/0001#
' in each Date.
Partial Public Class CBLCensus

    ''' <summary>
    ''' Summary of DocumentsDetails.
    ''' </summary>
    Public Structure DocumentsDetails
        ''' <summary>
        ''' ID, PersonID, DocumentID and DocumentTypeID open this structure and every other one here
        ''' except USCensusDetails, which places BusinessLinkedID before DocumentID. Each is an
        ''' Integer that starts at 0, so from these fields alone an instance that was never filled
        ''' looks the same as one whose keys were set to 0.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        ''' <summary>
        ''' Page is kept as text rather than as a number, so it may be Nothing or empty. An ordinal
        ''' comparison of two pages sorts by character: "10" comes before "9" because "1" is less
        ''' than "9".
        ''' </summary>
        Dim Page As String
        Dim BusinessName As String
        ''' <summary>
        ''' The record date is split over three fields of two types: Day and Year are String while
        ''' MonthID is Integer. No Date value is built from them here, so code that needs a real
        ''' date must parse Day and Year and check all three itself. The same field is named Month
        ''' instead of MonthID in FORCensusDetails, FRCensusDetails and USCensusDetails.
        ''' </summary>
        Dim Day As String
        Dim MonthID As Integer
        Dim Year As String
        Dim Industry As String
        Dim Remarks As String
        ''' <summary>
        ''' Each name is held twice, as the integer SurnameID and GivenID and as the text Surname
        ''' and GivenName. Nothing in the structure ties the pairs together, so code that changes
        ''' one form has to update the other itself or the two will disagree.
        ''' </summary>
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        ''' <summary>
        ''' The location and occupation links from here on are plain Integer fields with a default
        ''' of 0, so a fresh instance holds 0 in every one of them until each is assigned.
        ''' </summary>
        Dim CityID As Integer
        Dim CountryID As Integer
        Dim CountyID As Integer
        Dim OccupationID As Integer
        Dim ParishID As Integer
        Dim StateID As Integer
        Dim StreetID As Integer
        ''' <summary>
        ''' The _FatherID fields repeat the City, State, Street, Parish, Country, County and
        ''' Occupation links for a second party, and TownShip_FatherID follows further down. They
        ''' share no storage with the unsuffixed fields, so setting CityID leaves City_FatherID
        ''' holding its own value.
        ''' </summary>
        Dim City_FatherID As Integer
        Dim State_FatherID As Integer
        Dim Street_FatherID As Integer
        Dim Parish_FatherID As Integer
        Dim Country_FatherID As Integer
        Dim County_FatherID As Integer
        Dim DistrictID As Integer
        Dim RoleID As Integer
        Dim Occupation_FatherID As Integer
        ''' <summary>
        ''' LandDesc through Boards are all free text, so values such as Acres or Section are never
        ''' parsed or range-checked by this type. A blank field can arrive either as an empty string
        ''' or as Nothing, and readers should handle both.
        ''' </summary>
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
        Dim Desc As String
        Dim LotNo As String
        Dim BlockNo As String
        Dim LotSize As String
        Dim RangeNo As String
        Dim SectionNo As String
        ''' <summary>
        ''' Property and tax amounts are String, and TaxTotal is an independent field, not a
        ''' computed one. Adding them without conversion concatenates: "12.50" + "3" gives "12.503"
        ''' when both operands are String, so any arithmetic has to parse each value first.
        ''' </summary>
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
        Dim TaxTotal As String
        Dim TownlandID As Integer
        Dim MapNo As String
        Dim MapRef As String
        Dim ImmedLessorsID As Integer
        Dim ContA As String
        Dim ContR As String
        Dim ContP As String
        ''' <summary>
        ''' LandJ/LandS/LandD, BuildJ/S/D, RailJ/S/D, TotalJ/S/D and the Tithe fields form parallel
        ''' groups of String columns that share suffixes. The structure does not link the Total
        ''' group to the others, so each total stays whatever was last written to it.
        ''' </summary>
        Dim LandJ As String
        Dim LandS As String
        Dim LandD As String
        Dim BuildJ As String
        Dim BuildS As String
        Dim BuildD As String
        Dim RailJ As String
        Dim RailS As String
        Dim RailD As String
        Dim TotalJ As String
        Dim TotalS As String
        Dim TotalD As String
        Dim TitheAcreS As String
        Dim TitheAcreD As String
        Dim TitheAnnJ As String
        Dim TitheAnnS As String
        Dim TitheAnnD As String
        ''' <summary>
        ''' Extra1 to Extra5 are five independent free-text slots; this type gives them no fixed
        ''' meaning and no rules.
        ''' </summary>
        Dim Extra1 As String
        Dim Extra2 As String
        Dim Extra3 As String
        Dim Extra4 As String
        Dim Extra5 As String
        ''' <summary>
        ''' UpdateDate defaults to #1/1/0001#, the minimum Date, and UpdatedBy defaults to Nothing.
        ''' A record whose audit pair was never stamped therefore shows that minimum date and raises
        ''' no error.
        ''' </summary>
        Dim UpdateDate As Date
        Dim UpdatedBy As String
        Dim ParentsID As Integer
        Dim InformantID As Integer
        ''' <summary>
        ''' The mother-side links use two suffix spellings: _MotherID on Occupation and Parents, and
        ''' _MatherID on the location fields from City to TownShip. Any code that finds these fields
        ''' by name, such as a column mapping, has to match both forms exactly as they stand.
        ''' </summary>
        Dim Occupation_MotherID As Integer
        Dim Parents_MotherID As Integer
        Dim City_MatherID As Integer
        Dim Country_MatherID As Integer
        Dim County_MatherID As Integer
        Dim Parish_MatherID As Integer
        Dim State_MatherID As Integer
        Dim Street_MatherID As Integer
        Dim TownShip_MatherID As Integer

        Dim PhysicianID As Integer
        Dim PlaceID As Integer
        Dim TownShip_FatherID As Integer
        Dim TownShipID As Integer
        ''' <summary>
        ''' Boolean fields start as False, so an unanswered flag looks the same as an explicit no.
        ''' This holds for Legitimate and Primary here and for the larger block of flags below.
        ''' </summary>
        Dim Legitimate As Boolean
        Dim Primary As Boolean
        Dim BirthOrder As String
        Dim Color As String
        Dim Dead As String
        Dim FBirthPlace As String
        Dim FColor As String
        Dim Informantadd As String
        Dim Living As String
        Dim MAge As String
        Dim MBirthPlace As String
        Dim MColor As String
        Dim MIndustry As String
        Dim MotherStreetNo As String
        Dim Noborn As String
        Dim Physadd As String
        Dim Stillborn As String
        Dim StreetNo As String
        Dim Time As String
        ''' <summary>
        ''' The IDs from BillPayerID to UndertakerID are further Integer links. Month_DiedID is an
        ''' Integer while dday and dyear are String, which repeats the split-date pattern of Day,
        ''' MonthID and Year.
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
        Dim UndertakerID As Integer

        Dim Anarchy As Boolean
        Dim Citizen As Boolean
        Dim Cremated As Boolean
        Dim FH As Boolean
        Dim Home As Boolean
        Dim Overthrow As Boolean
        Dim Poly As Boolean
        Dim Prison As Boolean
        Dim Read As Boolean
        Dim Shipment As Boolean
        Dim Ticket As Boolean
        ''' <summary>
        ''' The square brackets make US an escaped identifier. The field is still referenced as .US,
        ''' and the brackets are not part of its name.
        ''' </summary>
        Dim [US] As Boolean
        Dim Write As Boolean
        Dim PreviouslyDeported As Boolean
        Dim AKA As String
        Dim Baggage As String
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so lowercase names such as benefit, complex and
        ''' crippled can be reached with any casing. For the same reason, two fields in one
        ''' structure cannot differ only by case.
        ''' </summary>
        Dim benefit As String
        Dim Billadd As String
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
        ''' <summary>
        ''' dday and dyear are fields separate from Day and Year above. Deathdate, Birthdate,
        ''' BurialDate and Otherdate are each stored as one whole string and are not split into
        ''' parts.
        ''' </summary>
        Dim dday As String
        Dim Deathdate As String
        Dim DeathPlace As String
        Dim Description As String
        Dim Died As String
        Dim Duration As String
        Dim dyear As String
        Dim Eye As String
        Dim Feet As String
        Dim Funeral As String
        Dim Grave As String
        Dim Hair As String
        Dim Health As String
        Dim Height As String
        Dim Inch As String
        Dim Injury As String
        Dim issued As String
        Dim Joining As String
        Dim Language As String
        Dim Left As String
        Dim Line As String
        Dim M As String
        Dim Marital As String
        Dim Mark As String
        Dim MarriageNo As String
        Dim Money As String
        Dim Nationality As String
        Dim Otherdate As String
        Dim Passage As String
        Dim Petition As String
        Dim Residence As String
        Dim Rite As String
        Dim Size As String
        Dim SSN As String
        Dim Tax As String
        Dim Uaddress As String
        Dim Weight As String
    End Structure

    ''' <summary>
    ''' Summary of FORCensusDetails.
    ''' </summary>
    Public Structure FORCensusDetails
        ''' <summary>
        ''' Every field of FRCensusDetails appears here with the same name and type, in the same
        ''' order, except that Sex sits further down instead of after Age. The two are different
        ''' structure types, so one cannot be assigned to the other; a conversion has to copy the
        ''' fields one by one.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        Dim Line As String
        Dim Day As String
        ''' <summary>
        ''' Month is Integer while Day and Year are String, the same split as in DocumentsDetails,
        ''' where this field is named MonthID.
        ''' </summary>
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
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        ''' <summary>
        ''' Nationality is Integer here and in FRCensusDetails but String in DocumentsDetails,
        ''' UKCensusDetails and USCensusDetails, and this structure also has a separate
        ''' NationalityID. Moving a nationality between these types needs an explicit conversion,
        ''' and CInt on a non-numeric string throws InvalidCastException.
        ''' </summary>
        Dim Nationality As Integer
        Dim ReligionID As Integer
        Dim Disability As String
        Dim BirthPlace As String
        Dim Relationship As String
        Dim RelationID As Integer
        Dim EmplType As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
        ''' <summary>
        ''' CountryType is an Integer that only this structure declares; like the other integers, it
        ''' reads 0 until it is set.
        ''' </summary>
        Dim CountryType As Integer

        Dim Sex As String
        Dim RealEstate As String
        Dim DateBirth As String
        Dim Relation As String
        Dim Marriage As String
        Dim IrishLanguage As String
        Dim Infirmities As String
        Dim YearsMarried As String
        Dim ChildrenBorn As String
        Dim ChildrenLiving As String
        Dim HouseNumber As String
        ''' <summary>
        ''' The farm columns from Horse onward are String counts or amounts, with no parsing or
        ''' bounds here. Outbuilding and Outbuildings are two separate fields, so writing one leaves
        ''' the other unchanged.
        ''' </summary>
        Dim Horse As String
        Dim Cattle As String
        Dim Sheep As String
        Dim Pig As String
        Dim Oats As String
        Dim Potatoes As String
        Dim LivingStatus As String
        Dim Residence As String
        Dim Rye As String
        Dim Barley As String
        Dim Outbuilding As String
        Dim Outbuildings As String

        Dim Type As String
        Dim PersonsNumber As String
        Dim PersonsPresent As String
        Dim PersonsResiding As String
        Dim Poultry As String
        Dim Beehive As String
        Dim KitchenGarden As String
        Dim Orchard As String
        Dim Citizenship As String
        ''' <summary>
        ''' Read and Write are Boolean here, as in DocumentsDetails and USCensusDetails, so a
        ''' missing answer reads as False.
        ''' </summary>
        Dim Read As Boolean
        Dim Write As Boolean
        ''' <summary>
        ''' MaidenNameID, ParishID and NationalityID are Integer links that default to 0.
        ''' MaidenNameID is a field separate from SurnameID and is not filled from it.
        ''' </summary>
        Dim MaidenNameID As Integer
        Dim ParishID As Integer
        Dim NationalityID As Integer
        Dim HouseInhabited As String
        Dim PlaceName As String
        Dim Matrikul As String
        Dim MentallyIll As String
        Dim TotalPeople As String
        Dim Goats As String
        Dim Reindeer As String
        Dim Wheat As String
        Dim Mixture As String
        Dim Peas As String
        Dim Floor As String
        Dim BeforeAge As String
        Dim OwnerName As String
        Dim Foals As String
        Dim Oxes As String
        Dim Cows As String
        Dim Calves As String
        Dim OatsAnimal As String
        Dim Vetch As String
        Dim Grass As String
        Dim Roots As String
        Dim AbsentResidence As String
    End Structure

    ''' <summary>
    ''' Summary of FRCensusDetails.
    ''' </summary>
    Public Structure FRCensusDetails
        ''' <summary>
        ''' Every field of this smaller census record reappears in FORCensusDetails with the same
        ''' type, and Sex is the only one placed differently. It has nothing beyond that shared core
        ''' and the UpdateDate/UpdatedBy pair.
        ''' </summary>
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
        Dim Surname As String
        Dim GivenName As String
        Dim Age As String
        Dim Sex As String
        Dim MartialStatus As String
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        Dim Nationality As Integer
        Dim ReligionID As Integer
        Dim Disability As String
        Dim BirthPlace As String
        Dim Relationship As String
        Dim RelationID As Integer
        Dim EmplType As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure

    ''' <summary>
    ''' Summary of PersonaNames.
    ''' </summary>
    Public Structure PersonaNames
        ''' <summary>
        ''' Holds only Integer keys, so a default instance is all zeros and a copy is cheap. Unlike
        ''' the detail structures, it has no text name fields and no UpdateDate or UpdatedBy.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim SurnameID As Integer
        Dim GivenID As Integer
        ''' <summary>
        ''' DetailID is the one key here that no other structure in this class declares.
        ''' </summary>
        Dim DetailID As Integer
    End Structure

    ''' <summary>
    ''' Summary of UKCensusDetails.
    ''' </summary>
    Public Structure UKCensusDetails
        ''' <summary>
        ''' Opens with the same four keys as the other structures. In place of the split
        ''' Day/Month/Year and the StreetID/CityID fields it has a single LocationID, and it has no
        ''' Line field; its line number is the Integer LineNo further down.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer
        Dim Page As String
        Dim Order As String
        Dim LocationID As Integer
        ''' <summary>
        ''' HouseInh and HouseUnInh are String, so they hold whatever text was entered, not a count
        ''' the type can check.
        ''' </summary>
        Dim HouseInh As String
        Dim HouseUnInh As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim Age As String
        Dim Sex As String
        Dim OccupationID As Integer
        ''' <summary>
        ''' BornInSameCountry is a Boolean next to the free-text BornPlace. The two are not linked,
        ''' so a True flag neither clears nor requires BornPlace.
        ''' </summary>
        Dim BornInSameCountry As Boolean
        Dim BornPlace As String
        Dim Remarks As String
        Dim SheduleNo As String
        Dim Relation As String
        Dim RelationID As Integer
        Dim Condition As String
        Dim Blind As Boolean
        Dim Status As String
        ''' <summary>
        ''' LineNo is Integer here but String in DocumentsDetails and USCensusDetails_E, while
        ''' FORCensusDetails, FRCensusDetails and USCensusDetails use a String named Line.
        ''' Converting text into this field has to handle blanks: Integer.Parse("") throws
        ''' FormatException, whereas Integer.TryParse returns False and leaves 0.
        ''' </summary>
        Dim LineNo As Integer
        Dim BeingBuilt As String
        ''' <summary>
        ''' Employer, Employee, AtHome and NeitherChk are four independent Booleans, and nothing
        ''' prevents several of them from being True at once. EmployerTxt and AtHomeTxt hold
        ''' separate text that is not derived from them.
        ''' </summary>
        Dim Employer As Boolean
        Dim Employee As Boolean
        Dim AtHome As Boolean
        Dim NeitherChk As Boolean
        Dim Rooms As String
        Dim UnOcc As String
        Dim UnNotOcc As String
        Dim EmployerTxt As String
        Dim AtHomeTxt As String
        Dim YearsMarried As String
        Dim TotalChildBorn As String
        Dim TotalStillAlive As String
        Dim TotalDied As String
        Dim Industry As String
        Dim Nationality As String
        ''' <summary>
        ''' NumMales, NumFemales and TotalPersons are separate strings, and TotalPersons is not
        ''' computed from the other two. A record holding "3", "2" and "6" is therefore accepted as
        ''' it stands.
        ''' </summary>
        Dim NumMales As String
        Dim NumFemales As String
        Dim TotalPersons As String
        Dim PostalAddress As String
        Dim Signature As String
        Dim Language As String
        Dim AgeM As String
        Dim AgeF As String


        Dim UpdateDate As Date
        Dim UpdatedBy As String
        Dim Folio As String
    End Structure

    ''' <summary>
    ''' Summary of USCensusDetails.
    ''' </summary>
    Public Structure USCensusDetails
        ''' <summary>
        ''' Unlike the other structures, this one places BusinessLinkedID between PersonID and
        ''' DocumentID. It holds hundreds of fields, so each assignment or ByVal pass copies all of
        ''' them; each String field copies only its reference, not its text.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim BusinessLinkedID As Integer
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
        Dim Surname As String
        Dim GivenName As String
        Dim Company As String
        Dim Age As String
        Dim MartialStatus As String
        Dim OccupationID As Integer
        Dim CityID As Integer
        Dim Remarks As String
        ''' <summary>
        ''' Nationality is String here, unlike the Integer field of the same name in
        ''' FORCensusDetails and FRCensusDetails.
        ''' </summary>
        Dim Nationality As String
        Dim ReligionID As Integer
        Dim Disability As String
        Dim BirthPlace As String
        Dim Relationship As String
        Dim RelationID As Integer
        Dim EmplType As String
        Dim UpdateDate As Date
        Dim UpdatedBy As String
        ''' <summary>
        ''' The aggregate and age-banded count columns that follow are all String. No field here
        ''' sums them, and Total further down is stored on its own, apart from the bands beside it.
        ''' </summary>
        Dim Males16andOver As String
        Dim MalesUnder16 As String
        Dim Females As String
        Dim AllOther As String
        Dim Slaves As String

        Dim Males_Under10 As String
        Dim Males_Under1016 As String
        Dim Males_Under1626 As String
        Dim Males_Under2645 As String
        Dim Males_Over45 As String
        Dim Females_Under10 As String
        Dim Females_Under1016 As String
        Dim Females_Under1626 As String
        Dim Females_Under2645 As String
        Dim Females_Over45 As String

        Dim MaleSlaves_Under14 As String
        Dim MaleSlaves_1426 As String
        Dim MaleSlaves_2645 As String
        Dim MaleSlaves_Over45 As String
        Dim FreeColoredMales_Under14 As String
        Dim FreeColoredMales_1426 As String
        Dim FreeColoredMales_2645 As String
        Dim FreeColoredMales_Over45 As String
        Dim FemaleSlaves_Under14 As String
        Dim FemaleSlaves_1426 As String
        Dim FemaleSlaves_2645 As String
        Dim FemaleSlaves_Over45 As String
        Dim FreeColoredFemales_Under14 As String
        Dim FreeColoredFemales_1426 As String
        Dim FreeColoredFemales_2645 As String
        Dim FreeColoredFemales_Over45 As String

        Dim FreeWhiteMales_Under10 As String
        Dim FreeWhiteMales_1016 As String
        Dim FreeWhiteMales_1618 As String
        Dim FreeWhiteMales_1626 As String
        Dim FreeWhiteMales_2645 As String
        Dim FreeWhiteMales_Over45 As String
        Dim FreeWhiteFemales_Under10 As String
        Dim FreeWhiteFemales_1016 As String
        Dim FreeWhiteFemales_1626 As String
        Dim FreeWhiteFemales_2645 As String
        Dim FreeWhiteFemales_Over45 As String
        Dim ForeignersNotNaturalized As String
        Dim Agriculture As String
        Dim Commerce As String
        Dim Manufactures As String
        Dim Dw As String
        Dim Fam As String
        Dim RealEstate As String
        'Second Page
        'Education
        Dim School As Boolean
        Dim ReadWrite As Boolean
        Dim Status As String

        Dim Married As Boolean
        Dim Sex As String
        Dim Color As String
        ''' <summary>
        ''' A second set of FreeWhiteMales_ and FreeWhiteFemales_ bands uses different name suffixes
        ''' from the set above. Both sets exist as separate fields, so code that fills one set
        ''' leaves the other at Nothing.
        ''' </summary>
        Dim FreeWhiteMales_Under5 As String
        Dim FreeWhiteMales_5102 As String
        Dim FreeWhiteMales_1015 As String
        Dim FreeWhiteMales_1520 As String
        Dim FreeWhiteMales_2030 As String
        Dim FreeWhiteMales_3040 As String
        Dim FreeWhiteMales_4050 As String
        Dim FreeWhiteMales_5060 As String
        Dim FreeWhiteMales_6070 As String
        Dim FreeWhiteMales_7080 As String
        Dim FreeWhiteMales_8090 As String
        Dim FreeWhiteMales_90100 As String
        Dim FreeWhiteMales_100 As String

        Dim FreeWhiteFemales_Under5 As String
        Dim FreeWhiteFemales_5102 As String
        Dim FreeWhiteFemales_1015 As String
        Dim FreeWhiteFemales_1520 As String
        Dim FreeWhiteFemales_2030 As String
        Dim FreeWhiteFemales_3040 As String
        Dim FreeWhiteFemales_4050 As String
        Dim FreeWhiteFemales_5060 As String
        Dim FreeWhiteFemales_6070 As String
        Dim FreeWhiteFemales_7080 As String
        Dim FreeWhiteFemales_8090 As String
        Dim FreeWhiteFemales_90100 As String
        Dim FreeWhiteFemales_100 As String

        Dim MaleSlaves_Under10 As String
        Dim MaleSlaves_1024 As String
        Dim MaleSlaves_2436 As String
        Dim MaleSlaves_3655 As String
        Dim MaleSlaves_55100 As String
        Dim MaleSlaves_100P As String

        Dim FemaleSlaves_Under10 As String
        Dim FemaleSlaves_1024 As String
        Dim FemaleSlaves_2436 As String
        Dim FemaleSlaves_3655 As String
        Dim FemaleSlaves_55100 As String
        Dim FemaleSlaves_100P As String

        Dim FreeColoredMales_Under10 As String
        Dim FreeColoredMales_1024 As String
        Dim FreeColoredMales_2436 As String
        Dim FreeColoredMales_3655 As String
        Dim FreeColoredMales_55100 As String
        Dim FreeColoredMales_100P As String

        Dim FreeColoredFemales_Under10 As String
        Dim FreeColoredFemales_1024 As String
        Dim FreeColoredFemales_2436 As String
        Dim FreeColoredFemales_3655 As String
        Dim FreeColoredFemales_55100 As String
        Dim FreeColoredFemales_100P As String

        Dim WhitePerson_Under14 As String
        Dim WhitePerson_1425 As String
        Dim WhitePerson25 As String
        Dim WhitePerson_Blind As String
        Dim WhitePerson_Aliens As String
        Dim Slaves_Under14 As String
        Dim Slaves_Under1425 As String
        Dim Slaves_Under25 As String
        Dim Slaves_Blind As String
        Dim Total As String

        'Second Page
        Dim Mining As String
        Dim Agricultural As String
        Dim Manufactured As String
        Dim OceanNavigation As String
        Dim OtherNavigation As String
        Dim Engineers As String

        'Second Page
        Dim PensionersName As String
        Dim Ages As String
        'Second Page
        Dim WhitePersons_Under14 As String
        Dim WhitePersons_1425 As String
        Dim WhitePersons_25 As String
        Dim WhitePersons_Blind As String
        Dim WhitePersons_Insanepublic As String
        Dim WhitePersons_Insaneprivate As String
        Dim WhitePersons_Deafdumb As String

        Dim ColoredPersons_Blind As String
        Dim ColoredPersons_Insanepublic As String
        Dim ColoredPersons_Insaneprivate As String

        'Second Page
        Dim Schools_Colleges As String
        Dim Schools_Students As String
        Dim Schools_Academies As String
        Dim Schools_Scholars As String
        Dim Schools_PrimarySchool As String
        Dim Schools_NumberSchool As String
        Dim Schools_NumberOver20 As String
        'Second Page
        Dim LiveStock_Horses As String
        Dim LiveStock_Asses As String
        Dim LiveStock_Milch As String
        Dim LiveStock_Oxes As String
        Dim LiveStock_Cattle As String
        Dim LiveStock_Sheep As String
        Dim LiveStock_Swine As String
        Dim LiveStock_Value As String

        Dim Produce_Wheat As String
        Dim Produce_Rye As String
        Dim Produce_IndianCorn As String
        Dim Produce_Oats As String
        Dim Produce_Rice As String
        Dim Produce_Tobacco As String
        Dim Produce_Ginned As String
        Dim Produce_Wool As String
        Dim Produce_Peas As String
        Dim Produce_Irish As String
        Dim Produce_Sweet As String
        Dim Produce_Barley As String
        Dim Produce_Buck As String
        Dim Produce_Value As String
        Dim Produce_Wine As String
        Dim Produce_MarketGradens As String
        Dim Produce_Butter As String
        Dim Produce_Cheese As String
        Dim Produce_Hay As String
        Dim Produce_Clover As String
        Dim Produce_Grass As String
        Dim Produce_Hops As String
        Dim Produce_Dew As String
        Dim Produce_Water As String
        Dim Produce_Flax As String
        Dim Produce_Flaxseed As String
        Dim Produce_Silk As String
        Dim Produce_Maple As String
        Dim Produce_Cane As String
        Dim Produce_Molasses As String
        Dim Produce_Besswax As String
        Dim Produce_Manufactures As String
        Dim Produce_Animals As String

        Dim Raw_Materials As String
        Dim Raw_Kinds As String
        Dim Raw_Values As String
        Dim Raw_Power As String

        Dim Avg_Male As String
        Dim Avg_Female As String
        Dim Wages_Male As String
        Dim Wages_Female As String

        Dim Annual_Quantities As String
        Dim Annual_Kinds As String
        Dim Annual_Values As String

        Dim Capital As String
        Dim FreeSlave As String

        'First Page New Columns added
        Dim MW As String
        ''' <summary>
        ''' MonthDeath is an Integer that defaults to 0, while CauseOfDeath is free text. MonthDeath
        ''' is separate from BirthMonth, MonthBornID and MonthMarriedID.
        ''' </summary>
        Dim CauseOfDeath As String
        Dim MonthDeath As Integer

        'Second Page - New Columns added
        Dim AcresOfLandImproved As String
        Dim AcresOfLandUnimproved As String
        Dim CashValue As String
        Dim ValueImplements As String
        Dim WoodLand As String
        Dim Farm As String
        Dim Wages As String
        Dim ForestProducts As String
        Dim Animals As String
        Dim EstimatedValue As String
        Dim PersonalEstate As String

        ''' <summary>
        ''' FatherBorn and MotherBorn are text, while FatherBornB and MotherBornB further down are
        ''' Boolean fields with similar names. The pairs are not linked, so each field must be
        ''' filled on its own.
        ''' </summary>
        Dim FatherBorn As String
        Dim MotherBorn As String
        Dim MonthBornID As Integer
        Dim MonthMarriedID As Integer
        Dim Read As Boolean
        Dim Write As Boolean
        Dim Males21 As Boolean
        Dim MalesNoVote As Boolean

        'Second Page - New Columns added
        Dim Motive_Kind As String
        Dim Motive_Horsepower As String

        Dim MashinesName As String
        Dim MashinesOf As String
        Dim Male As String
        Dim Female As String
        Dim Children As String
        Dim WagesPaid As String
        Dim MonthOparation As String

        'New Table for all Materials
        Dim Materials_Kinds As String
        Dim Materials_Quantities As String
        Dim Materials_Value As String
        'New Table for all Production
        Dim Production_Kinds As String
        Dim Production_Quantities As String
        Dim Production_Values As String
        Dim FatherBornB As Boolean
        Dim MotherBornB As Boolean
        Dim Widow As String

        Dim Rank As String
        Dim CompanyT As String
        Dim Regiment As String
        Dim Enlisment As String
        Dim Discharge As String
        Dim Length As String

        ''' <summary>
        ''' Disabilty and Relatinship are fields distinct from Disability and Relationship declared
        ''' earlier. Reading one does not see values written to the other, so code must use the
        ''' exact name that the filling code used.
        ''' </summary>
        Dim Disabilty As String
        Dim Relatinship As String
        ''' <summary>
        ''' BirthMonth and MonthBornID are two separate Integer fields. Nothing keeps them equal,
        ''' and both read 0 when unset.
        ''' </summary>
        Dim BirthMonth As Integer
        Dim Years As String
        Dim Wd As String
        Dim YearsMarried As String
        Dim ChildrenBorn As String
        Dim FatherPlace As String
        Dim MotherPlace As String
        Dim YearImmigranted As String
        Dim YearUS As String
        Dim Naturalization As String
        Dim NumMonths As String
        Dim Schools As String
        Dim English As Boolean
        Dim ORS As String
        Dim MF As String
        ''' <summary>
        ''' FH is String here but Boolean in DocumentsDetails, so logic shared between the two
        ''' structures cannot treat this field the same way.
        ''' </summary>
        Dim FH As String
        Dim Houses As String
        Dim Monthes As String
        Dim Nat As String
        Dim Language As String
        Dim OutWork As Boolean
        Dim Weeks As String
        Dim Veteran As String
        ''' <summary>
        ''' Blind is one of several separate Boolean flags with similar names, along with Blindc,
        ''' Homeless_Blind and Pauper_Blind; setting one leaves the others False.
        ''' </summary>
        Dim Blind As Boolean
        Dim Deaf As Boolean
        Dim Industry As String
        Dim OA As String
        Dim FM As String
        Dim MotherTongue As String
        Dim FatherTongue As String
        Dim Value1 As String
        Dim Radio As String

        ''' <summary>
        ''' FarmB, FarmB2 and the String Farm are three independent fields, and VeteranB below is
        ''' likewise separate from the String Veteran.
        ''' </summary>
        Dim FarmB As Boolean
        Dim War As String
        Dim Work As Boolean
        Dim House As String
        Dim Shedule As String
        Dim VeteranB As Boolean
        ''' <summary>
        ''' PageN and LineN are stored apart from Page and Line, so a record can hold two page and
        ''' line references at once.
        ''' </summary>
        Dim PageN As String
        Dim LineN As String
        Dim SelfSupporting As String
        Dim IllnessOccured As String
        Dim TotalTime As String
        Dim YearDischarge As String
        Dim PayPatient As String
        Dim FormDisease As String
        Dim DurationAttack As String
        Dim TotalAttack As String
        Dim AgeFirstAttack As String
        Dim LocakedCell As String
        Dim RequireRestaran As String

        Dim Idiots_Epileptic As Boolean
        Dim Idiots_Suicidal As Boolean
        Dim Idiots_Homicidal As Boolean
        Dim CauseOfIdiocy As String
        Dim SizeHead As String
        Dim Insane As Boolean
        Dim Blindc As Boolean
        Dim Epileptic As Boolean
        Dim Paralyzed As Boolean
        Dim Rigth As Boolean
        Dim Lefts As Boolean
        Dim SemiMute As Boolean
        Dim SemiDeaf As Boolean
        Dim DeafInsane As Boolean
        Dim DeafIdiotic As Boolean
        Dim DeafBlind As Boolean
        Dim BlindForm As String
        Dim BlindCause As String
        Dim BlindDeafMute As Boolean
        Dim BlindTotallyBlind As Boolean
        Dim chlBlindSemi As Boolean
        Dim BlindInsane As Boolean
        Dim BlindIdiotic As Boolean

        'Homeless
        Dim Homeless_Father As String
        Dim Homeless_Mother As String
        Dim Homeless_Abandoned As String
        Dim Homeless_Parents As String
        Dim Homeless_Born As String
        Dim Homeless_YearAdmitted As String
        Dim Homeless_Illegimate As String
        Dim Homeless_Separated As String
        Dim Homeless_EverArested As String
        Dim Homeless_Convicted As String
        Dim Homeless_Respectable As String
        Dim Homeless_Rescued As String

        Dim Homeless_Blind As Boolean
        Dim Homeless_Deaf As Boolean
        Dim Homeless_Idiot As Boolean

        'Prison
        Dim Prison_US As String
        Dim Prison_Awaiting As Boolean
        Dim Prison_Serving As Boolean
        Dim Prison_ServingFine As Boolean
        Dim Prison_AwaitingExecution As Boolean
        Dim Prison_AwaitingRemoval As Boolean
        Dim Prison_Held As Boolean
        Dim Prison_Imprisoned As Boolean
        Dim Prison_ImprisonedInsarity As Boolean

        Dim Prison_Date As String
        Dim Prison_Alleged As String

        Dim Prison_Fine As String
        Dim Prison_Days As String
        Dim Prison_Years As String
        Dim Prison_Prisoner As String
        Dim Prison_Inside As String
        Dim Prison_Labor As String

        'Pauper
        Dim Pauper_Cost As Boolean
        Dim Pauper_CostCountry As Boolean
        Dim Pauper_CostState As Boolean
        Dim Pauper_CostInstitution As Boolean
        Dim Pauper_AbleBodied As String
        Dim Pauper_Habitually As String
        Dim Pauper_Epileptic As String
        Dim Pauper_Convicted As String
        Dim Pauper_Disability As String
        Dim Pauper_Born As String
        Dim Pauper_DateAdmitted As String
        Dim Pauper_Husband As String
        Dim Pauper_Wife As String

        Dim Pauper_Mother As String
        Dim Pauper_Fother As String
        Dim Pauper_Sons As String
        Dim Pauper_Dauther As String
        Dim Pauper_Brothers As String
        Dim Pauper_Sisters As String

        Dim Pauper_Blind As Boolean
        Dim Pauper_Insane As Boolean
        Dim Pauper_Idiotic As Boolean
        Dim Pauper_Deaf As Boolean

        Dim MarriedWithinYear As String
        Dim Sick As String
        Dim DisailityChk As Boolean
        Dim Cause As String
        Dim Resident As String
        Dim PhysicianID As Integer
        Dim PlaceID As Integer
        ''' <summary>
        ''' Town1ID, Town2ID, County1ID, County2ID, State1ID and State2ID are three numbered pairs
        ''' of Integer links. Each defaults to 0 and is separate from CityID above.
        ''' </summary>
        Dim Town1ID As Integer
        Dim Town2ID As Integer
        Dim County1ID As Integer
        Dim County2ID As Integer
        Dim State1ID As Integer
        Dim State2ID As Integer

        Dim FarmB2 As Boolean
        Dim WPA As Boolean
        Dim Job As Boolean
        Dim EmplStatus As String
        Dim Hours As String
        Dim WeeksWorked As String
        Dim UnearnedIncome As String
        Dim ChildVetB As Boolean
        Dim SSB As Boolean
        Dim DeductIns As Boolean
        Dim TypeDeduct As String
        ''' <summary>
        ''' UsualOccID is an Integer link separate from OccupationID, and UsualIndustry and UsualOA
        ''' likewise sit apart from Industry and OA.
        ''' </summary>
        Dim UsualOccID As Integer

        Dim UsualIndustry As String
        Dim UsualOA As String
        Dim MultipleMarriage As Boolean
        Dim SheetNo As String
        ''' <summary>
        ''' EstablishmentID is the last Integer link here and has the same 0 default as the rest;
        ''' SheetNo is kept as text.
        ''' </summary>
        Dim EstablishmentID As Integer
    End Structure


    ''' <summary>
    ''' Summary of USCensusDetails_E.
    ''' </summary>
    Public Structure USCensusDetails_E
        ''' <summary>
        ''' Carries the four shared keys first, followed by BusinessLinkedID, a different position
        ''' from USCensusDetails. Its date uses MonthID, as in DocumentsDetails, rather than Month,
        ''' and its line number is the String LineNo.
        ''' </summary>
        Dim ID As Integer
        Dim PersonID As Integer
        Dim DocumentID As Integer
        Dim DocumentTypeID As Integer

        'Page 1 
        Dim BusinessLinkedID As Integer
        Dim Page As String
        Dim Day As String
        Dim MonthID As Integer
        Dim Year As String

        Dim LineNo As String
        Dim SurnameID As Integer
        Dim GivenID As Integer
        Dim Surname As String
        Dim GivenName As String
        Dim Company As String
        ''' <summary>
        ''' Owner, RentsMoney and RentsShares are independent Booleans that all default to False, so
        ''' nothing here rules out more than one of them being set.
        ''' </summary>
        Dim Owner As Boolean
        Dim Remarks As String
        Dim RentsMoney As Boolean
        Dim RentsShares As Boolean

        Dim Tilled As String
        Dim OtherImproved As String
        Dim WoodLand As String
        Dim OtherUnImproved As String
        Dim Farm As String
        Dim Implement As String
        Dim LiveStock As String
        Dim Fences As String
        Dim Fertilizers As String
        Dim Wages As String
        Dim WeeksHired As String
        Dim EstValue As String

        Dim Mown As String
        Dim NotMown As String
        Dim Hay As String
        Dim CloverSeed As String
        Dim GrassSeed As String
        Dim Horses As String
        Dim Mules As String
        Dim WorkOxes As String
        Dim MilchCows As String
        Dim OtherCattle As String
        Dim CalvesDrop As String
        Dim CalvesPurch As String
        Dim Sold As String
        Dim Slaught As String
        Dim Died As String
        Dim Milk As String
        Dim Butter As String
        Dim Cheese As String
        Dim OnHand As String
        Dim LambsDrop As String
        Dim SheepPurch As String
        Dim SoldSheep As String
        Dim SlaughtSheep As String
        Dim KilledBuDogs As String
        Dim DiedDisease As String
        Dim DiedWeather As String
        Dim Fleeces As String
        Dim Weight As String
        Dim Swine As String
        Dim BarnYard As String
        Dim Other As String
        Dim Eggs As String

        ''' <summary>
        ''' Crop columns come in pairs with Acr and Bush or Lbs suffixes, all String, and no total
        ''' or yield is computed between the members of a pair.
        ''' </summary>
        Dim BarleyAcr As String
        Dim BarleyBush As String
        Dim BuckWheatAcr As String
        Dim BuckWheatBush As String
        Dim IndianCornAcr As String
        Dim IndianCornBush As String
        Dim OatsAcr As String
        Dim OatsBush As String
        Dim RyeAcr As String
        Dim RyeBush As String
        Dim WheatAcr As String
        Dim WheatBush As String
        Dim Peas As String
        Dim Beans As String
        Dim FlaxAcr As String
        Dim Seed As String
        Dim Straw As String
        Dim Fiber As String
        Dim HempAcr As String
        Dim HempTon As String
        Dim SorghumAcr As String
        Dim SorghumSugar As String
        Dim SorghumMol As String
        Dim MapleSugar As String
        Dim MapleMol As String
        Dim BroomAcr As String
        Dim BroomLbs As String
        Dim HopsAcr As String
        Dim HopsLbs As String
        Dim IrishPotAcr As String
        Dim IrishPotBush As String
        Dim SweetPotAcr As String
        Dim SweetPotBush As String
        Dim TobaccoAcr As String
        Dim TobaccoLbs As String
        Dim AppleAcr As String
        Dim AppleTrees As String
        Dim AppleBush As String
        Dim PeachAcr As String
        Dim PeachTrees As String
        Dim PeachBush As String
        Dim ValueOrchProds As String
        Dim NurseriesAcr As String
        Dim NurseriesValue As String
        Dim VineyardsAcr As String
        Dim VineyardsGrapes As String
        Dim VineyardsWine As String
        Dim ValueProduce As String

        Dim BeesHoney As String
        Dim BeesWax As String
        Dim WoodCut As String
        Dim ForestProdValue As String

        ''' <summary>
        ''' BusinessID is an Integer separate from BusinessLinkedID at the top of the structure.
        ''' Both default to 0, and nothing keeps them in step.
        ''' </summary>
        Dim BusinessID As Integer
        Dim Capital As String
        Dim Employed As String
        Dim Male As String
        Dim Female As String
        Dim Children As String
        Dim MayNov As String
        Dim NovMay As String
        Dim Mechanic As String
        Dim SkilledLabor As String
        Dim Laborer As String
        Dim TotalWages As String
        Dim FullTime As String
        Dim Time34 As String
        Dim Time12 As String
        Dim Time14 As String
        Dim Idle As String
        Dim ValueMaterial As String
        Dim ValueProduct As String

        Dim RiverStream As String
        Dim HeightFall As String
        Dim WheelsNo As String
        Dim Kind As String
        Dim Breadth As String
        Dim Revolutions As String
        Dim HorsePowerWater As String
        Dim BoilersNo As String
        Dim EnginesNo As String
        Dim HorsePowerSteam As String
        Dim SewingMach As String
        Dim PeggingMach As String
        Dim ScrewingMach As String

        ''' <summary>
        ''' The TotalValue fields in the leather, tanning, curing, lumber, brick, slaughter and salt
        ''' groups are stored values, not sums of the columns around them, so they can disagree with
        ''' their parts.
        ''' </summary>
        Dim SidesSoleLeather As String
        Dim SidesUpperLeather As String
        Dim OtherLeather As String
        Dim ValueMachinesMat As String
        Dim TotalValueMachinesMat As String
        Dim BootsPair As String
        Dim BootsValue As String
        Dim ShoesPair As String
        Dim ShoesValue As String
        Dim AllOtherProducts As String
        Dim TotalValueProducts As String

        Dim BarkHemlock As String
        Dim SourcesHemlock As String
        Dim BarkOak As String
        Dim SourcesOak As String
        Dim Hides As String
        Dim SkinsTanningMat As String
        Dim TotalValueTanningMat As String
        Dim SidesLeatherTanningProd As String
        Dim SkinsTanningProd As String
        Dim TotalValueTanningProd As String

        Dim SidesLeatherCurringMat As String
        Dim SkinsCurringMat As String
        Dim GallonsOil As String
        Dim TotalValueCurringMat As String
        Dim SidesLeatherCurringProd As String
        Dim SkinsCurringProd As String
        Dim TotalValueCurringProd As String

        Dim Gangs As String
        Dim SawsInGang As String
        Dim CircularSaws As String
        Dim MuleySaws As String
        Dim BandSaws As String
        Dim ValueOfLogs As String
        Dim ValueMillSuppliers As String
        Dim TotalValueLumberMat As String
        Dim Lumber As String
        Dim Laths As String
        Dim Shingles As String
        Dim Staves As String
        Dim Headings As String
        Dim Bobbin As String
        Dim TotalValueLumberProd As String
        Dim TotalValueOtherLumberProd As String

        ''' <summary>
        ''' Remanufacture, DoOwnLogging and ShipInOwnVessel are Boolean flags among text columns.
        ''' TotalValueRemanufacture is kept as text and is not cleared when Remanufacture is False.
        ''' </summary>
        Dim Remanufacture As Boolean
        Dim TotalValueRemanufacture As String
        Dim Hands As String
        Dim Region As String
        Dim DoOwnLogging As Boolean
        Dim ProportionLogs As String
        Dim ShipInOwnVessel As Boolean

        ''' <summary>
        ''' CordsWood here and CordsWoodSalt further down are separate fields, each in its own
        ''' group.
        ''' </summary>
        Dim CordsWood As String
        Dim ValueOtherBrickMat As String
        Dim TotalValueBrickMat As String
        Dim CommonBrick As String
        Dim FireBrick As String
        Dim PressedBrick As String
        Dim ValueTile As String
        Dim ValueDrainPipe As String
        Dim TotalValueOtherBrickProd As String
        Dim TotalValueBrickProd As String

        Dim BeevesSlaught As String
        Dim WeightBeeves As String
        Dim ValueBeeves As String
        Dim SheepSlaught As String
        Dim WeightSheep As String
        Dim ValueSheep As String
        Dim HogsSlaught As String
        Dim WeightHogs As String
        Dim ValueHogs As String
        Dim ValueSlaught As String
        Dim ValueOtherSlaughtMat As String
        Dim TotalValueSlaughtMat As String

        Dim FreshBeefLbs As String
        Dim CannedBeefLbs As String
        Dim CuredBeefLbs As String
        Dim FreshMuttonLbs As String
        Dim FreshPorkLbs As String
        Dim SaltedPorkLbs As String
        Dim BaconHam As String
        Dim LardLbs As String
        Dim ValueOtherSlaughtProd As String
        Dim TotalValueSlaughtProd As String

        Dim Blocks As String
        Dim BoilersSalt As String
        Dim CapacityBoilers As String
        Dim Kettles As String
        Dim CapacityKettles As String
        Dim Pans As String
        Dim CapacityPans As String

        Dim TonsCoal As String
        Dim ValueCoal As String
        Dim CordsWoodSalt As String
        Dim ValueWood As String
        Dim ValueOtherSaltMat As String
        Dim TotalValueSaltMat As String

        Dim Vats As String
        Dim AggrArea As String
        Dim TotalValueSolarMat As String
        Dim BushelsSalt As String
        Dim ValueSalt As String

        ''' <summary>
        ''' The audit pair closes this structure, as it does most others here, and UpdateDate reads
        ''' #1/1/0001# when it was never set.
        ''' </summary>
        Dim UpdateDate As Date
        Dim UpdatedBy As String
    End Structure


End Class
