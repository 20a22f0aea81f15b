' Applies the database schema and stored-query changes for formats 2.1 and 3.0.1 as two public
' steps on the upgrade form, each calling the shared clsDBUpgrade helper in a fixed sequence. The
' calls change column types and widths, drop and re-add columns with new definitions, and replace
' stored queries by deleting each one and adding it again with its parameter list and query text.
' Each step runs its whole sequence inside one Try, so the first call that throws skips every call
' after it in that step. Changes made before the failure are not undone here. The failure is
' written to DB_Upgrade.txt and passed to clsDBUpgrade_ErrorMessage. Upgrade301 also uses a nested
' Try as a probe for a file that was already upgraded, and it logs an Information entry when it
' finishes.
Imports Clooz.cDBUpgrade
Partial Public Class frmDBUpgrade
    Inherits System.Windows.Forms.Form

#Region "clsDBUpgrade objects"

    'common querys

    'private event for version specific updates

#End Region

#Region " upgrade steps to version 2.1"

    ''' <summary>
    ''' Runs the 2.1 changes in one fixed order and returns nothing. Failure shows up only in the
    ''' log and through clsDBUpgrade_ErrorMessage, so a caller cannot tell from the call itself
    ''' whether every change was applied. Unlike Upgrade301, it writes no entry when it succeeds.
    ''' </summary>
    Public Sub Upgrade21()
        Try
            ' Sets the Page column of each file- and photo-link table to TEXT of width 100. Each
            ' document type keeps its own link table, so every table needs its own call, and a
            ' link table added later needs a line of its own here.
            clsDBUpgrade.ChangeColumn("tblBusinessFileLink", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblBusinessPhotoLink", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLink", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkAllCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkCANCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkCANCensus_A", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkCensusSubst", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkDocument", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkFORCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkFRCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUKCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_A", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_B", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_C", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_D", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_E", "Page", ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblPeoplePhotoLink", "Page", ColumnType.TEXT, 100, True)
            ' The MEMO calls pass -1 as the size. In this file -1 is passed only with MEMO, NUMBER
            ' and YESNO, while every TEXT column gets an explicit width.
            clsDBUpgrade.ChangeColumn("tblSource", "SourceTitle", ColumnType.MEMO, -1, True)

            ' A stored query is replaced rather than altered: the old definition is deleted first,
            ' so the name is free, and then the new one is added under the same name. The second
            ' AddQuery argument is the parameter declaration in "[@Name] TYPE" form, comma
            ' separated when there are several, and an empty string when the query takes none.
            clsDBUpgrade.DeleteQuery("qryBaseBusinessResearchTab")
            clsDBUpgrade.AddQuery("qryBaseBusinessResearchTab", "[@BusinessID] INT", qryBaseBusinessResearchTab)

            ' The people and business file-link tables get the same MEMO change to Improvments, so
            ' the two tables stay alike.
            clsDBUpgrade.ChangeColumn("tblPeopleFileLink", "Improvments", ColumnType.MEMO, -1, True)
            clsDBUpgrade.ChangeColumn("tblBusinessFileLink", "Improvments", ColumnType.MEMO, -1, True)

            clsDBUpgrade.DeleteQuery("qryBasePersonDocumentTab")
            ' qryBasePersonDocumentTab takes one integer PersonID, in the same way the business
            ' research tab query above takes BusinessID.
            clsDBUpgrade.AddQuery("qryBasePersonDocumentTab", "[@PersonID] INT", qryBasePersonDocumentTab)

            clsDBUpgrade.DeleteQuery("qryReportPersonUnion")
            ' Declared with two parameters, an integer PersonID and a Bit flag named Primary, in
            ' that order.
            clsDBUpgrade.AddQuery("qryReportPersonUnion", "[@PersonID] INT, [@Primary] Bit", qryReportPersonUnion)

            ' Sex is dropped and added again as TEXT 50 rather than changed in place, so any
            ' values already stored in that column are not carried into the new one.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkFRCensus", "Sex")
            clsDBUpgrade.AddColumn("tblPeopleFileLinkFRCensus", "Sex", ColumnType.TEXT, 50, True)
            ' Renames the document type with that ID by direct SQL. Inside the VB string, the
            ' doubled quotes produce a double-quoted literal in the SQL that is sent.
            clsDBUpgrade.SQLExecute("UPDATE tblDocumentType SET DocumentType=""FR1846Census"" WHERE DocumentTypeID=32")


            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkFRCensusUpdate")
            ' This update query is declared with an empty parameter list.
            clsDBUpgrade.AddQuery("qryPeopleFileLinkFRCensusUpdate", "", qryPeopleFileLinkFRCensusUpdate)

            clsDBUpgrade.ChangeColumn("tblDocuments", "File", ColumnType.MEMO, -1, True)
            clsDBUpgrade.ChangeColumn("tblSource", "DigitalFile", ColumnType.MEMO, -1, True)

            ' PhysicianID becomes NUMBER, with -1 because no length applies.
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkUSCensus_C", "PhysicianID", ColumnType.NUMBER, -1, True) 'need to know what purpose this field had

            clsDBUpgrade.ChangeColumn("tblDocuments", "Extra1", ColumnType.MEMO, -1, True) 'multiple fields
            clsDBUpgrade.ChangeColumn("tblDocuments", "Extra2", ColumnType.MEMO, -1, True)
            clsDBUpgrade.ChangeColumn("tblDocuments", "OS", ColumnType.MEMO, -1, True)

            ' Name uses the same drop-and-recreate pattern and comes back as TEXT 255. Its
            ' previous contents are not copied across.
            clsDBUpgrade.DeleteColumn("tblReportID", "Name")
            clsDBUpgrade.AddColumn("tblReportID", "Name", ColumnType.TEXT, 255, True)

            ' RawKind, RawQty, ProductsKind and ProductsQty are each dropped and re-added as TEXT
            ' 50, one pair of calls per column. Values they held before this step are gone
            ' afterwards.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "RawKind")
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "RawKind", ColumnType.TEXT, 50, True)

            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "RawQty")
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "RawQty", ColumnType.TEXT, 50, True)

            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "ProductsKind")
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "ProductsKind", ColumnType.TEXT, 50, True)

            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "ProductsQty")
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "ProductsQty", ColumnType.TEXT, 50, True)

            clsDBUpgrade.DeleteQuery("qryBaseBusinessCensusTab")
            clsDBUpgrade.AddQuery("qryBaseBusinessCensusTab", "", qryBaseBusinessCensusTab)

            ' Day and Year become TEXT of width 10, so they hold text rather than numbers after
            ' this step.
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkCensusSubst", "Day", ColumnType.TEXT, 10, True)
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkCensusSubst", "Year", ColumnType.TEXT, 10, True)

            ' Every old query in this group is deleted before any of them is re-added.
            ' qryReportBusines is only deleted and never recreated, so after this step
            ' qryReportBusiness is the only one of the two names that exists.
            clsDBUpgrade.DeleteQuery("qryReportSubst")
            clsDBUpgrade.DeleteQuery("qryReportSources")
            clsDBUpgrade.DeleteQuery("qryReportPeople")
            clsDBUpgrade.DeleteQuery("qryReportBusines")
            clsDBUpgrade.DeleteQuery("qryReportBusiness")
            clsDBUpgrade.AddQuery("qryReportSubst", "", qryReportSubst)
            clsDBUpgrade.AddQuery("qryReportSources", "", qryReportSources)
            clsDBUpgrade.AddQuery("qryReportPeople", "", qryReportPeople)
            clsDBUpgrade.AddQuery("qryReportBusiness", "", qryReportBusiness)

            ' The three image report queries are replaced as a group, each with no parameters.
            clsDBUpgrade.DeleteQuery("qryReportImageAll")
            clsDBUpgrade.DeleteQuery("qryReportImageMapBusiness")
            clsDBUpgrade.DeleteQuery("qryReportImageMapPeople")
            clsDBUpgrade.AddQuery("qryReportImageAll", "", qryReportImageAll)
            clsDBUpgrade.AddQuery("qryReportImageMapBusiness", "", qryReportImageMapBusiness)
            clsDBUpgrade.AddQuery("qryReportImageMapPeople", "", qryReportImageMapPeople)

            ' The four building report queries are replaced as a group, each with no parameters.
            clsDBUpgrade.DeleteQuery("qryReportBuildingAll")
            clsDBUpgrade.DeleteQuery("qryReportBuildingPeople")
            clsDBUpgrade.DeleteQuery("qryReportBuildingBusiness")
            clsDBUpgrade.DeleteQuery("qryReportBuildingNoLinks")
            clsDBUpgrade.AddQuery("qryReportBuildingAll", "", qryReportBuildingAll)
            clsDBUpgrade.AddQuery("qryReportBuildingPeople", "", qryReportBuildingPeople)
            clsDBUpgrade.AddQuery("qryReportBuildingBusiness", "", qryReportBuildingBusiness)
            clsDBUpgrade.AddQuery("qryReportBuildingNoLinks", "", qryReportBuildingNoLinks)


            ' The two research report queries are replaced, each with no parameters.
            clsDBUpgrade.DeleteQuery("qryReportResearchBusiness")
            clsDBUpgrade.DeleteQuery("qryReportResearchPeople")
            clsDBUpgrade.AddQuery("qryReportResearchBusiness", "", qryReportResearchBusiness)
            clsDBUpgrade.AddQuery("qryReportResearchPeople", "", qryReportResearchPeople)

            clsDBUpgrade.DeleteQuery("qryReportCensus")
            clsDBUpgrade.AddQuery("qryReportCensus", "", qryReportCensus)

            clsDBUpgrade.DeleteQuery("qryReportCensusFR")
            ' qryReportCensusFR is declared with two integer parameters, DocumentTypeID and then
            ' DocumentID.
            clsDBUpgrade.AddQuery("qryReportCensusFR", "[@DocumentTypeID] INT, [@DocumentID] INT", qryReportCensusFR)

            clsDBUpgrade.DeleteQuery("qryReportDocRest")
            clsDBUpgrade.DeleteQuery("qryReportDocRestBus")
            clsDBUpgrade.DeleteQuery("qryReportDocGeneric")
            clsDBUpgrade.DeleteQuery("qryReportDocGenericBus")
            ' The Rest and Generic report queries take document parameters, while their Bus
            ' counterparts are declared with none.
            clsDBUpgrade.AddQuery("qryReportDocRest", "[@DocumentTypeID] INT, [@DocumentID] INT", qryReportDocRest)
            clsDBUpgrade.AddQuery("qryReportDocRestBus", "", qryReportDocRestBus)
            clsDBUpgrade.AddQuery("qryReportDocGeneric", "[@DocumentID] INT", qryReportDocGeneric)
            clsDBUpgrade.AddQuery("qryReportDocGenericBus", "", qryReportDocGenericBus)

            clsDBUpgrade.DeleteQuery("qryReportSubstDirFarmBusiness")
            clsDBUpgrade.DeleteQuery("qryReportSubstDirFarmPeople")
            clsDBUpgrade.DeleteQuery("qryReportSubstDirPopBusiness")
            clsDBUpgrade.DeleteQuery("qryReportSubstDirPopPeople")
            clsDBUpgrade.DeleteQuery("qryReportSubstDirRel")
            clsDBUpgrade.DeleteQuery("qryReportSubstDirSch")
            clsDBUpgrade.DeleteQuery("qryReportSubstTax")
            clsDBUpgrade.DeleteQuery("qryReportSubstBus")
            clsDBUpgrade.DeleteQuery("qryReportSubstTithe")
            clsDBUpgrade.DeleteQuery("qryReportSubstVal")
            clsDBUpgrade.DeleteQuery("qryReportSubstVoting")
            ' Every substitute-record report query here takes a single integer DocumentID, except
            ' qryReportSubstBus, which is declared with no parameters.
            clsDBUpgrade.AddQuery("qryReportSubstDirFarmBusiness", "[@DocumentID] INT", qryReportSubstDirFarmBusiness)
            clsDBUpgrade.AddQuery("qryReportSubstDirFarmPeople", "[@DocumentID] INT", qryReportSubstDirFarmPeople)
            clsDBUpgrade.AddQuery("qryReportSubstDirPopBusiness", "[@DocumentID] INT", qryReportSubstDirPopBusiness)
            clsDBUpgrade.AddQuery("qryReportSubstDirPopPeople", "[@DocumentID] INT", qryReportSubstDirPopPeople)
            clsDBUpgrade.AddQuery("qryReportSubstDirRel", "[@DocumentID] INT", qryReportSubstDirRel)
            clsDBUpgrade.AddQuery("qryReportSubstDirSch", "[@DocumentID] INT", qryReportSubstDirSch)
            clsDBUpgrade.AddQuery("qryReportSubstTax", "[@DocumentID] INT", qryReportSubstTax)
            clsDBUpgrade.AddQuery("qryReportSubstBus", "", qryReportSubstBus)
            clsDBUpgrade.AddQuery("qryReportSubstTithe", "[@DocumentID] INT", qryReportSubstTithe)
            clsDBUpgrade.AddQuery("qryReportSubstVal", "[@DocumentID] INT", qryReportSubstVal)
            clsDBUpgrade.AddQuery("qryReportSubstVoting", "[@DocumentID] INT", qryReportSubstVoting)

            ' There is one mortality report query per census year, and each takes an integer
            ' DocumentID.
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1850Mort")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1860Mort")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1870Mort")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880Mort")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1885Mort")
            clsDBUpgrade.AddQuery("qryReportCensusUS1850Mort", "[@DocumentID] INT", qryReportCensusUS1850Mort)
            clsDBUpgrade.AddQuery("qryReportCensusUS1860Mort", "[@DocumentID] INT", qryReportCensusUS1860Mort)
            clsDBUpgrade.AddQuery("qryReportCensusUS1870Mort", "[@DocumentID] INT", qryReportCensusUS1870Mort)
            clsDBUpgrade.AddQuery("qryReportCensusUS1880Mort", "[@DocumentID] INT", qryReportCensusUS1880Mort)
            clsDBUpgrade.AddQuery("qryReportCensusUS1885Mort", "[@DocumentID] INT", qryReportCensusUS1885Mort)

            ' The AG queries, and the DDD query that follows them, are declared without
            ' parameters.
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1850AG")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880AG")
            clsDBUpgrade.AddQuery("qryReportCensusUS1850AG", "", qryReportCensusUS1850AG)
            clsDBUpgrade.AddQuery("qryReportCensusUS1880AG", "", qryReportCensusUS1880AG)

            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880DDD")
            clsDBUpgrade.AddQuery("qryReportCensusUS1880DDD", "", qryReportCensusUS1880DDD)

            ' Every Canadian census report query takes DocumentID, except
            ' qryReportCensusCAN1871MORT, which is added with an empty parameter list.
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1851")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1861")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1871")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1881")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1891")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1901")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1906")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1911")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1921")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1935")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1945")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1871MORT")
            clsDBUpgrade.AddQuery("qryReportCensusCAN1851", "[@DocumentID] INT", qryReportCensusCAN1851)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1861", "[@DocumentID] INT", qryReportCensusCAN1861)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1871", "[@DocumentID] INT", qryReportCensusCAN1871)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1881", "[@DocumentID] INT", qryReportCensusCAN1881)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1891", "[@DocumentID] INT", qryReportCensusCAN1891)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1901", "[@DocumentID] INT", qryReportCensusCAN1901)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1906", "[@DocumentID] INT", qryReportCensusCAN1906)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1911", "[@DocumentID] INT", qryReportCensusCAN1911)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1921", "[@DocumentID] INT", qryReportCensusCAN1921)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1935", "[@DocumentID] INT", qryReportCensusCAN1935)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1945", "[@DocumentID] INT", qryReportCensusCAN1945)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1871MORT", "", qryReportCensusCAN1871MORT)

            clsDBUpgrade.DeleteQuery("qryReportCensusGER1819")
            clsDBUpgrade.DeleteQuery("qryReportCensusIR1901")
            clsDBUpgrade.DeleteQuery("qryReportCensusIR1911")
            ' The German and Irish report queries each take a single integer DocumentID.
            clsDBUpgrade.AddQuery("qryReportCensusGER1819", "[@DocumentID] INT", qryReportCensusGER1819)
            clsDBUpgrade.AddQuery("qryReportCensusIR1901", "[@DocumentID] INT", qryReportCensusIR1901)
            clsDBUpgrade.AddQuery("qryReportCensusIR1911", "[@DocumentID] INT", qryReportCensusIR1911)

            clsDBUpgrade.DeleteQuery("qryReportCensusNRW")
            ' As with qryReportCensusFR, this query takes DocumentTypeID before DocumentID.
            clsDBUpgrade.AddQuery("qryReportCensusNRW", "[@DocumentTypeID] INT, [@DocumentID] INT", qryReportCensusNRW)
        Catch ex As Exception
            ' An exception from any call above lands here, so the calls after the failing one are
            ' skipped and the earlier ones stay applied. The log text names only step 2.1.0, so
            ' ex.Message is the only pointer to which table or query failed.
            OutputToLog("Error while upgrading to version 2.1 format, step 2.1.0.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
        End Try
    End Sub
#End Region


#Region " upgrade steps to version 3.0.1"

    ''' <summary>
    ''' Runs the 3.0.1 changes in this order: remove an index, probe for an earlier upgrade, drop
    ''' every targeted column, add all of them back with new definitions, then replace the census
    ''' queries. It logs an Information entry only when the outer Try completes without an
    ''' exception.
    ''' </summary>
    Public Sub Upgrade301()
        Try
            ' The PersonalFileID index on tblDocuments is removed before any column work. If this
            ' call throws, the outer catch ends the whole step.
            clsDBUpgrade.DeleteIndex("tblDocuments", "PersonalFileID")

            Try
                ' This add serves as a probe. On a file that already has MilSvc the add is
                ' expected to throw, and the inner catch turns that into a warning instead of
                ' stopping the step. The catch accepts every exception type, so a failure for any
                ' other reason shows the same warning.
                clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus", "MilSvc", ColumnType.TEXT, 50, True)
            Catch ex As Exception
                ' The warning text is built once and used for both the log entry and the on-screen
                ' message, so the two always match.
                Dim strUpgradeWarning As String = _
                          "********************************" + vbNewLine + _
                          "It appears this database has previously been upgraded, and then perhaps reopened with Clooz version 2.1." + vbNewLine + _
                          "This upgraded file will still be useable in version 3.0," + vbNewLine + _
                          "but could have duplication of source and location entries." + vbNewLine + _
                          "It is best if you can locate an up to date version 2.1 file that has not already been upgraded to version 3.0," + vbNewLine + _
                          "and upgrade that file instead." + vbNewLine + _
                          "********************************"
                ' The log call gets an empty detail argument because the full explanation is
                ' already in the first argument. After the warning, execution continues with the
                ' column drops below.
                OutputToLog("Warning while performing database upgrade." + vbNewLine + strUpgradeWarning, "", MCommon.eTypeLogMessage.Warning, "DB_Upgrade.txt")
                clsDBUpgrade_ErrorMessage(strUpgradeWarning, MCommon.eTypeLogMessage.Warning)
            End Try

            ' Whatever the probe did, MilSvc is dropped here along with WhereEmployed, and both
            ' are added back further down. Each column re-added below is dropped first, so the
            ' adds always start from a table without those names, whatever an earlier run left
            ' behind.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus", "MilSvc")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus", "WhereEmployed")

            ' All twelve UK census columns are dropped here and re-added below as TEXT with widths
            ' from 10 to 255. Values already in them are not preserved.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "YearsMarried")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "TotalChildBorn")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "TotalStillAlive")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "TotalDied")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "Industry")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "Nationality")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "NumMales")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "NumFemales")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "TotalPersons")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "PostalAddress")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "Signature")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "Language")

            ' All seventeen columns of tblPeopleFileLinkUSCensus_C listed here are dropped, and
            ' the same seventeen are re-added below with new types.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "FarmB2")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "WPA")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "Job")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "EmplStatus")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "Hours")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "WeeksWorked")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "Wages")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "UnearnedIncome")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "ChildVetB")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "SSB")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "DeductIns")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "TypeDeduct")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "UsualOccID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "UsualIndustry")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "UsualOA")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "MultipleMarriage")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "SheetNo")

            ' The adds start only after every drop. They mirror the drop list table by table, and
            ' the probe above treats an add on a column that already exists as a failure. A column
            ' added to one list but not the other would therefore keep its old definition or make
            ' its add throw.
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus", "MilSvc", ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus", "WhereEmployed", ColumnType.TEXT, 100, True)

            ' The UK count fields use TEXT 10, the people counts use TEXT 50, and the free-text
            ' fields use 100 to 255.
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "YearsMarried", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "TotalChildBorn", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "TotalStillAlive", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "TotalDied", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "Industry", ColumnType.TEXT, 255, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "Nationality", ColumnType.TEXT, 200, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "NumMales", ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "NumFemales", ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "TotalPersons", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "PostalAddress", ColumnType.TEXT, 255, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "Signature", ColumnType.TEXT, 100, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "Language", ColumnType.TEXT, 100, True)

            ' The YESNO flags take -1 as their size, like MEMO. UsualOccID is the one NUMBER
            ' column in this list.
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "FarmB2", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "WPA", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "Job", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "EmplStatus", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "Hours", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "WeeksWorked", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "Wages", ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "UnearnedIncome", ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "ChildVetB", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "SSB", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "DeductIns", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "TypeDeduct", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "UsualOccID", ColumnType.NUMBER, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "UsualIndustry", ColumnType.TEXT, 100, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "UsualOA", ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "MultipleMarriage", ColumnType.YESNO, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "SheetNo", ColumnType.TEXT, 50, True)

            ' The two GetCensuses lookup queries are deleted together with the two new report
            ' queries, but they are re-added last, after the report queries. The report queries
            ' take DocumentID, and the lookups take no parameters.
            clsDBUpgrade.DeleteQuery("qryDocumentsGetUSCensuses")
            clsDBUpgrade.DeleteQuery("qryDocumentsGetCANCensuses")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1916")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1940")
            clsDBUpgrade.AddQuery("qryReportCensusCAN1916", "[@DocumentID] INT", qryReportCensusCAN1916)
            clsDBUpgrade.AddQuery("qryReportCensusUS1940", "[@DocumentID] INT", qryReportCensusUS1940)
            clsDBUpgrade.AddQuery("qryDocumentsGetUSCensuses", "", qryDocumentsGetUSCensuses)
            clsDBUpgrade.AddQuery("qryDocumentsGetCANCensuses", "", qryDocumentsGetCANCensuses)

        Catch ex As Exception
            ' The outer catch logs the error and shows it, then exits, which skips the success
            ' entry below. A warning from the inner probe never reaches this catch, so a run that
            ' showed that warning can still log success.
            OutputToLog("Error while perform upgrade step 3.0.1.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try
        ' This line is reached only when no exception escaped the outer Try.
        OutputToLog("Database upgrade step 3.0.1 completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
    End Sub

#End Region

End Class
