' Exports one document held in a CSyncExport into the external genealogy file this class reads and
' writes: people, citations, events and family links. It first makes sure the file has an entry in
' the sync-file table. It then exports a repository and a source if they are selected. The source
' ID (IDSS) gates every citation step and is passed to event, marriage and family exports. Each
' included person is merged field by field with the record at the same position in
' SyncExport.ExternalDBPeople, written with ExportPerson, and recorded in mtransPersIDtoID and
' mtransPersIDtoIDIR. Events are then sorted into type codes, and families are linked to an
' existing marriage record or to a new one with child records. Both maps and mbExportError are
' class state that is reset at the start of each call.
Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    'Legacy settings

    'Event Ref Types
#Region "Export Document"

    ''' <summary>
    ''' The function assigns True only at its end and never assigns False. A skipped event or family
    ''' shows up only in the log and, for some cases, in mbExportError. Exceptions raised outside
    ''' the single Try block further down are not caught and reach the caller.
    ''' </summary>
    Public Function ExportDocument(ByRef SyncExport As CSyncExport) As Boolean Implements IExtDataAccess.ExportDocument
        Dim iEffectiveEventCount As Integer
        Dim IDET As Integer
        Dim IDType As Byte
        Dim PID As Integer
        Dim iPindex As Integer
        Dim iExternalDBPindex As Integer
        Dim sCitName As EventPerson
        Dim sCitUnspec As EventPerson
        Dim cDB As cDB_Sync

        Dim iRIN As Integer
        Dim iRINF As Integer
        Dim iRINM As Integer
        Dim iDCRIN As Integer
        Dim name As String
        Dim sDate As String
        Dim fmember As cFamilyMember

        Dim sFatherSex As String
        Dim sMotherSex As String
        Dim sFatherFirst As String
        Dim sMotherFirst As String
        Dim iBD As Integer
        Dim iDD As Integer
        Dim iOrdF As Integer
        Dim iOrdM As Integer

        Dim sFatherDate As String
        Dim sMotherDate As String
        Dim iFMY As Integer
        Dim iMMY As Integer

        Dim oEvent As DocumentEvent
        Dim evPers As EventPerson
        Dim oCPeople As CBLPeople
        Dim oPerson As CBLPeople.Person
        Dim oExtPerson As CBLPeople.Person
        Dim SyncFile As cDB_Sync.SyncFile
        Dim Doc As CBLDoc.Document
        Dim Image As CBLImage.ImageStruct
        Dim Source As CBLDoc.Source

        Dim FamList As cFamily

        ' Reset error flag
        Dim IDSR As Integer = 0
        Dim IDSS As Integer = 0
        ' cDB_Sync is given the file path and a reference back to this object before the sync-file
        ' lookups below use it.
        cDB = New cDB_Sync()
        cDB.CurrentExternalDBPath = strFilePath
        cDB.ExternalDBAccess = Me

        ' Per-export state is reset here. The two person maps are cleared so entries from an
        ' earlier export cannot be matched by the family step's lookup of husband and wife IDs.
        mbExportError = False
        mbDocumentExportInProgress = True
        mtransPersIDtoID.Clear()
        mtransPersIDtoIDIR.Clear()
        oCPeople = New CBLPeople()

        '**************
        ' Get/Add the Clooz File ID for this Legacy file (cSyncFiles Table)
        '**************
        If mSyncFileID = -1 Then
            ' mSyncFileID of -1 means the file has not been resolved yet. Once it is set, later
            ' exports through the same object skip this whole block.
            SyncFile = cDB.SyncFileGet(strFilePath)
            ' FileID -1 means SyncFileGet found no row for this path. After the add, the row is
            ' read again so that SyncFile.FileID holds the ID the table assigned rather than -1.
            If SyncFile.FileID = -1 Then
                'Need to add the sync file from the cloozId
                SyncFile.SyncFileType = modOpenDatabase.eFileInterfaceType.Legacy ' == Legacy type
                SyncFile.SyncFilePath = strFilePath
                SyncFile.UpdateDate = Now.Date
                SyncFile.UpdatedBy = MCommon.gstrUserName
                cDB.SyncFileManage(frmMain.enmActionTypes.atAdd, SyncFile)
                SyncFile = cDB.SyncFileGet(strFilePath)
            Else
                ' An existing row only has its UpdateDate moved to today.
                SyncFile.UpdateDate = Now.Date
                cDB.SyncFileManage(frmMain.enmActionTypes.atUpdate, SyncFile)
            End If
            mSyncFileID = SyncFile.FileID
        End If
        '***************
        ' Add Repository IF not present in Legacy (F_IDAR set during "CheckForExistingExport") (SR table)
        '***************
        If SyncExport.IncRepos Then
            MCommon.OutputToLog(String.Format("Exporting Repository: '{0}'.", SyncExport.Repository.AddrName), "", MCommon.eTypeLogMessage.Information, logfilename)
            ' When the repository is not included, IDSR stays 0 and that 0 is written into
            ' Source.IDAR below.
            IDSR = ExportRepository(SyncExport)
        End If

        '**************
        ' Add Source Record (from Citation Name or Unspecified) IF not already in Legacy (S table)
        '**************
        If SyncExport.IncSource Then
            ' Source is read out, changed and assigned back, so the repository ID is certain to
            ' reach SyncExport.Source before ExportSource reads it.
            Source = SyncExport.Source
            Source.IDAR = IDSR
            SyncExport.Source = Source
            MCommon.OutputToLog(String.Format("Exporting Source: '{0}'.", Source.SourceTitle), "", MCommon.eTypeLogMessage.Information, logfilename)
            ' IDSS stays 0 when no source is exported. Both citation blocks in the person loop
            ' need IDSS > 0.
            IDSS = ExportSource(SyncExport)
        End If

        '*************
        'cycle thru list of people:
        ' First adding any new people and then adding events
        '*************
        iExternalDBPindex = 0

        ' NewPerson becomes True as soon as any selected field (Inc flag set) comes from the
        ' document. ExportPerson receives it for each person. Marriage year never sets it.
        Dim NewPerson As Boolean = False

        ' SyncExport.People and SyncExport.ExternalDBPeople are paired by position.
        ' iExternalDBPindex moves forward once per person, included or not, so the pairing holds.
        For Each oPerson In SyncExport.People
            NewPerson = False
            If oPerson.Include Then

                MCommon.OutputToLog(String.Format("Exporting: {0} {1}", oPerson.Given, oPerson.Surname), "", MCommon.eTypeLogMessage.Information, logfilename)

                ' This will be the person record in Legacy ??
                oExtPerson = SyncExport.ExternalDBPeople.Item(iExternalDBPindex)

                'compare the two records
                With oPerson
                    ' A non-empty UniqueID means the person already has a match in the external
                    ' file. For each field whose Inc flag is off, the external value replaces the
                    ' document's. Example: if only IncGiven is True, Given keeps the document's
                    ' value, every other field takes the external one, and NewPerson is True.
                    If oExtPerson.UniqueID > "" Then
                        ' Person is already in Legacy database
                        .IsLiving = oExtPerson.IsLiving
                        ' Select first name, last name, prefix, suffix,
                        ' sex, life status, birth, death, and refno each individually
                        ' If blank, then set to blank in Clooz copy
                        If Not .IncGiven Then
                            .Given = oExtPerson.Given
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSurname Then
                            .Surname = oExtPerson.Surname
                        Else
                            NewPerson = True
                        End If
                        If Not .IncPrefix Then
                            .Prefix = oExtPerson.Prefix
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSuffix Then
                            .Suffix = oExtPerson.Suffix
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSex Then
                            .Sex = oExtPerson.Sex
                        Else
                            NewPerson = True
                        End If
                        If Not .IncBirth Then
                            .BirthYear = oExtPerson.BirthYear
                        Else
                            NewPerson = True
                        End If
                        If Not .IncDeath Then
                            .DeathYear = oExtPerson.DeathYear
                        Else
                            NewPerson = True
                        End If
                        If Not .IncRefNo Then
                            ' mAdvancedExport = 1 sends the external RefNo into AlternatePersonID
                            ' and leaves RefNo untouched. The AFN block does the same for
                            ' mAdvancedExport = 2.
                            If mAdvancedExport = 1 Then  ' create new record if using the alternate person ID field
                                .AlternatePersonID = oExtPerson.RefNo
                            Else
                                .RefNo = oExtPerson.RefNo
                            End If

                        Else
                            NewPerson = True
                        End If
                        If Not .IncAFN Then
                            If mAdvancedExport = 2 Then  ' create new record if using the alternate person ID field
                                .AlternatePersonID = oExtPerson.AFN
                            Else
                                .AFN = oExtPerson.AFN
                            End If
                        Else
                            NewPerson = True
                        End If
                        If Not .IncMarriage Then
                            .MarriageYear = oExtPerson.MarriageYear
                        End If
                    Else
                        ' Person is not in Legacy database
                        ' Selectively copy First name etc. ..
                        If Not .IncGiven Then
                            .Given = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSurname Then
                            .Surname = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncPrefix Then
                            .Prefix = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSuffix Then
                            .Suffix = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncSex Then
                            .Sex = "?"
                        Else
                            NewPerson = True
                        End If
                        If Not .IncBirth Then
                            .BirthYear = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncDeath Then
                            .DeathYear = ""
                        Else
                            NewPerson = True
                        End If
                        If Not .IncRefNo Then
                            If mAdvancedExport = 1 Then  ' create new record if using the alternate person ID field
                                .AlternatePersonID = ""
                            Else
                                .RefNo = ""
                            End If
                        Else
                            NewPerson = True
                        End If
                        If Not .IncAFN Then
                            If mAdvancedExport = 2 Then  ' create new record if using the alternate person ID field
                                .AlternatePersonID = ""
                            Else
                                .AFN = ""
                            End If
                        Else
                            NewPerson = True
                        End If
                        If Not .IncMarriage Then
                            .MarriageYear = ""
                        End If
                    End If

                    'limit some value lengths.
                    LimitStringLength(.Prefix, 120)
                    LimitStringLength(.Suffix, 120)
                    LimitStringLength(.Surname, 120)
                    LimitStringLength(.Given, 120)
                    LimitStringLength(.BirthYear, 100)
                    LimitStringLength(.DeathYear, 100)
                    LimitStringLength(.RefNo, 50)
                    LimitStringLength(.AFN, 20)

                    'Get Given, without prefixes
                    .Given = oCPeople.GivenNameSansTitles(oPerson)

                    'fields so quotes can be added to the stings
                    .Surname = QuoteDoubler(.Surname)
                    .Given = QuoteDoubler(.Given)
                    .Prefix = QuoteDoubler(.Prefix)
                    .Suffix = QuoteDoubler(.Suffix)

                    ' No name variants
                    .MarriedNames = ""
                    .AltSurnames = ""

                    'put in quotes for numbers and dates
                    .BirthYear = QuoteDoubler(.BirthYear)
                    .DeathYear = QuoteDoubler(.DeathYear)
                    .MarriageYear = QuoteDoubler(.MarriageYear)
                    .RefNo = QuoteDoubler(.RefNo)
                    .AFN = QuoteDoubler(.AFN)

                    'Add Person
                    PID = 0
                    ' Only a positive PID counts as success. On failure the person gets no entry
                    ' in either map and SyncExport is not updated, so later steps that look this
                    ' person up find nothing.
                    PID = ExportPerson(oPerson, NewPerson)

                    If PID > 0 Then
                        ' The first map turns the document person ID into the returned PID. The
                        ' second turns it into the LinkedID read after ExportPerson returns, which
                        ' is the value the family step uses as a record number.
                        mtransPersIDtoID.Add(oPerson.PersonID, PID)
                        mtransPersIDtoIDIR.Add(oPerson.PersonID, oPerson.LinkedID)
                        'update rins by cloozid
                        SyncExport.UpdateRINSbyCloozID(oPerson.PersonID, oPerson.LinkedID)
                    End If
                    '*************
                    iEffectiveEventCount = 0

                    'get the events in the doc to create the indiv/obj events
                    For Each oEvent In SyncExport.Events
                        If oEvent.Include Then
                            iEffectiveEventCount += 1
                        End If
                    Next oEvent
                    '*****************
                    'Event Source Detail
                    '*****************
                    If IDSS > 0 And oPerson.IncCiteName Then
                        sCitName = New EventPerson
                        sCitName.CloozPersonID = oPerson.PersonID
                        Doc = SyncExport.Document
                        If String.IsNullOrEmpty(Doc.PersonalFileID) Then
                            sCitName.IncFilingRef = False
                        Else
                            sCitName.IncFilingRef = True
                            sCitName.FilingRef = "Clooz Pers. File ID: " & Doc.PersonalFileID
                        End If
                        ' don't allow any other source citation info
                        sCitName.SrcDetail.IncSrcComment = False
                        sCitName.SrcDetail.IncSrcDetail = True
                        sCitName.SrcDetail.SourceDetail = ""
                        sCitName.SrcDetail.SourceDetailComment = ""

                        '>> If you have created a citation source name (even though you may not include it), its full citation should be included in the Source Detail
                        '>> for any events from persons from whose record you use the Citation Named Source properties

                        sCitName.SrcDetail.IncSrcMedia = False
                        If SyncExport.Events.Count > 0 Then
                            sCitName.SrcDetail.SourceDetail = FindSrcDetail(SyncExport, oPerson.PersonID)

                        End If
                        ' GetFullCitation receives the EventPerson after SourceDetail is filled,
                        ' so the full citation can draw on that text.
                        sCitName.SrcDetail.FullCitation = GetFullCitation(IDSS, sCitName)
                        ' Media is attached only when CiteMedia exists and is not empty. Otherwise
                        ' IncSrcMedia stays False.
                        If Not SyncExport.CiteMedia Is Nothing AndAlso SyncExport.CiteMedia.Count > 0 Then
                            ' Allow media for citation name to be uploaded
                            sCitName.SrcDetail.IncSrcMedia = True
                            sCitName.SrcDetail.SourceDetailMedia = SyncExport.CiteMedia
                        End If
                        ' The third argument is 1 here and 0 in the unspecified-citation call
                        ' below. That flag tells the two kinds of source detail apart for the same
                        ' source and person.
                        AddSourceDetail(IDSS, oPerson.LinkedID, 1, sCitName)

                    End If
                    '*******************
                    If IDSS > 0 And oPerson.IncCiteUnspecified Then
                        sCitUnspec = New EventPerson
                        sCitUnspec.CloozPersonID = oPerson.PersonID
                        sCitUnspec.SrcDetail.IncSrcComment = True
                        sCitUnspec.SrcDetail.SourceDetailComment = oPerson.citeunspecifiedcomment

                        Doc = SyncExport.Document
                        If String.IsNullOrEmpty(Doc.PersonalFileID) Then
                            sCitUnspec.IncFilingRef = False
                        Else
                            sCitUnspec.IncFilingRef = True
                            sCitUnspec.FilingRef = "Clooz Pers. File ID: " & Doc.PersonalFileID
                        End If
                        sCitUnspec.SrcDetail.IncSrcDetail = True
                        sCitUnspec.SrcDetail.IncSrcMedia = False
                        If Not SyncExport.CiteMedia Is Nothing AndAlso SyncExport.CiteMedia.Count > 0 Then
                            ' Allow media for citation name to be uploaded
                            sCitUnspec.SrcDetail.IncSrcMedia = True
                            sCitUnspec.SrcDetail.SourceDetailMedia = SyncExport.CiteMedia
                        End If
                        ' Unlike the name citation, this branch sets SourceDetail to blank
                        ' explicitly when there are no events.
                        If SyncExport.Events.Count > 0 Then
                            sCitUnspec.SrcDetail.SourceDetail = FindSrcDetail(SyncExport, oPerson.PersonID)
                        Else : sCitUnspec.SrcDetail.SourceDetail = ""
                        End If
                        ' Media is attached before GetFullCitation here, while the name branch
                        ' attaches it afterwards. In both branches SourceDetail is filled before
                        ' the citation is built.
                        sCitUnspec.SrcDetail.FullCitation = GetFullCitation(IDSS, sCitUnspec)


                        AddSourceDetail(IDSS, oPerson.LinkedID, 0, sCitUnspec)

                    End If

                End With
            End If

            ' The increment sits outside the Include check, which keeps the external-record index
            ' aligned for excluded people too.
            iExternalDBPindex += 1
        Next oPerson

        '*************
        'Now add any events...
        '*************
        iPindex = -1
        ' iPindex starts at -1 and rises at the top of every pass, before any Continue For. It
        ' therefore always matches oEvent's position in SyncExport.Events, which is what the
        ' logging and ExportEvent rely on.
        For Each oEvent In SyncExport.Events
            iPindex += 1
            Image = SyncExport.Image()
            If Not String.IsNullOrEmpty(Image.File) Then
                ExportImage(SyncExport)
                oEvent.Include = False
            End If

            If Not oEvent.Include Then
                Continue For
            End If

            ' An event with no type name cannot be matched to an event type. It is logged with its
            ' type ID, sets the error flag, and is skipped without stopping the loop.
            If String.IsNullOrEmpty(oEvent.EventTypeName) Then
                mbExportError = True
                MCommon.OutputToLog("Export of event failed because event name was blank.", _
                                    String.Format("Event Type ID: {0}", oEvent.EventTypeID), _
                                    MCommon.eTypeLogMessage.Error, logfilename)
                Continue For
            End If

            ' Any type above GenericEventType indexes LegacyEventNames by its enum value. The array
            ' must hold an entry for each such value, or this throws IndexOutOfRangeException.
            If oEvent.CloozEventType > CloozEventType.GenericEventType Then ' not custom so legacy
                oEvent.EventTypeName = LegacyEventNames(oEvent.CloozEventType)
            End If


            ' Type codes: Birth 1, Death 3, Burial or Buried 4, Marriage 20, anything else
            ' IDERTYPE_INDIV_EVENTS. Baptism and Christening compete for code 2 through
            ' mbLegacyUseBaptism. When it is True, Baptism gets 2 and Christening becomes an
            ' individual event with bAddAsIndEvent set. When it is False, the two swap.
            Dim bAddAsIndEvent As Boolean = False
            'get the eventType: indiveveent or baptism
            If oEvent.EventTypeName = "Birth" Then
                IDType = 1 ' indiv
            ElseIf oEvent.EventTypeName = "Death" Then
                IDType = 3 ' indiv
            ElseIf oEvent.EventTypeName = "Christening" Or oEvent.EventTypeName = "Baptism" Then
                If oEvent.EventTypeName = "Baptism" Then
                    If mbLegacyUseBaptism Then
                        IDType = 2 ' baptism
                    Else
                        IDType = IDERTYPE_INDIV_EVENTS ' indiv
                        bAddAsIndEvent = True
                    End If
                Else
                    If mbLegacyUseBaptism = False Then
                        IDType = 2 ' baptism
                    Else
                        IDType = IDERTYPE_INDIV_EVENTS ' indiv
                        bAddAsIndEvent = True
                    End If
                End If
            ElseIf oEvent.EventTypeName = "Burial" Or oEvent.EventTypeName = "Buried" Then
                IDType = 4 ' indiv
            ElseIf oEvent.EventTypeName = "Marriage" Then
                IDType = 20 ' FAMEVENT
            Else
                IDType = IDERTYPE_INDIV_EVENTS 'indiv otherwise
            End If
            '********************
            'Creates the Event Type in the ET table if one doesn't exist
            IDET = GetEventType(oEvent, bAddAsIndEvent)
            If IDET <= 0 Then
                Continue For
            End If

            ' Code 20 goes to ExportMarriage, which receives the event object. Every other code
            ' goes to ExportEvent, which receives the event's index instead.
            If IDType = 20 Then
                MCommon.OutputToLog(String.Format("Exporting Marriage Event: {0}", SyncExport.Events(iPindex).EventTypeName), _
                           String.Format("EIndex: {0}, IDType: {1}, IDET: {2}, IDSR: {3}", iPindex, IDType, IDET, IDSS), _
                           MCommon.eTypeLogMessage.Information, logfilename)
                oEvent = SyncExport.Events(iPindex)
                ExportMarriage(SyncExport, oEvent, IDET, IDType, IDSS)
            Else
                MCommon.OutputToLog(String.Format("Exporting Event: {0}", SyncExport.Events(iPindex).EventTypeName), _
                           String.Format("EIndex: {0}, IDType: {1}, IDET: {2}, IDSR: {3}", iPindex, IDType, IDET, IDSS), _
                           MCommon.eTypeLogMessage.Information, logfilename)
                ExportEvent(SyncExport, iPindex, IDET, IDType, IDSS)
            End If
        Next oEvent
        'add families
        For Each FamList In SyncExport.FamilyList
            ' A family with fewer than two members is logged and skipped, so no marriage or child
            ' record is made from one person.
            If FamList.Count <= 1 Then
                MCommon.OutputToLog(String.Format("Skipped Family '{0}' due to insufficient number of family members ({1}).", MCommon.QuoteDoubler(FamList.FamilyName), FamList.Count), "", MCommon.eTypeLogMessage.Information, logfilename)
                Continue For
            Else
                MCommon.OutputToLog(String.Format("Setting up Marriages and Parent/Child relationships (families) for '{0}'.", MCommon.QuoteDoubler(FamList.FamilyName)), "", MCommon.eTypeLogMessage.Information, logfilename)
            End If

            ' These variables are declared for the whole function. Resetting them stops one
            ' family's parents, sexes or record numbers from leaking into the next.
            iRINF = 0
            iRINM = 0
            sFatherSex = ""
            sMotherSex = ""
            name = ""
            sDate = ""
            iBD = 0
            iOrdM = 0
            iOrdF = 0
            iDCRIN = 0
            iDD = 0
            iRIN = 0
            '****************
            'If Family already has a marriage record, then do this
            'otherwise go to other process
            If FamList.MRIN > 0 Then
                MCommon.OutputToLog(String.Format("{0} family is already in Legacy.", FamList.FamilyName), "", MCommon.eTypeLogMessage.Information, logfilename)
                ' Only active members with a positive CloozID take part. The first Parent fills
                ' iRINF and the second fills iRINM; any further parents are ignored. iOrdM and
                ' iOrdF are the husband and wife candidates, later written as "Husb" and "Wife".
                For Each fmember In FamList
                    If Not SyncExport.IsActivePerson(fmember.CloozID) Then
                        Continue For
                    End If

                    If fmember.FamilyPsn = "Parent" And fmember.CloozID > 0 Then
                        If iRINF = 0 Then
                            iRINF = fmember.RIN
                            ' Get the date from IR header
                            getIRdetails(iRINF, name, sDate, iBD, sFatherSex, iDD, iRIN)

                            If iRINF > 0 Then
                                If sFatherSex = "M" Then
                                    If iOrdM = 0 And Not (iOrdF = iRINF) Then
                                        iOrdM = iRINF
                                    End If
                                ElseIf sFatherSex = "F" Then
                                    If iOrdF = 0 And Not (iOrdM = iRINF) Then
                                        iOrdF = iRINF
                                    End If
                                End If
                            End If

                        ElseIf iRINM = 0 Then
                            iRINM = fmember.RIN
                            ' The second parent goes through the same placement by sex as the
                            ' first. Its sex goes into sMotherSex, though either parent may be
                            ' male or female.
                            getIRdetails(iRINM, name, sDate, iBD, sMotherSex, iDD, iRIN)

                            If iRINM > 0 Then
                                If sMotherSex = "M" Then
                                    If iOrdM = 0 And Not (iOrdF = iRINM) Then
                                        iOrdM = iRINM
                                    End If

                                ElseIf sMotherSex = "F" Then
                                    If iOrdF = 0 And Not (iOrdM = iRINM) Then
                                        iOrdF = iRINM
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next fmember

                ' Set up marriage data
                iFMY = 0
                iMMY = 0
                ' Parents whose sex placed them nowhere (for example "?") now take whichever slot
                ' is free, husband first. Example: iRINF 12 with sex "?" and iRINM 15 with sex "F"
                ' give iOrdF 15 from the loop, then iOrdM 12 here.
                If iRINF > 0 Or iRINM > 0 Then
                    ' Set up Marriage record
                    ' Get marriage information
                    ' Process existing marriage record
                    If iRINF > 0 And Not (iRINF = iOrdM Or iRINF = iOrdF) Then
                        If iOrdM = 0 Then
                            iOrdM = iRINF
                        ElseIf iOrdF = 0 Then
                            iOrdF = iRINF
                        End If
                    End If
                    If iRINM > 0 And Not (iRINM = iOrdM Or iRINM = iOrdF) Then
                        If iOrdM = 0 Then
                            iOrdM = iRINM
                        ElseIf iOrdF = 0 Then
                            iOrdF = iRINM
                        End If
                    End If

                    ' getMRdetails reads the record's current husband (iFMY) and wife (iMMY). If
                    ' it returns False, the family's record is left unchanged and an error is
                    ' logged.
                    If getMRdetails(FamList.MRIN, iFMY, sFatherFirst, sFatherDate, iMMY, sMotherFirst, sMotherDate) Then
                        ' With both slots empty, each candidate is written into its slot. Nothing
                        ' is written for a candidate that is still 0.
                        If iFMY = 0 And iMMY = 0 Then
                            If iOrdM > 0 Then
                                iFMY = iOrdM
                                UpdateMRRec(FamList.MRIN, iFMY, "Husb")
                            End If
                            If iOrdF > 0 Then
                                iMMY = iOrdF
                                UpdateMRRec(FamList.MRIN, iMMY, "Wife")
                            End If
                        ElseIf iFMY = 0 Or iMMY = 0 Then
                            If iFMY = 0 Then ' wife exists but not husb.  Need to compare with iOrdM & iOrdF to determine which value to place
                                If iOrdM = iMMY Then
                                    iFMY = iOrdF
                                    UpdateMRRec(FamList.MRIN, iFMY, "Husb")
                                Else
                                    iFMY = iOrdM
                                    UpdateMRRec(FamList.MRIN, iFMY, "Husb")
                                End If

                            ElseIf iMMY = 0 Then ' husb exists but not wife
                                If iOrdF = iFMY Then
                                    iMMY = iOrdM
                                    UpdateMRRec(FamList.MRIN, iMMY, "Wife")
                                Else
                                    iMMY = iOrdF
                                    UpdateMRRec(FamList.MRIN, iMMY, "Wife")
                                End If
                            End If

                        Else
                            ' When both slots are filled, the record is never changed. Any
                            ' candidate that is neither spouse is only logged as a conflict.
                            If iOrdM > 0 And Not (iOrdM = iFMY Or iOrdM = iMMY) Then
                                MCommon.OutputToLog(String.Format("Processing Family: {0}", FamList.FamilyName), _
                                            String.Format("Conflict exists:  MRIN {0} with RINs {1} and {2} does not contain {3}.",
                                                          FamList.MRIN, iFMY, iMMY, iOrdM),
                                            MCommon.eTypeLogMessage.Error, logfilename)
                            End If
                            If iOrdF > 0 And Not (iOrdF = iFMY Or iOrdF = iMMY) Then
                                MCommon.OutputToLog(String.Format("Processing Family: {0}", FamList.FamilyName), _
                                           String.Format("Conflict exists:  MRIN {0} with RINs {1} and {2} does not contain {3}.",
                                                         FamList.MRIN, iFMY, iMMY, iOrdF),
                                           MCommon.eTypeLogMessage.Error, logfilename)
                            End If

                        End If
                    Else
                        ' Error reading marriage record
                        MCommon.OutputToLog(String.Format("Processing Family: {0}", FamList.FamilyName), _
                                   String.Format("Error reading marriage record for MRIN {0}.", FamList.MRIN), _
                                   MCommon.eTypeLogMessage.Error, logfilename)

                    End If
                End If

                ' Each active child with a positive CloozID is linked to the marriage only when
                ' CR_Exists reports no child record yet. That prevents duplicate links when the
                ' same family is exported again.
                For Each fmember In FamList
                    If Not SyncExport.IsActivePerson(fmember.CloozID) Then
                        Continue For
                    End If

                    If fmember.CloozID > 0 Then
                        If fmember.FamilyPsn = "Child" And Not CR_Exists(fmember.RIN, FamList.MRIN, iDCRIN) Then
                            Call AddCRRec(fmember.RIN, FamList.MRIN)
                            UpdateIRPrefParents(FamList.MRIN, fmember.RIN, False)
                        End If
                    End If
                Next fmember
            Else 'no other form then addMarr picks up the husb/wife
                ' No marriage record exists yet. The event built here becomes the marriage event
                ' handed to AddMRRec.
                MCommon.OutputToLog(String.Format("Starting new {0} family.", MCommon.QuoteDoubler(FamList.FamilyName)), "", MCommon.eTypeLogMessage.Information, logfilename)

                Dim frmid As Integer
                Dim fmid As Integer

                frmid = 0
                fmid = 0
                oEvent = New DocumentEvent
                oEvent.EventPersons = New List(Of EventPerson)
                oEvent.IncMedia = False

                ' Every member is added to the event as a primary person with no source detail,
                ' media or filing reference. This happens before the active check, so inactive
                ' members are in the event too.
                For Each fmember In FamList
                    evPers = New EventPerson
                    evPers.CloozPersonID = fmember.CloozID
                    evPers.Include = True
                    evPers.Primary = True
                    evPers.SrcDetail.IncSrcComment = False 'default want to just include the filling ref
                    evPers.SrcDetail.IncSrcDetail = False
                    evPers.SrcDetail.IncSrcMedia = False
                    evPers.IncFilingRef = False
                    ' Mark for inclusion
                    oEvent.EventPersons.Add(evPers)
                    If Not SyncExport.IsActivePerson(fmember.CloozID) Then
                        Continue For
                    End If

                    'is a person
                    If fmember.FamilyPsn = "Parent" Then
                        If iRINF = 0 Then
                            iRINF = fmember.RIN

                            frmid = fmember.CloozID
                            ' Get the date from IR header
                            getIRdetails(iRINF, name, sDate, iBD, sFatherSex, iDD, iRIN)

                            If iRINF > 0 Then
                                If sFatherSex = "M" Then
                                    iOrdM = iRINF
                                ElseIf sFatherSex = "F" Then
                                    iOrdF = iRINF
                                End If
                            End If

                        ElseIf iRINM = 0 Then
                            iRINM = fmember.RIN

                            fmid = fmember.CloozID
                            getIRdetails(iRINM, name, sDate, iBD, sMotherSex, iDD, iRIN)

                            If iRINM > 0 Then
                                If sMotherSex = "M" Then
                                    If iOrdM = 0 Then
                                        iOrdM = iRINM
                                    ElseIf iOrdF = 0 Then
                                        iOrdF = iRINM
                                    End If
                                ElseIf sMotherSex = "F" Then
                                    If iOrdF = 0 Then
                                        iOrdF = iRINM
                                    ElseIf iOrdM = 0 Then
                                        iOrdM = iRINM
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next fmember

                ' With no parent RIN at all, a blank person is created and its LinkedID becomes
                ' the husband, so the marriage record has at least one spouse. That creation is
                ' the only step here wrapped in error handling.
                If iRINF = 0 And iRINM = 0 Then
                    Try
                        'gather relationship information
                        If (oEvent.EventPersons.Count > 0) Then
                            Dim AddPerson As New CBLPeople.Person

                            AddPerson.Surname = ""
                            AddPerson.Given = ""

                            AddPerson.Surname = ""
                            AddPerson.Given = ""
                            AddPerson.Prefix = ""
                            AddPerson.Suffix = ""

                            AddPerson.MarriedNames = ""
                            AddPerson.AltSurnames = ""

                            AddPerson.BirthYear = ""
                            AddPerson.DeathYear = ""
                            AddPerson.MarriageYear = ""

                            AddPerson.RefNo = ""
                            AddPerson.AFN = ""

                            AddPersonToLegacy(AddPerson)

                            iOrdM = AddPerson.LinkedID
                            iOrdF = 0
                        End If
                    Catch ex As Exception
                        If mbDocumentExportInProgress Then
                            mbExportError = True ' Flag export error
                            MCommon.OutputToLog(String.Format("Error exporting parent record (unknown case)."), ex.Message, MCommon.eTypeLogMessage.Error, logfilename)
                        Else
                            WriteToLog(String.Format("Error exporting parent record (unknown case)."), ex.Message, MCommon.eTypeLogMessage.Error)
                        End If
                    End Try

                ElseIf iRINF > 0 And iRINM = 0 Then
                    'if there is at least one partner present and only one of the partners have a RIN
                    If iOrdM = 0 And iOrdF = 0 Then
                        Dim frmHW As New frmHusbWife
                        frmHW.ShowModal(SyncExport, FamList, frmid, fmid)
                        If frmHW.IsFather(frmid) Then
                            iOrdM = iRINF
                        Else
                            iOrdF = iRINF
                        End If
                        frmHW.Dispose()
                    End If
                ElseIf iOrdM = 0 Or iOrdF = 0 Then
                    'if at least one is zero then do the check.
                    ' This allow for only one RIN within this process
                    If iOrdM = 0 And iOrdF = 0 Then
                        Dim frmHW As New frmHusbWife
                        frmHW.ShowModal(SyncExport, FamList, frmid, fmid)
                        iOrdM = mtransPersIDtoIDIR.Item(frmHW.FatherID)
                        iOrdF = mtransPersIDtoIDIR.Item(frmHW.MotherID)
                        frmHW.Dispose()
                    End If

                    ' Whatever slot is still empty gets the parent not already placed. Example:
                    ' iRINF 12 ("?"), iRINM 15 ("F") give iOrdF 15. Since 15 differs from 12,
                    ' iOrdM becomes 12 and iOrdF stays 15.
                    If iOrdM = 0 Then
                        If iOrdF <> iRINF Then
                            iOrdM = iRINF
                            iOrdF = iRINM
                        Else
                            iOrdM = iRINM
                            iOrdF = iRINF
                        End If
                    ElseIf iOrdF = 0 Then
                        If iOrdM = iRINF Then
                            iOrdF = iRINM
                        Else
                            iOrdF = iRINF
                        End If
                    End If


                End If
                'adding a marriage to the mriDB
                FamList.MRIN = AddMRRec(iOrdM, iOrdF, IDSS, oEvent, iDCRIN, False)
                If iOrdM > 0 Then
                    UpdateIRPrefMR(FamList.MRIN, iOrdM, False)
                End If
                If iOrdF > 0 Then
                    UpdateIRPrefMR(FamList.MRIN, iOrdF, False)
                End If

                ' repeats the process if there are children
                For Each fmember In FamList
                    If Not SyncExport.IsActivePerson(fmember.CloozID) Then
                        Continue For
                    End If

                    If fmember.FamilyPsn = "Child" Then
                        ' Process child
                        ' Check if child record exists
                        If Not CR_Exists(fmember.RIN, FamList.MRIN, iDCRIN) Then
                            Call AddCRRec(fmember.RIN, FamList.MRIN)
                            UpdateIRPrefParents(FamList.MRIN, fmember.RIN, False)
                        End If
                    End If
                Next fmember
            End If
        Next FamList

        ExportDocument = True

    End Function

#End Region

End Class
