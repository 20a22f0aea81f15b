' Loads one item, chosen by _ExportType (a person, source, repository, image or document), into
' the class's shared fields so it can be exported. LoadItem fills _source, _repository, _image,
' _document, the media lists and the people passed to AddPerson, then checks the stored sync links
' against _externalDB and deletes any link whose external record it can't find. FormatSource
' tidies the loaded source. GetFilesForRefID and GetImagesForPerson run stored queries through the
' shared gclsDAClooz data-access object. CheckEventsForPersonsSex works out a family member's sex
' from the Events collection. Order matters in LoadItem: the repository is matched before the
' source, because a source only counts as matched when its external repository equals
' _repository.ExtID.
Imports System.Data.OleDb

Partial Public Class CSyncExport

#Region "Properties"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Returns True when the item was loaded, or at once in vital-only mode. Returns False when
    ''' ItemID is zero, when an image or document has no linked people, or when the outer handler
    ''' catches an exception. For images the result comes from BuildImage, and for documents from
    ''' BuildEvents. The inner handlers around source and repository loading only show a message,
    ''' and the reconciliation that follows then works on whatever _source and _repository already
    ''' hold.
    ''' </summary>
    Private Function LoadItem(ByVal ItemID As Integer, ByVal DocType As CBLDoc.DocTypeEnum) As Boolean
        Dim iImageID As Integer
        Dim lngArtifactID As Integer
        Dim iPersonID As Integer
        Dim person As CBLPeople.Person
        Dim slist As Generic.List(Of cDB_Sync.SyncLink)
        Dim alink As cDB_Sync.SyncLink
        Dim CentralIDR As Integer

        ' This check runs before the ItemID test, so in vital-only mode even an ItemID of zero
        ' returns True and no field is touched.
        If _bVitalOnlyMode Then
            LoadItem = True
            Exit Function
        End If
        iImageID = 0
        lngArtifactID = 0
        iPersonID = 0
        CentralIDR = 0

        ' Only zero is rejected here. A negative ID passes, but the source and repository branches
        ' only load anything when the ID is greater than zero.
        If ItemID = 0 Then
            Return False
        End If

        LoadItem = True

        ' New helper objects are made on every call. FormatSource and the reconciliation steps use
        ' these same fields (_cDict, _cDoc, _cSync), so they must be assigned before the Select
        ' runs.
        _cDoc = New CBLDoc
        _cCen = New CBLCensus
        _cSync = New cDB_Sync
        _cPeople = New CBLPeople
        _cDict = New CBLDictionary
        _cImage = New CBLImage

        Try
            ' The DocType parameter is used only by the Image and Document branches. An export
            ' type that matches no Case loads nothing and still returns True.
            Select Case _ExportType
                Case SyncExportType.Person
                    iPersonID = ItemID
                    person = _cPeople.PersonGet(iPersonID)
                    person.Given = _cPeople.GivenNameSansTitles(person)
                    ' The person's sync link for the prime sync file supplies the external
                    ' identifiers. SyncID is converted to an integer for IDIR, and an empty SyncID
                    ' gives 0. A SyncID that is not numeric makes CInt throw, and the outer
                    ' handler then returns False.
                    alink = _cSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Person, person.PersonID)
                    person.LinkedID = alink.SyncID
                    person.UniqueID = alink.SyncUniqueID
                    If Not String.IsNullOrEmpty(alink.SyncID) Then
                        person.IDIR = CInt(alink.SyncID)
                    Else
                        person.IDIR = 0 'R055
                    End If
                    person.AFN = alink.SyncID2
                    person.RefNo = alink.SyncID3
                    person.FSID = alink.SyncID4
                    ' Sex is blanked and Include is set on every person before AddPerson. The
                    ' image and document loops do the same for each linked person.
                    person.Sex = ""
                    person.Include = True

                    AddPerson(person)

                Case SyncExportType.Source
                    'SQ sources added
                    lngArtifactID = ItemID
                    ' The item ID is used directly as the source ID. When it is zero or less,
                    ' _source is not reloaded, and the steps below work on the previous _source
                    ' and _repository.
                    If lngArtifactID > 0 Then
                        Try
                            _source = _cDoc.SourceGet(CBLDoc.DocTypeEnum.dtNothing, lngArtifactID)

                            'SQ source photos
                            _sourcefilesDS = GetFilesForRefID(lngArtifactID, DigitalFilesView.eRefType.Source)
                            ' AddMedia fills _sourceMedia from the file data set. The include flag
                            ' then follows the resulting count, so a source with no files sets
                            ' _incSourceMedia to False.
                            AddMedia(_sourceMedia, _sourcefilesDS, "", "", "")
                            If _sourceMedia.Count > 0 Then
                                _incSourceMedia = True
                            Else
                                _incSourceMedia = False
                            End If

                            _incSource = True
                            ' FormatSource needs _source to be loaded and _cDict and _cDoc to be
                            ' created, so it must stay after SourceGet and after the helper
                            ' objects are assigned.
                            FormatSource()

                            ' The repository is loaded only when the source has a positive IDAR.
                            ' If it doesn't, _repository keeps whatever value it had before this
                            ' call.
                            If _source.IDAR > 0 Then

                                _repository = _cDoc.ReposGet(_source.IDAR)

                                'SQ repos photos
                                _reposfilesDS = GetFilesForRefID(_source.IDAR, DigitalFilesView.eRefType.Repository)
                                AddMedia(_reposMedia, _reposfilesDS, "", "", "")
                                If _reposMedia.Count > 0 Then
                                    _incReposMedia = True
                                Else
                                    _incReposMedia = False
                                End If

                                _incRepos = True
                            End If
                        Catch ex As Exception
                            ' After this message, execution goes on to the repository and source
                            ' reconciliation below. No False result is returned.
                            MsgBox("Project Name: CLOOZ." & vbCrLf & "Error retrieving source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            lngArtifactID = 0
                        End Try
                    End If

                    ' Repository reconciliation starts from a fresh _externalrepos with ExtID -1
                    ' and _useExternalRepos False. Stored links are listed only when the local
                    ' repository has a positive IDAR.
                    _externalrepos = New CBLDoc.Repository
                    _externalrepos.ExtID = -1
                    _useExternalRepos = False

                    If _repository.IDAR > 0 Then
                        slist = _cSync.SyncLinkListGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Repository, _repository.IDAR)
                    Else
                        slist = New List(Of cDB_Sync.SyncLink)
                        alink.ID = -1
                    End If

                    ' Each link's SyncID goes into ExtID, but the match is by AddrName. A
                    ' repository with an empty AddrName leaves _repository.ExtID unchanged for
                    ' that link. With several links, the last link processed decides ExtID, while
                    ' _useExternalRepos stays True once any link matched. For example, if link one
                    ' matches (ExtID becomes 7, flag True) and link two fails, link two is
                    ' deleted, ExtID becomes -1 and the flag stays True.
                    If slist.Count > 0 Then
                        For Each alink In slist
                            _externalrepos.ExtID = CInt(alink.SyncID)
                            If Not String.IsNullOrEmpty(_repository.AddrName) Then
                                _externalrepos.AddrName = _repository.AddrName

                                If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                    _repository.ExtID = _externalrepos.IDAR
                                    _useExternalRepos = True
                                Else
                                    'if we were not able to find the matching repos with the known ID, 
                                    'then we know the link is obsolete and we always want to remove it
                                    If _externalDB IsNot Nothing Then
                                        ' A link is deleted only when an external database is
                                        ' open. Without one, the lookup also fails, but the stored
                                        ' link is kept and only the IDs are set to -1.
                                        _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, alink)
                                    End If
                                    _externalrepos.IDAR = -1
                                    _repository.ExtID = -1
                                End If
                            End If
                        Next
                    Else
                        ' With no stored link, a repository can still be paired by name. No link
                        ' is created here, and none is deleted.
                        If Not String.IsNullOrEmpty(_repository.AddrName) Then
                            _externalrepos.AddrName = _repository.AddrName

                            If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                _repository.ExtID = _externalrepos.IDAR
                                _useExternalRepos = True
                            Else
                                _externalrepos.IDAR = -1
                                _repository.ExtID = -1
                            End If

                        End If
                    End If

                    ' Source reconciliation runs after the repository step, because a match needs
                    ' the external source's IDAR to equal _repository.ExtID as set above.
                    If _source.SourceID > 0 Then
                        slist = _cSync.SyncLinkListGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Source, _source.SourceID)
                    Else
                        slist = New List(Of cDB_Sync.SyncLink)
                        alink.ID = -1
                    End If

                    _externalsource = New CBLDoc.Source
                    _externalsource.LegacyID = 0
                    _useExternalSource = False

                    If slist.Count > 0 Then
                        For Each alink In slist
                            ' Unlike the repository, the source is looked up by the link's ID, so
                            ' a SyncID that is not numeric throws here and sends control to the
                            ' outer handler.
                            _externalsource.LegacyID = CInt(alink.SyncID)

                            If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalSourceByID(_externalsource) Then

                                ' A source found under a different repository is rejected and the
                                ' next link is tried, but that link is not deleted. For example,
                                ' with _repository.ExtID 7 and an external source IDAR of 9,
                                ' LegacyID becomes -1. Only a match under the same repository sets
                                ' LegacyIDAR and LegacyID and ends the loop.
                                If _externalsource.IDAR = _repository.ExtID Then
                                    _source.LegacyIDAR = _repository.IDAR
                                    _useExternalSource = True
                                    _source.LegacyID = _externalsource.LegacyID
                                    Exit For
                                Else
                                    _externalsource = New CBLDoc.Source
                                    _externalsource.LegacyID = 0
                                    _useExternalSource = False
                                    _source.LegacyID = -1
                                End If

                            Else
                                'if we were not able to find the matching source with the known ID, 
                                'then we know the link is obsolete and we always want to remove it
                                If _externalDB IsNot Nothing Then
                                    _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, alink)
                                End If
                                ' A source that can't be found also clears LegacyID to -1. The
                                ' loop continues, so a later link can still match.
                                _source.LegacyID = -1
                            End If
                        Next
                    Else
                        ' With no stored link, the source is marked as having no external
                        ' counterpart. No lookup by name is tried for sources.
                        _source.LegacyID = -1
                    End If


                ' Loads only the repository and its files, then applies the same name-based
                ' reconciliation as the source branch. _source is not touched.
                Case SyncExportType.Repository
                    CentralIDR = ItemID
                    'SQ repos added
                    If CentralIDR > 0 Then
                        Try
                            _repository = _cDoc.ReposGet(CentralIDR)
                            _reposfilesDS = GetFilesForRefID(CentralIDR, DigitalFilesView.eRefType.Repository)
                            AddMedia(_reposMedia, _reposfilesDS, "", "", "")
                            If _reposMedia.Count > 0 Then
                                _incReposMedia = True
                            Else
                                _incReposMedia = False
                            End If
                            _incRepos = True
                        Catch ex As Exception
                            MsgBox("Project Name: CLOOZ." & vbCrLf & "Error retrieving the repository information: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            lngArtifactID = 0
                        End Try
                    End If

                    _externalrepos = New CBLDoc.Repository
                    _externalrepos.ExtID = -1
                    _useExternalRepos = False

                    ' When CentralIDR was zero or less, or ReposGet failed, this test reads the
                    ' previous _repository.
                    If _repository.IDAR > 0 Then
                        slist = _cSync.SyncLinkListGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Repository, _repository.IDAR)
                    Else
                        slist = New List(Of cDB_Sync.SyncLink)
                        alink.ID = -1
                    End If

                    If slist.Count > 0 Then
                        For Each alink In slist
                            _externalrepos.ExtID = CInt(alink.SyncID)
                            If Not String.IsNullOrEmpty(_repository.AddrName) Then
                                _externalrepos.AddrName = _repository.AddrName

                                If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                    _repository.ExtID = _externalrepos.IDAR
                                    _useExternalRepos = True
                                Else
                                    'if we were not able to find the matching repos with the known ID, 
                                    'then we know the link is obsolete and we always want to remove it
                                    If _externalDB IsNot Nothing Then
                                        _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, alink)
                                    End If
                                    _externalrepos.IDAR = -1
                                    _repository.ExtID = -1
                                End If
                            End If
                        Next
                    Else
                        If Not String.IsNullOrEmpty(_repository.AddrName) Then
                            _externalrepos.AddrName = _repository.AddrName

                            If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                _repository.ExtID = _externalrepos.IDAR
                                _useExternalRepos = True
                            Else
                                _externalrepos.IDAR = -1
                                _repository.ExtID = -1
                            End If

                        End If
                    End If

                ' The Image branch clears the source and repository flags and the document file
                ' set, so earlier loads don't carry into the image export.
                Case SyncExportType.Image
                    'SQ image photos, people
                    iImageID = ItemID
                    _image = _cImage.ImageGet(DocType, iImageID)
                    _incSource = False
                    _incRepos = False
                    _docfilesDS = Nothing

                    _linkdataset = _cImage.LinkDataGet(DocType, iImageID)
                    ' A missing data set, a missing table collection, an empty first table and a
                    ' table with no rows all end the same way: a message and False, before any
                    ' person is added.
                    If _linkdataset Is Nothing OrElse _linkdataset.Tables Is Nothing Then
                        MessageBox.Show("No people are linked to this document.", "Document Export Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        LoadItem = False
                        Exit Function
                    Else
                        If _linkdataset.Tables.Count = 0 OrElse _linkdataset.Tables(0).Rows.Count = 0 Then
                            MessageBox.Show("No people are linked to this document.", "Document Export Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            LoadItem = False
                            Exit Function
                        End If
                    End If
                    ' People are added in the order of the sorted view.
                    _linkview = LoadSortedView(_linkdataset, DocType)

                    For Each drv As DataRowView In _linkview
                        ' Each row must have a PersonID column with a numeric value. A DBNull
                        ' value makes CInt throw, and the outer handler then returns False.
                        iPersonID = CInt(drv.Item("PersonID"))
                        person = _cPeople.PersonGet(iPersonID)
                        person.Given = _cPeople.GivenNameSansTitles(person)
                        alink = _cSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Person, person.PersonID)
                        person.LinkedID = alink.SyncID
                        person.UniqueID = alink.SyncUniqueID
                        If Not String.IsNullOrEmpty(alink.SyncID) Then
                            person.IDIR = CInt(alink.SyncID)
                        Else
                            person.IDIR = 0 'R055
                        End If
                        person.AFN = alink.SyncID2
                        person.RefNo = alink.SyncID3
                        person.FSID = alink.SyncID4
                        person.Sex = ""
                        person.Include = True

                        AddPerson(person)
                    Next

                    ' The final result for images comes from BuildImage, so a failure there fails
                    ' the whole load even after the people were added.
                    LoadItem = BuildImage()

                ' A document's TitleID serves as its source ID. The source and repository are then
                ' loaded and reconciled exactly as in the Source branch.
                Case SyncExportType.Document
                    iImageID = ItemID
                    _document = _cDoc.DocumentGet(DocType, iImageID)
                    lngArtifactID = _document.TitleID
                    If lngArtifactID > 0 Then
                        Try
                            _source = _cDoc.SourceGet(CBLDoc.DocTypeEnum.dtNothing, lngArtifactID)

                            _sourcefilesDS = GetFilesForRefID(lngArtifactID, DigitalFilesView.eRefType.Source)
                            AddMedia(_sourceMedia, _sourcefilesDS, "", "", "")
                            If _sourceMedia.Count > 0 Then
                                _incSourceMedia = True
                            Else
                                _incSourceMedia = False
                            End If

                            _incSource = True
                            FormatSource()

                            If _source.IDAR > 0 Then

                                _repository = _cDoc.ReposGet(_source.IDAR)
                                'SQ repos photos

                                _reposfilesDS = GetFilesForRefID(_source.IDAR, DigitalFilesView.eRefType.Repository)
                                AddMedia(_reposMedia, _reposfilesDS, "", "", "")
                                If _reposMedia.Count > 0 Then
                                    _incReposMedia = True
                                Else
                                    _incReposMedia = False
                                End If

                                _incRepos = True
                            End If
                        Catch ex As Exception
                            MsgBox("Project Name: CLOOZ." & vbCrLf & "Error retrieving the document source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            lngArtifactID = 0
                        End Try
                    End If


                    ' This reconciliation is the same as the Source branch. _repository may still
                    ' hold a previous value when the document has no titled source.
                    _externalrepos = New CBLDoc.Repository
                    _externalrepos.ExtID = -1
                    _useExternalRepos = False

                    If _repository.IDAR > 0 Then
                        slist = _cSync.SyncLinkListGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Repository, _repository.IDAR)
                    Else
                        slist = New List(Of cDB_Sync.SyncLink)
                        alink.ID = -1
                    End If

                    If slist.Count > 0 Then
                        For Each alink In slist
                            _externalrepos.ExtID = CInt(alink.SyncID)
                            If Not String.IsNullOrEmpty(_repository.AddrName) Then
                                _externalrepos.AddrName = _repository.AddrName

                                If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                    _repository.ExtID = _externalrepos.IDAR
                                    _useExternalRepos = True
                                Else
                                    'if we were not able to find the matching repos with the known ID, 
                                    'then we know the link is obsolete and we always want to remove it
                                    If _externalDB IsNot Nothing Then
                                        _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, alink)
                                    End If
                                    _externalrepos.IDAR = -1
                                    _repository.ExtID = -1
                                End If
                            End If
                        Next
                    Else
                        If Not String.IsNullOrEmpty(_repository.AddrName) Then
                            _externalrepos.AddrName = _repository.AddrName

                            If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalRepositoryByName(_externalrepos) Then
                                _repository.ExtID = _externalrepos.IDAR
                                _useExternalRepos = True
                            Else
                                _externalrepos.IDAR = -1
                                _repository.ExtID = -1
                            End If

                        End If
                    End If

                    ' A document without a loaded source either uses the previous _source or falls
                    ' to the empty list, which sets LegacyID to -1.
                    If _source.SourceID > 0 Then
                        slist = _cSync.SyncLinkListGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Source, _source.SourceID)
                    Else
                        slist = New List(Of cDB_Sync.SyncLink)
                        alink.ID = -1
                    End If

                    _externalsource = New CBLDoc.Source
                    _externalsource.LegacyID = 0
                    _useExternalSource = False

                    If slist.Count > 0 Then
                        For Each alink In slist
                            _externalsource.LegacyID = CInt(alink.SyncID)

                            If _externalDB IsNot Nothing AndAlso _externalDB.GetExternalSourceByID(_externalsource) Then

                                If _externalsource.IDAR = _repository.ExtID Then
                                    _source.LegacyIDAR = _repository.IDAR
                                    _useExternalSource = True
                                    _source.LegacyID = _externalsource.LegacyID
                                    Exit For
                                Else
                                    _externalsource = New CBLDoc.Source
                                    _externalsource.LegacyID = 0
                                    _useExternalSource = False
                                    _source.LegacyID = -1
                                End If

                            Else
                                'if we were not able to find the matching source with the known ID, 
                                'then we know the link is obsolete and we always want to remove it
                                If _externalDB IsNot Nothing Then
                                    _cSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, alink)
                                End If
                                _source.LegacyID = -1
                            End If
                        Next
                    Else
                        _source.LegacyID = -1
                    End If

                    'SQ document photos, people

                    _docfilesDS = GetFilesForRefID(_document.ID, DigitalFilesView.eRefType.Document)

                    ' The document's files are fetched before this people check. So when the
                    ' export is cancelled for lack of linked people, _docfilesDS has already been
                    ' set.
                    _linkdataset = _cCen.CensusLinkDataGet(DocType, iImageID, "People")
                    If _linkdataset Is Nothing OrElse _linkdataset.Tables Is Nothing Then
                        MessageBox.Show("No people are linked to this document.", "Document Export Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        LoadItem = False
                        Exit Function
                    Else
                        If _linkdataset.Tables.Count = 0 OrElse _linkdataset.Tables(0).Rows.Count = 0 Then
                            MessageBox.Show("No people are linked to this document.", "Document Export Canceled", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            LoadItem = False
                            Exit Function
                        End If
                    End If
                    ' The people come from census link data for the "People" table, and they are
                    ' processed in the sorted view's order.
                    _linkview = LoadSortedView(_linkdataset, DocType)

                    'SQ document photos, people, events, attributes, link types, and families
                    For Each drv As DataRowView In _linkview
                        iPersonID = CInt(drv.Item("PersonID"))
                        person = _cPeople.PersonGet(iPersonID)
                        person.Given = _cPeople.GivenNameSansTitles(person)
                        alink = _cSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.Person, person.PersonID)
                        person.LinkedID = alink.SyncID
                        person.UniqueID = alink.SyncUniqueID
                        If Not String.IsNullOrEmpty(alink.SyncID) Then
                            person.IDIR = CInt(alink.SyncID)
                        Else
                            person.IDIR = 0 'R055
                        End If
                        person.AFN = alink.SyncID2
                        person.RefNo = alink.SyncID3
                        person.FSID = alink.SyncID4
                        person.Sex = ""
                        person.Include = True

                        AddPerson(person)
                    Next

                    'family stuff
                    _suggestList = New cFamilyLists

                    ' _suggestList is reset just before this call. Families are built only when
                    ' BuildEvents succeeds, and BuildFamilies does not change the returned value.
                    LoadItem = BuildEvents()

                    If LoadItem Then
                        BuildFamilies()
                    End If

            End Select
            ' This leaves the function before the handler, so the result is whatever LoadItem was
            ' last set to, which is True unless a branch changed it.
            Exit Function

        Catch ex As Exception
            ' Any exception not caught inside the branches ends here, such as a failed CInt
            ' conversion or a failed lookup. A message is shown and False is returned.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Export Function: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            LoadItem = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Normalizes _source: a null title becomes empty, the label defaults to the title, and the
    ''' author and type names are looked up when their IDs are positive. FilingRef is copied from
    ''' the location. For example, a source with title "X" and no label ends with label "X" and
    ''' blank author and type.
    ''' </summary>
    Private Sub FormatSource()

        If String.IsNullOrEmpty(_source.SourceTitle) Then _source.SourceTitle = ""
        ' The label is copied from the local title before _externalDB may replace the title below,
        ' so the label keeps the local title.
        If String.IsNullOrEmpty(_source.SourceLabel) Then _source.SourceLabel = _source.SourceTitle
        If _source.AuthorID > 0 Then
            _source.LegacySrcAuthor = _cDict.GetDictString(_source.AuthorID, CBLDictionary.DictionaryModesEnum.dmName)
        Else
            _source.LegacySrcAuthor = ""
        End If
        If Not String.IsNullOrEmpty(_source.SourceLocation) Then
            _source.FilingRef = _source.SourceLocation
        Else
            _source.FilingRef = ""
        End If
        If _source.DocumentTypeID > 0 Then
            _source.LegacySrcType = _cDoc.GetDocTypeName(_source.DocumentTypeID, MCommon.gclsDAClooz)
        Else
            _source.LegacySrcType = ""
        End If

        ' The external title and publication strings are built from the source after the steps
        ' above have filled it in, which is why these calls come last. Without an external
        ' database, the publication is empty and the title stays local.
        If _externalDB IsNot Nothing Then
            _source.SourceTitle = _externalDB.GetTitleString(_source)
            _source.LegacySrcPubl = _externalDB.GetPublString(_source)
        Else
            _source.LegacySrcPubl = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs qryDocPhotoGetAllByRefID with the reference ID and the type, and returns the resulting
    ''' data set. Exceptions go back to the caller. In LoadItem the source and repository calls sit
    ''' inside the inner handlers, while the document call is caught by the outer one.
    ''' </summary>
    Function GetFilesForRefID(ByVal RefID As Integer, reftype As DigitalFilesView.eRefType) As DataSet

        Dim dsReturn As New DataSet
        Try
            Dim dsReports As DataSet
            ' The command object is shared through MCommon, so old parameters are cleared before
            ' this query builds its own collection.
            MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
            Dim pColl As New System.Collections.ArrayList
            Dim pReportID As New OleDb.OleDbParameter
            Dim pType As New OleDb.OleDbParameter

            pReportID.ParameterName = "RefID"
            pReportID.Value = RefID
            ' OleDb parameters are matched by position, not by name, so RefID must be added before
            ' RefType to match the query's parameter order.
            pColl.Add(pReportID)

            pType.ParameterName = "RefType"
            ' The enum is passed as its integer value.
            pType.Value = CInt(reftype)
            pColl.Add(pType)

            dsReports = gclsDAClooz.SPExecute("qryDocPhotoGetAllByRefID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, pColl)
            dsReturn = dsReports

            Return dsReturn

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns "M" or "F" when it can be found, otherwise "?". It returns "?" for Nothing, the
    ''' member's own Sex when that is exactly "M" or "F", and otherwise the first event person with
    ''' the same ID whose Sex is "M" or "F". The comparison is case-sensitive, so "m" is not
    ''' accepted.
    ''' </summary>
    Public Function CheckEventsForPersonsSex(ByRef aParent As cFamilyMember) As String
        Dim sReturn As String

        sReturn = "?"

        If aParent Is Nothing Then Return sReturn

        If aParent.Sex = "M" Or aParent.Sex = "F" Then Return aParent.Sex

        'check events for sex
        Dim CID As Integer = aParent.CloozID

        ' Within each event, the search stops at the first person with a matching ID, even when
        ' that person's sex is unknown, and moves on to the next event. For example, if event one
        ' gives "U" and event two gives "F", the result is "F".
        For Each e As DocumentEvent In Events
            For Each p As EventPerson In e.EventPersons
                If p.CloozPersonID = CID Then
                    If p.Sex = "M" Or p.Sex = "F" Then Return p.Sex
                    Exit For
                End If
            Next
        Next

        Return sReturn
    End Function

    ''' <summary>
    ''' Runs qryBasePersonImageTab for one person. The data set is passed through
    ''' FillDSWithEventNames, with False, before it is returned. Exceptions go back to the caller.
    ''' </summary>
    Public Function GetImagesForPerson(ByVal PersonID As Integer) As DataSet

        Dim dsReturn As New DataSet
        Try
            Dim dsImages As DataSet
            MCommon.gclsDAClooz.mcomCommand.Parameters.Clear()
            Dim pColl As New System.Collections.ArrayList
            Dim pPersonID As New OleDb.OleDbParameter
            pPersonID.ParameterName = "PersonID"
            pPersonID.Value = PersonID
            pColl.Add(pPersonID)

            dsImages = gclsDAClooz.SPExecute("qryBasePersonImageTab", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, pColl)

            ' The data set returned by the query is changed in place here, and the same object is
            ' returned.
            FillDSWithEventNames(dsImages, False)

            dsReturn = dsImages
            ' The value is returned through the function name. dsReturn is set to the same data
            ' set.
            GetImagesForPerson = dsImages


        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

End Class
