' Builds a GEDCOM document from a sync export, and reads people, sources, repositories and
' marriage families back from the loaded data set. BuildExportDocument works in a fixed order: it
' clears the lists and marks included people, then exports the repository and then the source,
' which is linked to the repository's XREF. Next it exports families, attaches each marriage event
' to a family for that couple, and writes the individual records with their names, events and
' family links. Last it adds the family, repository and source records. The marriage pass must run
' before the person loop because it fills the per-person alternate-name dictionaries that the loop
' reads. The Get* lookup methods copy database values into their ByRef arguments and report
' through the return value whether a record was found.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

#Region "VARIABLES Used for Exports"

#End Region

#Region "VARIABLES for Export"

#End Region

#Region " EXPORTS"

    ' linkages are no longer maintained through GEDCOM exports
    '
    Public Overridable Function BuildExportDocument(ByRef SyncExport As CSyncExport) As cGEDFile
        ' build the complete GEDCOM file

        ' set flag
        mbDocumentExportInProgress = True
        ' Both flags are fields, so other members can see them while the build runs; this method
        ' sets them on entry and does not change them again before it returns.
        mbExportError = False
        ' New records are numbered after the file's highest XREFs, which reading the file gives.
        If dsDataSet Is Nothing Then Me.FillDTMgrDataSet()

        ' Collects every person passed to ExportPerson, so that SyncExportedPerson runs only after
        ' all individual records have been built.
        Dim a_List As List(Of CBLPeople.Person)
        Dim strGiven As String
        Dim strSurname As String
        Dim strPrefix As String
        Dim strSuffix As String
        Dim strAKANote As String

        ' Per-person state: it becomes True once an alternate name has been added for the current
        ' person, so each individual record gets at most one extra name, whether from the marriage
        ' dictionaries or from an event person.
        Dim boolAltName As Boolean
        Dim boolPersonExported As Boolean
        Dim boolImagePresent As Boolean

        Dim objDocument As cGEDFile
        Dim obj_FamRecord As cGedcomFamRecord
        Dim objMarriageEvent As cGedcomIndividualEventStructure

        ' Individual XREF numbers for the couple of the current marriage event; 0 means no person
        ' has been found for that role yet.
        Dim lngHusbXREF As Integer
        Dim lngWifeXREF As Integer
        Dim lngFamIndex As Integer
        ' Holds every family record for the document: those returned by ExportFamily plus any
        ' created for marriages without a matching couple. All of them are added to the document
        ' near the end.
        Dim colFamilyLinks As List(Of cGedcomFamRecord)

        ' Both stay 0 when no repository or source is exported; 0 is then passed on to the export
        ' calls, and the final checks skip adding those records.
        Dim intRepoXREF As Integer
        Dim intSourceXREF As Integer
        Dim objMarriageEventPerson As EventPerson

        intRepoXREF = 0
        intSourceXREF = 0
        objDocument = New cGEDFile
        colFamilyLinks = New List(Of cGedcomFamRecord)

        Dim objIndiRecord As cGedcomIndividualRecord
        Dim objIndiEvent As cGedcomIndividualEventStructure
        Dim a_IndiRecords As New List(Of cGedcomIndividualRecord)
        Dim strImageFileName As String
        Dim strImageCaption As String

        Dim intChildFamCount As Integer

        intChildFamCount = 0

        ' Keyed by person ID. The four dictAcross* tables are always filled together with
        ' dictNewName, so their keys exist whenever dictNewName has one. dictAKANote gets an entry
        ' only when IncAKANote is set, so a missing key means an empty note.
        Dim dictAltNames As New Dictionary(Of String, String)
        Dim dictNewName As New Dictionary(Of String, Boolean)
        Dim dictAcrossGiven As New Dictionary(Of String, String)
        Dim dictAcrossSurname As New Dictionary(Of String, String)
        Dim dictAcrossPrefix As New Dictionary(Of String, String)
        Dim dictAcrossSuffix As New Dictionary(Of String, String)
        Dim dictAKANote As New Dictionary(Of String, String)

        boolPersonExported = False
        a_List = New List(Of CBLPeople.Person)
        boolAltName = False
        strGiven = ""
        strSurname = ""
        strPrefix = ""
        strSuffix = ""
        strAKANote = ""
        boolImagePresent = False
        strImageFileName = ""
        strImageCaption = ""
        ' The same dictionary instance is passed to every ExportEvent, ExportPerson and
        ' ExportEventMedia call in this build.
        Dim dictLocationLookup As New Dictionary(Of String, String)

        ' clear lists prior to any processing
        Me.ClearLists()

        Dim objRepository As cGedcomRepositoryRecord
        Dim objSourceRecord As cGedcomSourceRecord

        ' Only people with Include set are passed to IncludePerson; this happens after ClearLists
        ' and before any family or event is exported.
        For Each p As CBLPeople.Person In SyncExport.People
            If p.Include Then
                Me.IncludePerson(p)
            End If
        Next

        If SyncExport.IncRepos Then
            MCommon.OutputToLog("Exporting Repository -- Name: '" & SyncExport.Repository.AddrName & "'.", , MCommon.eTypeLogMessage.Information, Me.logfilename)
            ' The returned XREF is kept; objRepository is added to the document at the end only
            ' when this XREF is above 0.
            intRepoXREF = Me.ExportRepository(SyncExport, objRepository)
            MCommon.OutputToLog("Repository Exported ID=" & intRepoXREF.ToString & " - Name: '" & SyncExport.Repository.AddrName & "' .", , MCommon.eTypeLogMessage.Information, Me.logfilename)
        End If

        If SyncExport.IncSource Then
            Dim myDoc As CBLDoc.Source

            ' The source is read into a local and its IDAR is set to the repository XREF (0 when
            ' no repository was exported). It is then written back to SyncExport.Source before
            ' ExportSource receives SyncExport.
            myDoc = SyncExport.Source
            myDoc.IDAR = intRepoXREF
            SyncExport.Source = myDoc

            MCommon.OutputToLog("Exporting Source: '" & myDoc.SourceTitle & "'.", , MCommon.eTypeLogMessage.Information, Me.logfilename)

            ' As with the repository, objSourceRecord is added to the document at the end only
            ' when the returned XREF is above 0; that XREF is also passed to every event and
            ' person export below.
            intSourceXREF = Me.ExportSource(SyncExport, objSourceRecord, objDocument)
            MCommon.OutputToLog("Source Exported ID=" & intSourceXREF.ToString & " - Name: '" & myDoc.SourceTitle & "'", , MCommon.eTypeLogMessage.Information, Me.logfilename)
        End If

        MCommon.OutputToLog("---Processing FamilyList---", , MCommon.eTypeLogMessage.Information, Me.logfilename)

        ' process the family list to ensure all relationships are identified
        ' moved the families to be processed ahead of the people processing, so we could get
        ' the spouse relationship between two people.  Additional code was added
        ' to ensure that GEDCOM tags required for relationships are added in the
        ' proper order, and relationships to parents are not lost
        '
        Dim lngFamCnt As Integer
        Dim obj_Family As cFamily
        lngFamCnt = 0

        ' 3/10/2014 clear new family dictionary
        dictNewFAM.Clear()
        ' Both family dictionaries are fields, so they are cleared before ExportFamily runs to
        ' keep entries from an earlier build out of this one.
        dictModifiedFAM.Clear()

        ' ExportFamily may return Nothing; only records it actually returns are counted and kept
        ' in colFamilyLinks.
        For Each obj_Family In SyncExport.FamilyList
            obj_FamRecord = Me.ExportFamily(obj_Family, SyncExport)
            If obj_FamRecord IsNot Nothing Then
                lngFamCnt = lngFamCnt + 1
                colFamilyLinks.Add(obj_FamRecord)
            End If
        Next obj_Family
        MCommon.OutputToLog(String.Format("---{0} families processed", lngFamCnt), , MCommon.eTypeLogMessage.Information, Me.logfilename)


        MCommon.OutputToLog("---Processing Marriage Events---", , MCommon.eTypeLogMessage.Information, Me.logfilename)

        lngFamCnt = 0
        Dim evt As DocumentEvent
        For Each evt In SyncExport.Events
            ' Events are filtered on Include and IncPersons, and the Image.File check below skips
            ' every event whenever that file name is set; only events named "Marriage" are handled
            ' in this loop.
            If Not evt.Include Then
                Continue For
            Else
                If Not evt.IncPersons Then
                    ' person is not to be included in export
                    Continue For
                End If
                ' When SyncExport.Image.File is set, this loop passes over every event, and the
                ' person loop below also skips marriages, so no marriage event is exported in that
                ' case.
                If Not String.IsNullOrEmpty(SyncExport.Image.File) Then
                    Continue For
                End If
                Dim objSpouse1 As EventPerson = Nothing
                Dim objSpouse2 As EventPerson = Nothing

                ' 3/19/2014 determine which are actually marriage events
                ' - find the groom and bride - if not identified try primary male/female
                ' if no male/female match, use whoever is the primary person
                ' - find the family record that matches the married couple and export marriage record
                If evt.EventTypeName = "Marriage" Then
                    ' Role matching ignores case through ToUpper; when several persons hold the
                    ' same role, the last one in EventPersons wins.
                    boolPersonExported = False                  ' initialize - only get data for main person once
                    lngHusbXREF = 0
                    lngWifeXREF = 0

                    For Each objMarriageEventPerson In evt.EventPersons
                        Select Case objMarriageEventPerson.Role.ToUpper
                            Case "GROOM"
                                lngHusbXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse1 = objMarriageEventPerson
                            Case "BRIDE"
                                lngWifeXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse2 = objMarriageEventPerson
                        End Select
                    Next objMarriageEventPerson
                    ' First fallback for the husband: a primary person who is not the bride and
                    ' whose sex is M. The last such person wins.
                    If lngHusbXREF = 0 Then
                        For Each objMarriageEventPerson In evt.EventPersons
                            If objMarriageEventPerson.Primary _
                                   And objMarriageEventPerson.Role.ToUpper <> "BRIDE" _
                                   And objMarriageEventPerson.Sex.ToUpper = "M" Then
                                lngHusbXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse1 = objMarriageEventPerson
                            End If
                        Next objMarriageEventPerson
                    End If
                    ' Same fallback for the wife, using sex F and excluding the groom.
                    If lngWifeXREF = 0 Then
                        For Each objMarriageEventPerson In evt.EventPersons
                            If objMarriageEventPerson.Primary _
                                   And objMarriageEventPerson.Role.ToUpper <> "GROOM" _
                                   And objMarriageEventPerson.Sex.ToUpper = "F" Then
                                lngWifeXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse2 = objMarriageEventPerson
                            End If
                        Next objMarriageEventPerson
                    End If
                    ' Last fallback: any primary person whose XREF differs from the other
                    ' spouse's. Example: primary A (XREF 3) and B (XREF 7), both of unknown sex.
                    ' The husband pass sets 3 and then 7, leaving 7; the wife pass sets 3 and
                    ' skips B because 7 equals the husband's XREF. Result: husband 7, wife 3.
                    If lngHusbXREF = 0 Then
                        For Each objMarriageEventPerson In evt.EventPersons
                            If objMarriageEventPerson.Primary _
                                   And Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID) <> lngWifeXREF Then
                                lngHusbXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse1 = objMarriageEventPerson
                            End If
                        Next objMarriageEventPerson
                    End If
                    If lngWifeXREF = 0 Then
                        For Each objMarriageEventPerson In evt.EventPersons
                            If objMarriageEventPerson.Primary _
                                   And Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID) <> lngHusbXREF Then
                                lngWifeXREF = Me.GetIndiXrefFromDict(objMarriageEventPerson.CloozPersonID)
                                objSpouse2 = objMarriageEventPerson
                            End If
                        Next objMarriageEventPerson
                    End If

                    ' now find the family record (if one was set up earlier)
                    lngFamIndex = 0
                    ' The flag starts True and turns False at the first family whose spouses match
                    ' the couple in either order, so True after the loop means no match. Spouse
                    ' IDs are compared as text, so the XREF 12 must match the string "12" exactly.
                    Dim boolFamRecordFound As Boolean
                    boolFamRecordFound = True
                    Do Until lngFamIndex >= colFamilyLinks.Count Or boolFamRecordFound = False
                        If (colFamilyLinks(lngFamIndex).SpouseID_1 = CStr(lngHusbXREF) And colFamilyLinks(lngFamIndex).SpouseID_2 = CStr(lngWifeXREF)) _
                               Or (colFamilyLinks(lngFamIndex).SpouseID_2 = CStr(lngHusbXREF) And colFamilyLinks(lngFamIndex).SpouseID_1 = CStr(lngWifeXREF)) Then
                            boolFamRecordFound = False
                            obj_FamRecord = colFamilyLinks(lngFamIndex)
                        Else
                            lngFamIndex += 1
                        End If
                    Loop

                    If boolFamRecordFound Then
                        ' create family record to link these two people
                        ' the position is by default 0
                        Dim lngXREF As Integer
                        ' The new family is added to colFamilyLinks, so a later marriage event for
                        ' the same couple finds it instead of creating another one.
                        lngXREF = Me.GetNextFAMXREF
                        MCommon.OutputToLog(String.Format("Created new family for marriage event -- F{0}, HUSB: {1}   WIFE: {2}", lngXREF, lngHusbXREF, lngWifeXREF), , MCommon.eTypeLogMessage.Information, Me.logfilename)
                        ' Arguments are the family XREF, the husband XREF, an empty string, the
                        ' wife XREF and two empty strings.
                        obj_FamRecord = New cGedcomFamRecord(lngXREF, lngHusbXREF, "", lngWifeXREF, "", "")
                        colFamilyLinks.Add(obj_FamRecord)
                    Else
                        MCommon.OutputToLog(String.Format("Using family for marriage event -- F{0}, HUSB: {1}   WIFE: {2}", obj_FamRecord.XREF, obj_FamRecord.SpouseID_1, obj_FamRecord.SpouseID_2), , MCommon.eTypeLogMessage.Information, Me.logfilename)
                    End If

                    ' now export alternate names for husband and wife
                    If objSpouse1 IsNot Nothing AndAlso objSpouse1.IncAltName Then
                        ' an AltName was specified for export
                        dictNewName(objSpouse1.CloozPersonID) = True
                        ' These dictionaries are keyed by person ID and read later in the person
                        ' loop, so they must be filled before it runs. A repeated key keeps the
                        ' last value.
                        dictAcrossGiven(objSpouse1.CloozPersonID) = objSpouse1.ActualGiven
                        dictAcrossSurname(objSpouse1.CloozPersonID) = objSpouse1.ActualSurname
                        dictAcrossPrefix(objSpouse1.CloozPersonID) = objSpouse1.ActualPrefix
                        dictAcrossSuffix(objSpouse1.CloozPersonID) = objSpouse1.ActualSuffix
                        If objSpouse1.IncAKANote Then
                            dictAKANote(objSpouse1.CloozPersonID) = objSpouse1.AKANote
                        End If
                    End If
                    If objSpouse2 IsNot Nothing AndAlso objSpouse2.IncAltName Then
                        ' an AltName was specified for export
                        dictNewName(objSpouse2.CloozPersonID) = True
                        dictAcrossGiven(objSpouse2.CloozPersonID) = objSpouse2.ActualGiven
                        dictAcrossSurname(objSpouse2.CloozPersonID) = objSpouse2.ActualSurname
                        dictAcrossPrefix(objSpouse2.CloozPersonID) = objSpouse2.ActualPrefix
                        dictAcrossSuffix(objSpouse2.CloozPersonID) = objSpouse2.ActualSuffix
                        If objSpouse2.IncAKANote Then
                            dictAKANote(objSpouse2.CloozPersonID) = objSpouse2.AKANote
                        End If
                    End If

                    ' now export the shared event
                    objMarriageEvent = Me.ExportEvent(evt, objSpouse1, intSourceXREF, SyncExport.Document.PersonalFileID, dictLocationLookup, objDocument, objSpouse2)

                    ' ExportEvent may return Nothing; the event is then neither attached to the
                    ' family nor counted. obj_FamRecord is always set at this point, either found
                    ' or newly created.
                    If objMarriageEvent IsNot Nothing Then
                        obj_FamRecord.addevent(objMarriageEvent)
                        lngFamCnt += 1
                    End If

                End If
            End If
        Next evt
        MCommon.OutputToLog(String.Format("---{0} families processed", lngFamCnt), , MCommon.eTypeLogMessage.Information, Me.logfilename)


        ' obtain a sourcerecord from an event
        Dim intsourcerecord As SourceDetail
        ' The source detail of the first person of the first event is passed to every ExportPerson
        ' call; it stays at its default when there are no events or the first event has no
        ' persons.
        If SyncExport.Events IsNot Nothing And SyncExport.Events.Count > 0 Then
            Dim myevent As DocumentEvent
            myevent = SyncExport.Events(0)
            If myevent.EventPersons IsNot Nothing And myevent.EventPersons.Count > 0 Then
                intsourcerecord = myevent.EventPersons.Item(0).SrcDetail
            End If
            myevent = Nothing
        End If

        ' Runs once every family, including those created for marriages, is in colFamilyLinks, and
        ' before the person loop reads ChildLinks and SpouseLinks.
        Me.ProcessFamiliesBeforeExport(colFamilyLinks, SyncExport)

        For Each objPerson As CBLPeople.Person In Me.People

            ' For a person already linked by UniqueID, each name part not selected for export is
            ' replaced by the value from the ExternalDBPeople entry with the same UniqueID, and
            ' its Inc flag is set to True. Example: with IncGiven False, Given becomes the
            ' database given name. If no entry matches, the person is unchanged; if several match,
            ' the last one wins.
            If Not String.IsNullOrEmpty(objPerson.UniqueID) Then
                ' existing record - update names with latest given and surname
                For Each cloozPerson As CBLPeople.Person In SyncExport.ExternalDBPeople
                    If cloozPerson.UniqueID = objPerson.UniqueID Then
                        If Not objPerson.IncGiven Then
                            ' entire given name not selected for export
                            ' get current name
                            objPerson.Given = cloozPerson.Given
                            objPerson.IncGiven = True
                        End If
                        If Not objPerson.IncSurname Then
                            'entire surname not selected for export
                            'get current surname
                            objPerson.Surname = cloozPerson.Surname
                            objPerson.IncSurname = True
                        End If

                        If Not objPerson.IncPrefix Then
                            'prefix not selected for export
                            'get current value
                            objPerson.Prefix = cloozPerson.Prefix
                            objPerson.IncPrefix = True
                        End If
                        If Not objPerson.IncSuffix Then
                            'suffix not selected for export
                            'get current suffix
                            objPerson.Suffix = cloozPerson.Suffix
                            objPerson.IncSuffix = True
                        End If
                    End If
                Next cloozPerson
            End If

            ' The returned record collects the names, events and family links added below, and it
            ' is added to the document only at the end of this iteration.
            objIndiRecord = Me.ExportPerson(objPerson, intSourceXREF, intsourcerecord, SyncExport.Document.PersonalFileID, dictLocationLookup, objDocument)

            a_List.Add(objPerson)

            Dim lngEventCnt As Integer
            lngEventCnt = 0

            ' An alternate name collected from a marriage event takes precedence; boolAltName then
            ' blocks any further alternate name from the events below.
            If dictNewName.ContainsKey(objPerson.PersonID) Then
                ' export a second name 
                boolAltName = True
                ' Item does not fail here, because all four name dictionaries are written whenever
                ' dictNewName gets the key.
                strGiven = dictAcrossGiven.Item(objPerson.PersonID)
                strSurname = dictAcrossSurname.Item(objPerson.PersonID)
                strPrefix = dictAcrossPrefix.Item(objPerson.PersonID)
                strSuffix = dictAcrossSuffix.Item(objPerson.PersonID)
                If dictAKANote.ContainsKey(objPerson.PersonID) Then
                    strAKANote = dictAKANote.Item(objPerson.PersonID)
                Else
                    strAKANote = ""
                End If
                objIndiRecord.AddName(strGiven, strSurname, strPrefix, strSuffix, strAKANote)
            Else
                boolAltName = False
            End If

            MCommon.OutputToLog(String.Format("Exporting events for: {0} {1}", objPerson.Given, objPerson.Surname), , MCommon.eTypeLogMessage.Information, Me.logfilename)

            Dim objEvent As DocumentEvent
            For Each objEvent In SyncExport.Events
                If objEvent.EventTypeName = "Marriage" Then
                    ' marriage events linked earlier
                ElseIf Not objEvent.Include Then
                    ' event is not to be included in export
                    Continue For
                ElseIf Not objEvent.IncPersons Then
                    ' person is not to be included in export
                    Continue For
                Else
                    ' This flag depends only on SyncExport, not on the event, so it has the same
                    ' value for every event of the export.
                    If String.IsNullOrEmpty(SyncExport.Image.File) Then
                        ' image is not present
                        boolImagePresent = False
                    Else
                        ' image is present
                        boolImagePresent = True
                    End If
                    ' Each event person whose ID matches the current person gets a separate copy
                    ' of the event, so shared events appear under every person included in them.
                    For Each objEventPerson As EventPerson In objEvent.EventPersons
                        ' put family members and witnesses in shared events
                        ' under both persons
                        If objEventPerson.CloozPersonID = objPerson.PersonID Then
                            ' Only the first matching event person with IncAltName adds a name,
                            ' because boolAltName then stays True for the rest of this person.
                            If objEventPerson.IncAltName And Not boolAltName Then
                                ' an AltName was specified for export
                                ' 7/26/2007 - use value in event person record - we don't create duplicate alternate names 
                                ' during export
                                boolAltName = True
                                If objEventPerson.IncAKANote Then
                                    strAKANote = objEventPerson.AKANote
                                Else
                                    strAKANote = ""
                                End If
                                objIndiRecord.AddName(objEventPerson.ActualGiven, objEventPerson.ActualSurname, objEventPerson.ActualPrefix, objEventPerson.ActualSuffix, strAKANote)
                            End If
                            ' For the FTM and GEDCOM cases, every matching event person receives
                            ' the event. For the second Case, a shareable event goes only to its
                            ' primary person.
                            Select Case Me.mExtFileType
                                Case modOpenDatabase.eFileInterfaceType.FTM, modOpenDatabase.eFileInterfaceType.GEDCOM
                                    ' The personal file ID is passed only when IncFilingRef is
                                    ' set; otherwise an empty string is passed.
                                    If objEventPerson.IncFilingRef Then
                                        ' include file reference for family tree maker linkage
                                        objIndiEvent = Me.ExportEvent(objEvent, objEventPerson, intSourceXREF, SyncExport.Document.PersonalFileID, dictLocationLookup, objDocument, Nothing)
                                    Else
                                        ' no file reference included
                                        objIndiEvent = Me.ExportEvent(objEvent, objEventPerson, intSourceXREF, "", dictLocationLookup, objDocument, Nothing)
                                    End If

                                Case modOpenDatabase.eFileInterfaceType.RootsMagic, modOpenDatabase.eFileInterfaceType.FHist
                                    ' Example: a shareable event with primary person P and witness
                                    ' W is exported under P only, while a non-shareable event is
                                    ' exported under both of them.
                                    If (objEvent.Shareable And objEventPerson.Primary) _
                                           Or Not objEvent.Shareable Then

                                        If objEventPerson.IncFilingRef Then
                                            ' include file reference for RootsMagic linkage
                                            objIndiEvent = Me.ExportEvent(objEvent, objEventPerson, intSourceXREF, SyncExport.Document.PersonalFileID, dictLocationLookup, objDocument, Nothing)
                                        Else
                                            ' no file reference
                                            objIndiEvent = Me.ExportEvent(objEvent, objEventPerson, intSourceXREF, "", dictLocationLookup, objDocument, Nothing)
                                        End If
                                    Else
                                        objIndiEvent = Nothing
                                    End If
                            End Select

                            If objIndiEvent IsNot Nothing Then
                                If boolImagePresent Then
                                    ' include image with event
                                    strImageFileName = SyncExport.ImageRec.FilePath.Trim

                                    If strImageFileName.Length > 0 Then
                                        strImageFileName = strImageFileName & "\" & SyncExport.ImageRec.FileName.Trim
                                    Else
                                        strImageFileName = SyncExport.ImageRec.FileName.Trim
                                    End If
                                    strImageCaption = SyncExport.ImageRec.Caption.Trim
                                    ' The media is attached to the event's detail before the event
                                    ' is added to the individual record.
                                    Me.ExportEventMedia(objIndiEvent.EventDetail, strImageCaption, strImageFileName, dictLocationLookup, objDocument)
                                End If
                                objIndiRecord.AddEvent(objIndiEvent)
                                lngEventCnt += 1
                            End If
                        End If
                    Next objEventPerson
                End If
            Next objEvent
            ' The logged count is that of objIndiRecord.Events, not lngEventCnt.
            MCommon.OutputToLog(String.Format("{0} Events exported for: {1} {2}", objIndiRecord.Events.Count, objPerson.Given, objPerson.Surname), , MCommon.eTypeLogMessage.Information, Me.logfilename)

            ' go through all family links to add the spouses and children to the individual,
            ' so that children not matched with families are not lost
            For Each childfam As familyChildLink In ChildLinks
                If childfam IsNot Nothing Then
                    Console.Write(String.Format("childID = {0}, indiID = {1}, famID = {2}" & vbCrLf, childfam.childID, objIndiRecord.XREF, childfam.famID))
                    If childfam.childID = objIndiRecord.XREF Then
                        objIndiRecord.Children.Add(New cGedcomChildToFamilyLink(childfam.famID))
                    End If
                End If
            Next

            ' Same matching for spouse links: each link whose spouseID equals this record's XREF
            ' adds a spouse-to-family link.
            For Each spousefam As familySpouseLink In SpouseLinks
                If spousefam IsNot Nothing Then
                    Console.Write(String.Format("spouseID = {0}, indiID = {1}, famID = {2}" & vbCrLf, spousefam.spouseID, objIndiRecord.XREF, spousefam.famID))
                    If spousefam.spouseID = objIndiRecord.XREF Then
                        objIndiRecord.Spouses.Add(New cGedcomSpouseToFamilyLink(spousefam.famID))
                    End If
                End If
            Next

            ' The record is added only after all of its names, events and links are in place.
            objDocument.AddIndiRecord(objIndiRecord)

        Next objPerson
        ' Syncing waits until every individual record has been built; people in the list whose
        ' Include flag is not set are exported but not synced.
        For Each objPerson2 As CBLPeople.Person In a_List
            If objPerson2.Include Then
                Me.SyncExportedPerson(objPerson2)
            End If

        Next objPerson2


        ' don't create families with one parent - make them into parent to parent links
        ' reset the count in case of early exit
        AddParentToParentlessFamilies(objDocument, colFamilyLinks, intSourceXREF)

        ' add all family records to the document
        For Each obj_fam As cGedcomFamRecord In colFamilyLinks
            ' Every family in the list is added, including those created for marriage events.
            objDocument.AddFamRecord(obj_fam)
        Next obj_fam

        ' we put repository and source objects into the document last, since
        ' references are made to them by events in the document - shared events
        ' tie into the first person processed
        If intRepoXREF > 0 Then
            objDocument.AddRepoRecord(objRepository)
        End If
        If intSourceXREF > 0 Then
            objDocument.AddSourRecord(objSourceRecord)
        End If

        Return objDocument

    End Function

    ''' <summary>
    ''' Resolves the sync file ID, looks the person up by UniqueID or by LinkedID, and copies the
    ''' database fields into the ByRef person. It returns whether a UniqueID is set after that copy.
    ''' </summary>
    Public Overridable Function GetExternalPersonByID(ByRef person As CBLPeople.Person) As Boolean Implements IExtDataAccess.GetExternalPersonByID
        ' select from database and return person.
        ' Any values entered in the person object
        ' should be retained unless read from database

        ' select data 
        ' custom class will override as necessary
        '
        If dsDataSet Is Nothing Then
            Me.FillDTMgrDataSet()
        End If
        Dim objPerson As CBLPeople.Person
        Dim objSyncMgr As New cDB_Sync
        Dim objSyncLink As cDB_Sync.SyncLink
        Dim objSyncFile As cDB_Sync.SyncFile

        ' -1 means the sync file ID is not resolved yet; once set, the field lets later calls skip
        ' this block.
        If mSyncFileID = -1 Then
            ' lookup file ID value base on path
            objSyncFile = objSyncMgr.SyncFileGet(Me.strFilePath)
            ' A file not yet registered (FileID -1) is added as the Legacy type and then read
            ' again to obtain its assigned ID; a registered file only has its update date
            ' refreshed.
            If objSyncFile.FileID = -1 Then
                objSyncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Legacy
                objSyncFile.SyncFilePath = Me.strFilePath
                objSyncFile.UpdateDate = Now.Date
                objSyncFile.UpdatedBy = MCommon.gstrUserName
                objSyncMgr.SyncFileManage(frmMain.enmActionTypes.atAdd, objSyncFile)
                objSyncFile = objSyncMgr.SyncFileGet(Me.strFilePath)
            Else
                objSyncFile.UpdateDate = Now.Date
                objSyncMgr.SyncFileManage(frmMain.enmActionTypes.atUpdate, objSyncFile)
            End If
            mSyncFileID = objSyncFile.FileID
        End If
        If Not String.IsNullOrEmpty(person.UniqueID) Then
            ' unique ID assigned. select using the unique ID.  
            ' With legacy data, the FSID value is probably stored in UniqueID
            '
            objPerson = Me.GetPersonByUniqueID(person.UniqueID)

        Else
            ' unique ID not assigned. Legacy rows will have the LinkedID
            ' assigned from the FSID value stored in UniqueID
            objPerson = Me.GetPersonByLinkedID(person.LinkedID)
        End If

        ' Only these fields are overwritten from the database; other values already on person,
        ' such as PersonID, are kept.
        person.Given = objPerson.Given
        person.Surname = objPerson.Surname
        person.BirthYear = objPerson.BirthYear
        person.DeathYear = objPerson.DeathYear
        person.MarriageYear = objPerson.MarriageYear
        person.MarriedNames = objPerson.MarriedNames
        person.Sex = objPerson.Sex
        person.Prefix = objPerson.Prefix
        person.Suffix = objPerson.Suffix
        person.LinkedID = objPerson.LinkedID
        person.UniqueID = objPerson.UniqueID
        person.AFN = objPerson.AFN
        person.RefNo = objPerson.RefNo
        person.FSID = objPerson.FSID

        ' Include is derived after the copy, so a lookup that returns an empty UniqueID excludes
        ' the person; the return value is this same flag.
        person.Include = Not String.IsNullOrEmpty(person.UniqueID)

        person.UpdateDate = Now.Date
        person.UpdatedBy = MCommon.gstrUserName

        ' LinkedID is compared as a string, so "12" passes and "0" or an empty value does not.
        ' PersonID is looked up only when it is still empty.
        If person.LinkedID > "0" And String.IsNullOrEmpty(person.PersonID) Then
            ' linkedid found, so look up cloozid 
            objSyncLink = objSyncMgr.SyncLinkGetBySyncID(Me.mSyncFileID, person.LinkedID, cDB_Sync.eSyncRecType.Person)
            ' A CloozID of 0 gives "-1"; any other value gives its text, so 42 becomes "42".
            person.PersonID = CStr(IIf(objSyncLink.CloozID = 0, "-1", objSyncLink.CloozID.ToString))
        Else
            If String.IsNullOrEmpty(person.PersonID) Then
                person.PersonID = "-1"
            End If
        End If



        Return person.Include

    End Function

    Public Overridable Function GetExternalSourceByID(ByRef source As CBLDoc.Source) As Boolean Implements IExtDataAccess.GetExternalSourceByID
        ' select from database and return source.
        Dim objSource As CBLDoc.Source

        If dsDataSet Is Nothing Then
            Me.FillDTMgrDataSet()
        End If

        ' A LegacyID below 1 returns False and leaves source untouched.
        If source.LegacyID < 1 Then
            ' new source record
            Return False
        Else
            objSource = GetSourceBySrcID(CStr(source.LegacyID))
            source.SourceID = objSource.SourceID
            source.SourceTitle = objSource.SourceTitle
            source.SourceLabel = objSource.SourceLabel
            source.BulkCapture = objSource.BulkCapture
            source.IDAR = objSource.IDAR
            source.tAuthor = objSource.tAuthor
            source.tRepository = objSource.tRepository
            source.tPublisher = objSource.tPublisher
            ' assign legacy values...
            source.LegacySrcTitle = source.SourceTitle
            source.LegacySrcAuthor = source.tAuthor
            source.LegacySrcPubl = source.tPublisher
            source.LegacySrcName = source.SourceLabel
            ' Returns True only when the looked-up source has a positive SourceID.
            Return source.SourceID > 0
        End If
    End Function
    Public Overridable Function GetExternalRepositoryByName(ByRef repos As CBLDoc.Repository) As Boolean Implements IExtDataAccess.GetExternalRepositoryByName

        ' select cloozdb record to be exported by name
        ' return temp dataset
        Dim objRepos As CBLDoc.Repository

        If dsDataSet Is Nothing Then
            Me.FillDTMgrDataSet()
        End If

        ' select repository by name
        If repos.ExtID > -1 Then
            ' repository ID is available for search
            objRepos = Me.GetRepositoryByID(repos.ExtID)
        Else
            ' repository name is available for search
            objRepos = Me.GetRepositoryByName(repos.AddrName)
        End If

        repos.IDAR = objRepos.IDAR
        repos.AddrName = objRepos.AddrName
        repos.Address1 = objRepos.Address1
        repos.Address2 = objRepos.Address2
        repos.City = objRepos.City
        repos.State = objRepos.State
        repos.ZipCode = objRepos.ZipCode
        repos.Country = objRepos.Country
        repos.Phone1 = objRepos.Phone1
        repos.Phone2 = objRepos.Phone2
        repos.Email = objRepos.Email
        repos.HomePage = objRepos.HomePage
        repos.AddrNotes = objRepos.AddrNotes
        ' Returns True only when the looked-up repository has a positive IDAR.
        Return repos.IDAR > 0

    End Function
    ''' <summary>
    ''' Returns a reader over a copy of the family rows in which either spouse is the given person.
    ''' ID prefixes are stripped, and each spouse's given name and surname are filled in from
    ''' tblPeople.
    ''' </summary>
    Public Function GetReaderForMarriages(ByVal idir As String) As IDataReader
        'family rows for marriage events where either person specified is a husband or wife
        If String.IsNullOrEmpty(idir) Then
            ' Callers get Nothing for an empty or null ID, so they must check the result before
            ' reading.
            Return Nothing
        Else

            Dim strSQL As String
            Dim FamRows() As System.Data.DataRow
            Dim SearchResultsRow As System.Data.DataRow
            Dim HusbRows() As System.Data.DataRow
            Dim WifeRows() As System.Data.DataRow
            Dim strSurname As String
            Dim strGiven As String
            Dim HusbRow As System.Data.DataRow
            Dim indiRow As System.Data.DataRow
            Dim idirString As String
            Dim tblPeople As DataTable
            Dim tblFamiliesClone As DataTable
            Dim drReader As DataTableReader

            tblPeople = dsDataSet.Tables("tblPeople")
            ' Clone copies only the schema, so tblFamilies itself is never modified; rows are
            ' built fresh below.
            tblFamiliesClone = dsDataSet.Tables("tblFamilies").Clone()

            ' Example: idir "5" gives "IDIRHusb = 'I5' or IDIRWife = 'I5'"; single quotes in idir
            ' are doubled so the filter stays valid.
            strSQL = "IDIRHusb = 'I" & idir.Replace("'", "''") & "' or IDIRWife = 'I" & idir.Replace("'", "''") & "'"
            FamRows = dsDataSet.Tables("tblFamilies").Select(strSQL)
            For Each HusbRow In FamRows
                indiRow = tblFamiliesClone.NewRow
                indiRow("ID") = HusbRow("ID")
                ' Replace removes every F in the value, not just a leading one, so "F3" becomes
                ' "3".
                indiRow("IDMR") = HusbRow("IDMR").Replace("F", "")
                indiRow("IDIRHusb") = HusbRow("IDIRHusb").Replace("I", "")
                indiRow("HusbOrder") = HusbRow("HusbOrder")
                idirString = HusbRow("IDIRHusb").ToString.Replace("I", "")
                idirString = idirString.Replace("P", "")
                If Not String.IsNullOrEmpty(idirString) Then
                    HusbRows = tblPeople.Select("LinkedID = " & idirString)
                    strSurname = ""
                    strGiven = ""
                    ' When several people share the LinkedID, the last row wins; no match or an
                    ' empty ID leaves both names empty.
                    For Each SearchResultsRow In HusbRows
                        strSurname = SearchResultsRow("Surname").ToString
                        strGiven = SearchResultsRow("Given").ToString
                    Next
                Else
                    strSurname = ""
                    strGiven = ""
                End If
                indiRow("HusbSurname") = strSurname
                indiRow("HusbGivenName") = strGiven

                indiRow("IDIRWife") = HusbRow("IDIRWife").Replace("I", "")
                indiRow("WifeOrder") = HusbRow("WifeOrder")
                ' Same stripping and name lookup as for the husband, applied to the wife's ID.
                idirString = HusbRow("IDIRWife").ToString.Replace("I", "")
                idirString = idirString.Replace("P", "")
                If Not String.IsNullOrEmpty(idirString) Then
                    WifeRows = tblPeople.Select("LinkedID = " & idirString)
                    strSurname = ""
                    strGiven = ""
                    For Each SearchResultsRow In WifeRows
                        strSurname = SearchResultsRow("Surname").ToString
                        strGiven = SearchResultsRow("Given").ToString
                    Next
                Else
                    strSurname = ""
                    strGiven = ""
                End If
                indiRow("WifeSurname") = strSurname
                indiRow("WifeGivenName") = strGiven

                ' Each matching family row produces exactly one row in the copy, in the order
                ' returned by Select.
                tblFamiliesClone.Rows.Add(indiRow)
            Next
            ' The reader reads the copied rows in the order they were added.
            drReader = tblFamiliesClone.CreateDataReader
            Return drReader

        End If

    End Function
#End Region

End Class
