' Builds and opens reports chosen from a tree of report types. It handles the form's Run, Clear
' and grid double-click actions. Run empties the tblReportID work table, then picks a path by the
' full path of the selected tree node. "Selected ..." leaves pass the grid rows to LoopIDRows or
' LoopStringRows and open ShowSelectedReport. The "All People" and "All Businesses" leaves fill
' the work table with every ID and build the shared mudtReport description. Every other leaf calls
' a matching frmReportView method, most of them with ID cells from the current grid row.
Option Strict Off
Option Explicit On

Imports Clooz.CBLDoc.DocTypeEnum


Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

#Region " Main Tasks "
#Region "Print"

    ''' <summary>
    ''' Every branch sets the cursor back before it leaves, because the method exits with Exit Sub
    ''' inside the Try and has no Finally. If no tree node is selected, the first FullPath access
    ''' throws, and the Catch below reports the error.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRun.Click
        Dim ods As DataSet
        Dim strSQLID As String
        Dim strSQLOrderBy As String

        Try
            ' The wait cursor stays until a branch or the Catch sets it back. tblReportID is
            ' emptied on every run before any branch fills it, so no IDs from an earlier run
            ' remain for the report to pick up.
            Me.Cursor = Cursors.WaitCursor


            ods = New DataSet

            ' delete all the rows in the tblReportID
            MCommon.gclsDAClooz.SQLExecuteNoQuery(("DELETE * FROM tblReportID"))

            ' These leaves are matched with EndsWith, so they apply under any top-level category.
            ' They also run before every StartsWith test below, so a path ending in one of these
            ' names never reaches those tests.
            If (TreeView1.SelectedNode.FullPath.EndsWith("Selected Events") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Years") _
              Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Countries") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected States/Provinces") _
              Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Counties") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Townships") _
              Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Cities") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected IDs") _
              Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Parishes (UK; Norway)") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Districts (France)") _
              Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Subjects")) Then
                ' This group is handed to LoopIDRows; the string-valued group below goes to
                ' LoopStringRows. Both groups then open the same ShowSelectedReport call with the
                ' node path and the alternate-ID choice.
                LoopIDRows(grdMain.GetRows())
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowSelectedReport(TreeView1.SelectedNode.FullPath, mAltIDItem)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf (TreeView1.SelectedNode.FullPath.EndsWith("Selected Personal File #") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Surnames") Or _
             TreeView1.SelectedNode.FullPath.EndsWith("Selected Image #") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Alt IDs") Or _
              TreeView1.SelectedNode.FullPath.EndsWith("Selected Names") Or TreeView1.SelectedNode.FullPath.EndsWith("Selected Owner Names") Or _
              TreeView1.SelectedNode.FullPath.EndsWith("Selected Log IDs")) Then
                ' Surnames, names, owner names and similar text selections use LoopStringRows
                ' instead of LoopIDRows.
                LoopStringRows(grdMain.GetRows())
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowSelectedReport(TreeView1.SelectedNode.FullPath, mAltIDItem)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If


            ' The work table gets every PersonID in tblPeople. mudtReport points at
            ' ReportPeople.rpt in the catalog folder under the application's startup directory,
            ' and it records the node path for the viewer.
            If TreeView1.SelectedNode.FullPath.StartsWith("People\All People\") Then
                MCommon.gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) SELECT PersonID FROM tblPeople ORDER BY PersonID")
                mudtReport.ID = 1
                mudtReport.FilePath = Application.StartupPath + "\" & mstrReportCatalogName & "\ReportPeople.rpt"
                mudtReport.NodeFullPath = TreeView1.SelectedNode.FullPath
                strSQLID = ""
                strSQLOrderBy = ""

                ' mAltIDItem chooses where AlternatePersonID comes from. With 0 it comes from
                ' qryReportPeople. With 1 to 4 it comes from one of the SyncID columns of
                ' tblSyncRecLink, limited to gbPrimeSyncFileID and CloozRecType 1. Any other value
                ' leaves both strings empty, so the query would be only an ORDER BY clause.
                Select Case (mAltIDItem)
                    Case 0 ' Use original Alternate Person ID
                        strSQLID = "SELECT * FROM qryReportPeople"
                        strSQLOrderBy = " ORDER BY AlternatePersonID"


                    Case 1 ' Synced ID1
                        ' The RIGHT JOIN keeps every person, including those with no sync link;
                        ' their AlternatePersonID is then null. Right(Space(7)+SyncID,7) left-pads
                        ' the ID to seven characters so text IDs sort by length first. For
                        ' example, "42" becomes five spaces plus "42" and sorts before "123". An
                        ' ID longer than seven characters keeps only its rightmost seven. The two
                        ' quoted empty strings add DatabaseName and ReportTitle columns holding
                        ' empty text.
                        strSQLID = String.Format("SELECT tblPeople.PersonID,  Right(Space(7)+[qrySyncID.SyncID],7) AS AlternatePersonID, tblPeople.Surname, tblPeople.Given, tblPeople.AltSurnames, tblPeople.Prefix, tblPeople.Suffix, tblPeople.MarriedNames, tblPeople.BirthYear, tblPeople.MarriageYear, tblPeople.DeathYear, """" AS DatabaseName, """" AS ReportTitle FROM (SELECT SyncID, CloozID FROM tblSyncRecLink WHERE ((SyncFileID={0}) AND (CloozRecType=1))) as qrySyncID RIGHT JOIN tblPeople ON qrySyncID.CloozID=tblPeople.PersonID", gbPrimeSyncFileID)
                        ' The ORDER BY repeats the padded expression so the sort matches the
                        ' displayed value.
                        strSQLOrderBy = " ORDER BY Right(Space(7)+[QrySyncID.SyncID],7)"

                    Case 2 ' Synced ID2
                        ' SyncID2, SyncID3 and SyncID4 are used unpadded, so "By Alt ID" sorts
                        ' them by their raw values.
                        strSQLID = String.Format("SELECT tblPeople.PersonID,  [qrySyncID.SyncID2] AS AlternatePersonID, tblPeople.Surname, tblPeople.Given, tblPeople.AltSurnames, tblPeople.Prefix, tblPeople.Suffix, tblPeople.MarriedNames, tblPeople.BirthYear, tblPeople.MarriageYear, tblPeople.DeathYear, """" AS DatabaseName, """" AS ReportTitle FROM (SELECT SyncID2, CloozID FROM tblSyncRecLink WHERE ((SyncFileID={0}) AND (CloozRecType=1))) as qrySyncID RIGHT JOIN tblPeople ON qrySyncID.CloozID=tblPeople.PersonID", gbPrimeSyncFileID)
                        strSQLOrderBy = " ORDER BY [QrySyncID.SyncID2]"

                    Case 3 ' Synced ID3
                        strSQLID = String.Format("SELECT tblPeople.PersonID,  [qrySyncID.SyncID3] AS AlternatePersonID, tblPeople.Surname, tblPeople.Given, tblPeople.AltSurnames, tblPeople.Prefix, tblPeople.Suffix, tblPeople.MarriedNames, tblPeople.BirthYear, tblPeople.MarriageYear, tblPeople.DeathYear, """" AS DatabaseName, """" AS ReportTitle FROM (SELECT SyncID3, CloozID FROM tblSyncRecLink WHERE ((SyncFileID={0}) AND (CloozRecType=1))) as qrySyncID RIGHT JOIN tblPeople ON qrySyncID.CloozID=tblPeople.PersonID", gbPrimeSyncFileID)
                        strSQLOrderBy = " ORDER BY [QrySyncID.SyncID3]"
                    Case 4 ' Synced ID4
                        strSQLID = String.Format("SELECT tblPeople.PersonID,  [qrySyncID.SyncID4] AS AlternatePersonID, tblPeople.Surname, tblPeople.Given, tblPeople.AltSurnames, tblPeople.Prefix, tblPeople.Suffix, tblPeople.MarriedNames, tblPeople.BirthYear, tblPeople.MarriageYear, tblPeople.DeathYear, """" AS DatabaseName, """" AS ReportTitle FROM (SELECT SyncID4, CloozID FROM tblSyncRecLink WHERE ((SyncFileID={0}) AND (CloozRecType=1))) as qrySyncID RIGHT JOIN tblPeople ON qrySyncID.CloozID=tblPeople.PersonID", gbPrimeSyncFileID)
                        strSQLOrderBy = " ORDER BY [QrySyncID.SyncID4]"
                End Select


                ' Only these three leaves set Query, Name and ReportTitle. Any other path under
                ' "All People" keeps whatever values mudtReport held from an earlier run.
                Select Case TreeView1.SelectedNode.FullPath
                    Case "People\All People\By ID"
                        ' Sorting by PersonID ignores strSQLOrderBy, but the selected columns
                        ' still follow the mAltIDItem choice.
                        mudtReport.Query = strSQLID & " ORDER BY PersonID"
                        mudtReport.Name = "People Report - Sorted by Person ID"
                        mudtReport.ReportTitle = "People Report by ID"

                    Case "People\All People\By Alt ID"
                        ' Here the ordering picked above is appended. For example, mAltIDItem 3
                        ' gives the SyncID3 query followed by " ORDER BY [QrySyncID.SyncID3]".
                        mudtReport.Query = strSQLID & strSQLOrderBy
                        mudtReport.Name = "People Report - Sorted by Alternate Person ID"
                        mudtReport.ReportTitle = "People Report by Alternate ID"

                    Case "People\All People\By Surname"
                        mudtReport.Query = strSQLID & " ORDER BY Surname, Given"
                        mudtReport.Name = "People Report - Sorted by Surname"
                        mudtReport.ReportTitle = "People Report by Surname"

                End Select
                Dim odlgReportView As New frmReportView
                ' The cursor is reset before ShowReport so the viewer does not open under the wait
                ' cursor.
                Me.Cursor = Cursors.Default
                odlgReportView.ShowReport(mudtReport)
                Me.Cursor = Cursors.Default
                ' The People branch shows its report here and returns, so it never reaches the
                ' shared ShowReport call at the end.
                Exit Sub

            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Businesses\All Businesses\") Then
                ' Unlike People, this branch does not show anything itself. It falls past End If
                ' to the ShowReport call after the chain, using the mudtReport fields set here.
                MCommon.gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) SELECT BusinessID FROM tblBusiness ORDER BY BusinessID")
                mudtReport.ID = 2
                mudtReport.FilePath = Application.StartupPath + "\" & mstrReportCatalogName & "\ReportBusiness.rpt"
                mudtReport.NodeFullPath = TreeView1.SelectedNode.FullPath

                Select Case TreeView1.SelectedNode.FullPath
                    Case "Businesses\All Businesses\By ID"
                        ' The column names in these queries are bracketed because they contain
                        ' spaces or a slash, as in [Business/Organization Name].
                        mudtReport.Query = "SELECT * FROM qryReportBusiness ORDER BY ID"
                        mudtReport.Name = "Businesses Report - Sorted by Business ID"
                        mudtReport.ReportTitle = "Businesses Report by ID"

                    Case "Businesses\All Businesses\By Alt ID"
                        mudtReport.Query = "SELECT * FROM qryReportBusiness ORDER BY [Alternate ID]"
                        mudtReport.Name = "Businesses Report - Sorted by Alternate Business ID"
                        mudtReport.ReportTitle = "Businesses Report by Alternate ID"
                    Case "Businesses\All Businesses\By Name"
                        mudtReport.Query = "SELECT * FROM qryReportBusiness ORDER BY [Business/Organization Name]"
                        mudtReport.Name = "Businesses Report - Sorted by Name"
                        mudtReport.ReportTitle = "Businesses Report by Name"
                    Case "Businesses\All Businesses\By Owner Name"
                        mudtReport.Query = "SELECT * FROM qryReportBusiness ORDER BY [Owner Name]"
                        mudtReport.Name = "Businesses Report - Sorted by Owner Name"
                        mudtReport.ReportTitle = "Businesses Report by Owner Name"
                End Select

            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Buildings\All Buildings\By ") Then
                ' List reports for buildings only need the node path; no grid row is read.
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowBYReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub

            ElseIf TreeView1.SelectedNode.FullPath = "Buildings\Building\People" Or TreeView1.SelectedNode.FullPath = "Buildings\Building\Business" Or TreeView1.SelectedNode.FullPath = "Buildings\Building\No Business or People" Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Building.", MsgBoxStyle.Critical, "Select Building")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowBuildingReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), TreeView1.SelectedNode.FullPath)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("People\Individual") Then
                ' "Is Nothing = False" means a row is current. The person report also gets the
                ' primary checkbox state and the alternate-ID choice.
                If grdMain.GetRow Is Nothing = False Then
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowPersonReport(CInt(grdMain.GetRow.Cells("PersonID").Value), chkPrimary.Checked, mAltIDItem) ' Last parameter causes to show prime Alternate Person ID
                Else
                    MsgBox("Please select a person.", MsgBoxStyle.Critical, "Individual Report")
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Businesses\Business") Then
                If grdMain.GetRow Is Nothing = False Then
                    Dim odlgReportView As New frmReportView
                    ' The business report reads its key from the "ID" column, not the DocumentID
                    ' column that the document-based reports use.
                    odlgReportView.ShowBusinessReport(CInt(grdMain.GetRow.Cells("ID").Value))
                Else
                    MsgBox("Please select a business.", MsgBoxStyle.Critical, "Business Report")
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Census Substitutes\All Census Substitutes\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Census Substitutes\Directories\All Directories By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Census Substitutes\Tax Records\All Tax Records By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Documents\All Documents\By ") Then
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowBYReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\All Censuses\By ") Then
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowBYReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Images\All Images\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Images\All Maps\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Images\All Photos\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Images\All Photos with People\By ") Then
                Dim odlgReportView As New frmReportView
                ' The image list paths go to ShowImagesReport. Single map or photo paths go to
                ' ShowSingleImageReport with the PhotofileID cell.
                odlgReportView.ShowImagesReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Images\Map\") Or TreeView1.SelectedNode.FullPath.StartsWith("Images\Photo\") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Image.", MsgBoxStyle.Critical, "Select Image")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowSingleImageReport(CInt(grdMain.GetRow.Cells("PhotofileID").Value), TreeView1.SelectedNode.FullPath)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\France\") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    ' Most census branches pass an empty path and ReportTypeEnum.Person.
                    ' Mortality, Manufacturing and DDD instead pass the full path and
                    ' ReportTypeEnum.Both, and Canada passes an empty path with Both.
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\Generic\") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\USA\Population\") Or TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\USA\Agricultural\") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\USA\Mortality\") Or TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\USA\Manufacturing\") Or TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\USA\DDD\") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), TreeView1.SelectedNode.FullPath, frmReportView.ReportTypeEnum.Both)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\Germany") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\Ireland") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub

            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\Norway") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub

            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\UK") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub

            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\Canada") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Both)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Census Substitutes") Or TreeView1.SelectedNode.FullPath.StartsWith("Documents") Then
                If grdMain.GetRow Is Nothing Then
                    If TreeView1.SelectedNode.FullPath.StartsWith("Census Substitutes") Then
                        MsgBox("Please select Census Substitute.", MsgBoxStyle.Critical, "Select Census Substitute")
                    Else
                        MsgBox("Please select Document.", MsgBoxStyle.Critical, "Select Document")
                    End If
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), TreeView1.SelectedNode.FullPath, frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Censuses\Censuses by Country\France") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Census.", MsgBoxStyle.Critical, "Select Census Substitute")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowCensusReport(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), "", frmReportView.ReportTypeEnum.Person)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Sources\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Books\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Certificates\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Documents\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Images\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Journals\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Newspapers\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Registers\By ") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\All Websites\By ") Then
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowSourceByReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath.StartsWith("Sources\Book") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Certificate") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Document") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Image") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Journal") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Newspaper") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Register") Or TreeView1.SelectedNode.FullPath.StartsWith("Sources\Website") Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Source.", MsgBoxStyle.Critical, "Select Source")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowSourceReport(TreeView1.SelectedNode.FullPath, CInt(grdMain.GetRow.Cells("SourceID").Value))
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath = "Research Logs\Research Log\People" Or TreeView1.SelectedNode.FullPath = "Research Logs\Research Log\Business" Then
                If grdMain.GetRow Is Nothing Then
                    MsgBox("Please select Research log.", MsgBoxStyle.Critical, "Research Log")
                Else
                    Dim odlgReportView As New frmReportView
                    odlgReportView.ShowResearchLog(CInt(grdMain.GetRow.Cells("DocumentID").Value), CInt(grdMain.GetRow.Cells("DocumentTypeID").Value), TreeView1.SelectedNode.FullPath)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            ElseIf TreeView1.SelectedNode.FullPath = "Research Logs\All Research Logs\By Log ID" Then
                Dim odlgReportView As New frmReportView
                odlgReportView.ShowBYReport(TreeView1.SelectedNode.FullPath)
                Me.Cursor = Cursors.Arrow
                Exit Sub

            End If


            ' This is reached by the Businesses branch and by any path that no test above matched.
            ' In the second case it shows mudtReport as it was last set, which may be from an
            ' earlier run or still unset.
            Dim odlgFormReportView As New frmReportView
            Me.Cursor = Cursors.Arrow
            odlgFormReportView.ShowReport(mudtReport)
            Me.Cursor = Cursors.Arrow


        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' The error text names the declaring type and the method in which the exception was
            ' raised, taken from ex.TargetSite, followed by its message.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")


        End Try

    End Sub

    ''' <summary>
    ''' A double-click on the grid runs the same report path as the Run button for the current tree
    ''' selection. It passes Nothing as the event args, which btnRun_Click does not read.
    ''' </summary>
    Private Sub grdMain_DoubleClick(sender As Object, e As EventArgs) Handles grdMain.DoubleClick
        btnRun_Click(btnRun, Nothing)
    End Sub

#End Region


#End Region

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click

        Try
            ' Every grid row is handed to UncheckRows. Any exception is reported in the same
            ' message format as Run.
            UncheckRows(grdMain.GetRows)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


End Class
