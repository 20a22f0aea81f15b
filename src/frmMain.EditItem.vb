' Opens the update dialog for the record selected in the main window, then rebuilds the view and
' puts the user back where they were. It checks the selection in the Janus grid (grdMain) or, when
' the grid is hidden, in the virtual tree (vtMain), and records the tree path of the selected
' node. Tree rows below the top level go to EditTreeChild. Otherwise the global genmViewType picks
' the dialog, and the record ID comes from a grid cell or from the tree item. After the dialog
' closes, CreateView rebuilds the current view, and the method reapplies the saved filter, sort,
' scroll position and selection, or selects gintLastAddedRecordId when that was set during the
' edit.
Option Strict Off
Option Explicit On
Imports Devart.Data.SQLite
Imports Clooz.CBLCommon
Imports System.Data.OleDb
Imports Infralution.Controls


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bForceEditDetails only reaches EditTreeChild, and the view-type dispatch below ignores it.
    ''' Exceptions from the selection checks before the Try are not caught here; those raised from
    ''' the dispatch onward end in the Catch, which resets the cursor and shows a message box.
    ''' </summary>
    Private Sub EditItem(ByVal bForceEditDetails As Boolean)
        ' Grid row index captured before the edit. If the rebuilt view has no newly added ID to
        ' find, this row is selected again, clamped to the new row count.
        Dim intLastRowId As Integer
        Dim intRow As Integer
        ' Tree scroll position. It is written back to vtMain.TopRowIndex after the rebuild so the
        ' tree does not jump to the top.
        Dim intTopDisplayedIndex As Integer
        ' Set only on the tree path. When the grid is showing it stays Nothing, so each ID lookup
        ' below reads selectedItem only in its tree branch.
        Dim selectedItem As cTreeRecords
        Dim iLastRowIdx As Integer
        ' The first grid sort key, its order and its column index are kept apart because
        ' CreateView replaces the root table. colSort itself is only tested for Nothing later, to
        ' know whether a sort existed.
        Dim colSort As Janus.Windows.GridEX.GridEXSortKey
        Dim vtSortOrder As Janus.Windows.GridEX.SortOrder
        Dim iSortColIdx As Integer
        ' The filter is kept as text so it outlives the old root table and can be handed to
        ' MTreeLogic.FilterTree after the rebuild.
        Dim strLastFilterCondition As String
        Dim sTempViewType As CBLCommon.enmViewTypes

        ' True means the view-type dispatch below runs. It becomes False only when EditTreeChild
        ' has already handled a deep tree row, so that no second dialog opens for the same edit.
        Dim bIgnoreDocumentTab As Boolean
        Dim iFrstRow As Integer

        ' Grid scroll position, taken before anything changes. It is restored at the end only if
        ' it is still below the new RecordCount.
        iFrstRow = grdMain.FirstRow
        bIgnoreDocumentTab = True

        ' Path of the selected tree node. Slot 0 of p_lngIndex holds the node's level, and slots 1
        ' up to the level hold the child index of each row on the path, with the top-level
        ' ancestor in slot 1. p_objNode holds the matching items. For example, a node at level 3
        ' with child index 2, under a parent at index 0, under a top-level row at index 4, gives
        ' p_lngIndex = {3, 4, 0, 2}. Bounds 0 to 5 leave room for levels up to 5.
        Dim p_lngIndex(5) As Integer
        Dim p_objNode(5) As cTreeRecords

        strLastFilterCondition = ""

        ' The filter is read only when one is set. Otherwise strLastFilterCondition stays empty,
        ' and the filter step after CreateView is skipped.
        If grdMain.RootTable.FilterCondition Is Nothing = False Then
            strLastFilterCondition = grdMain.RootTable.FilterCondition.ToString
        End If
        ' Reset to -1 so that only an ID set after this point switches the restore step to
        ' select-by-ID.
        gintLastAddedRecordId = -1

        If grdMain.Visible = True Then
            ' There is nothing to edit when the grid is empty or has no current row, so the method
            ' returns before any dialog or rebuild.
            If grdMain.RowCount = 0 Then Exit Sub

            If grdMain.GetRow Is Nothing Then Exit Sub

            ' People and repositories may be edited only one at a time. Other view types go on
            ' with the current row even when several rows are selected.
            If grdMain.SelectedItems.Count > 1 And genmViewType = CBLCommon.enmViewTypes.vtPeople Then
                MessageBox.Show("Only one person can be edited at a time.", "Selection Warning", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If
            If grdMain.SelectedItems.Count > 1 And genmViewType = CBLCommon.enmViewTypes.vtRepository Then
                MessageBox.Show("Only one repository can be edited at a time.", "Selection Warning", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If

        Else
            ' Same guards for the tree: an empty root or no selected row ends the method.
            If CType(vtMain.RootItem, cTreeRecords).ChildCount = 0 Then Exit Sub

            If vtMain.SelectedRow Is Nothing Then Exit Sub

            If vtMain.SelectedRows.Count > 1 And genmViewType = CBLCommon.enmViewTypes.vtPeople Then
                MessageBox.Show("Only one person can be edited at a time.", "Selection Warning", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If
            If vtMain.SelectedRows.Count > 1 And genmViewType = CBLCommon.enmViewTypes.vtRepository Then
                MessageBox.Show("Only one repository can be edited at a time.", "Selection Warning", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If

            intRow = vtMain.SelectedRow.ChildIndex
            ' The scroll position is taken here, before the edit can change what the tree shows.
            intTopDisplayedIndex = vtMain.TopRowIndex
            selectedItem = vtMain.SelectedRow.Item

            Dim vRow As Infralution.Controls.VirtualTree.Row = vtMain.SelectedRow
            ' Level gives the depth of the node and so bounds the walk up to the root.
            ' p_objNode(0) keeps the selected item itself.
            Dim current_index As Integer = selectedItem.Level
            p_lngIndex(0) = current_index
            p_objNode(0) = vtMain.SelectedRow.Item
            ' Walks from the selected row up through ParentRow and fills the path from its deepest
            ' slot down to slot 1. For a level 1 node it runs once and stores only the node's own
            ' index in slot 1.
            For i As Integer = current_index To 1 Step -1
                p_lngIndex(i) = vRow.ChildIndex
                p_objNode(i) = vRow.Item
                vRow = vRow.ParentRow
            Next
        End If
        ' Taken in both modes, but used only when the grid has rows after the rebuild.
        intLastRowId = grdMain.Row

        ' Tree rows deeper than level 1 are edited by EditTreeChild instead of the dispatch.
        ' genmViewType is saved and written back after the call, so CreateView rebuilds the view
        ' that was showing whatever value EditTreeChild leaves behind.
        If vtMain.Visible = True AndAlso selectedItem.Level > 1 Then
            sTempViewType = genmViewType
            bIgnoreDocumentTab = False
            EditTreeChild(selectedItem, bForceEditDetails)
            genmViewType = sTempViewType
        End If

        Try
            ' Show the editing box.
            If bIgnoreDocumentTab Then
                ' Each case follows the same pattern. It takes the ID from a named grid cell when
                ' the grid is visible, or from the tree item otherwise. It stops with a message on
                ' a zero or empty ID, opens the matching dialog in update mode, and then sets
                ' genmViewType back to its own view so the rebuild below targets it.
                Select Case genmViewType
                    Case CBLCommon.enmViewTypes.vtPeople
                        Dim iPersID As Integer

                        Dim frmPerson As New frmBasePerson
                        Dim person As CBLPeople
                        If grdMain.Visible = True Then
                            ' Persons are keyed by the PersonID column. Other views use ID,
                            ' DocumentID, SourceID, PhotoFileID or IDAR, so each case must name
                            ' the column its grid actually has.
                            iPersID = CInt(grdMain.GetRow.Cells("PersonID").Value)
                        Else
                            iPersID = selectedItem.ID
                        End If
                        ' An ID of 0 is treated as no person selected, and the method returns
                        ' before the view is rebuilt.
                        If iPersID = 0 Then
                            MessageBox.Show("You need to select a person.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        person = New CBLPeople
                        ' PersonGet loads the full record from the ID, and PersonManage gets that
                        ' record object instead of the bare ID.
                        frmPerson.PersonManage(enmActionTypes.atUpdate, person.PersonGet(iPersID), 0, Nothing, Nothing)
                        genmViewType = CBLCommon.enmViewTypes.vtPeople

                    Case CBLCommon.enmViewTypes.vtBusinesses
                        Dim iBusinessId As Integer
                        Dim frmBase As New frmBaseBusiness
                        Dim business As CBLBusiness
                        If grdMain.Visible = True Then
                            iBusinessId = CInt(grdMain.GetRow.Cells("ID").Value)
                        Else
                            iBusinessId = selectedItem.ID
                        End If
                        If iBusinessId = 0 Then
                            MessageBox.Show("You need to select a business.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        business = New CBLBusiness
                        ' As with persons, the business is loaded by ID first and the loaded
                        ' object is handed to the dialog.
                        frmBase.BusinessManage(enmActionTypes.atUpdate, business.BusinessGet(iBusinessId))
                        genmViewType = CBLCommon.enmViewTypes.vtBusinesses

                    Case CBLCommon.enmViewTypes.vtBuildings
                        Dim strDocumentID As String
                        Dim frmBldg As New frmBuildings

                        If grdMain.Visible = True Then
                            ' Building IDs are read as text and converted back with CInt only when
                            ' they are passed to the form. A tree ID always yields a digit string,
                            ' so the empty test can only stop the grid branch.
                            strDocumentID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                        Else
                            strDocumentID = selectedItem.ID.ToString
                        End If
                        If String.IsNullOrEmpty(strDocumentID) = True Then
                            MessageBox.Show("You need to select a building.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        ' The building form is always opened as dtBuilding, whatever the row's own
                        ' document type is.
                        frmBldg.ShowModal(enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtBuilding, CInt(strDocumentID), "")
                        genmViewType = CBLCommon.enmViewTypes.vtBuildings

                    Case CBLCommon.enmViewTypes.vtCensusSubst
                        Dim strSrce As String
                        Dim enumSrce As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strSrce = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            ' The document type comes from the DocumentTypeID cell or the tree
                            ' item's DocType, and it picks the form below.
                            enumSrce = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strSrce = selectedItem.ID.ToString
                            enumSrce = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strSrce) = True Then
                            MessageBox.Show("You need to select a document.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Select Case enumSrce
                            ' Directory-style types, including dtTaxRecord, open frmDirectory. The
                            ' type is passed through so the form knows which kind of directory it
                            ' holds.
                            Case CBLDoc.DocTypeEnum.dtDirBusFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                                 CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirPopulation, _
                                 CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirSchool, _
                                 CBLDoc.DocTypeEnum.dtTaxRecord
                                Dim frmDir As New frmDirectory

                                frmDir.ShowModal(enumSrce, enmActionTypes.atUpdate, CInt(strSrce))

                            ' Each remaining type opens frmDocument with that type. A type that
                            ' matches no case opens no form, but the view is still rebuilt below.
                            Case CBLDoc.DocTypeEnum.dtIrishValuation
                                Dim frmDoc As New frmDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtIrishValuation, enmActionTypes.atUpdate, CInt(strSrce))

                            Case CBLDoc.DocTypeEnum.dtTaxRecord
                                Dim frmDoc As New frmDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtTaxRecord, enmActionTypes.atUpdate, CInt(strSrce))

                            Case CBLDoc.DocTypeEnum.dtIrishTithe
                                Dim frmDoc As New frmDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtIrishTithe, enmActionTypes.atUpdate, CInt(strSrce))

                            Case CBLDoc.DocTypeEnum.dtVotersList
                                Dim frmDoc As New frmDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtVotersList, enmActionTypes.atUpdate, CInt(strSrce))

                        End Select
                        genmViewType = CBLCommon.enmViewTypes.vtCensusSubst

                    Case CBLCommon.enmViewTypes.vtDocuments
                        Dim strDocumentID As String
                        Dim enumDocType As CBLDoc.DocTypeEnum
                        ' One frmDocument instance is created up front and reused by whichever
                        ' case matches. It is never shown for a document type outside the list.
                        Dim frmDoc As New frmDocument

                        If grdMain.Visible = True Then
                            strDocumentID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            enumDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strDocumentID = selectedItem.ID.ToString
                            enumDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strDocumentID) = True Then
                            MessageBox.Show("You need to select a document.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        ' Every listed type opens the same form in update mode, passing its own
                        ' type through, so the form can show the layout for that record type.
                        Select Case enumDocType
                            Case CBLDoc.DocTypeEnum.dtGenericDocument
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtBirthRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtBirthRecord, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtCorrespondence
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtCorrespondence, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtDeathRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeathRecord, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtDeed
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtDeed, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtFuneralRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtFuneralRecord, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtMarriageRecord
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtMarriageRecord, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtNaturalization
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtNaturalization, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListEarly, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtPassengerListLater
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtPassengerListLater, enmActionTypes.atUpdate, CInt(strDocumentID))
                            Case CBLDoc.DocTypeEnum.dtSSDI
                                frmDoc.ShowModal(CBLDoc.DocTypeEnum.dtSSDI, enmActionTypes.atUpdate, CInt(strDocumentID))
                        End Select
                        genmViewType = CBLCommon.enmViewTypes.vtDocuments

                    Case CBLCommon.enmViewTypes.vtAllCensuses
                        Dim lDocumentID As Long
                        Dim enumDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            ' Here the ID is read as a Long and checked against 0 instead of an
                            ' empty string, then narrowed with CInt when it is passed to the form.
                            lDocumentID = CLng(grdMain.GetRow.Cells("DocumentID").Value)
                            enumDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            lDocumentID = selectedItem.ID
                            enumDocType = selectedItem.DocType
                        End If
                        If lDocumentID = 0 Then
                            MessageBox.Show("You need to select a document.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Select Case enumDocType
                            ' The combined census types open frm0000All. The other cases send each
                            ' country's census types to that country's form, always with the exact
                            ' type passed on.
                            Case CBLDoc.DocTypeEnum.dtAllCensuses, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                                Dim frmAll As New frm0000All
                                frmAll.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                                Dim frmCen As New frmUKCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                                Dim frmCen As New frmFranceCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtGR1819Census
                                Dim frmCen As New frmGermanyCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                                Dim frmCen As New frmIrishCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                                Dim frmCen As New frmNorwayCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, _
                                 CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, _
                                 CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
                                 CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
                                 CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, _
                                 CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                                Dim frmCen As New frmCanadaCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1830Census, _
                                 CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, _
                                 CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, _
                                 CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880DDDCensus, _
                                 CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, _
                                 CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, _
                                 CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1810Census, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, _
                                 CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus, _
                                 CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, CBLDoc.DocTypeEnum.dtUS1940Census
                                Dim frmCen As New frmUSCensus
                                frmCen.ShowModal(enmActionTypes.atUpdate, enumDocType, CInt(lDocumentID), "")

                        End Select
                        genmViewType = CBLCommon.enmViewTypes.vtAllCensuses

                    Case CBLCommon.enmViewTypes.vtSources
                        ' Sources carry their document type only in the database, so after the ID
                        ' is read the source row is loaded to learn which form to open.
                        Dim lSourceID As Long

                        If grdMain.Visible = True Then
                            lSourceID = CLng(grdMain.GetRow.Cells("SourceID").Value)
                        Else
                            lSourceID = selectedItem.ID
                        End If
                        If lSourceID = 0 Then
                            MessageBox.Show("You need to select a source.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim alParams As ArrayList
                        Dim plForm As OleDbParameter
                        Dim dsSrce As DataSet
                        Dim lDocType As Long

                        ' The shared command's parameter collection is emptied before SPExecute
                        ' gets the new list, which holds only the SourceID.
                        gclsDAClooz.mcomCommand.Parameters.Clear()
                        alParams = New ArrayList
                        plForm = New OleDbParameter("SourceID", lSourceID)
                        alParams.Add(plForm)
                        ' qrySourceGetByID is run as a query, and the result is cast to a DataSet.
                        dsSrce = CType(gclsDAClooz.SPExecute("qrySourceGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, alParams), DataSet)
                        ' The type is read from the first row. If the query returns no rows,
                        ' Rows(0) throws, and the Catch shows the error instead of opening a form.
                        lDocType = dsSrce.Tables(0).Rows(0).Item("DocumentTypeID")
                        ' A stored type of 0 is handled as 97 and so opens frmSourceRegister.
                        If lDocType = 0 Then lDocType = 97

                        ' The numeric type picks the source form. 97, 98 and 101 all open
                        ' frmSourceRegister, and any value outside the listed cases opens nothing.
                        ' Every form gets the same arguments, including the type itself.
                        Select Case lDocType
                            Case 95
                                Dim frmSB As New frmSourceBook
                                frmSB.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 96
                                Dim frmSB As New frmSourceCertificate
                                frmSB.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 97
                                Dim frmSB As New frmSourceRegister
                                frmSB.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 98
                                Dim frmSB As New frmSourceRegister
                                frmSB.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 101
                                Dim frmSB As New frmSourceRegister
                                frmSB.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 99
                                Dim frmSJ As New frmSourceJournal
                                frmSJ.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 100
                                Dim frmSN As New frmSourceNewspaper
                                frmSN.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                            Case 102
                                Dim frmSW As New frmSourceWeb
                                frmSW.ShowModal(enmActionTypes.atUpdate, lDocType, lSourceID, -1, True)
                        End Select
                        genmViewType = CBLCommon.enmViewTypes.vtSources

                    ' Each country's census view always opens its own census form. Only the exact
                    ' census type and the ID come from the row.
                    Case CBLCommon.enmViewTypes.vtUKCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmUKCensus
                        ' CType throws on a non-numeric ID, and the Catch shows that as an error
                        ' message.
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtUKCensuses

                    Case CBLCommon.enmViewTypes.vtFRCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmFranceCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtFRCensuses

                    Case CBLCommon.enmViewTypes.vtGRCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmGermanyCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtGRCensuses

                    Case CBLCommon.enmViewTypes.vtIRCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmIrishCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtIRCensuses

                    Case CBLCommon.enmViewTypes.vtNRWCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmNorwayCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtNRWCensuses

                    Case CBLCommon.enmViewTypes.vtCANCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmCanadaCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtCANCensuses

                    Case CBLCommon.enmViewTypes.vtUSCensuses
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmUSCensus
                        frmCen.ShowModal(enmActionTypes.atUpdate, intDocType, CType(strID, Integer), "")
                        genmViewType = CBLCommon.enmViewTypes.vtUSCensuses

                    Case CBLCommon.enmViewTypes.vtImages
                        Dim strFileID As String
                        Dim enumDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            ' Images are keyed by PhotoFileID, and both branches below open
                            ' frmPhoto with the row's document type.
                            strFileID = CStr(grdMain.GetRow.Cells("PhotoFileID").Value)
                            enumDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strFileID = selectedItem.ID.ToString
                            enumDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strFileID) = True Then
                            MessageBox.Show("You need to select an image.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        If enumDocType = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                            Dim frmPic As New frmPhoto
                            frmPic.ShowModal(enumDocType, enmActionTypes.atUpdate, CInt(strFileID), True)
                        Else
                            Dim frmPic As New frmPhoto
                            frmPic.ShowModal(enumDocType, enmActionTypes.atUpdate, CInt(strFileID), True)
                        End If
                        genmViewType = CBLCommon.enmViewTypes.vtImages

                    Case CBLCommon.enmViewTypes.vtResearch
                        Dim strID As String
                        Dim intDocType As CBLDoc.DocTypeEnum

                        If grdMain.Visible = True Then
                            strID = CStr(grdMain.GetRow.Cells("DocumentID").Value)
                            intDocType = CInt(grdMain.GetRow.Cells("DocumentTypeID").Value)
                        Else
                            strID = selectedItem.ID.ToString
                            intDocType = selectedItem.DocType
                        End If
                        If String.IsNullOrEmpty(strID) = True Then
                            MessageBox.Show("You need to select a research task.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim frmCen As New frmResearch
                        ' The research form takes the document type before the action, the same
                        ' order frmDocument and frmPhoto use.
                        frmCen.ShowModal(intDocType, enmActionTypes.atUpdate, CType(strID, Integer))
                        genmViewType = CBLCommon.enmViewTypes.vtResearch

                    Case CBLCommon.enmViewTypes.vtList
                        Dim frmDic As New frmDictionaries
                        ' The list view reads only from the grid. The ID cell is converted to
                        ' DictionaryModesEnum, so the row's ID chooses the dictionary mode the
                        ' form opens in. There is no empty-ID check for this view.
                        frmDic.ShowModal(CType(grdMain.GetRow.Cells("ID").Value, CBLDictionary.DictionaryModesEnum))
                        genmViewType = CBLCommon.enmViewTypes.vtList

                    Case CBLCommon.enmViewTypes.vtRepository
                        Dim frmRepo As New frmRepository
                        Dim lngRepositoryId As Integer

                        If grdMain.Visible = True Then
                            ' Repository rows are keyed by the IDAR column. A zero ID ends the
                            ' method with a message.
                            lngRepositoryId = CInt(grdMain.GetRow.Cells("IDAR").Value)
                        Else
                            lngRepositoryId = selectedItem.ID
                        End If
                        If lngRepositoryId = 0 Then
                            MessageBox.Show("You need to select a repository.", "Grid Selection Issue", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        frmRepo.ShowModal(enmActionTypes.atUpdate, lngRepositoryId, True)
                        genmViewType = CBLCommon.enmViewTypes.vtRepository

                    Case CBLCommon.enmViewTypes.vtExternalLinks
                        ' External link rows hold a sync file type and path. Both are read from
                        ' the grid row and passed to RunDataTransferMgr with both flags False, and
                        ' no dialog of this method opens.
                        Dim e_file_type As modOpenDatabase.eFileInterfaceType = grdMain.GetRow.Cells("SyncFileType").Value
                        Dim s_file_path As String = grdMain.GetRow.Cells("SyncFilePath").Value
                        RunDataTransferMgr(e_file_type, s_file_path, False, False)
                        genmViewType = CBLCommon.enmViewTypes.vtExternalLinks
                        ' The cursor is reset here, but it is set to the wait cursor again right
                        ' after the Select block.
                        Me.Cursor = Cursors.Default

                End Select
            End If
            ' Wait cursor for the rebuild. It is reset at the end and in the Catch, so an error
            ' does not leave it showing.
            Me.Cursor = Cursors.WaitCursor

            ' Only the first sort key is kept. A grid sorted on several columns comes back sorted
            ' on its first column only.
            If grdMain.RootTable.SortKeys.Count > 0 Then
                colSort = grdMain.RootTable.SortKeys(0)
                vtSortOrder = grdMain.RootTable.SortKeys(0).SortOrder
                iSortColIdx = grdMain.RootTable.SortKeys(0).Column.Index
            End If
            ' The tree's sort column is kept as an object of the old view, and only its Name and
            ' SortDirection are used after the rebuild.
            Dim colLastSort As Infralution.Controls.VirtualTree.Column = vtMain.SortColumn
            ' gbTreeDataView is cleared just before CreateView rebuilds the view of the current
            ' type.
            gbTreeDataView = Nothing
            CreateView(genmViewType)
            ' The saved filter text goes to MTreeLogic.FilterTree for the tree. An empty string
            ' means no filter was set, and the step is skipped.
            If String.IsNullOrEmpty(strLastFilterCondition) = False Then
                MTreeLogic.FilterTree(strLastFilterCondition, vtMain)
            End If

            If Not colSort Is Nothing Then
                ' The sort key is rebuilt from the column index in the new root table, because the
                ' old key belongs to the table CreateView replaced. This relies on the rebuilt
                ' view having the same column order. The view's own sort keys give way to it.
                grdMain.RootTable.SortKeys.Clear()
                grdMain.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns(iSortColIdx), vtSortOrder))
            End If

            ' The tree sort is restored only when the rebuilt tree has a sort column whose name
            ' differs from the old one. The column is found by name in the new Columns collection,
            ' and the old direction is copied.
            If Not vtMain.SortColumn Is Nothing AndAlso Not colLastSort Is Nothing AndAlso vtMain.SortColumn.Name <> colLastSort.Name Then
                vtMain.SortColumn = vtMain.Columns(colLastSort.Name)
                vtMain.SortColumn.SortDirection = colLastSort.SortDirection
            End If
            If grdMain.RowCount > 0 Then
                ' A newly added record is found by value in the ID column named by GetIDColKey.
                ' The images view passes the ID to Find as a Double and the others pass it as an
                ' Integer.
                If gintLastAddedRecordId > -1 Then
                    If genmViewType = CBLCommon.enmViewTypes.vtImages Then
                        grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), Janus.Windows.GridEX.ConditionOperator.Equal, Convert.ToDouble(gintLastAddedRecordId), -1, 1)
                    Else
                        grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), Janus.Windows.GridEX.ConditionOperator.Equal, gintLastAddedRecordId, -1, 1)
                    End If
                Else
                    ' Clamps the old row to the new row count. For example, with intLastRowId 12
                    ' and 10 rows left, row 9 is selected. IIf evaluates both values, which is
                    ' harmless here.
                    grdMain.Row = CInt(IIf(intLastRowId > grdMain.RowCount - 1, grdMain.RowCount - 1, intLastRowId))
                End If
                ' The old first row is restored only if it still exists. For example, iFrstRow 40
                ' with 30 records leaves the grid's own scroll position.
                If iFrstRow < grdMain.RecordCount Then
                    grdMain.FirstRow = iFrstRow
                End If
            End If
            If vtMain.Visible = True Then
                ' The selection is cleared first so that the row chosen below is the only one
                ' selected, then the saved scroll position is applied.
                vtMain.SelectedRows.Clear()
                vtMain.TopRowIndex = intTopDisplayedIndex
                If gintLastAddedRecordId > -1 Then
                    ' The new ID is written into the old item, and the row is searched at the old
                    ' item's level, so the added record is expected at the same depth.
                    selectedItem.ID = gintLastAddedRecordId
                    vtMain.SelectRowByID(selectedItem.ID, selectedItem.Level)
                Else
                    ' ir is the saved level, and pRow is the top-level row from slot 1 of the
                    ' path. For a level 1 node, pRow is the edited row itself.
                    Dim ir As Integer = p_lngIndex(0)
                    Dim pRow As Infralution.Controls.VirtualTree.Row = vtMain.FindRowByIndex(p_lngIndex(1))
                    If ir > 1 Then
                        ' For deeper nodes, the top-level ancestor is expanded so its children
                        ' exist. The child is then searched along the saved item path. If it is
                        ' not found, the selection falls back to the top-level ancestor.
                        pRow.Expand()
                        Dim r As Infralution.Controls.VirtualTree.Row = vtMain.FindChildRowByID(p_objNode, pRow)
                        If r Is Nothing Then
                            r = vtMain.FindRowByIndex(p_lngIndex(1))
                        End If
                        vtMain.SetSelectedRow(r, True)
                        vtMain.SelectedRow = r
                    Else
                        vtMain.SetSelectedRow(pRow, True)
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' The cursor is reset before the message box, because the exception may have left the
            ' wait cursor set above. The message names the failing method and its type through
            ' TargetSite.
            Me.Cursor = Cursors.Default
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error")
        End Try

    End Sub

End Class
