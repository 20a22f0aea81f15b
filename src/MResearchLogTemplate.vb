''' <summary>
''' Opens the add form that matches a document type and records which list view goes with it.
''' OpenTemplate tests DocType in a fixed order. Census types are matched by the prefix of the enum
''' member's name. The remaining types are matched against explicit lists for the document,
''' directory, building, photo and all-census forms. The first match creates a new form, calls
''' ShowModal in add mode with record id -1, sets genmViewType and returns at once. Later tests are
''' therefore never reached for a type that an earlier one caught.
''' </summary>
Module MResearchLogTemplate
    Public gblnUseTemplate As Boolean
    Public gstrTemplatePersonalFileID As String
    Public gintTemplateSourceID As Integer
    Public gstrTemplateDigitalFile As String
    Public gcollectTemplateDigitalFiles As PhotoLinkCollection
    Public gstrTemplateDigitalFileType As String
    Public gaintTemplateLinkedPeople() As Integer
    Public gaintTemplateLinkedBusiness() As Integer
    ''' <summary>
    ''' used only for searchlogs right now, though the plan is to expand this
    ''' </summary>
    Public Sub OpenTemplate(ByVal DocType As CBLDoc.DocTypeEnum)
        'opens a new form and passes the template settings, if any
        'called from tools/new on the menu and from basississearch contextmenu.new
        gintLastAddedRecordId = -1
        ' gintLastAddedRecordId has already been reset to -1 above, so it is -1 whenever no form
        ' gets opened. StartsWith is case-sensitive, so dtIrishValuation, which begins with dtIr
        ' rather than dtIR, skips the Irish census branch and reaches the explicit test further
        ' down.
        If DocType.ToString.StartsWith("dtUK") Then
            Dim frm As New frmUKCensus
            ' Census forms take the action first and the type second, then -1 as the record id
            ' because nothing has been saved yet. frmDocument and frmDirectory below take the type
            ' first.
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtUKCensuses
            Return
        End If
        If DocType.ToString.StartsWith("dtFR") Then
            Dim frm As New frmFranceCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtFRCensuses
            Return
        End If
        If DocType.ToString.StartsWith("dtGR") Then
            Dim frm As New frmGermanyCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtGRCensuses
            Return
        End If
        If DocType.ToString.StartsWith("dtIR") Then
            Dim frm As New frmIrishCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtIRCensuses
            Return
        End If
        ' None of the seven tested prefixes is the start of another, so reordering these census
        ' tests would not change which form opens.
        If DocType.ToString.StartsWith("dtNRW") Then
            Dim frm As New frmNorwayCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtNRWCensuses
            Return
        End If
        If DocType.ToString.StartsWith("dtCAN") Then
            Dim frm As New frmCanadaCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtCANCensuses
            Return
        End If
        If DocType.ToString.StartsWith("dtUS") Then
            Dim frm As New frmUSCensus
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtUSCensuses
            Return
        End If
        ' Non-census types are compared one by one with equality, so a new enum member that is in
        ' none of these lists and matches no census prefix falls through the end of the Sub,
        ' leaving genmViewType as it was.
        If DocType = CBLDoc.DocTypeEnum.dtGenericDocument Or _
        DocType = CBLDoc.DocTypeEnum.dtBirthRecord Or _
        DocType = CBLDoc.DocTypeEnum.dtCorrespondence Or _
        DocType = CBLDoc.DocTypeEnum.dtDeathRecord Or _
        DocType = CBLDoc.DocTypeEnum.dtDeed Or _
        DocType = CBLDoc.DocTypeEnum.dtFuneralRecord Or _
        DocType = CBLDoc.DocTypeEnum.dtMarriageRecord Or _
        DocType = CBLDoc.DocTypeEnum.dtNaturalization Or _
        DocType = CBLDoc.DocTypeEnum.dtPassengerListEarly Or _
        DocType = CBLDoc.DocTypeEnum.dtPassengerListLater Or _
        DocType = CBLDoc.DocTypeEnum.dtSSDI Then
            Dim frm As New frmDocument
            frm.ShowModal(DocType, frmMain.enmActionTypes.atAdd, -1)
            genmViewType = CBLCommon.enmViewTypes.vtDocuments
            Return
        End If

        ' Directories and tax records open frmDirectory, as the explorer opens them; Irish
        ' valuation, Irish tithe and voters list records go on to frmDocument below.
        If DocType = CBLDoc.DocTypeEnum.dtDirPopulation Or _
        DocType = CBLDoc.DocTypeEnum.dtDirReligious Or _
            DocType = CBLDoc.DocTypeEnum.dtDirFarm Or _
            DocType = CBLDoc.DocTypeEnum.dtDirSchool Or _
            DocType = CBLDoc.DocTypeEnum.dtTaxRecord Then
            Dim frm As New frmDirectory
            frm.ShowModal(DocType, frmMain.enmActionTypes.atAdd, -1)
            ' This branch and the frmDocument branch below both select the census-substitute view,
            ' so all those record types share one list whichever form edits them.
            genmViewType = CBLCommon.enmViewTypes.vtCensusSubst
            Return
        End If
        If DocType = CBLDoc.DocTypeEnum.dtTaxRecord Or _
            DocType = CBLDoc.DocTypeEnum.dtIrishValuation Or _
            DocType = CBLDoc.DocTypeEnum.dtIrishTithe Or _
            DocType = CBLDoc.DocTypeEnum.dtVotersList Then
            Dim frm As New frmDocument
            frm.ShowModal(DocType, frmMain.enmActionTypes.atAdd, -1)
            genmViewType = CBLCommon.enmViewTypes.vtCensusSubst
            Return
        End If

        If DocType = CBLDoc.DocTypeEnum.dtBuilding Then
            Dim frm As New frmBuildings
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtBuildings
            Return
        End If
        If DocType = CBLDoc.DocTypeEnum.dtMap Or _
        DocType = CBLDoc.DocTypeEnum.dtPhoto Then
            Dim frm As New frmPhoto
            ' Maps and photos share frmPhoto and the images view. This ShowModal call passes a
            ' fourth argument, True, that the frmDocument and frmDirectory calls do not.
            frm.ShowModal(DocType, frmMain.enmActionTypes.atAdd, -1, True)
            genmViewType = CBLCommon.enmViewTypes.vtImages
            Return
        End If

        ' Both all-census variants open the combined form. It is called with the same argument
        ' order as the single-country census forms: action, type, id -1 and an empty string.
        If DocType = CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold Or _
            DocType = CBLDoc.DocTypeEnum.dtAllCensusesEveryMember Then

            Dim frm As New frm0000All
            frm.ShowModal(frmMain.enmActionTypes.atAdd, DocType, -1, "")
            genmViewType = CBLCommon.enmViewTypes.vtAllCensuses
            Return
        End If
    End Sub

End Module
