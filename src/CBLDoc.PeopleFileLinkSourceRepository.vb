Partial Public Class CBLDoc

    ''' <summary>
    ''' As a Structure this record is a value type. Every assignment, ByVal argument or read from a
    ''' List(Of T) indexer copies all of its fields. Changes made to such a copy never reach the
    ''' stored record, so write the modified copy back.
    ''' </summary>
    Public Structure PeopleFileLinkDocument
        'Fields in structure marked as "LEGACY" are only used during migration from 1.x to 2.x
        Public ID As Integer
        ''' <summary>
        ''' Unset Integer fields such as these IDs read 0. Unset String fields read Nothing, not an
        ''' empty string, so text checks should allow for Nothing.
        ''' </summary>
        Public PersonID As Integer
        Public DocumentID As Integer
        Public DocumentTypeID As Integer    'LEGACY
        Public SpouseID As Integer
        Public Parents_MotherID As Integer
        Public ParentsID As Integer
        Public Otherdate As String          'LEGACY
        Public OccupationID As Integer
        ''' <summary>
        ''' Primary defaults to False when the record is created without setting it.
        ''' </summary>
        Public Primary As Boolean
        Public RoleID As Integer
        Public PlaceID As Integer
        Public StateID As Integer
        Public ParishID As Integer
        Public CityID As Integer
        Public TownShipID As Integer
        Public CountyID As Integer
        Public CountryID As Integer
        Public StreetNo As String
        Public StreetID As Integer
        ''' <summary>
        ''' Year and Day are held as text while the month is an Integer ID. An unset month reads 0,
        ''' and an unset Year or Day reads Nothing.
        ''' </summary>
        Public Year As String
        Public MonthID As Integer
        Public Day As String
        Public Age As String
        Public Sex As String
        Public Remarks As String
        Public GivenID As Integer
        Public SurnameID As Integer
        Public Surname As String
        Public GivenName As String
        Public Page As String '5-18-05  change this to a string
        Public Legitimate As Boolean    'obsolete
        Public Stillborn As String      'LEGACY Now save in Remarks or derive from AobjectList value
        Public Dead As String
        Public MIndustry As String
        Public Occupation_MotherID As Integer
        Public MAge As String
        Public MColor As String
        Public FColor As String
        Public State_MatherID As Integer
        Public Parish_MatherID As Integer
        Public County_MatherID As Integer
        Public TownShip_MatherID As Integer
        Public City_MatherID As Integer
        Public Country_MatherID As Integer
        Public MotherStreetNo As String
        Public Street_MatherID As Integer
        Public BirthOrder As String
        Public Noborn As String
        Public Time As String
        Public Industry As String
        Public Physadd As String
        Public PhysicianID As Integer
        Public Informantadd As String
        Public InformantID As Integer
        Public MBirthPlace As String
        Public FBirthPlace As String
        Public Living As String
        Public Color As String
        Public Occupation_FatherID As Integer
        'New Fields 4/10/2012 - add Father's home address to Death record
        Public State_FatherID As Integer        'Use "FBirthPlace" for Parsed City, State, Country
        Public Parish_FatherID As Integer
        Public City_FatherID As Integer
        Public TownShip_FatherID As Integer
        Public County_FatherID As Integer
        Public Country_FatherID As Integer
        Public Street_FatherID As Integer
        Public BurialAddress As String
        Public Cremated As Boolean
        Public Injury As String
        Public Duration As String
        Public Contributory As String 'contributing cause
        Public SSN As String
        Public Uaddress As String
        Public UndertakerID As Integer
        Public BurialDate As String
        Public BurialID As Integer
        Public Cause As String
        Public BirthPlace As String
        Public Marital As String
        Public Birthdate As String
        Public Description As String
        Public Range As String
        Public Section As String
        Public TownshipNo As String
        Public Size As String
        Public Cost As String
        Public AKA As String
        Public Residence As String
        Public KinID As Integer
        Public Shipment As Boolean
        Public Grave As String
        Public LotNo As String
        Public Funeral As String
        Public Billadd As String
        Public BillPayerID As Integer
        Public DeathPlace As String
        Public Deathdate As String
        Public Rite As String
        Public MarriageNo As String
        Public Petition As String
        Public Certificate As String
        Public NationalityID As Integer
        Public Weight As String
        Public Height As String
        Public Hair As String
        Public Eye As String
        Public Complexion As String
        Public Marks As String
        Public CourtID As Integer
        ''' <summary>
        ''' These location IDs keep their field names but carry the Immigration meaning given in
        ''' their comments. Read them by that meaning rather than by their names.
        ''' </summary>
        Public Country_2ID As Integer   'REDEFINED- 2.x ImmigrationFrom Town fields-City, State, Country from Legacy data only
        Public M As String
        Public Baggage As String
        Public Died As String
        Public Line As String
        Public Cabin As String
        Public US As Boolean   'last or residence
        Public City_3ID As Integer  'REDEFINED- 2.x Immigration US town field
        Public Mark As String
        Public Inch As String
        Public Crippled As String   'damaged?
        Public PreviouslyDeported As Boolean    '"No" entered
        Public Overthrow As Boolean '"yes" entered
        Public Citizen As Boolean       'citizen is boolean true if marked and set to number of years else boolean false
        Public Anarchy As Boolean
        Public Poly As Boolean
        Public Prison As Boolean
        Public Joining As String
        Public City_2ID As Integer      'REDEFINED- 2.x Immigration Foreign Address (from abroad) and Tax 
        Public Language As String
        Public Complex As String
        Public FH As Boolean
        Public Feet As String
        Public Passage As String
        Public Write As Boolean
        Public Read As Boolean
        Public Ticket As Boolean
        Public Money As String
        Public Tax As String
        Public Home As Boolean      'retrign home
        Public Health As String
        Public Left As String       'remarks on leavning
        ''' <summary>
        ''' The death date is split the same way as Year, MonthID and Day. Dyear and Dday are text,
        ''' and Month_DiedID reads 0 when unset.
        ''' </summary>
        Public Dyear As String
        Public Month_DiedID As Integer
        Public Dday As String
        Public Issued As String
        Public Benefit As String
        Public Place As String
        ''' <summary>
        ''' An unset Date field holds Date.MinValue rather than a null. In VB, comparing it with
        ''' Nothing tests against that same default.
        ''' </summary>
        Public UpdateDate As Date
        Public UpdatedBy As String
        ' LAND fields added 10-16-11
        Public AptSuite As String
        Public O_R As String
        Public DatePurchased As String
        Public PurchasedInstr As String
        Public PurchasePrice As String
        Public PurchasedFrom As String
        Public DateSold As String
        Public SalePrice As String
        Public SoldTo As String
        Public Improvments As String
    End Structure

    ''' <summary>
    ''' Source is also a value type, so copies are independent except for reference fields.
    ''' Thumbnail is an array, so every copy of a Source shares the same byte array. Changing its
    ''' bytes through one copy changes them in all copies.
    ''' </summary>
    Public Structure Source
        'version 2.1 8-21-13 added fields from DocumentResource.AuthorEtc to root table Document
        Public SourceID As Integer
        Public LegacyID As Integer          'from Document.SrcName in 1.x Clooz; key for data migration from 1.x
        Public SourceTitle As String
        ''' <summary>
        ''' An unset DocumentTypeID holds the enum value zero, which need not match a named
        ''' DocTypeEnum member.
        ''' </summary>
        Public DocumentTypeID As CBLDoc.DocTypeEnum
        Public Year As String '4/8/13 new fields
        Public EditionNumber As String
        Public VolumeNumber As String
        Public NumberOfVolumes As String
        Public ReprintYear As String
        Public Cost As String
        Public DigitalFile As String
        Public URL As String
        Public SourceLabel As String
        Public SourceLocation As String
        'Contains a mixture of answers for questions for sources intended for use in the Sources screen
        Public CDPublisherID As Integer
        Public CDCallNumber As String   'Contains answer for 'call number', 'item' and 'pages' (book, archives)
        Public CDItemNumber As String
        'version 2.1 8-21-13 moved these fields from DocumentResource.AuthorEtc to root table Document
        Public PersonName As String
        Public CertificateNumber As String
        Public Location As String
        Public ArticleTitle As String
        Public AuthorID As Integer
        '   Common fields for Archives, Government, Corporation
        Public PublMonth As Integer
        Public PublDay As String
        Public ItemNumber As String            'item no or name
        'version 2.1 8-21-13 - 3 new fields to annotations table
        Public FileNumber As String  'File no of media
        Public CollectionNumber As String   ' collection no, volume or file
        Public FileOrCollectionName As String '- collection name or file name or something written in ink

        ' Date downloaded from Web
        Public DownloadDate As Date

        ' New fields for Book, Book (Edited), Compilation, Newspaper
        Public CityID As Integer      'Ft Wayne, Oklahoma City
        Public StateID As Integer      'Indiana, Oklahoma
        Public CountryID As Integer '- USA
        Public PublisherID As Integer  'Longmans, FHL
        Public FileType As String 'Proquest .gif

        ' New fields
        Public Thumbnail As Byte() ' Stores thumbnail of imaged scanned for indirect data source

        ''DO NOT DELETE- to be repurposed from first version of sources listed in version 1.x Clooz        
        Public UpdateDate As Date
        Public UpdatedBy As String
        Public BulkCapture As String
        Public SrcNote As String ' Not used in Clooz 2.0   0:Not used in Clooz 1.x, C1.6, C1.5  
        Public SrcMPub As String  '0:Not used in Clooz 1.x, C1.6 and currently not used in Clooz 2.0  
        Public SrcRollNum As String '0:Not used in Clooz 1.x, C1.6, C1.5
        'VERSION 2.0 FIELDS FOR SOURCES REPLACING SOURCERESOURCE, LOCATIONRESOURCE AND DOCUMENTRESOURCE TABLES
        Public IDST As Integer
        Public IDAR As Integer
        Public IDLR As Integer
        Public FilingRef As String
        Public SrcCallNum As String         'A
        'version 2.1 8-21-13 - NOT listed below are new fields: Person_Name, Certificate_number, Location and Article_title
        Public CreditLine As String   '8-18-2013 repurposing of AuthorEtc to SourceCitation in FHL/National Archives Publication CDs
        Public ItemTypeID As Integer 'obsolete
        Public MediaTypeID As Integer
        Public CDPublYear As String
        'VERSION 2.0 FIELDS FOR MIGRATION FROM 1.x SOURCERESOURCE
        Public LegacyIDSR As Integer            'SourceRes.SrcID from Clooz 1.x - Key used to precisely link legacy data to new source table
        Public LegacySrcName As String          'Source.SrcName from Clooz 1.x
        Public LegacySrcTitle As String
        Public LegacySrcAuthor As String
        Public LegacySrcPubl As String          'Combination of Publ: inPage Item Volume Date 
        Public LegacySrcText As String
        Public LegacySrcNote As String
        Public LegacySrcTag As Integer
        Public LegacySrcMPub As String
        Public LegacySrcRollNum As String
        Public LegacySrcExclude As Integer       'Keep probably (copy@ & @ Not used)
        'VERSION 2.0 FIELDS FOR MIGRATION FROM 1.x LOCATIONRESOURCE
        Public LegacyIDST As Integer            'from LocationRes.ID table; not used by code after migration. included for reference only
        Public LegacyUsed As Integer
        Public LegacypSrcNote As Integer
        Public LegacyfSrcNote As Integer
        Public LegacytSrcNote As Integer
        Public LegacypSrcText As Integer
        Public LegacyfSrcText As Integer
        Public LegacytSrcText As Integer
        'VERSION 2.0 MIGRATION FIELDS FOR MIGRATION FROM 1.x DOCUMENTRESOURCE
        Public LegacyIDAR As Integer           'DocumentRes.IDAR
        Public LegacyEnteredSD As Integer
        Public LegacyEnteredD As String        ' same as year
        Public LegacyFilingRef As String        ' single name/number such as  11-1 (first number is file number, 2nd number is document num)
        Public LegacySrcCallNum As String
        Public LegacyVerified As Integer
        Public LegacyPublished As Integer
        Public LegacyIDLR As Integer           'from DocumentRes.IDLR             4/29/2013 revision: not used by code after migration. included for reference only
        'VERSION 2.0 MIGRATION FIELDS FOR MIGRATION FROM 1.x (sources table- no longer used)
        Public LegacyqsTag As Integer
        Public LegacySrcOverride As String
        Public LegacySrcSubsequent As String
        Public LegacySrcBibliography As String
        Public LegacySrcType As String      'published, unpublished, website
        'Migration fields from Clooz 1.x Sources table 
        Public tAuthor As String
        Public tRepository As String
        Public tPublisher As String
        ' END VERSION 2.0 CHANGES
    End Structure

    ''' <summary>
    ''' Repository holds only an Integer key, text fields and ExtID. Unset text fields read Nothing,
    ''' and unset IDAR and ExtID read 0.
    ''' </summary>
    Public Structure Repository
        Public IDAR As Integer
        Public AddrName As String
        Public Address1 As String
        Public Address2 As String
        Public City As String
        Public State As String
        Public ZipCode As String
        Public Country As String
        Public Phone1 As String
        Public Phone2 As String
        Public Email As String
        Public HomePage As String
        Public AddrNotes As String
        Public ExtID As Integer   ' can be used as OwnershipID (holding facility), RepositoryID (Govt/Corporation/Archives), PublisherID, or AuthorID
    End Structure

End Class
