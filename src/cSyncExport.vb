' Gathers one item chosen for sync export, along with its source, repository, media lists, people
' and events, and decides field by field what is written to the external genealogy database. The
' constructor stores the export settings and substitutes cLegacyDataAccess when no data access
' object is passed. It then calls LoadItem and reports success through the ByRef status. AddPerson
' is then called once per person: it reads the person's current external record and sets the
' person's Inc* flags so that existing external data is kept. It keeps the external values in
' ExternalDBPeople and updates or deletes the person's sync link when the external record has
' changed or vanished.
Imports Devart.Data.SQLite
Imports Janus.Windows.GridEX
Imports System.Xml
Imports Infralution.Controls.VirtualTree
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

Imports System.Runtime.InteropServices
Imports C1.Win.C1DynamicHelp
Imports System.Text.RegularExpressions


Partial Public Class CSyncExport

#Region "Class level variables and properties"

#Region "Class Variables"


    ''' <summary>
    ''' Default only; the constructor overwrites it with exType, and ExportType exposes it
    ''' read-only.
    ''' </summary>
    Private _ExportType As SyncExportType = SyncExportType.Document
    Private _image As CBLImage.ImageStruct = New CBLImage.ImageStruct()
    Private _document As CBLDoc.Document
    Private _imageRec As MediaRec  'to hold image media record
    Private _source As CBLDoc.Source
    Private _externalsource As CBLDoc.Source

    Private _sourcefilesDS As DataSet
    Private _sourceMedia As New List(Of MediaRec)

    Private _repository As CBLDoc.Repository
    Private _externalrepos As CBLDoc.Repository
    Private _reposMedia As New List(Of MediaRec)
    Private _reposfilesDS As DataSet

    Private _people As New List(Of CBLPeople.Person)
    ''' <summary>
    ''' Values read back from the external database by AddPerson and exposed as ExternalDBPeople. An
    ''' entry is appended alongside each People entry, except for a linked person in vital-only mode
    ''' or with no data access object, where no entry is added and index pairing with People is
    ''' lost.
    ''' </summary>
    Private _legacyvalues As New List(Of CBLPeople.Person)
    Private _linkdataset As DataSet
    Private _linkview As DataView

    Private _docfilesDS As DataSet
    Private _events As New List(Of DocumentEvent)

    ''' <summary>
    ''' Caller-set switches exposed through the IncSource, IncSourceMedia, IncRepos, IncReposMedia
    ''' and UseExternal* properties.
    ''' </summary>
    Private _incSource As Boolean
    Private _incSourceMedia As Boolean
    Private _useExternalSource As Boolean
    Private _useExternalRepos As Boolean
    Private _incRepos As Boolean
    Private _incReposMedia As Boolean
    Private _docLocation As String = ""

    'for syncimport
    Private _evtLocList As ArrayList
    Private _evtLocTypes As ArrayList

    Private _bFamiliesModified As Boolean = False
    ''' <summary>
    ''' When True, the constructor skips the prime sync file check, and AddPerson neither queries
    ''' the external database nor touches sync links.
    ''' </summary>
    Private _bVitalOnlyMode As Boolean = False
    Private _doctype As CBLDoc.DocTypeEnum
    Private _citeMedia As New List(Of MediaRec)
    ''' <summary>
    ''' Compared in AddPerson with ExportRefIDToRefNo and ExportRefIDToAFN to choose which ID field
    ''' is gated on AlternatePersonID; the constructor defaults it to 0.
    ''' </summary>
    Private _advancedExport As Integer  'export mode for quickfill

#End Region

