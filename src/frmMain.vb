' Declares the data side of the main window: comma-separated column lists for its record grids,
' private string keys, a few state fields, and WithEvents references to the menus, dialogs,
' explorer bar and grid. Each VIS list holds column names, its SHOW partner holds the captions in
' the same order, and an ALIGN list holds one alignment word per position, so entry n of each
' describes one column. Pairing is by position only, so a name added to or removed from one list
' must be added or removed at the same index in every partner list. Nothing here runs; it is all
' declarations.
Imports DEVART.DATA.SQLITE
Imports System.ComponentModel
Imports Clooz.CBLCommon
Imports Janus.Windows.GridEx
Imports INTERFACEASSISTANT.INTERFACEASSISTANT_METHODS 'So if we want to use INTERFACEASSISTANT methods in our SQL commands, the code compiles correctly.
Imports Clooz.AQHelper
Imports Clooz.AddressBook
Imports Clooz.Utilities2
Imports Clooz.Utilities
Imports C1.Win.C1DynamicHelp


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seven column names, with no SHOW or ALIGN list declared beside it.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_DOCS As String = "PersonalFileID,EventID,Year,City,County,State,Country"
    ''' <summary>
    ''' Twelve names, matched one-to-one with the twelve captions of COLUMNS_TO_SHOW_PEOPLE and the
    ''' twelve words of COLUMNS_TO_ALIGN_PEOPLE. For example, position 3, SyncID, takes the caption
    ''' Ext.Rec ID (RIN) and Center, and position 10, SortBirth, takes Birth/Bapt. Date and Center.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_PEOPLE As String = "PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath"
    ''' <summary>
    ''' Entries are split only by commas, so a caption that contained a comma would become two
    ''' entries and shift every later caption one place against its name. Spaces, slashes, dots and
    ''' parentheses are fine.
    ''' </summary>
    Friend Const COLUMNS_TO_SHOW_PEOPLE As String = "Clooz ID,Alternate ID,Ext.Rec ID (RIN),Reference ID,AFN,Familysearch ID,Surname,Given Name,Other Surnames,Birth/Bapt. Date,Marriage Date,Death/Burial Date"
    ''' <summary>
    ''' Left appears only at positions 7 to 9, the Surname, Given and AltSurnames columns. Every
    ''' other position is Center.
    ''' </summary>
    Friend Const COLUMNS_TO_ALIGN_PEOPLE As String = "Center,Center,Center,Center,Center,Center,Left,Left,Left,Center,Center,Center"
    ''' <summary>
    ''' This is COLUMNS_TO_ALIGN_PEOPLE with one extra Center at the front for the Select column, so
    ''' every later word moves one place right. Surname is now position 8 and is still Left.
    ''' </summary>
    Friend Const COLUMNS_TO_ALIGN_PEOPLE_LINK As String = "Center,Center,Center,Center,Center,Center,Center,Left,Left,Left,Center,Center,Center" 'make sure this has same number of columns as COLUMNS_TO_VIS_PEOPLE_LINK.

    ''' <summary>
    ''' Thirteen names: Select followed by the twelve of COLUMNS_TO_VIS_PEOPLE in the same order.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_PEOPLE_LINK As String = "Select,PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath"
    ''' <summary>
    ''' The first caption is three spaces, so the Select position keeps its slot in the list but
    ''' shows a header that looks blank. The ID and RIN captions differ slightly in text from the
    ''' plain people list, but the positions are the same.
    ''' </summary>
    Friend Const COLUMNS_TO_SHOW_PEOPLE_LINK As String = "   ,ID,Alternate ID,Ext. Rec ID (RIN),Reference ID,AFN,Familysearch ID,Surname,Given Name,Other Surnames,Birth/Bapt. Date,Marriage Date,Death/Burial Date"

    ''' <summary>
    ''' Identical text to COLUMNS_TO_SHOW_BUSINESS, so for businesses the name and the caption of
    ''' each of the six columns are the same string.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_BUSINESS As String = "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed"
    Friend Const COLUMNS_TO_SHOW_BUSINESS As String = "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed"

    ''' <summary>
    ''' Adds Select at the front, giving seven entries. Its SHOW partner is the same string, so here
    ''' the Select column is captioned Select rather than left blank as in the people link list.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_BUSINESS_LINK As String = "Select,ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed"
    Friend Const COLUMNS_TO_SHOW_BUSINESS_LINK As String = "Select,ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed"

    ''' <summary>
    ''' Seven names against seven captions: DocumentID shows as ID and PersonalFileID shows as
    ''' Building ID. Township stays at position 4 in both lists.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_BULDING As String = "DocumentID,PersonalFileID,City,Township,County,State,Country"
    Friend Const COLUMNS_TO_SHOW_BUILDING As String = "ID,Building ID,City,Township,County,State/Province,Country"

    ''' <summary>
    ''' Seven entries. PersonalFileID at position 2 is captioned Personal File #, and Event sits
    ''' between it and Year.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_SUBST_CENSUS As String = "DocumentID,PersonalFileID,Event,Year,City,State,Country"
    Friend Const COLUMNS_TO_SHOW_SUBST_CENSUS As String = "ID,Personal File #,Event,Year,City,State,Country"

    ''' <summary>
    ''' The second name is the caption text Personal File # itself, not PersonalFileID. Position 6,
    ''' County, is captioned County/State.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_FR_CENSUS As String = "DocumentID,Personal File #,Year,City,District,County,Country"
    Friend Const COLUMNS_TO_SHOW_FR_CENSUS As String = "ID,Personal File #,Year,City,District,County/State,Country"

    ''' <summary>
    ''' Six entries rather than seven: Village takes the place of City, and the name State/Province
    ''' is captioned State.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_GR_CENSUS As String = "DocumentID,Personal File #,Year,Village,State/Province,Country"
    Friend Const COLUMNS_TO_SHOW_GR_CENSUS As String = "ID,Personal File #,Year,Village,State,Country"

    ''' <summary>
    ''' City at position 4 is captioned Town, and Parish fills position 5 where other census lists
    ''' have Township or District.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_NRW_CENSUS As String = "DocumentID,Personal File #,Year,City,Parish,County,Country"
    Friend Const COLUMNS_TO_SHOW_NRW_CENSUS As String = "ID,Personal File #,Year,Town,Parish,County,Country"

    ''' <summary>
    ''' Same seven positions as the Norwegian pair, except position 4 shows City/Town and position 5
    ''' is Township.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_UK_CENSUS As String = "DocumentID,Personal File #,Year,City,Township,County,Country"
    Friend Const COLUMNS_TO_SHOW_UK_CENSUS As String = "ID,Personal File #,Year,City/Town,Township,County,Country"

    ''' <summary>
    ''' Eight entries, holding both County and State/Province. The name State/Province is captioned
    ''' Province.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_CN_CENSUS As String = "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country"
    Friend Const COLUMNS_TO_SHOW_CN_CENSUS As String = "ID,Personal File #,Year,City,Township,County,Province,Country"

    ''' <summary>
    ''' Five entries. The list starts at PersonalFileID with no DocumentID column and ends at
    ''' County, which is captioned County/State. It has no State or Country position.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_US_CENSUS As String = "PersonalFileID,Year,City,District,County"
    Friend Const COLUMNS_TO_SHOW_US_CENSUS As String = "Personal File #,Year,City,District,County/State"

    ''' <summary>
    ''' Uses the same eight names as the Canadian list. The captions differ at position 4
    ''' (City/Town) and position 7 (State/Province).
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_CENSUS As String = "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country"
    Friend Const COLUMNS_TO_SHOW_CENSUS As String = "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country"

    ''' <summary>
    ''' Six entries. City at position 4 is captioned Townland.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_IR_CENSUS As String = "DocumentID,Personal File #,Year,City,County,Country"
    Friend Const COLUMNS_TO_SHOW_IR_CENSUS As String = "ID,Personal File #,Year,Townland,County,Country"

    ''' <summary>
    ''' Both strings of this pair are character-for-character the same as the census-substitute
    ''' pair, so a change to one pair does not carry over to the other.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_DOCUMENTS_CENSUS As String = "DocumentID,PersonalFileID,Event,Year,City,State,Country"
    Friend Const COLUMNS_TO_SHOW_DOCUMENTS_CENSUS As String = "ID,Personal File #,Event,Year,City,State,Country"

    ''' <summary>
    ''' Five entries. Description replaces the place columns that the census-style lists carry after
    ''' Year.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_DOCUMENTS As String = "DocumentID,PersonalFileID,Event,Year,Description"
    Friend Const COLUMNS_TO_SHOW_DOCUMENTS As String = "ID,Personal File #,Event,Year,Description"

    ''' <summary>
    ''' Four names used as they stand. By position, SD is captioned Log ID, ED is captioned Time
    ''' Period and Roll# is captioned Personal File #, so only the SHOW list tells what each column
    ''' holds.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_RESEARCH As String = "SD,Search Objective,ED,Roll#"
    Friend Const COLUMNS_TO_SHOW_RESEARCH As String = "Log ID,Search Objective,Time Period,Personal File #"

    ''' <summary>
    ''' Eight entries. YearPub at position 3 is captioned Year, and the place columns run from City
    ''' to Country.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_ALL_CENSUS As String = "DocumentID,PersonalFileID,YearPub,City,Township,County,State,Country"
    Friend Const COLUMNS_TO_SHOW_ALL_CENSUS As String = "ID,Personal File #,Year,City,Township,County,State/Province,Country"

    ''' <summary>
    ''' SyncID at position 2 is captioned Ext. File ID here, while in the people lists the same name
    ''' is captioned Ext.Rec ID (RIN). Document Type at position 6 shows as Source Type.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_SOURCES As String = "SourceID,SyncID,SourceLabel,Source Title,Source Author,Document Type"
    Friend Const COLUMNS_TO_SHOW_SOURCES As String = "Source #,Ext. File ID,Source Label,Source Title,Source Author,Source Type"

    ''' <summary>
    ''' Seven entries ending with File, captioned File Path, and Thumbnail, captioned Image.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_IMAGES As String = "PhotoFileID,PhotoFile,Event,Subject,Description,File,Thumbnail"
    Friend Const COLUMNS_TO_SHOW_IMAGES As String = "ID,Image #,Event,Subject,Description,File Path,Image"
    ''' <summary>
    ''' The same image columns without PhotoFileID at the front and Thumbnail at the end, leaving
    ''' five entries that start at PhotoFile. Captions line up with the fuller pair from Image # to
    ''' File Path.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_SANS_IMAGES As String = "PhotoFile,Event,Subject,Description,File"
    Friend Const COLUMNS_TO_SHOW_SANS_IMAGES As String = "Image #,Event,Subject,Description,File Path"

    ''' <summary>
    ''' Four entries. AddrName is captioned Repository Name.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_REPOSITORY As String = "AddrName,City,State,Country"
    Friend Const COLUMNS_TO_SHOW_REPOSITORY As String = "Repository Name,City,State,Country"

    ''' <summary>
    ''' NumPeople is captioned # Records Linked and UpdateDate is captioned Last Used.
    ''' </summary>
    Friend Const COLUMNS_TO_VIS_FILELINKS As String = "FileID,FileType,SyncFilePath,NumPeople,UpdateDate"
    Friend Const COLUMNS_TO_SHOW_FILELINKS As String = "ID,Type,File Path,# Records Linked,Last Used"
    ''' <summary>
    ''' Five words matching the five FILELINKS columns. Only position 3, the file path, is Left.
    ''' </summary>
    Friend Const COLUMNS_TO_ALIGN_FILELINKS As String = "Center,Center,Left,Center,Center"


    ''' <summary>
    ''' Twenty private key strings. Every value differs from every other, so each constant can
    ''' identify one item without colliding with another.
    ''' </summary>
    Private Const EXP_GROUP_KEY_ALL_CENSUSES As String = "keyAllCensuses"
    Private Const EXP_GROUP_KEY_SOURCES As String = "keySources"
    Private Const EXP_GROUP_KEY_PEOPLE As String = "keyPeople"
    Private Const EXP_GROUP_KEY_BUSINESSES As String = "keyBusinesses"
    Private Const EXP_GROUP_KEY_BUILDINGS As String = "keyBuildings"
    Private Const EXP_GROUP_KEY_CENSUS_SUBST As String = "keyCensusSubstitutes"
    Private Const EXP_GROUP_KEY_DOCUMENTS As String = "keyDocuments"
    Private Const EXP_GROUP_KEY_UK_CENSUSES As String = "keyUKCensuses"
    Private Const EXP_GROUP_KEY_FR_CENSUSES As String = "keyFRCensuses"
    Private Const EXP_GROUP_KEY_GR_CENSUSES As String = "keyGermanCensuses"
    Private Const EXP_GROUP_KEY_IR_CENSUSES As String = "keyIrishCensuses"
    Private Const EXP_GROUP_KEY_NRW_CENSUSES As String = "keyNorwegianCensuses"
    ''' <summary>
    ''' The constant name ends in CAN while its value uses CN, the same short form as
    ''' COLUMNS_TO_VIS_CN_CENSUS.
    ''' </summary>
    Private Const EXP_GROUP_KEY_CAN_CENSUSES As String = "keyCNCensuses"
    Private Const EXP_GROUP_KEY_US_CENSUSES As String = "keyUSCensuses"
    Private Const EXP_GROUP_KEY_REPORTS As String = "keyReports"
    Private Const EXP_GROUP_KEY_IMAGES As String = "keyImages"
    Private Const EXP_GROUP_KEY_RESEARCH As String = "keyResearch"
    Private Const EXP_GROUP_KEY_LISTS As String = "keyLists"
    Private Const EXP_GROUP_KEY_REPOSITORY As String = "keyRepository"
    Private Const EXP_GROUP_KEY_FILELINKS As String = "keyFileLinks"
    ''' <summary>
    ''' With no As clause, this field is typed Object and starts as Nothing.
    ''' </summary>
    Private strGroup

    ''' <summary>
    ''' A public String that starts as Nothing until something assigns it, so any reader must allow
    ''' for Nothing as well as an empty string.
    ''' </summary>
    Public strCurentID As String



    ''' <summary>
    ''' Both form references start as Nothing until a form instance is assigned.
    ''' </summary>
    Private mfrmProgressBar As frmProgressBar
    Private mfrmSplash As frmSplash


    ''' <summary>
    ''' Starts as Nothing until a CloozApiClient instance is assigned.
    ''' </summary>
    Private mAPIClient As CloozApiClient

    'So we know which expiration warning message to show

    'Website URLs.
    Private Const URL_CLOOZ_WEBSITE As String = "http://www.product.example"
    Private Const URL_CLOOZ_KB As String = "http://www.product.example/support/"
    ''' <summary>
    ''' A mailto URI rather than a web page, so opening it goes to the system mail handler instead
    ''' of a browser.
    ''' </summary>
    Private Const URL_CLOOZ_SUPPORT As String = "mailto:support@product.example"

    'Set when showing selected rows only in a grid and removing the selection 
    'key from these rows before hiding the selection box. Should be a Hashtable(of Integer)

    'Set to true when the main binding source is populated.
    'Used to know when we can bind object columns in the
    'grid that are related to the primary table and we don't
    'want to multibind to several tables. 
    Private mblbIsBindingSet As Boolean

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' In the standard designer pattern, non-visual components such as the ImageList are added to
    ''' this container so that they are disposed along with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field lets a method attach to its events through a Handles clause. Assigning
    ''' a new object to the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The older MainMenu API: the menu tree is built from MenuItem objects rather than from
    ''' ToolStrip items.
    ''' </summary>
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_New As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Open As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Close As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_Separator As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Archive As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Counties As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Countries As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Events As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_GivenNames As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Places As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Religions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Repositories As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_States As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Streets As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Surnames As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Townships As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The open and save dialogs are separate instances, so settings made on one, such as its
    ''' filter or last folder, do not carry over to the other.
    ''' </summary>
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Four fixed menu slots; nothing in these declarations grows or shrinks their number.
    ''' </summary>
    Friend WithEvents mnuMRU1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU4 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Janus ExplorerBar declared WithEvents, so its events can be handled in this class.
    ''' </summary>
    Friend WithEvents expBar As Janus.Windows.ExplorerBar.ExplorerBar
    ''' <summary>
    ''' The numbered names carry no meaning of their own, so a maintainer must check each item's
    ''' Text and any Handles clause before moving or removing it.
    ''' </summary>
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem57 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem58 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem59 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem60 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem61 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem63 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem64 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem65 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem66 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem67 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem68 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem69 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem95 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem96 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem97 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem98 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem99 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem100 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem102 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem103 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem104 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem105 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem106 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem107 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem108 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem109 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem110 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One search entry per record kind, parallel to the mnuClooz entries that follow and to the
    ''' mnuSearch census entries further down.
    ''' </summary>
    Friend WithEvents mnuSearch_Building As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Business As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Documents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Images As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Source As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_People As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Buildings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Businesses As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Documents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_People As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Images As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Sources As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Canadian As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Irish As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Norwegian As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_UK As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_US As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem70 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem77 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem76 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Canadian As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Irish As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Norwegian As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_UK As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_US As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem88 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem89 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditOptions As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The Janus GridEX grid declared WithEvents; its type comes from the Janus.Windows.GridEX
    ''' namespace also imported at the top.
    ''' </summary>
    Friend WithEvents grdMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents mnuClooz_AllCensuses As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_French As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_German As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_CensusSubst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClooz_Research As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_AllCensus As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_French As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_German As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_CensusSubst As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch_Research As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReportsOLD As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Compact As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem71 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Unlike the mnuSearch entries around it, this one is named for the whole database rather than
    ''' a single record kind.
    ''' </summary>
    Friend WithEvents mnuSearch_EntireDB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Cities As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Districts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Establishments As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Farms As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Locations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Names As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Nationalities As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Occupations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Parishes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Roles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Subjects As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Types As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Lists_Villages As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Help As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Website As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_KB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Support As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declared apart from the other File items, after mnuHelp_About.
    ''' </summary>
    Friend WithEvents mnuFile_Restore As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' A FolderBrowserDialog picks a folder rather than a file, unlike dlgOpen and dlgSave.
    ''' </summary>
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuItem72 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A HelpProvider attaches help to controls through per-control settings, separate from the
    ''' Help menu items above.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuHelp_Serial As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Parent of the three mnuFileTxfr items declared after it.
    ''' </summary>
    Friend WithEvents mnuFile_Transfer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_LegacyDB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_CloozDB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileTxfr_GEDCOM As System.Windows.Forms.MenuItem
#End Region

End Class
