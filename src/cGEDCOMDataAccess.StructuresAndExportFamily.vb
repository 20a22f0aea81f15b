' Turns in-memory families into cGedcomFamRecord objects and prepares the family list for GEDCOM
' export. It also declares the plain record structures and link classes that the export uses.
' ExportFamily picks a family's parents and places them in spouse slot 1 or 2 through
' SetFamilySpouse, and it resolves unknown sexes from events or a modal dialog. It collects new
' non-parent members as children, resolving each member's xref with GetFamilyMemberXref.
' ExportFamily records new families in dictNewFAM and changed ones in dictModifiedFAM, and
' ProcessFamiliesBeforeExport reads those dictionaries to drop untouched families, prune absent
' children and fill SpouseLinks and ChildLinks, so it relies on ExportFamily having run first.
' Most logging through OutputToLog happens only while mbDocumentExportInProgress is set.
Option Strict Off
Option Explicit On

Imports Janus.Windows.UI.CommandBars
Imports System.Collections.Generic
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports GEDstrings

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

#Region "Structures"

    ''' <summary>
    ''' Value type for one individual; its String fields start as Nothing, not as an empty string,
    ''' until a caller assigns them.
    ''' </summary>
    Public Structure INDI
        Public Name As String
        Public GIVN As String
        Public NPFX As String
        Public SURN As String
        Public NSFX As String
        Public SEX As String
        Public BIRIDATE As String
        Public DEATDATE As String
        Public XREF As String
        Public BIRTFLAG As Boolean
        Public DEATFLAG As Boolean
        Public REFN As String
        Public AFN As String
        Public FSFTID As String
        Public UID As String
    End Structure

    ''' <summary>
    ''' CHILXREF is a reference field, so it is Nothing until a caller creates a list, and copies of
    ''' a FAM value share that same list.
    ''' </summary>
    Public Structure FAM
        Public XREF As String
        Public HUSBXREF As String
        Public WIFEXREF As String
        Public MARRDATE As String
        Public MARRFLAG As Boolean
        Public CHILXREF As List(Of String)
    End Structure

    ''' <summary>
    ''' Value type holding one repository's name, postal, phone and web fields, all as strings.
    ''' </summary>
    Public Structure REPO
        Public XREF As String
        Public NAME As String
        Public ADR1 As String
        Public ADR2 As String
        Public CITY As String
        Public STAE As String
        Public POST As String
        Public CTRY As String
        Public PHON1 As String
        Public PHON2 As String
        Public HOMEPAGE As String
        Public EMAIL As String
    End Structure

    ''' <summary>
    ''' Value type for one source; the Boolean fields are independent of the strings beside them and
    ''' carry whatever meaning callers give them.
    ''' </summary>
    Public Structure SOUR
        Public XREF As String
        Public TITL As String
        Public TFlag As Boolean
        Public REPOXREF As String
        Public AUTH As String
        Public AFlag As Boolean
        Public ABBR As String
        Public BFlag As Boolean
        Public BULK As String
    End Structure

    Public Structure OBJE
        Public XREF As String
    End Structure

    ''' <summary>
    ''' Pairs a family xref with one spouse xref; ProcessFamiliesBeforeExport creates one per
    ''' non-empty spouse slot, so a family yields zero, one or two of these.
    ''' </summary>
    Protected Class familySpouseLink
        Private _famID As String
        Public Property famID() As String
            Get
                Return _famID
            End Get
            Set(ByVal Value As String)
                _famID = Value
            End Set
        End Property

        Private _spouseID As String
        Public Property spouseID() As String
            Get
                Return _spouseID
            End Get
            Set(ByVal Value As String)
                _spouseID = Value
            End Set
        End Property


        Public Sub New(ByVal pfamID As String, ByVal pspouseID As String)
            famID = pfamID
            spouseID = pspouseID
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a family xref with one child xref; one is created for each child xref left on a family
    ''' after pruning.
    ''' </summary>
    Protected Class familyChildLink
        Private _famID As String
        Public Property famID() As String
            Get
                Return _famID
            End Get
            Set(ByVal Value As String)
                _famID = Value
            End Set
        End Property

        Private _childID As String
        Public Property childID() As String
            Get
                Return _childID
            End Get
            Set(ByVal Value As String)
                _childID = Value
            End Set
        End Property


        Public Sub New(ByVal pfamID As String, ByVal pchildID As String)
            famID = pfamID
            childID = pchildID
        End Sub
    End Class


#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Places pID into a spouse slot by sex: "M" prefers slot 1, "F" prefers slot 2, and any other
    ''' value prefers slot 1, each falling back to the other slot. If both slots are taken,
    ''' mbExportError is set and pID is dropped. Example: two parents both "F" put the first in slot
    ''' 2 and the second in slot 1. A slot counts as free only when it equals "" (Nothing also
    ''' compares equal), so a slot holding only spaces counts as taken.
    ''' </summary>
    Protected Overridable Sub SetFamilySpouse(ByVal pSex As String, ByVal pID As String, ByRef SpouseID_1 As String, ByRef SpouseTag_1 As String, _
                                               ByRef SpouseID_2 As String, ByVal SpouseTag_2 As String)

        Select Case (pSex)
            Case "M"
                If SpouseID_1 = "" Then
                    SpouseID_1 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Male assigned to Spouse #1", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_1, pID), eTypeLogMessage.Information, logfilename)
                    End If
                ElseIf SpouseID_2 = "" Then
                    SpouseID_2 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Male assigned to Spouse #2", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_2, pID), eTypeLogMessage.Information, logfilename)
                    End If
                Else
                    mbExportError = True
                    If mbDocumentExportInProgress Then
                        OutputToLog("More than 2 parents defined for family.", String.Format("Individual ID: {0} ignored", pID), eTypeLogMessage.Information, logfilename)
                    End If
                End If
            Case "F"
                If SpouseID_2 = "" Then
                    SpouseID_2 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Female assigned to Spouse #2", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_2, pID), eTypeLogMessage.Information, logfilename)
                    End If
                ElseIf SpouseID_1 = "" Then
                    SpouseID_1 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Female assigned to Spouse #1", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_1, pID), eTypeLogMessage.Information, logfilename)
                    End If
                Else
                    mbExportError = True
                    If mbDocumentExportInProgress Then
                        OutputToLog("More than 2 parents defined for family.", String.Format("Individual ID: {0} ignored", pID), eTypeLogMessage.Information, logfilename)
                    End If
                End If
            Case Else
                'Sex is Unknown or undefined
                If SpouseID_1 = "" Then
                    SpouseID_1 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Person of unknown gender assigned to Spouse #1", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_1, pID), eTypeLogMessage.Information, logfilename)
                    End If
                ElseIf SpouseID_2 = "" Then
                    SpouseID_2 = pID
                    If mbDocumentExportInProgress Then
                        OutputToLog("Person of unknown gender assigned to Spouse #2", String.Format("Tag: {0},  Individual ID: {1}", SpouseTag_2, pID), eTypeLogMessage.Information, logfilename)
                    End If
                Else
                    mbExportError = True
                    If mbDocumentExportInProgress Then
                        OutputToLog("More than 2 parents defined for family.", String.Format("Individual ID: {0} ignored", pID), eTypeLogMessage.Error, logfilename)
                    End If
                End If

        End Select
        ' Trimming happens after the free-slot checks, so stored xrefs lose surrounding
        ' whitespace, but the checks above saw the untrimmed values.
        SpouseID_1 = SpouseID_1.Trim
        SpouseID_2 = SpouseID_2.Trim
    End Sub

    Protected Overridable Sub AddParentToParentlessFamilies(ByRef GEDFile As cGEDFile, ByRef FAMRecords As List(Of cGedcomFamRecord), ByVal IDSR As Integer)


    End Sub

    ''' <summary>
    ''' Resolves the xref for a family member. A positive RIN is used directly, converted to text
    ''' under Option Strict Off. Otherwise the member's CloozID is looked up in the xref dictionary.
    ''' If the lookup yields nothing, a synthetic "CLZ" id is built, e.g. CloozID 57 gives "CLZ57".
    ''' </summary>
    Private Function GetFamilyMemberXref(ByVal pFMember As cFamilyMember) As String
        Dim xref As String
        If pFMember.RIN > 0 Then
            xref = pFMember.RIN
        Else
            xref = GetIndiXrefFromDict(pFMember.CloozID)
            If String.IsNullOrEmpty(xref) Then
                xref = "CLZ" & pFMember.CloozID
                If mbDocumentExportInProgress Then
                    OutputToLog(String.Format("---Warning--- Exporting family member as CLZ-{0}", pFMember.CloozID), "", eTypeLogMessage.Information, logfilename)
                End If
            End If
        End If
        Return xref
    End Function
    ''' <summary>
    ''' Registers the person's xref in dictINDIXREF keyed by PersonID only the first time that id is
    ''' seen, but appends to People on every call, so calling it twice for one person lists that
    ''' person twice.
    ''' </summary>
    Private Function IncludePerson(ByRef p As CBLPeople.Person)
        Dim IndiXREF As Integer = GetINDIXREF(p.LinkedID, p.PersonID, p)
        If dictINDIXREF.Count = 0 Or Not dictINDIXREF.ContainsKey(p.PersonID) Then
            dictINDIXREF.Add(p.PersonID, IndiXREF)
        End If
        People.Add(p)
    End Function
    ''' <summary>
    ''' Linear scan of SyncExport.People for the first entry whose PersonID matches. If none
    ''' matches, IncludePerson is not called and Nothing is returned.
    ''' </summary>
    Private Function ForceIncludePerson(ByVal CloozID As Integer, ByRef SyncExport As CSyncExport) As CBLPeople.Person
        Dim ReturnPerson As CBLPeople.Person

        For i As Integer = 0 To SyncExport.People.Count - 1
            If SyncExport.People.Item(i).PersonID = CloozID Then
                ReturnPerson = SyncExport.People.Item(i)
                IncludePerson(ReturnPerson)
                Exit For
            End If
        Next
        Return ReturnPerson
    End Function

    ''' <summary>
    ''' Filters the exported families and then builds the link lists. A family not in dictNewFAM is
    ''' removed when it has no events and is not in dictModifiedFAM. A kept existing family has
    ''' child xrefs not known in the dictionary removed. Families in dictNewFAM are kept unchanged.
    ''' </summary>
    Protected Overridable Sub ProcessFamiliesBeforeExport(ByRef Families As List(Of cGedcomFamRecord), ByRef SyncExport As CSyncExport)
        Dim CloozID As Integer
        Dim i As Integer = 0
        OutputToLog(String.Format("---Processing Families Before Export---"), "", eTypeLogMessage.Information, logfilename)

        Dim p As CBLPeople.Person
        If Families.Count = 0 Then
            OutputToLog(String.Format("   No family records"), "", eTypeLogMessage.Information, logfilename)
        Else
            ' Runs SetFAMXREF only while MaxFamXREF is still zero, so an already initialised
            ' counter is left alone.
            If MaxFamXREF = 0 Then
                SetFAMXREF()
            End If
            ' The index advances only when a family is kept, because RemoveAt shifts the next
            ' family into position i. The Do...Loop While form runs its body at least once, which
            ' the Count = 0 check above makes valid; if every family is removed, Count drops to 0
            ' and the loop ends.
            Do
                If Not dictNewFAM.ContainsKey(Families.Item(i).XREF) Then
                    If Families.Item(i).Events.Count = 0 And Not dictModifiedFAM.ContainsKey(Families.Item(i).XREF) Then
                        'Family has no events in current document, remove the Family
                        OutputToLog(String.Format("Removing family from list - {0}", Families.Item(i).XREF), "", eTypeLogMessage.Information, logfilename)
                        OutputToLog(String.Format("   Spouse 1 - {0}: {1}", Families.Item(i).SpouseTag_1, Families.Item(i).SpouseID_1), "", eTypeLogMessage.Information, logfilename)
                        OutputToLog(String.Format("   Spouse 2 - {0}: {1}", Families.Item(i).SpouseTag_2, Families.Item(i).SpouseID_2), "", eTypeLogMessage.Information, logfilename)
                        Families.RemoveAt(i)
                    Else
                        'If the GEDCOM FAM contains a Child or Children, but those children aren't in the current
                        'Document, then remove the children from the FAM
                        'need to remove any people that are from the GEDCOM that are not in this export.
                        OutputToLog(String.Format("Existing family with modifications will be exported - {0}", Families.Item(i).XREF), "", eTypeLogMessage.Information, logfilename)
                        OutputToLog(String.Format("   Spouse 1 - {0}: {1}", Families.Item(i).SpouseTag_1, Families.Item(i).SpouseID_1), "", eTypeLogMessage.Information, logfilename)
                        OutputToLog(String.Format("   Spouse 2 - {0}: {1}", Families.Item(i).SpouseTag_2, Families.Item(i).SpouseID_2), "", eTypeLogMessage.Information, logfilename)
                        CloozID = GetIndiCloozIDFromDict(Families.Item(i).SpouseID_1)
                        If CloozID = 0 Then
                            p = ForceIncludePerson(CloozID, SyncExport)
                            OutputToLog(String.Format("   Forced inclusion of person (Spouse #1) in GEDCOM FAM: {0}  CloozID: {1}", Families.Item(i).XREF, p.PersonID), "", eTypeLogMessage.Information, logfilename)
                        End If
                        CloozID = GetIndiCloozIDFromDict(Families.Item(i).SpouseID_2)
                        If CloozID = 0 Then
                            p = ForceIncludePerson(CloozID, SyncExport)
                            OutputToLog(String.Format("   Forced inclusion of person (Spouse #2) in GEDCOM FAM: {0}  CloozID: {1}", Families.Item(i).XREF, p.PersonID), "", eTypeLogMessage.Information, logfilename)
                        End If
                        ' Iterates over a copy of ChildIDs so that Remove on the real list does
                        ' not disturb the enumeration.
                        For Each s As String In New List(Of String)(Families.Item(i).ChildIDs)
                            CloozID = GetIndiCloozIDFromDict(s)
                            If CloozID = 0 Then
                                Families.Item(i).ChildIDs.Remove(s)
                                OutputToLog(String.Format("   Removed child from GEDCOM FAM (not in document): {0}  CloozID: {1}", Families.Item(i).XREF, s), "", eTypeLogMessage.Information, logfilename)
                            End If
                        Next
                        i += 1
                    End If
                Else
                    OutputToLog(String.Format("New Family will be exported - {0}", Families.Item(i).XREF), "", eTypeLogMessage.Information, logfilename)
                    OutputToLog(String.Format("   Spouse 1 - {0}: {1}", Families.Item(i).SpouseTag_1, Families.Item(i).SpouseID_1), "", eTypeLogMessage.Information, logfilename)
                    OutputToLog(String.Format("   Spouse 2 - {0}: {1}", Families.Item(i).SpouseTag_2, Families.Item(i).SpouseID_2), "", eTypeLogMessage.Information, logfilename)
                    'New Family don't need any processing, at least at the moment
                    i += 1
                End If

            Loop While i < Families.Count

            ' Covers every family that survived filtering, new or existing, adding one spouse link
            ' per non-empty slot and one child link per remaining child xref.
            Dim fam As cGedcomFamRecord
            For Each fam In Families
                If Not String.IsNullOrEmpty(fam.SpouseID_1) Then
                    SpouseLinks.Add(New familySpouseLink(fam.XREF, fam.SpouseID_1))
                    OutputToLog(String.Format("Adding link FAM: {0}  Spouse 1: {1}", fam.XREF, fam.SpouseID_1), "", eTypeLogMessage.Information, logfilename)
                End If
                If Not String.IsNullOrEmpty(fam.SpouseID_2) Then
                    SpouseLinks.Add(New familySpouseLink(fam.XREF, fam.SpouseID_2))
                    OutputToLog(String.Format("Adding link FAM: {0}  Spouse 2: {1}", fam.XREF, fam.SpouseID_2), "", eTypeLogMessage.Information, logfilename)
                End If
                Dim s As String
                For Each s In fam.ChildIDs
                    ChildLinks.Add(New familyChildLink(fam.XREF, s))
                    OutputToLog(String.Format("Adding link FAM: {0}  Child: {1}", fam.XREF, s), "", eTypeLogMessage.Information, logfilename)
                Next
            Next
        End If
        OutputToLog(String.Format("---Finished Processing Families Before Export---"), "", eTypeLogMessage.Information, logfilename)

    End Sub
    ''' <summary>
    ''' Builds one cGedcomFamRecord from a family. It assigns the xref, classifies the family as
    ''' new, modified or existing, and chooses the two parents. It settles their sexes, places them
    ''' in the HUSB/WIFE slots, and adds only newly linked children.
    ''' </summary>
    Protected Overridable Function ExportFamily(ByRef family As cFamily, ByRef SyncExport As CSyncExport) As cGedcomFamRecord
        Dim SpouseIsNone, SpouseIsModified As Boolean
        Dim ChildIDs As New List(Of String)
        Dim fam As cGedcomFamRecord
        Dim famXREF As String
        Dim member, father, mother As cFamilyMember
        Dim fatherXREF As String = ""
        Dim fatherTag As String = "HUSB"
        Dim motherXREF As String = ""
        Dim motherTag As String = "WIFE"
        Dim memberXref As String
        Dim childXref As String
        Dim fatherSex, motherSex As String
        father = Nothing
        mother = Nothing
        fatherSex = ""
        motherSex = ""
        SpouseIsNone = False
        SpouseIsModified = False
        ' An MRIN of zero marks a new family. It gets a fresh xref and is entered in dictNewFAM,
        ' which later keeps it in the list even if it has no events.
        If family.MRIN = 0 Then
            'This is New Family  
            famXREF = GetNextFAMXREF()
            dictNewFAM.Add(famXREF, True)
            If mbDocumentExportInProgress Then
                OutputToLog(String.Format("   Created New Family -- F{0}", famXREF), "", eTypeLogMessage.Information, logfilename)
            End If
        Else
            ' Under Option Strict Off the numeric MRIN becomes the string xref directly, e.g. MRIN
            ' 12 gives "12".
            famXREF = family.MRIN
            ' One member not already in the GEDCOM family is enough to mark the family modified,
            ' so the loop stops at the first one and adds it to dictModifiedFAM only once.
            For Each member In family
                If Not member.ExistingFamMember Then
                    'If any member is a new member of the family that
                    'wasn't in GEDCOM, then we consider this a modified family
                    SpouseIsModified = True
                    dictModifiedFAM.Add(famXREF, True)
                    If mbDocumentExportInProgress Then
                        OutputToLog(String.Format("   Modified Family -- F{0}", famXREF), "", eTypeLogMessage.Information, logfilename)
                    End If
                    Exit For
                End If
            Next member
            If Not SpouseIsModified And mbDocumentExportInProgress Then
                OutputToLog(String.Format("   Existing Family -- F{0}", famXREF), "", eTypeLogMessage.Information, logfilename)
            End If
        End If

        ' The first member in the "Parent" position becomes father and every later one becomes
        ' mother, regardless of sex, so with three parents only the last is kept as mother.
        For Each member In family
            If member.FamilyPsn = "Parent" Then
                If father Is Nothing Then
                    'Treat First parent as Father
                    father = member
                    fatherSex = member.Sex
                Else
                    'Treat Second parent as Mother
                    mother = member
                    motherSex = member.Sex
                End If
                ' Any parent whose sex is not exactly "M" or "F" (for example "?", "" or
                ' lowercase) triggers the sex-resolution step below.
                If member.Sex <> "M" And member.Sex <> "F" Then
                    SpouseIsNone = True
                End If
            End If
        Next member

        'If Either Father or Mother is Unknown(?),
        'get the sex from the events that they are linked to.
        'Hopefully the importer will get the sex correctly
        'If we have an issue, call frmHusbWife to set the sex
        'from the user.
        If SpouseIsNone Then
            If Not father Is Nothing Then
                ' Only "?" or an empty sex is looked up from the person's events; other non-M/F
                ' values pass through unchanged.
                If fatherSex = "?" Or fatherSex = "" Then
                    fatherSex = SyncExport.CheckEventsForPersonsSex(father)
                End If
            End If
            If Not mother Is Nothing Then
                If motherSex = "?" Or motherSex = "" Then
                    motherSex = SyncExport.CheckEventsForPersonsSex(mother)
                End If
            End If
            ' When both sexes are still "?", the dialog decides and the two parents are always
            ' given opposite sexes. When only the father is "?" and a mother exists, only the
            ' father's sex is set from the dialog. A mother left at "?" falls into
            ' SetFamilySpouse's unknown-sex branch.
            If fatherSex = "?" And motherSex = "?" Then
                Dim frmParents As New frmHusbWife
                frmParents.ShowModal(SyncExport, family, father.CloozID, mother.CloozID)
                If frmParents.IsFather(father.CloozID) Then
                    fatherSex = "M"
                    motherSex = "F"
                Else
                    fatherSex = "F"
                    motherSex = "M"
                End If
                frmParents.Dispose()
            ElseIf fatherSex = "?" And Not mother Is Nothing Then
                Dim frmMale As New frmHusbWife
                frmMale.ShowModal(SyncExport, family, father.CloozID, mother.CloozID)
                If frmMale.IsFather(father.CloozID) Then
                    fatherSex = "M"
                Else
                    fatherSex = "F"
                End If
                frmMale.Dispose()
            End If

        End If

        ' The father is placed before the mother, so ties go his way. For example, if both are
        ' "M", the father takes slot 1 and the mother falls back to slot 2. If both are "F", the
        ' father takes slot 2 and the mother slot 1.
        If Not father Is Nothing Then
            'Set Father
            memberXref = GetFamilyMemberXref(father)
            SetFamilySpouse(fatherSex, memberXref, fatherXREF, fatherTag, motherXREF, motherTag)
        End If

        If Not mother Is Nothing Then
            'Set Mother
            memberXref = GetFamilyMemberXref(mother)
            SetFamilySpouse(motherSex, memberXref, fatherXREF, fatherTag, motherXREF, motherTag)
        End If

        'Any remaining family members that were not added, are children   
        For Each member In family
            If Not member.ExistingFamMember Then
                If Not member.FamilyPsn = "Parent" Then
                    'Only include new People in the ChildIDs since the
                    'Existing children are already linked in GEDCOM database
                    memberXref = GetFamilyMemberXref(member)
                    ChildIDs.Add(memberXref)
                End If
            End If
        Next member
        ' Both slots can end up empty, for example when the family has no member in the "Parent"
        ' position; the record is still built and only a warning is logged.
        If String.IsNullOrEmpty(fatherXREF) And String.IsNullOrEmpty(motherXREF) Then
            If mbDocumentExportInProgress Then
                OutputToLog(String.Format("---Warning--- Exporting family with no parents : {0}", famXREF), "", eTypeLogMessage.Information, logfilename)

            End If
        End If
        fam = New cGedcomFamRecord(famXREF, fatherXREF, "", motherXREF, "", ChildIDs.Count)
        ' SetFamilySpouse never changes the tags, so slot 1 is always tagged HUSB and slot 2 WIFE,
        ' even when a female parent ends up in slot 1.
        fam.SpouseTag_1 = fatherTag
        fam.SpouseTag_2 = motherTag
        For Each childXref In ChildIDs
            fam.AddChild(childXref)
        Next
        ' Returns the record by assigning to the function name.
        ExportFamily = fam

    End Function


#End Region


#Region "Dictionaries"

#End Region

End Class