#Region "Public Objects"
    Private _cDoc As CBLDoc
    Private _cCen As CBLCensus
    Private _cSync As cDB_Sync
    Private _cPeople As CBLPeople
    Private _cDict As CBLDictionary
    Private _cImage As CBLImage
    ''' <summary>
    ''' Index 0 is empty so a month number maps straight to its name, e.g. _months(3) is "March".
    ''' </summary>
    Private _months() As String = {"", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}

#End Region

#Region "Interface to other objects"
    ''' <summary>
    ''' The constructor replaces Nothing with cLegacyDataAccess, but the ExternalDB setter can still
    ''' assign any value later.
    ''' </summary>
    Private _externalDB As IExtDataAccess
    Private _suggestList As New cFamilyLists
    Private _familylist As New cFamilyLists
    Private _bCensus As Boolean = False
    Friend Const _DateErrorText As String = "Date is not formatted correctly or contains a spelling error."

#End Region

#End Region


#Region "Public Properties"
    Friend ReadOnly Property ExportType As SyncExportType
        Get
            Return _ExportType
        End Get
    End Property

    Friend ReadOnly Property FamilyList As cFamilyLists
        Get
            Return _familylist
        End Get
    End Property

    Friend ReadOnly Property SuggestedList As cFamilyLists
        Get
            Return _suggestList
        End Get
    End Property

    Friend Property Document As CBLDoc.Document
        Get
            Return _document
        End Get
        Set(ByVal value As CBLDoc.Document)
            _document = value
        End Set
    End Property

    Friend Property FamiliesModified As Boolean
        Get
            Return _bFamiliesModified
        End Get
        Set(ByVal value As Boolean)
            _bFamiliesModified = value
        End Set
    End Property
    Friend Property ExternalDB As IExtDataAccess
        Get
            Return _externalDB
        End Get
        Set(ByVal value As IExtDataAccess)
            _externalDB = value
        End Set
    End Property
    Friend Property Image As CBLImage.ImageStruct
        Get
            Return _image
        End Get
        Set(ByVal value As CBLImage.ImageStruct)
            _image = value
        End Set
    End Property
    Friend Property ImageRec As MediaRec
        Get
            Return _imageRec
        End Get
        Set(ByVal value As MediaRec)
            _imageRec = value
        End Set
    End Property
    Friend Property Source As CBLDoc.Source
        Get
            Return _source
        End Get
        Set(ByVal value As CBLDoc.Source)
            _source = value
        End Set
    End Property
    Friend Property ExternalSource As CBLDoc.Source
        Get
            Return _externalsource
        End Get
        Set(ByVal value As CBLDoc.Source)
            _externalsource = value
        End Set
    End Property
    Friend Property Repository As CBLDoc.Repository
        Get
            Return _repository
        End Get
        Set(ByVal value As CBLDoc.Repository)
            _repository = value
        End Set
    End Property
    Friend Property ExternalRepos As CBLDoc.Repository
        Get
            Return _externalrepos
        End Get
        Set(ByVal value As CBLDoc.Repository)
            _externalrepos = value
        End Set
    End Property
    Friend ReadOnly Property People As List(Of CBLPeople.Person)
        Get
            Return _people
        End Get
    End Property
    Friend ReadOnly Property ExternalDBPeople As List(Of CBLPeople.Person)
        Get
            Return _legacyvalues
        End Get
    End Property
    Friend ReadOnly Property ReposMedia As List(Of MediaRec)
        Get
            Return _reposMedia
        End Get
    End Property
    Friend ReadOnly Property SourceMedia As List(Of MediaRec)
        Get
            Return _sourceMedia
        End Get
    End Property
    Friend ReadOnly Property CiteMedia As List(Of MediaRec)
        Get
            Return _citeMedia
        End Get
    End Property
    Friend ReadOnly Property Events As List(Of DocumentEvent)
        Get
            Return _events
        End Get
    End Property
    Friend Property IncSource As Boolean
        Get
            Return _incSource
        End Get
        Set(ByVal value As Boolean)
            _incSource = value
        End Set
    End Property
    Friend Property IncSourceMedia As Boolean
        Get
            Return _incSourceMedia
        End Get
        Set(ByVal value As Boolean)
            _incSourceMedia = value
        End Set
    End Property
    Friend Property IncRepos As Boolean
        Get
            Return _incRepos
        End Get
        Set(ByVal value As Boolean)
            _incRepos = value
        End Set
    End Property
    Friend Property IncReposMedia As Boolean
        Get
            Return _incReposMedia
        End Get
        Set(ByVal value As Boolean)
            _incReposMedia = value
        End Set
    End Property
    Friend Property UseExternalSource As Boolean
        Get
            Return _useExternalSource
        End Get
        Set(ByVal value As Boolean)
            _useExternalSource = value
        End Set
    End Property
    Friend Property UseExternalRepos As Boolean
        Get
            Return _useExternalRepos
        End Get
        Set(ByVal value As Boolean)
            _useExternalRepos = value
        End Set
    End Property
    Friend Property DocLocation As String
        Get
            Return _docLocation
        End Get
        Set(ByVal value As String)
            _docLocation = value
        End Set
    End Property
#End Region

#Region "New"
    ''' <summary>
    ''' Status starts False and stays False when, outside vital-only mode, gbPrimeSyncFileID is -1;
    ''' in that case no field is set and LoadItem is never called.
    ''' </summary>
    Friend Sub New(ByVal itemID As Integer, ByVal exType As SyncExportType, ByVal DocType As CBLDoc.DocTypeEnum, _
                   ByRef ExtDB As IExtDataAccess, ByRef status As Boolean, Optional ByVal vitalonlymode As Boolean = False,
                   Optional ByVal advdExport As Integer = 0)
        'itemid is cloozID; docType is enum (pnnn); exType is document or repository; 
        'ExtDB is the pointer to the database; status is returned indicating success or failure
        status = False
        If vitalonlymode = False _
        AndAlso gbPrimeSyncFileID = -1 Then Exit Sub  'cannot proceed without a database
        _bVitalOnlyMode = vitalonlymode
        _ExportType = exType

        _externalDB = ExtDB
        _advancedExport = advdExport
        ' Ensures that AddPerson's external lookups have an object to call even when the caller
        ' supplies none.
        If ExtDB Is Nothing Then _externalDB = New cLegacyDataAccess()
        _linkdataset = New DataSet
        _doctype = DocType
        ' The result of LoadItem becomes the success flag returned to the caller.
        If Not LoadItem(itemID, DocType) Then
            status = False
        Else
            status = True
        End If
    End Sub
#End Region

#Region "Friend Methods"

    ''' <summary>
    ''' Adds one person to the export and decides which of their fields to send. Flags start from
    ''' the branch chosen by whether the person is linked and still present externally. Every branch
    ''' then ends with the same empty-field checks and advanced-mode checks, and the person is
    ''' appended to People on every call.
    ''' </summary>
    Friend Sub AddPerson(ByRef aPerson As CBLPeople.Person)
        If _legacyvalues Is Nothing Then _legacyvalues = New List(Of CBLPeople.Person)
        Dim lValues As New CBLPeople.Person
        ' Unlinked person: there is nothing to compare, so an empty legacy entry with Include
        ' False is stored. All core fields are marked for export, marriage and citation flags stay
        ' off, and RefNo and AFN are cleared.
        If String.IsNullOrEmpty(aPerson.UniqueID) Then  'person not yet linked to the external db
            lValues.Include = False
            lValues.LinkedID = ""
            lValues.UniqueID = ""
            lValues.AFN = ""
            lValues.RefNo = ""
            aPerson.IncGiven = True
            aPerson.IncSuffix = True
            aPerson.IncSurname = True
            aPerson.IncPrefix = True
            aPerson.IncSex = True
            aPerson.IncBirth = True
            aPerson.IncMarriage = False
            aPerson.IncDeath = True
            aPerson.IncCiteName = False
            aPerson.IncCiteUnspecified = False
            aPerson.IncAFN = True
            aPerson.IncRefNo = True
            aPerson.RefNo = ""
            aPerson.AFN = ""
            _legacyvalues.Add(lValues)
        Else

            'populate the legacy values from current db
            lValues.LinkedID = aPerson.LinkedID
            lValues.UniqueID = aPerson.UniqueID


            ' In vital-only mode, or without data access, a linked person gets no lookup and no
            ' legacy entry; only the final empty-field checks apply.
            If _bVitalOnlyMode = False _
            AndAlso Not _externalDB Is Nothing Then
                ' GetExternalPersonByID fills lValues from the external record and returns whether
                ' that record still exists.
                lValues.Include = _externalDB.GetExternalPersonByID(lValues)
                'gets values.  lvalues.include = false if no longer in db
                Dim oLink As cDB_Sync.SyncLink

                ' Start with every core field included, then switch off each field the external
                ' record already holds, so existing external data is not overwritten. For example,
                ' an external Given of "John" with an empty Surname leaves IncGiven False and
                ' IncSurname True.
                If lValues.Include Then
                    'action: set update equal to included or excluded based on
                    'whether data in external db is more complete than clooz db
                    aPerson.IncGiven = True
                    aPerson.IncSuffix = True
                    aPerson.IncSurname = True
                    aPerson.IncPrefix = True
                    aPerson.IncSex = True
                    aPerson.IncBirth = True
                    aPerson.IncMarriage = False
                    aPerson.IncDeath = True
                    aPerson.IncCiteName = False
                    aPerson.IncCiteUnspecified = False
                    aPerson.IncAFN = True
                    aPerson.IncRefNo = True
                    If Not String.IsNullOrEmpty(lValues.Given) Then aPerson.IncGiven = False
                    If Not String.IsNullOrEmpty(lValues.Surname) Then aPerson.IncSurname = False
                    If Not String.IsNullOrEmpty(lValues.Prefix) Then aPerson.IncPrefix = False
                    If Not String.IsNullOrEmpty(lValues.Suffix) Then aPerson.IncSuffix = False
                    ' Sex is protected only when the external value is M or F; any other non-empty
                    ' code leaves IncSex True so it can be replaced.
                    If Not String.IsNullOrEmpty(lValues.Sex) Then
                        If lValues.Sex = "M" Or lValues.Sex = "F" Then
                            aPerson.IncSex = False
                        Else
                            aPerson.IncSex = True
                        End If
                    End If
                    If Not String.IsNullOrEmpty(lValues.BirthYear) Then aPerson.IncBirth = False
                    If Not String.IsNullOrEmpty(lValues.MarriageYear) Then aPerson.IncMarriage = False
                    If Not String.IsNullOrEmpty(lValues.DeathYear) Then aPerson.IncDeath = False
                    ' RefNo or AFN stays included when the advanced mode writes the alternate ID
                    ' into that same field, so the external value is replaced.
                    If Not String.IsNullOrEmpty(lValues.RefNo) And Not _advancedExport = eExportAdvancedOptions.ExportRefIDToRefNo Then aPerson.IncRefNo = False
                    If Not String.IsNullOrEmpty(lValues.AFN) And Not _advancedExport = eExportAdvancedOptions.ExportRefIDToAFN Then aPerson.IncAFN = False

                    'special case to handle rin changes
                    'if we're using rin changes need to null out the rin in the synclink for the person being changed
                    If aPerson.LinkedID <> lValues.LinkedID Then  'there is a change
                        oLink = _cSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Person, aPerson.PersonID)
                        oLink.SyncID = lValues.LinkedID
                        _cSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, oLink)
                        MessageBox.Show(String.Format("The RIN for {0} {1} has changed.  Check data carefully.", aPerson.Given, aPerson.Surname),
                                   "Data Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If


                    ' Copy the external IDs onto the person so that later writes target the record
                    ' just read.
                    aPerson.LinkedID = lValues.LinkedID
                    aPerson.IDIR = lValues.IDIR
                    aPerson.FSID = lValues.FSID
                    aPerson.RefNo = lValues.RefNo
                    aPerson.AFN = lValues.AFN
                    _legacyvalues.Add(lValues)
                Else
                    ' The external record is gone: legacy values are blanked, the person's sync
                    ' link is deleted, and the person is unlinked. All core fields are then marked
                    ' for export as if the person were new.
                    lValues.Include = False  'person deleted; data doesn't match even using digest id
                    lValues.LinkedID = ""
                    lValues.UniqueID = ""
                    lValues.Given = ""
                    lValues.Surname = ""
                    lValues.BirthYear = ""
                    lValues.DeathYear = ""
                    lValues.MarriageYear = ""
                    lValues.AlternatePersonID = ""
                    lValues.AltSurnames = ""
                    lValues.Prefix = ""
                    lValues.Suffix = ""
                    lValues.AFN = ""
                    lValues.RefNo = ""
                    oLink = _cSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Person, aPerson.PersonID)
                    _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, oLink)
                    'for export, set include to false since no legacy value available
                    aPerson.IDIR = 0
                    aPerson.LinkedID = ""
                    aPerson.UniqueID = ""
                    'and set update of all data equal to include
                    aPerson.IncGiven = True
                    aPerson.IncSuffix = True
                    aPerson.IncSurname = True
                    aPerson.IncPrefix = True
                    aPerson.IncSex = True
                    aPerson.IncBirth = True
                    aPerson.IncMarriage = False
                    aPerson.IncDeath = True
                    aPerson.IncCiteName = False
                    aPerson.IncCiteUnspecified = False
                    aPerson.IncAFN = True
                    aPerson.IncRefNo = True
                    _legacyvalues.Add(lValues)
                End If
            End If
        End If

        ' Applies after every branch: a field that is empty in the document is never exported,
        ' whatever was decided above, so blanks cannot erase external values.
        If String.IsNullOrEmpty(aPerson.Given) Then aPerson.IncGiven = False
        If String.IsNullOrEmpty(aPerson.Surname) Then aPerson.IncSurname = False
        If String.IsNullOrEmpty(aPerson.Prefix) Then aPerson.IncPrefix = False
        If String.IsNullOrEmpty(aPerson.Suffix) Then aPerson.IncSuffix = False
        If String.IsNullOrEmpty(aPerson.BirthYear) Then aPerson.IncBirth = False
        If String.IsNullOrEmpty(aPerson.MarriageYear) Then aPerson.IncMarriage = False
        If String.IsNullOrEmpty(aPerson.DeathYear) Then aPerson.IncDeath = False

        ' Citation flags always end False, whichever branch ran.
        aPerson.IncCiteName = False
        aPerson.IncCiteUnspecified = False
        'now load the values based on advanced export mode
        'if advd export: if rm selected - set refno = false if blank value not false if altIDs empty
        If _advancedExport = eExportAdvancedOptions.ExportRefIDToRefNo Then
            If String.IsNullOrEmpty(aPerson.AlternatePersonID) Then aPerson.IncRefNo = False
            If String.IsNullOrEmpty(aPerson.AFN) Then aPerson.IncAFN = False
        ElseIf _advancedExport = eExportAdvancedOptions.ExportRefIDToAFN Then
            If String.IsNullOrEmpty(aPerson.RefNo) Then aPerson.IncRefNo = False
            If String.IsNullOrEmpty(aPerson.AlternatePersonID) Then aPerson.IncAFN = False
        Else
            If String.IsNullOrEmpty(aPerson.RefNo) Then aPerson.IncRefNo = False
            If String.IsNullOrEmpty(aPerson.AFN) Then aPerson.IncAFN = False
        End If

        ' Recreates the list if it was cleared, so each call still appends exactly one entry to
        ' People.
        If _people Is Nothing Then _people = New List(Of CBLPeople.Person)
        _people.Add(aPerson)

    End Sub

#End Region

End Class
