' Runs the Search menu. One handler takes every search menu click, picks a branch from the clicked
' item's caption, and asks GetFoundRecordID for the ID of a record in the matching view. When that
' ID is above zero, it opens the editor form for the record in update mode. For census, document,
' substitute, image, source and research searches, a document type travels back through
' GetFoundRecordID's ByRef DocType argument, and that type either selects the form or is handed on
' to it. Source searches first read the source row through the shared gclsDAClooz data access
' object to learn its document type. Any exception raised in a branch is caught and shown in a
' critical message box instead of propagating.
#Region "Imports"

Imports System.Data.OleDb
Imports Clooz.COLEDBDataAccess

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Menu Event Handlers "
    ''' <summary>
    ''' Shared by all seventeen search menu items. The branch is chosen from the caption text, not
    ''' from the sender object, so a caption that no longer matches its Case string makes that item
    ''' silently do nothing.
    ''' </summary>
    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearch_Building.Click, mnuSearch_Business.Click, mnuSearch_Documents.Click, mnuSearch_Images.Click, mnuSearch_Source.Click, mnuSearch_People.Click, mnuSearch_Canadian.Click, mnuSearch_Irish.Click, mnuSearch_Norwegian.Click, mnuSearch_UK.Click, mnuSearch_US.Click, mnuSearch_AllCensus.Click, mnuSearch_French.Click, mnuSearch_German.Click, mnuSearch_CensusSubst.Click, mnuSearch_Research.Click, mnuSearch_EntireDB.Click
        ' iSearchKey receives the record ID from GetFoundRecordID, and only a value above zero
        ' counts as a found record. iDocType is handed ByRef to GetFoundRecordID and starts as the
        ' enum's zero value.
        Dim iSearchKey As Integer
        Dim iDocType As CBLDoc.DocTypeEnum
        Dim clsPerson As CBLPeople
        Dim frmPerson As frmBasePerson
        Dim clsBus As CBLBusiness
        Dim frmBus As frmBaseBusiness
        Dim frmBuildings As frmBuildings
        Try
            ' sender is Object, so Text is late bound. Removing every & strips the accelerator
            ' marker, so a caption shown as &People still matches "People".
            Select Case sender.text.replace("&", "")
                Case Is = "People"
                    'specific person
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtPeople)

                    ' A key of zero or below, including the -1 default, means no record was
                    ' chosen, and the branch ends without creating a form's data object.
                    If iSearchKey > 0 Then
                        frmPerson = New frmBasePerson
                        clsPerson = New CBLPeople
                        ' The person is loaded by PersonGet from the key and handed to
                        ' PersonManage with the first argument 2. The business branch passes the
                        ' same value to BusinessManage.
                        frmPerson.PersonManage(2, clsPerson.PersonGet(iSearchKey))
                    End If
                Case Is = "Businesses"
                    'search for business
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtBusinesses)
                    If iSearchKey > 0 Then
                        frmBus = New frmBaseBusiness
                        clsBus = New CBLBusiness
                        frmBus.BusinessManage(2, clsBus.BusinessGet(iSearchKey))
                    End If
                Case Is = "Buildings"
                    'search for building
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtBuildings)
                    If iSearchKey > 0 Then
                        frmBuildings = New frmBuildings
                        ' frmBuildings takes the action first, then the document type, then the
                        ' key. frmDirectory, frmDocument, frmPhoto and frmResearch take the
                        ' document type first, so check the argument order per form when changing
                        ' a call.
                        frmBuildings.ShowModal(enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtBuilding, iSearchKey)
                    End If
                Case Is = "All Censuses"
                    'search for a census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtAllCensuses, iDocType)
                    If iSearchKey > 0 Then
                        ' This view spans every country, so the type returned with the key chooses
                        ' the editor. The three combined types go to frm0000All, and each
                        ' country's census types go to that country's form. A type listed in no
                        ' Case opens nothing.
                        Select Case iDocType
                            Case CBLDoc.DocTypeEnum.dtAllCensuses, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                                Dim frm0000All As New frm0000All
                                frm0000All.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                                Dim fCensus As New frmUKCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)

                            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                                Dim fCensus As New frmFranceCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtGR1819Census
                                Dim fCensus As New frmGermanyCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                                Dim fCensus As New frmIrishCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                                Dim fCensus As New frmNorwayCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            ' Canadian agricultural, building, industrial, mortality and
                            ' manufacturing schedules, and the NL types, all share frmCanadaCensus
                            ' with the regular Canadian years.
                            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                                Dim fCensus As New frmCanadaCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                            ' The US population years and the agricultural, manufacturing,
                            ' mortality and DDD schedules all open frmUSCensus, which receives the
                            ' exact type to tell them apart.
                            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880DDDCensus, CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1810Census, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, CBLDoc.DocTypeEnum.dtUS1940Census
                                Dim fCensus As New frmUSCensus
                                fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                        End Select
                    End If
                ' Unlike All Censuses, the country-specific branches do not check iDocType.
                ' Whatever type comes back is passed straight to that country's form.
                Case Is = "Canadian Censuses"
                    'search for a canadian census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtCANCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmCanadaCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "French Censuses"
                    'search for a french census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtFRCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmFranceCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "German Censuses"
                    'search for a german census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtGRCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmGermanyCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "Irish Censuses"
                    'search for an irish census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtIRCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmIrishCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "Norwegian Censuses"
                    'search for a norwegian census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtNRWCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmNorwayCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "U.K. Censuses"
                    'search for a UK census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtUKCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmUKCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "U.S. Censuses"
                    'search for a US census
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtUSCensuses, iDocType)
                    If iSearchKey > 0 Then
                        Dim fCensus As New frmUSCensus
                        fCensus.ShowModal(enmActionTypes.atUpdate, iDocType, iSearchKey)
                    End If
                Case Is = "Census Substitutes"
                    'search for other
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtCensusSubst, iDocType)
                    If iSearchKey > 0 Then

                        ' Substitutes map to two editors. The six directory types share
                        ' frmDirectory, which gets iDocType itself. Valuation, tax, tithe and
                        ' voters list records open frmDocument with the matching enum constant.
                        ' Any other type opens nothing.
                        Select Case iDocType
                            Case CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirBusFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation
                                Dim fDir As New frmDirectory
                                fDir.ShowModal(iDocType, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtIrishValuation
                                Dim fIrishVal As New frmDocument
                                fIrishVal.ShowModal(CBLDoc.DocTypeEnum.dtIrishValuation, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtTaxRecord
                                Dim fTax As New frmDocument
                                fTax.ShowModal(CBLDoc.DocTypeEnum.dtTaxRecord, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtIrishTithe
                                Dim fTithe As New frmDocument
                                fTithe.ShowModal(CBLDoc.DocTypeEnum.dtIrishTithe, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtVotersList
                                Dim fVotersListv As New frmDocument
                                fVotersListv.ShowModal(CBLDoc.DocTypeEnum.dtVotersList, enmActionTypes.atUpdate, iSearchKey)

                        End Select

                    End If
                Case Is = "Documents"
                    'search for a document
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtDocuments, iDocType)
                    If iSearchKey > 0 Then
                        ' The form is created before the type is checked. Each listed Case passes
                        ' its own constant, so the form receives the same value as iDocType. A
                        ' type outside these eleven leaves frmDoc created but never shown.
                        Dim frmDoc As New frmDocument
                        Select Case CType(iDocType, CBLDoc.DocTypeEnum)
                            Case CBLDoc.DocTypeEnum.dtGenericDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtBirthRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtBirthRecord, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtCorrespondence
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtCorrespondence, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtDeathRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeathRecord, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtDeed
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeed, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtFuneralRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtFuneralRecord, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtMarriageRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtMarriageRecord, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtNaturalization
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtNaturalization, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListEarly, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtPassengerListLater
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListLater, enmActionTypes.atUpdate, iSearchKey)
                            Case CBLDoc.DocTypeEnum.dtSSDI
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtSSDI, enmActionTypes.atUpdate, iSearchKey)
                        End Select
                    End If
                Case Is = "Images"
                    'search for a photo
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtImages, iDocType)
                    If iSearchKey > 0 Then
                        Dim frmPhoto As New frmPhoto
                        ' The image type comes first, as in the document forms. The trailing True
                        ' is passed to frmPhoto unchanged.
                        frmPhoto.ShowModal(iDocType, enmActionTypes.atUpdate, iSearchKey, True)
                    End If
                Case Is = "Sources"
                    'search for a source
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtSources, iDocType)
                    If iSearchKey > 0 Then
                        ' mcomCommand belongs to the shared gclsDAClooz object. Its parameter
                        ' collection is cleared first so that parameters left on it by an earlier
                        ' call are not carried into this query.
                        gclsDAClooz.mcomCommand.Parameters.Clear()

                        Dim arlParam As New ArrayList
                        Dim prmParam As OleDbParameter

                        ' The parameter is named SourceID and carries the key returned by the
                        ' search.
                        prmParam = New OleDbParameter("SourceID", iSearchKey)
                        arlParam.Add(prmParam)

                        Dim SourceDataSet As DataSet
                        ' qrySourceGetByID runs with this parameter list, and the source row is
                        ' expected in the first table of the returned DataSet.
                        SourceDataSet = gclsDAClooz.SPExecute("qrySourceGetByID", _
                            CommandExecuteEnum.enmExecuteQuery, arlParam)

                        Dim lngSourceID As Long
                        Dim lngDocumentTypeID As Long

                        ' Only the first row is read. If the query returns no rows, Rows(0)
                        ' throws, and the Catch block reports it instead of a form opening. Both
                        ' columns are converted implicitly to Long, and the ID used below comes
                        ' from the row rather than from iSearchKey.
                        lngDocumentTypeID = SourceDataSet.Tables(0).Rows(0).Item("DocumentTypeID")
                        lngSourceID = SourceDataSet.Tables(0).Rows(0).Item("SourceID")

                        ' The Long type ID is compared against enum members. A source type not
                        ' listed here opens no editor and gives no message. Register, document and
                        ' image sources all share frmSourceRegister.
                        Select Case lngDocumentTypeID
                            Case CBLDoc.DocTypeEnum.dtSourcesBook
                                Dim fSource As New frmSourceBook
                                ' The fourth argument is omitted so its default applies, and True
                                ' goes last. Every source form in this Select receives the same
                                ' argument list.
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                                Dim fSource As New frmSourceCertificate
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            ' Register, document and image sources pass their own type to the
                            ' shared frmSourceRegister, so that form can tell the three apart by
                            ' lngDocumentTypeID.
                            Case CBLDoc.DocTypeEnum.dtSourcesRegister
                                Dim fSource As New frmSourceRegister
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesDocument
                                Dim fSource As New frmSourceRegister
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesImage
                                Dim fSource As New frmSourceRegister
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesJournal
                                Dim fSource As New frmSourceJournal
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                                Dim fSource As New frmSourceNewspaper
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                            Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                                Dim fSource As New frmSourceWeb
                                fSource.ShowModal(enmActionTypes.atUpdate, lngDocumentTypeID, lngSourceID, , True)
                        End Select

                    End If
                ' Research entries use vtResearch and open frmResearch with the returned type as
                ' the first argument.
                Case Is = "Research Log"
                    'search for a research
                    iSearchKey = Me.GetFoundRecordID(CBLCommon.enmViewTypes.vtResearch, iDocType)
                    If iSearchKey > 0 Then
                        Dim frmResearch As New frmResearch
                        frmResearch.ShowModal(iDocType, enmActionTypes.atUpdate, iSearchKey)
                    End If
                ' The Entire Database item reaches this Case and runs nothing. A caption not
                ' listed anywhere falls into the empty Case Else. In both cases the handler
                ' returns without a message.
                Case Is = "Entire Database"
                    'search for everything
                Case Else

            End Select

        Catch objException As Exception
            ' The message names the class and method where the exception was raised, taken from
            ' TargetSite, followed by the exception text. Nothing is rethrown, so the handler
            ' returns normally after the box is closed.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & objException.TargetSite.ReflectedType.Name & "." _
                & objException.TargetSite.Name & vbCrLf & _
                "Description: " & objException.Message, MsgBoxStyle.Critical, "Error")
        Finally
        End Try
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Takes a view type and returns a record ID. DocType and SourceID are optional ByRef outputs
    ''' that both default to -1. The handler passes iDocType for every view except people,
    ''' businesses and buildings, and no caller passes SourceID.
    ''' </summary>
    Private Function GetFoundRecordID(ByVal ViewType As CBLCommon.enmViewTypes, Optional ByRef DocType As CBLDoc.DocTypeEnum = CType(-1, CBLDoc.DocTypeEnum), Optional ByRef SourceID As Integer = -1) As Integer
        ' -1 is the no-record value. Every caller opens a form only for a key above zero, so
        ' returning -1 leaves the calling branch without a form.
        Dim iRecordID As Integer = -1
        Return iRecordID

    End Function
#End Region

End Class
