' Handles clicks on the main form's explorer bar, where each item opens a modal add dialog, a
' dictionary editor or an import chosen by its group key and item key. The method first records
' where the user is in the grid and the tree: first row, current row, top row, selected row and
' sort column. It then shows the dialog and sets genmViewType to the group's list. Afterwards it
' switches grid layout if the list changed, rebuilds the view with CreateView, and restores sort
' and position. It prefers the record whose id is in gintLastAddedRecordId, which it resets to -1
' before the dialog opens. The order matters: position is captured before the dialog, layout is
' swapped before CreateView, and sort keys and selection are reapplied only after it.
Option Explicit On

Imports Clooz.CBLCommon
Imports Clooz.CBLDoc
Imports Clooz.CBLUtilFuncs

Imports Clooz.Fam
Imports Clooz.Src
Imports Devart.Data.SQLite
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports Clooz.DirectoryNameServices
Imports System.ComponentModel
Imports CBLdb20Util
Imports CBLCalLib.Calendar
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Explorer Bar Items and Groups"

#Region "Groups"

    ''' <summary>
    ''' Runs synchronously on the UI thread. Every ShowModal call returns only after its dialog
    ''' closes, so all steps after the dispatch see the database and shared flags as the dialog left
    ''' them.
    ''' </summary>
    Private Sub expBar_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles expBar.ItemClick
        ' The first click after the update popup opened, while no update is running, gives it a
        ' 10-second auto-hide delay and clears the flag. Later clicks skip this until
        ' mbUpdatePopupOpen is set again elsewhere.
        If mbUpdatePopupOpen And Not mbUpdateStarted Then
            UpdateDisplay1.AutoHideDelaySeconds = 10
            mbUpdatePopupOpen = False
        End If

        ' Declared outside the Try so both keep their default of 0 when the grid is empty or has
        ' no current row. That makes the later restore fall back to row 0.
        Dim intLeft, intRightDepth As Integer

        Try
            'Save the current position in the list if it is visible

            Dim sfSortBefore As Janus.Windows.GridEX.GridEXSortKey
            Dim sfSortNow As Janus.Windows.GridEX.SortOrder
            Dim intTopRowIndexBefore As Integer
            Dim intSortColIndexBefore As Integer
            ' Defaults to the tree's root item, so with no selected row the later id lookup uses
            ' the root's Level.
            Dim crrBefore As cTreeRecords = CType(vtMain.RootItem, cTreeRecords)
            Dim intBeforeRowIndex As Integer = 0
            Dim intBeforeRowChildIndex As Integer = 0

            ' The tree's position is only captured, and later only restored, while vtMain is
            ' visible. When it is hidden these values stay at their defaults and the restore block
            ' at the end is skipped.
            If vtMain.Visible Then
                intTopRowIndexBefore = vtMain.TopRowIndex
                ' ChildIndex is the value kept for the fallback selection. It is later looked up
                ' as a one-element path among the top-level rows.
                If Not vtMain.SelectedRow Is Nothing Then
                    intBeforeRowIndex = vtMain.SelectedRow.RowIndex
                    intBeforeRowChildIndex = vtMain.SelectedRow.ChildIndex
                    crrBefore = CType(vtMain.SelectedRow.Item, cTreeRecords)
                End If
                ' A Level of 0 is raised to 1 because crrBefore.Level is the level later passed to
                ' FindRowByID when the added record is searched for.
                If crrBefore.Level = 0 Then
                    crrBefore.Level = 1
                End If
            End If

            ' Reset before any dialog opens, so any value above -1 afterwards must have been set
            ' while the dialog ran. This method never sets it to anything but -1.
            gintLastAddedRecordId = -1
            ' Kept so the old grid sort is reapplied only when the click leaves the list type
            ' unchanged. Column indexes from one list mean nothing in another.
            Dim enmViewTypeBefore As CBLCommon.enmViewTypes = genmViewType

            ' intLeft keeps the grid's first visible row. It is clamped after the rebuild if the
            ' new list is shorter.
            intLeft = grdMain.FirstRow


            ' grdMain.Row is only read when the grid has rows and a current row. Otherwise
            ' intRightDepth stays 0.
            If grdMain.RowCount > 0 AndAlso Not grdMain.GetRow Is Nothing Then
                intRightDepth = grdMain.Row
            End If

            ' Groups are matched by the explorer group key, and most groups then match on the item
            ' key. An item key with no matching Case opens nothing, but genmViewType is still set
            ' for the group.
            Select Case e.Item.Group.Key
                Case EXP_GROUP_KEY_PEOPLE
                    ' People and Businesses ignore the item key: any item in these groups opens
                    ' the same add form.
                    Dim fm As New frmBasePerson
                    fm.PersonManage(enmActionTypes.atAdd, Nothing, frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing)
                    ' Every branch that sets genmViewType decides which list CreateView builds
                    ' after the dialog closes. It also decides whether the layout is swapped
                    ' first.
                    genmViewType = CBLCommon.enmViewTypes.vtPeople
                Case EXP_GROUP_KEY_BUSINESSES
                    Dim fm As New frmBaseBusiness
                    fm.BusinessManage(enmActionTypes.atAdd, Nothing)
                    genmViewType = CBLCommon.enmViewTypes.vtBusinesses
                Case EXP_GROUP_KEY_BUILDINGS
                    Dim newframe As New frmBuildings
                    ' Buildings, like the census forms further down, take the action first, then
                    ' the document type, -1 and an empty string. The directory, document and
                    ' research forms take the document type first.
                    newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtBuilding, -1, "")
                    genmViewType = CBLCommon.enmViewTypes.vtBuildings
                Case EXP_GROUP_KEY_CENSUS_SUBST
                    ' This group mixes two forms: directory-style records open frmDirectory and
                    ' valuation, tithe and voters' lists open frmDocument. All of them end in the
                    ' census-substitute list.
                    Select Case e.Item.Key
                        Case "keyDirPopulation"
                            Dim newframe As New frmDirectory
                            newframe.ShowModal(DocTypeEnum.dtDirPopulation, enmActionTypes.atAdd, -1)
                        Case "keyDirReligious"
                            Dim newframe As New frmDirectory
                            newframe.ShowModal(DocTypeEnum.dtDirReligious, enmActionTypes.atAdd, -1)
                        Case "keyDirFarm"
                            Dim newframe As New frmDirectory
                            newframe.ShowModal(DocTypeEnum.dtDirFarm, enmActionTypes.atAdd, -1)
                        Case "keyDirSchool"
                            Dim newframe As New frmDirectory
                            newframe.ShowModal(DocTypeEnum.dtDirSchool, enmActionTypes.atAdd, -1)
                        Case "keyTaxRecord"
                            Dim newframe As New frmDirectory
                            newframe.ShowModal(DocTypeEnum.dtTaxRecord, enmActionTypes.atAdd, -1)
                        Case "keyIrishValuation"
                            Dim newframe As New frmDocument
                            newframe.ShowModal(DocTypeEnum.dtIrishValuation, enmActionTypes.atAdd, -1)
                        Case "keyIrishTitheApplotments"
                            Dim newframe As New frmDocument
                            newframe.ShowModal(DocTypeEnum.dtIrishTithe, enmActionTypes.atAdd, -1)
                        Case "keyVotersList"
                            Dim newframe As New frmDocument
                            newframe.ShowModal(DocTypeEnum.dtVotersList, enmActionTypes.atAdd, -1)
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtCensusSubst
                Case EXP_GROUP_KEY_DOCUMENTS
                    ' Unlike the other groups, the frmDocument instance is created before the item
                    ' key is checked. ShowModal is called after the inner Select even when no key
                    ' matched, with docType left at its default value.
                    Dim docType As DocTypeEnum
                    Dim newframe As New frmDocument

                    ' These keys are the displayed item captions, not "key"-prefixed names.
                    ' Renaming an item's caption or key in the designer breaks the match.
                    Select Case e.Item.Key
                        Case "Generic Document"
                            docType = DocTypeEnum.dtGenericDocument
                        Case "Birth Record"
                            docType = DocTypeEnum.dtBirthRecord
                        Case "Correspondence"
                            docType = DocTypeEnum.dtCorrespondence
                        Case "Death Record"
                            docType = DocTypeEnum.dtDeathRecord
                        Case "Deed"
                            docType = DocTypeEnum.dtDeed
                        Case "Funeral/Burial Record"
                            docType = DocTypeEnum.dtFuneralRecord
                        Case "Marriage Record"
                            docType = DocTypeEnum.dtMarriageRecord
                        Case "Naturalization"
                            docType = DocTypeEnum.dtNaturalization
                        Case "Passenger List, Early"
                            docType = DocTypeEnum.dtPassengerListEarly
                        Case "Passenger List, Later"
                            docType = DocTypeEnum.dtPassengerListLater
                        Case "SSDI"
                            docType = DocTypeEnum.dtSSDI
                    End Select
                    ' One call serves every document item. Only docType differs, for example
                    ' "Deed" gives dtDeed and "SSDI" gives dtSSDI.
                    newframe.ShowModal(docType, enmActionTypes.atAdd, -1)
                    genmViewType = CBLCommon.enmViewTypes.vtDocuments
                Case EXP_GROUP_KEY_IMAGES
                    ' A single frmPhoto serves maps and photos. The trailing True is passed to
                    ' ShowModal in both cases, and an unmatched key creates the form without
                    ' showing it.
                    Dim newframe As New frmPhoto
                    Select Case e.Item.Key
                        Case "keyMap"
                            newframe.ShowModal(DocTypeEnum.dtMap, enmActionTypes.atAdd, -1, True)
                        Case "keyPhoto"
                            newframe.ShowModal(DocTypeEnum.dtPhoto, enmActionTypes.atAdd, -1, True)

                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtImages

                ' Each source kind has its own form class except Document, Image and Register,
                ' which share frmSourceRegister and are told apart only by the document type
                ' passed in.
                Case EXP_GROUP_KEY_SOURCES
                    Select Case e.Item.Key
                        Case "Book"
                            Dim newframe As New frmSourceBook
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesBook, "", -1, True)
                        Case "Certificate"
                            Dim newframe As New frmSourceCertificate
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesCertificate, "", -1, True)
                        Case "Document"
                            Dim newframe As New frmSourceRegister
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesDocument, "", -1, True)
                        Case "Image"
                            Dim newframe As New frmSourceRegister
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesImage, "", -1, True)
                        Case "Register"
                            Dim newframe As New frmSourceRegister
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesRegister, "", -1, True)
                        Case "Journal"
                            Dim newframe As New frmSourceJournal
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesJournal, "", -1, True)
                        Case "Newspaper"
                            Dim newframe As New frmSourceNewspaper
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesNewspaper, "", -1, True)
                        Case "Website"
                            Dim newframe As New frmSourceWeb
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtSourcesWebsite, "", -1, True)
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtSources
                Case EXP_GROUP_KEY_RESEARCH
                    Dim newframe As New frmResearch
                    newframe.ShowModal(DocTypeEnum.dtResearch, enmActionTypes.atAdd, -1)
                    genmViewType = CBLCommon.enmViewTypes.vtResearch
                ' The dictionary editor is shown in the mode matching the item. This group never
                ' assigns genmViewType, so the list rebuilt afterwards is the one already shown.
                Case EXP_GROUP_KEY_LISTS
                    ' One frmDictionaries instance is created for the group and reused by
                    ' whichever mode the item key selects.
                    Dim newframe As New frmDictionaries
                    Select Case e.Item.Key
                        Case "keyCities"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmCities)
                        Case "keyCountries"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmCountry)
                        Case "keyCounties"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmCounty)
                        Case "keyDistricts"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmDistrict)
                        Case "keyEstablishments"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmEstablishment)
                        Case "keyEvents"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmEvent)
                        Case "keyFarms"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmFarm)
                        Case "keyGivenNames"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmGiven)
                        Case "keyLocations"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmLocation)
                        Case "keyNames"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmName)
                        Case "keyNationalities"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmNationality)
                        Case "keyOccupations"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmOccupation)
                        Case "keyParishes"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmParish)
                        Case "keyPlaces"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmPlace)
                        Case "keyRelations"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmRelationship)
                        Case "keyReligions"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmReligion)
                        Case "keyRepositories"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmRepository)
                        Case "keyRoles"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmRole)
                        Case "keyStates"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmState)
                        Case "keyStreets"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmStreet)
                        Case "keySubjects"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmSubject)
                        Case "keySurnames"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmSurname)
                        Case "keyTownships"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmTownship)
                        Case "keyTypes"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmType)
                        Case "keyVillages"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmVillage)
                        Case "keyItemTypes"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmItemType)
                        Case "keyMediaTypes"
                            newframe.ShowModal(CBLDictionary.DictionaryModesEnum.dmMediaType)
                    End Select
                ' Both items open frm0000All. Only the document type differs: head of household or
                ' every member.
                Case EXP_GROUP_KEY_ALL_CENSUSES
                    Select Case e.Item.Key
                        Case "keyHead"
                            Dim fm As New frm0000All
                            fm.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtAllCensusesHeadOfHousehold, -1, "")
                        Case "keyEvery"
                            Dim fm As New frm0000All
                            fm.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtAllCensusesEveryMember, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtAllCensuses
                Case EXP_GROUP_KEY_UK_CENSUSES
                    ' The census groups all follow one pattern: one form per country, the item key
                    ' picks the year's document type, and the view switches to that country's
                    ' census list.
                    Dim newframe As New frmUKCensus
                    Select Case e.Item.Key
                        Case "key1841"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1841Census, -1, "")
                        Case "key1851"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1851Census, -1, "")
                        Case "key1861"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1861Census, -1, "")
                        Case "key1871"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1871Census, -1, "")
                        Case "key1881"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1881Census, -1, "")
                        Case "key1891"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1891Census, -1, "")
                        Case "key1901"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1901Census, -1, "")
                        Case "key1911"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUK1911Census, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtUKCensuses
                Case EXP_GROUP_KEY_FR_CENSUSES
                    Dim newframe As New frmFranceCensus
                    Select Case e.Item.Key
                        Case "key1831"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1831Census, -1, "")
                        Case "key1836"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1836Census, -1, "")
                        Case "key1841"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1841Census, -1, "")
                        Case "key1846"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1846Census, -1, "")
                        Case "key1851"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1851Census, -1, "")
                        Case "key1856"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1856Census, -1, "")
                        Case "key1861"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1861Census, -1, "")
                        Case "key1866"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1866Census, -1, "")
                        Case "key1872"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1872Census, -1, "")
                        Case "key1876"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1876Census, -1, "")
                        Case "key1881"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1881Census, -1, "")
                        Case "key1886"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1886Census, -1, "")
                        Case "key1891"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1891Census, -1, "")
                        Case "key1896"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1896Census, -1, "")
                        Case "key1901"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtFR1901Census, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtFRCensuses
                ' Only one item is handled in this group. Any other item key opens nothing but
                ' still switches the view to the German census list.
                Case EXP_GROUP_KEY_GR_CENSUSES
                    Dim newframe As New frmGermanyCensus
                    Select Case e.Item.Key
                        Case "key_1819_Mecklenburg_Schwerin"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtGR1819Census, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtGRCensuses
                Case EXP_GROUP_KEY_IR_CENSUSES
                    Dim newframe As New frmIrishCensus
                    Select Case e.Item.Key
                        Case "key1901"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtIR1901Census, -1, "")
                        Case "key1911"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtIR1911Census, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtIRCensuses
                Case EXP_GROUP_KEY_NRW_CENSUSES
                    Dim newframe As New frmNorwayCensus
                    Select Case e.Item.Key
                        Case "key1801"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtNRW1801Census, -1, "")
                        Case "key1865"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtNRW1865Census, -1, "")
                        Case "key1875"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtNRW1875Census, -1, "")
                        Case "key1900"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtNRW1900Census, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtNRWCensuses
                ' Canadian items include schedule variants such as agricultural, building,
                ' industrial, mortality and manufacturing. Each is a separate document type shown
                ' through the same frmCanadaCensus.
                Case EXP_GROUP_KEY_CAN_CENSUSES
                    Dim newframe As New frmCanadaCensus
                    Select Case e.Item.Key
                        Case "key1836Newfoundland"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1836Census, -1, "")
                        Case "key1851_2"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1851Census, -1, "")
                        Case "key1861Ag"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1861AgCensus, -1, "")
                        Case "key1861"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1861Census, -1, "")
                        Case "key1871"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871Census, -1, "")
                        Case "key1881"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1881Census, -1, "")
                        Case "key1891"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1891Census, -1, "")
                        Case "key1901"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1901Census, -1, "")
                        Case "key1906"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1906Census, -1, "")
                        Case "key1911"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1911Census, -1, "")
                        Case "key1916"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1916Census, -1, "")
                        Case "key1921Newfoundland"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1921CensusNL, -1, "")
                        Case "key1935Newfoundland"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1935CensusNL, -1, "")
                        Case "key1945Newfoundland"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1945CensusNL, -1, "")
                        Case "key1871Ag"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871AgCensus, -1, "")
                        Case "key1871Bldg"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871BldgCensus, -1, "")
                        Case "key1871Industrial"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871IndustrialCensus, -1, "")
                        ' Keys without the "key" prefix are matched too. "1901Bldg" opens the same
                        ' type as "key1901Bldg", and "1871Bus" opens the same type as
                        ' "key1871Industrial".
                        Case "1901Bldg"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1901BldgCensus, -1, "")
                        Case "1871Bus"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871IndustrialCensus, -1, "")
                        Case "key1871Mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871MortCensus, -1, "")
                        Case "key1871Man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1871ManCensus, -1, "")
                        Case "key1901Bldg"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1901BldgCensus, -1, "")
                        Case "key1921"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1921Census, -1, "")
                        Case "key1935"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1935CensusNL, -1, "")
                        Case "key1945"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtCAN1945CensusNL, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtCANCensuses
                ' US items carry suffixes that pick the schedule: "agr", "man", "mort" and "ddd".
                ' The plain year key opens the population type for that year.
                Case EXP_GROUP_KEY_US_CENSUSES
                    Dim newframe As New frmUSCensus
                    Select Case e.Item.Key
                        Case "key1790"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1790Census, -1, "")
                        Case "key1800"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1800Census, -1, "")
                        Case "key1810"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1810Census, -1, "")
                        Case "key1820"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1820Census, -1, "")
                        Case "key1830"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1830Census, -1, "")
                        Case "key1840"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1840Census, -1, "")
                        Case "key1850agr"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1850AgCensus, -1, "")
                        Case "key1850"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1850Census, -1, "")
                        Case "key1850man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1850ManCensus, -1, "")
                        Case "key1850mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1850MortCensus, -1, "")
                        Case "key1860agr"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1860AgCensus, -1, "")
                        Case "key1860"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1860Census, -1, "")
                        Case "key1860man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1860ManCensus, -1, "")
                        Case "key1860mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1860MortCensus, -1, "")
                        Case "key1870agr"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1870AgCensus, -1, "")
                        Case "key1870"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1870Census, -1, "")
                        Case "key1870man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1870ManCensus, -1, "")
                        Case "key1870mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1870MortCensus, -1, "")
                        Case "key1890Special"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1890Census, -1, "")
                        Case "key1900"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1900Census, -1, "")
                        Case "key1910"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1910Census, -1, "")
                        Case "key1920"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1920Census, -1, "")
                        Case "key1930"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1930Census, -1, "")
                        Case "key1940"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1940Census, -1, "")
                        Case "key1880ddd"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1880DDDCensus, -1, "")
                        Case "key1880"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1880Census, -1, "")
                        Case "key1885"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1885Census, -1, "")
                        Case "key1880mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1880MortCensus, -1, "")
                        Case "key1885mort"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1885MortCensus, -1, "")
                        Case "key1880man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1880ManCensus1, -1, "")
                        Case "key1885man"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1885ManCensus1, -1, "")
                        Case "key1880agr"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1880AgCensus, -1, "")
                        Case "key1885agr"
                            newframe.ShowModal(enmActionTypes.atAdd, DocTypeEnum.dtUS1885AgCensus, -1, "")
                    End Select
                    genmViewType = CBLCommon.enmViewTypes.vtUSCensuses
                Case EXP_GROUP_KEY_REPOSITORY
                    Dim newframe As New frmRepository
                    ' The repository form takes no document type. It receives the action, -1 and
                    ' True.
                    newframe.ShowModal(enmActionTypes.atAdd, -1, True)
                    genmViewType = CBLCommon.enmViewTypes.vtRepository
                ' File-link items do not add a record. Each one saves the current view's layout
                ' and then calls SelectDatabase in import mode with the interface type matching
                ' the item.
                Case EXP_GROUP_KEY_FILELINKS
                    Select Case e.Item.Key
                        Case "keyNewClooz"

                            ' Each import has its own Try, so a failure shows its own message and
                            ' processing continues. The view is still set to the external-links
                            ' list and rebuilt below.
                            Try
                                ' The layout of the list still shown is saved before
                                ' SelectDatabase runs. genmViewType has not yet been changed to
                                ' vtExternalLinks at this point.
                                SaveLayout(genmViewType)
                                ' The first argument is an empty string and the second is the
                                ' current database name from gstrCloozDBName. Only the last
                                ' argument varies between the import items.
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.Clooz)

                            Catch ex As Exception
                                ' The message names the class and method where the exception arose
                                ' through TargetSite, followed by its text. The same format is
                                ' used by the outer handler.
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewGedcom"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.GEDCOM)
                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewFTM"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.FTM)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewLegacy"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.Legacy)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewRootsMagic"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.RootsMagic)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewTMG"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.TMG)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewFamilyHistorian"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.FHist)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Case "keyNewAncestralQuest"

                            Try
                                SaveLayout(genmViewType)
                                SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, eFileInterfaceType.AncQuest)

                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf &
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try

                    End Select
                    ' Set after the inner Select for any file-link item, matched or not, so the
                    ' external-links list is built and its layout loaded even when the import
                    ' failed.
                    genmViewType = CBLCommon.enmViewTypes.vtExternalLinks
            End Select

            ' The grid's first sort key is read after the dialog closed but before CreateView
            ' rebuilds the grid. It is captured as the key object, its order and its column index.
            If grdMain.RootTable.SortKeys.Count > 0 Then
                sfSortBefore = grdMain.RootTable.SortKeys.Item(0)
                sfSortNow = grdMain.RootTable.SortKeys.Item(0).SortOrder
                intSortColIndexBefore = grdMain.RootTable.SortKeys.Item(0).Column.Index
            End If

            ' The tree's sort column is captured before CreateView for the same reason. It is
            ' restored by name afterwards if the rebuilt tree chose another one.
            Dim nowcol As Infralution.Controls.VirtualTree.Column = vtMain.SortColumn

            ' Only a positive id clears gbTreeDataView. An id of 0 still counts as an added record
            ' in the selection steps below, which test for values above -1.
            If gintLastAddedRecordId > 0 Then
                gbTreeDataView = Nothing
            End If

            ' A record added from the explorer while another list shows: that list's layout is
            ' saved and the new list's own is loaded, as expanding its group does, so that the grid
            ' does not keep the old list's columns.
            If genmViewType <> mPrevGridType Then SaveLayout(mPrevGridType) : LoadLayout(genmViewType)
            ' Rebuilds the grid and tree for genmViewType on every click, including clicks in the
            ' lists group where the view type did not change.
            CreateView(genmViewType)

            ' The old sort is added back only when one existed and the list type is unchanged. The
            ' old column index is then valid for the rebuilt columns, for example index 3 with
            ' Descending is re-added as index 3 with Descending.
            If Not sfSortBefore Is Nothing AndAlso genmViewType = enmViewTypeBefore Then
                grdMain.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns(intSortColIndexBefore), sfSortNow))
            End If

            ' Both the rebuilt and the saved sort column must exist. The saved one is looked up by
            ' name in the new column set rather than by object, since the rebuild replaces the
            ' columns.
            If Not vtMain.SortColumn Is Nothing AndAlso Not nowcol Is Nothing Then
                If Not vtMain.SortColumn.Name = nowcol.Name Then
                    vtMain.SortColumn = vtMain.Columns(nowcol.Name)
                End If
            End If


            ' Grid position is restored only when the rebuilt grid has rows. With an empty list,
            ' Row and FirstRow are left as CreateView set them.
            If grdMain.RowCount > 0 Then
                ' With an added record, the grid searches its ID column, from GetIDColKey, for
                ' that id. When the search fails it falls back to the old current row.
                If gintLastAddedRecordId > -1 Then
                    ' The images group passes the id to Find as a Double. All other groups pass
                    ' the Integer unchanged.
                    If e.Item.Group.Key = EXP_GROUP_KEY_IMAGES Then
                        If grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), 0, Convert.ToDouble(gintLastAddedRecordId), -1, 1) Then
                            'Good
                        Else
                            ' The old current row is clamped to the last row. For example, a saved
                            ' row of 12 in a rebuilt grid of 10 rows becomes row 9, while a saved
                            ' row of 4 is kept as 4.
                            grdMain.Row = CInt(IIf(intRightDepth > grdMain.RowCount - 1, grdMain.RowCount - 1, intRightDepth))
                        End If
                    Else
                        If grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), 0, gintLastAddedRecordId, -1, 1) Then
                            'Good
                        Else
                            grdMain.Row = CInt(IIf(intRightDepth > grdMain.RowCount - 1, grdMain.RowCount - 1, intRightDepth))
                        End If
                    End If
                Else
                    ' With no added record, the old current row is restored directly, using the
                    ' same clamp to RowCount - 1.
                    grdMain.Row = CInt(IIf(intRightDepth > grdMain.RowCount - 1, grdMain.RowCount - 1, intRightDepth))
                End If

                ' FirstRow is only changed when the old first row lies past the new end. For
                ' example, 25 with 20 records becomes 19, and it is floored at 0 for an empty
                ' record set.
                If intLeft > grdMain.RecordCount - 1 Then
                    intLeft = grdMain.RecordCount - 1
                    If intLeft < 0 Then intLeft = 0
                    grdMain.FirstRow = intLeft
                End If
            End If

            'I destroyed the selection by my sorting but the "last added item" search takes care of that.
            'All I need to do is clear the selection then set to last added if not-zero else last added selection if all of those no good then zero. 
            If vtMain.Visible Then
                ' The tree's selection is cleared and its scroll position restored before a row is
                ' chosen. The row picked below then scrolls into view from the old top row.
                vtMain.SelectedRows.Clear()
                vtMain.TopRowIndex = intTopRowIndexBefore
                ' A value above -1 means a record was added during the dialog. Its id is written
                ' into crrBefore so FindRowByID searches for it at the level captured before the
                ' dialog.
                If gintLastAddedRecordId > -1 Then
                    crrBefore.ID = gintLastAddedRecordId
                    ' FindRowByID takes the id and the level. Because a Level of 0 was raised to 1
                    ' earlier, the search never uses level 0.
                    Dim rowCurrent As Infralution.Controls.VirtualTree.Row = vtMain.FindRowByID(crrBefore.ID, crrBefore.Level)
                    ' If the added record is not found at that level, selection falls back to the
                    ' top-level row at the old child index.
                    If rowCurrent Is Nothing Then
                        Dim arr1() As Integer = {0}
                        ' Fallback when the added record is not in the tree. The old child index is
                        ' compared with the number of top-level rows. The row is then found through a
                        ' one-element path, so the choice is always among top-level rows.
                        If intBeforeRowChildIndex < vtMain.RootRow.NumChildren Then
                            vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {intBeforeRowChildIndex}), True)
                        Else
                            vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {vtMain.RootRow.NumChildren - 1}), True)
                        End If
                    Else
                        ' When the added row is found, it gets the focus and becomes the only
                        ' selected row.
                        vtMain.SelectedRows.Clear()
                        vtMain.SetFocusRow(rowCurrent, True)
                        rowCurrent.Selected = True
                    End If


                Else
                    ' Here no record was added, so the old child index is reused as in the branch
                    ' above. For example, an old child index of 7 with 5 top-level rows selects
                    ' row 4.
                    Dim arr1() As Integer = {0}
                    ' With no added record, the fallback above is used directly. The old child
                    ' index is used while it still fits among the top-level rows, and the last
                    ' top-level row is used otherwise.
                    If intBeforeRowChildIndex < vtMain.RootRow.NumChildren Then
                        vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {intBeforeRowChildIndex}), True)
                    Else
                        vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {vtMain.RootRow.NumChildren - 1}), True)
                    End If
                End If

                ' Focus returns to the tree so keyboard navigation continues from the restored
                ' row.
                vtMain.Focus()
            End If

        Catch ex As Exception
            ' An exception whose message is exactly "Record is deleted" is ignored without any
            ' message. Any other exception from the capture, dispatch, rebuild or restore steps is
            ' reported and ends the handler, leaving the rest of the restore undone.
            If ex.Message = "Record is deleted" Then
            Else
                ' The same error format as the import handlers is used, reporting the failing
                ' class and method through TargetSite along with the message.
                MsgBox("Project Name: CLOOZ." & vbCrLf &
                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf &
                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            End If
        End Try
    End Sub


#End Region

#End Region
End Class
