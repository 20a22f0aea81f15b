Option Strict Off
Option Explicit On
Imports Infralution.Controls.VirtualTree
Imports Clooz.CBLCommon
Imports Clooz.CBLDoc.DocTypeEnum
Imports Clooz.CBLDoc

Partial Public Class frmMain
#Region "Methods - View Creation"
    ''' <summary>
    ''' Rebuilds the grid and tree for the given view type. Both exits return False.
    ''' </summary>
    Public Function CreateView(ByVal ViewType As CBLCommon.enmViewTypes) As Boolean
        ' treeTreeCreate receives the tree record source chosen by view type in the tree Select
        ' below. It stays Nothing for views that reach Case Else, and for any call that does not
        ' rebuild the tree. On a rebuild, its value becomes vtMain.DataSource near the end of the
        ' method.
        Dim treeTreeCreate As cTreeRecords = Nothing
        ' Held True while the view is being rebuilt and set back to False at the end of the normal
        ' path.
        mblbIsBindingSet = True
        ' "None" marks that no primary external file is set, so the status text is cleared.
        If gbPrimeSyncFileName <> "None" Then
            ' The label text is the fixed prefix followed by gbPrimeSyncFileName, so the status
            ' bar names the primary external file on every rebuild of any view.
            primaryfileToolStripStatusLabel.Text = "Primary External File: " & gbPrimeSyncFileName
        Else
            ' Clearing the text stops a file name from an earlier call staying in the status bar
            ' after the primary file has been unset.
            primaryfileToolStripStatusLabel.Text = ""
        End If

        ' On an expired license the grid is unbound and the form disabled before the cursor is
        ' changed, so there is no wait cursor to restore on this path.
        If gblnExpiredLicense Then
            ' Unbinding the grid removes the rows of the previous view, so nothing from the
            ' database stays visible behind the disabled form.
            grdMain.SetDataBinding(Nothing, Nothing)
            CloozEnable(False)
            Me.Text = "Clooz"
            Return False
        End If

        ' The arrow cursor is set again at the end of the normal path. That also happens when the
        ' fetch returns no tables.
        Me.Cursor = Cursors.WaitCursor

        ' The user label is refreshed on every call that passes the license check, not only when
        ' the view type changes.
        userToolStripStatusLabel.Text = String.Format("Current User: {0}", gstrUserName)

        ' The display-mode button and both display menu items are enabled here for every view.
        ' Views without a tree case disable the button and the composite item again inside the
        ' tree block.
        GridToolStrip.DisplayModeButton.Enabled = True
        GridToolStrip.DisplayModeButton.Visible = True
        ShowGridMenuItem.Enabled = True
        ShowCompositeMenuItem.Enabled = True

        'Begin to create view
        Dim StructType As New CBLCommon
        Dim gDS As New DataSet
        Dim strColumnsToShow As String = ""
        Dim arrBreakColumns() As String = {""}
        ' blnNewData records a change of view type and decides where focus lands at the end.
        ' blnTreeCreate decides whether the tree columns, captions and data source are rebuilt.
        Dim blnNewData, blnTreeCreate As Boolean
        Dim bAddRecordsToSelect As Boolean
        strColumnsToShow = ""
        ' The tree is built fresh when no tree data view exists yet.
        blnTreeCreate = (gbTreeDataView Is Nothing)
        blnNewData = False
        ' The view type goes into the shared MCommon.genmViewType before the data is fetched. The
        ' grid setup, ID-column and selection-mode Selects below all read it from there rather
        ' than from the parameter.
        MCommon.genmViewType = ViewType

        ' The first table of the returned DataSet feeds three things: the grid binding, the named
        ' grid columns and, on a tree rebuild, gbTreeDataView.
        gDS = StructType.ViewDataGet(ViewType, dtNothing)
        ' When the call returns no tables, the grid and tree are left as they were. Only the
        ' cursor and the grouping menu are updated.
        If gDS.Tables IsNot Nothing AndAlso gDS.Tables.Count > 0 Then
            ' With no current layout, the old layouts and the root table are cleared.
            ' RetrieveStructure further down then builds the columns from the new table instead of
            ' reusing those of the previous view.
            If grdMain.CurrentLayout Is Nothing Then
                grdMain.Layouts.Clear()
                grdMain.RootTable = Nothing
            End If
            ' The grid binds to the first table by its own name, so any further tables in the
            ' DataSet are not shown by the grid.
            grdMain.SetDataBinding(gDS, gDS.Tables(0).TableName)

            ' Editing is allowed in every view. The current selection stays highlighted when the
            ' grid loses focus.
            grdMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            grdMain.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight

            ' mPrevGridType holds the view type of the last call that got tables back. A different
            ' type moves the grid to its first row and marks the data as new.
            If mPrevGridType <> ViewType Then
                grdMain.MoveFirst()
                blnNewData = True
            End If

            ' The tree is rebuilt when the type changes or when no tree data view exists yet. For
            ' example, a switch from People to Sources rebuilds it. A second call for People, with
            ' gbTreeDataView already set, skips this whole block and keeps the existing tree.
            If (mPrevGridType <> ViewType) Or (blnTreeCreate = True) Then
                blnTreeCreate = True
                GridToolStrip.DisplayModeButton.Enabled = True
                ShowGridMenuItem.Enabled = True
                ShowCompositeMenuItem.Enabled = True
                ' SuspendLayout is paired with ResumeLayout and PerformLayout near the end of the
                ' method. Those run when blnTreeCreate is True, and it was set True just above, so
                ' every suspend here is matched.
                vtMain.SuspendLayout()
                'For the Firstly create treeView, we need to hide All Columns, 
                'and then The Columns which need to show will be altered visible in the Function ResetColumnsSelected()
                For iLoop As Integer = 4 To vtMain.Columns.Count - 1 Step 1
                    vtMain.Columns(iLoop).Active = False
                    vtMain.Columns(iLoop).Sortable = False
                Next
                ' bAddRecordsToSelect starts True for every view, and only Case Else clears it. It
                ' then decides whether captions and a layout are applied or the tree is hidden.
                bAddRecordsToSelect = True
                Select Case ViewType
                    Case CBLCommon.enmViewTypes.vtAllCensuses
                        ' Split on the pipe, this list gives nine captions. For example, entry 0
                        ' is "Clooz ID" for tree column 0, and entry 4 is "Alternate ID" for
                        ' column 4, the first column the loop above deactivated.
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event [Doc Type]\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "State/Province", "County", "Township"}
                        ' The census views and the Documents view build their tree source with the
                        ' same arguments. Their trees differ here only in captions and break
                        ' columns. Buildings differs in its fourth argument.
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtSources
                        ' The blank entries keep the count at nine. Columns 4, 6, 7 and 8 get a
                        ' single-space caption, and column 5 is captioned "Ext. File ID".
                        strColumnsToShow = "ID|Source Title\(Year & Event [Doc Type]) / (Event, Subject)|Source Type, Author\(Description)|Source Label\(Location) or (File)| |Ext. File ID| | | "
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "SourceID", eTypeRecord.Source, -1)

                    Case CBLCommon.enmViewTypes.vtDocuments
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event [Doc Type]\(Names Appearing, Role/Relation  Age)|Description\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "Event"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtResearch
                        strColumnsToShow = "Log ID (Pers. File #)|Search Objective\(Names)|Time Period\(Names Appearing, Role/Relation  Age)|Results\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        ' Research passes the DocumentID field name like the document views, but
                        ' with its own record type, eTypeRecord.Research.
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Research, -1)

                    Case CBLCommon.enmViewTypes.vtImages
                        strColumnsToShow = "Clooz ID|Event, Subject\(Names)|Description\(Names Appearing, Age)|File Path\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        ' Images use PhotoFileID. The grid setup below sets the width of that same
                        ' field to 50 when no layout is loaded.
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "PhotoFileID", eTypeRecord.Image, -1)

                    Case CBLCommon.enmViewTypes.vtPeople
                        ' In the People captions the second line of each header names the field
                        ' shown beneath. For example, "Clooz ID\(Personal File #)" shows "Clooz
                        ' ID" over "(Personal File #)".
                        strColumnsToShow = "Clooz ID\(Personal File #)|Surname, Given Name\(Year & Event [Doc Type])|Other Surnames\(Names Appearing, Role/Relation)|Vital Dates\(Location/Description)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Surname", "Given", "SortBirth"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "PersonID", eTypeRecord.Person, -1)

                    Case CBLCommon.enmViewTypes.vtBusinesses
                        ' The Businesses list titles columns 5 and 6 "RIN" and "Ref. ID", where
                        ' the other lists use the longer forms.
                        strColumnsToShow = "Clooz ID\(Personal File #)|Business/Organization Name\(Year & Event [Doc Type])|Owner\(Names Appearing)|Time Span\(Location/Description)|Alternate ID|RIN|Ref. ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Business\Organization Name"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "BusinessID", eTypeRecord.Business, -1)

                    Case CBLCommon.enmViewTypes.vtBuildings
                        strColumnsToShow = "Clooz ID|Building ID\(Names)|Type, (Street)\(Names Appearing)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        ' Buildings is the only tree case whose fourth constructor argument is 1
                        ' instead of 0.
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 1, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtCensusSubst
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event [Doc Type]\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "Country", "State", "City"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtFRCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "County", "District"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtGRCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "State\Province", "Village"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtNRWCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "County", "Parish"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtIRCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "County", "City"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtUKCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "County", "Township", "City"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtCANCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "State\Province", "County", "Township"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtUSCensuses
                        strColumnsToShow = "Clooz ID|Personal File #\(Names)|Year & Event\(Names Appearing, Role/Relation   Age)|Location\(Vital Dates)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        arrBreakColumns = {"Year", "State\Province", "County", "Township", "City"}
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "DocumentID", eTypeRecord.Document, -1)

                    Case CBLCommon.enmViewTypes.vtRepository
                        strColumnsToShow = "ID|Repository Name\(Source Title)|Address\(Source Author)|Location\(Source Label)|Alternate ID|Ext.Rec ID (RIN)|Reference ID|AFN|Familysearch ID"
                        ' Repository is keyed on the IDAR field, with its own record type.
                        treeTreeCreate = New cTreeRecords(-1, -1, 0, 0, "IDAR", eTypeRecord.Repository, -1)

                    ' Views without a tree case get no tree records. treeTreeCreate stays Nothing,
                    ' the tree is hidden, and the composite display is disabled for them.
                    Case Else
                        ' Views such as vtList, vtExternalLinks, vtDirectories and vtGENCensuses
                        ' reach this branch. They get the grid-only setup applied below.
                        bAddRecordsToSelect = False
                End Select
                'For reset the DataSource of Virtual Tree to clear the Binding of Leaf Collection
                vtMain.DataSource = Nothing
                ' Captions and a saved tree layout are applied only when a tree source was chosen
                ' above.
                If bAddRecordsToSelect Then
                    ' The caption list is positional, one pipe-separated entry per vtMain column.
                    ' Every list above has nine entries, and blank captions are a single space so
                    ' the count stays nine. A list shorter than vtMain.Columns.Count makes
                    ' Header(iLoop) throw.
                    Dim Header As String() = strColumnsToShow.Split(CChar("|"))
                    For iLoop As Integer = 0 To vtMain.Columns.Count - 1 Step 1
                        ' A backslash in a caption becomes a line break. For example, "Personal
                        ' File #\(Names)" shows as "Personal File #" over "(Names)".
                        vtMain.Columns(iLoop).Caption = Header(iLoop).Replace("\", ControlChars.NewLine)
                    Next

                    ' The tree layout for this view type is loaded only after every caption has
                    ' been set.
                    LoadVTLayout(ViewType)
                Else
                    ' For views without a tree source, the grid is forced visible and the tree
                    ' hidden. The toggle button is labelled and iconed for composite mode but
                    ' disabled, so the user cannot switch to a tree that has no data source.
                    vtMain.Visible = False
                    grdMain.Visible = True
                    GridToolStrip.DisplayModeButton.Text = "Show Composite"
                    GridToolStrip.DisplayModeButton.Image = My.Resources.tree16
                    GridToolStrip.DisplayModeButton.Enabled = False
                    ShowCompositeMenuItem.Enabled = False
                End If
            End If

            ' Filters are dropped when the view type changes, or when no filter is showing. A
            ' filter survives only a rebuild of the same view while its label is visible.
            If filterToolStripStatusLabel.Visible = False Or mPrevGridType <> ViewType Then
                filterToolStripStatusLabel.Visible = False
                grdMain.RemoveFilters()
            End If

            ' mPrevGridType is updated only on this path. A fetch with no tables leaves it
            ' unchanged, so the next call compares against the last view that actually loaded.
            mPrevGridType = ViewType

            ' The grid's caption text is the open database name, whatever the view.
            grdMain.Text = gstrCloozDBName

            ' Column visibility, captions, widths and sort order are applied only when there is no
            ' current layout. A loaded layout keeps its own column setup.
            If grdMain.CurrentLayout Is Nothing Then
                ' RetrieveStructure creates the grid columns from the bound table. The width,
                ' visibility and header steps below look columns up by the names it creates.
                grdMain.RetrieveStructure()
                ' The cell tooltip is set for the whole grid first. People and External Links then
                ' also set it on single columns.
                grdMain.CellToolTip = Janus.Windows.GridEX.CellToolTip.Cell
                Select Case MCommon.genmViewType
                    Case CBLCommon.enmViewTypes.vtAllCensuses
                        ' The same comma-separated name list goes to both the visibility call and
                        ' the header call, so caption N from COLUMNS_TO_SHOW_CENSUS replaces the
                        ' name at position N.
                        GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
                        ' These column lookups by name need the named field in the view's table. A
                        ' missing name returns no column and the Width assignment fails.
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", COLUMNS_TO_SHOW_CENSUS)
                        ' The grid sort keys match the tree break columns for this view: Year,
                        ' then State/Province, County and Township.
                        SetGridSortOrderByColumn(grdMain, "Year", "State/Province", "County", "Township")

                    Case CBLCommon.enmViewTypes.vtSources
                        ' Sources and Research get visibility and captions only. No column width
                        ' or sort order is set for them here.
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_SOURCES, Nothing)
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_SOURCES, COLUMNS_TO_SHOW_SOURCES)

                    Case CBLCommon.enmViewTypes.vtDocuments
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_DOCUMENTS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_DOCUMENTS, COLUMNS_TO_SHOW_DOCUMENTS)
                        ' Documents sort by Year and then Event, the same two names as its tree
                        ' break columns.
                        SetGridSortOrderByColumn(grdMain, "Year", "Event")

                    Case CBLCommon.enmViewTypes.vtResearch
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_RESEARCH, Nothing)
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_RESEARCH, COLUMNS_TO_SHOW_RESEARCH)

                    Case CBLCommon.enmViewTypes.vtImages
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_IMAGES, Nothing)
                        ' The ID column here is PhotoFileID rather than DocumentID, matching the
                        ' field passed to the Images tree source.
                        grdMain.RootTable.Columns("PhotoFileID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_IMAGES, COLUMNS_TO_SHOW_IMAGES)

                    Case CBLCommon.enmViewTypes.vtPeople
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_PEOPLE, Nothing)
                        ' The alignments are positional, one entry per column name in the
                        ' visibility list.
                        GridColumnsAlignment(grdMain, COLUMNS_TO_VIS_PEOPLE, COLUMNS_TO_ALIGN_PEOPLE)
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_PEOPLE, COLUMNS_TO_SHOW_PEOPLE)
                        ' People sort by Surname, then Given, then SortBirth. Rows with the same
                        ' name are ordered by the SortBirth field.
                        SetGridSortOrderByColumn(grdMain, "Surname", "Given", "SortBirth")
                        ' The column and tooltip arrays are positional. Here the single entry
                        ' gives the Surname column cell tooltips.
                        SetCellToolTipByColumn(grdMain, New String() {"Surname"}, New Janus.Windows.GridEX.CellToolTip() {Janus.Windows.GridEX.CellToolTip.Cell})

                    Case CBLCommon.enmViewTypes.vtBusinesses
                        ' The business view sets no column widths. The only sort key is the
                        ' organization name.
                        GridColumnsVisibilitySet(grdMain, "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", Nothing)
                        ' Both lists are the same here, so the business columns keep their field
                        ' names as captions.
                        GridColumnsHeaderSubstitute(grdMain, "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed")
                        SetGridSortOrderByColumn(grdMain, "Business/Organization Name")

                    Case CBLCommon.enmViewTypes.vtBuildings
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_BULDING, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_BULDING, COLUMNS_TO_SHOW_BUILDING)

                    Case CBLCommon.enmViewTypes.vtCensusSubst
                        ' The header list maps onto the column-name list by position. For example,
                        ' DocumentID is captioned "ID" and PersonalFileID is captioned "Personal
                        ' File #".
                        GridColumnsVisibilitySet(grdMain, "DocumentID,PersonalFileID,Event,Year,City,State,Country", Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, "DocumentID,PersonalFileID,Event,Year,City,State,Country", "ID,Personal File #,Event,Year,City,State,Country")
                        ' Census substitutes sort by Year, then Country, State and City, the same
                        ' names as the tree break columns.
                        SetGridSortOrderByColumn(grdMain, "Year", "Country", "State", "City")

                    Case CBLCommon.enmViewTypes.vtFRCensuses
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_FR_CENSUS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_FR_CENSUS, COLUMNS_TO_SHOW_FR_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "County", "District")

                    Case CBLCommon.enmViewTypes.vtGRCensuses
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_GR_CENSUS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_GR_CENSUS, COLUMNS_TO_SHOW_GR_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "State/Province", "Village")

                    Case CBLCommon.enmViewTypes.vtNRWCensuses
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_NRW_CENSUS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_NRW_CENSUS, COLUMNS_TO_SHOW_NRW_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "County", "Parish")

                    Case CBLCommon.enmViewTypes.vtIRCensuses
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_IR_CENSUS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_IR_CENSUS, COLUMNS_TO_SHOW_IR_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "County", "City")

                    Case CBLCommon.enmViewTypes.vtUKCensuses
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_UK_CENSUS, Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_UK_CENSUS, COLUMNS_TO_SHOW_UK_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "County", "Township", "City")

                    Case CBLCommon.enmViewTypes.vtCANCensuses
                        ' Canada reuses the all-census visibility list with its own caption list,
                        ' COLUMNS_TO_SHOW_CN_CENSUS. The US case below reuses
                        ' COLUMNS_TO_SHOW_CENSUS instead.
                        GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", COLUMNS_TO_SHOW_CN_CENSUS)
                        SetGridSortOrderByColumn(grdMain, "Year", "State/Province", "County", "Township")

                    Case CBLCommon.enmViewTypes.vtUSCensuses
                        GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
                        grdMain.RootTable.Columns("DocumentID").Width = 50
                        GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", COLUMNS_TO_SHOW_CENSUS)
                        ' The US view has the longest sort, five keys. It adds City after
                        ' Township, where all-census and Canada stop at Township.
                        SetGridSortOrderByColumn(grdMain, "Year", "State/Province", "County", "Township", "City")

                    Case CBLCommon.enmViewTypes.vtList
                        ' The list view shows only the List column. No header substitution is
                        ' made, so the field name itself is the caption.
                        GridColumnsVisibilitySet(grdMain, "List", Nothing)

                    Case CBLCommon.enmViewTypes.vtRepository
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_REPOSITORY, Nothing)
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_REPOSITORY, COLUMNS_TO_SHOW_REPOSITORY)

                    Case CBLCommon.enmViewTypes.vtExternalLinks
                        GridColumnsVisibilitySet(grdMain, COLUMNS_TO_VIS_FILELINKS, Nothing)
                        GridColumnsAlignment(grdMain, COLUMNS_TO_VIS_FILELINKS, COLUMNS_TO_ALIGN_FILELINKS)
                        ' The file-path column is made 400 wide. The cell tooltip set two lines
                        ' below lets a longer path still be read in full.
                        grdMain.RootTable.Columns("SyncFilePath").Width = 400
                        GridColumnsHeaderSubstitute(grdMain, COLUMNS_TO_VIS_FILELINKS, COLUMNS_TO_SHOW_FILELINKS)
                        ' Linked files sort by FileID, the same column the bold format condition
                        ' below tests.
                        SetGridSortOrderByColumn(grdMain, "FileID")
                        SetCellToolTipByColumn(grdMain, New String() {"SyncFilePath"}, New Janus.Windows.GridEX.CellToolTip() {Janus.Windows.GridEX.CellToolTip.Cell})
                End Select
            End If

            ' This block runs whether or not a layout was loaded, so the ID columns always follow
            ' the current gbAlternateIDType flags. Each PersonID flag is tested as a bit. For
            ' example, with only the RIN and AFN bits set, SyncID and SyncID3 are shown and the
            ' rest are hidden.
            Select Case MCommon.genmViewType
                Case CBLCommon.enmViewTypes.vtPeople
                    ' The five People flags work the same way. A set bit shows the grid column and
                    ' activates and sorts the tree column. A clear bit hides both and leaves
                    ' Sortable as it was.
                    If (gbAlternateIDType And eIDType.AlternateID) > 0 Then
                        grdMain.RootTable.Columns("AlternatePersonID").Visible = True
                        vtMain.Columns("colAlternatePersonID").Active = True
                        vtMain.Columns("colAlternatePersonID").Sortable = True
                    Else
                        grdMain.RootTable.Columns("AlternatePersonID").Visible = False
                        vtMain.Columns("colAlternatePersonID").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.RIN) > 0 Then
                        grdMain.RootTable.Columns("SyncID").Visible = True
                        vtMain.Columns("colSyncID").Active = True
                        vtMain.Columns("colSyncID").Sortable = True
                    Else
                        grdMain.RootTable.Columns("SyncID").Visible = False
                        vtMain.Columns("colSyncID").Active = False
                    End If
                    ' SyncID is compared as a number, so 10 sorts after 9 rather than before it as
                    ' text would. This applies even while the column is hidden.
                    grdMain.RootTable.Columns("SyncID").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Numeric
                    ' UserRef controls SyncID2, AFN controls SyncID3 and FSID controls SyncID4.
                    ' Each bit is tested on its own, so any mix can be shown.
                    If (gbAlternateIDType And eIDType.UserRef) > 0 Then
                        grdMain.RootTable.Columns("SyncID2").Visible = True
                        vtMain.Columns("colSyncID2").Active = True
                        vtMain.Columns("colSyncID2").Sortable = True
                    Else
                        grdMain.RootTable.Columns("SyncID2").Visible = False
                        vtMain.Columns("colSyncID2").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.AFN) > 0 Then
                        grdMain.RootTable.Columns("SyncID3").Visible = True
                        vtMain.Columns("colSyncID3").Active = True
                        vtMain.Columns("colSyncID3").Sortable = True
                    Else
                        grdMain.RootTable.Columns("SyncID3").Visible = False
                        vtMain.Columns("colSyncID3").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.FSID) > 0 Then
                        grdMain.RootTable.Columns("SyncID4").Visible = True
                        vtMain.Columns("colSyncID4").Active = True
                        vtMain.Columns("colSyncID4").Sortable = True
                    Else
                        grdMain.RootTable.Columns("SyncID4").Visible = False
                        vtMain.Columns("colSyncID4").Active = False
                    End If
                Case CBLCommon.enmViewTypes.vtExternalLinks
                    ' Bolds the row whose FileID equals gbPrimeSyncFileID. The existing conditions
                    ' are cleared first so repeated calls do not stack duplicate conditions.
                    Dim gc As New Janus.Windows.GridEX.GridEXFormatCondition(grdMain.RootTable.Columns("FileID"), Janus.Windows.GridEX.ConditionOperator.Equal, gbPrimeSyncFileID)
                    ' Only the font weight changes. Rows whose FileID differs from
                    ' gbPrimeSyncFileID keep the default style.
                    gc.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
                    grdMain.RootTable.FormatConditions.Clear()
                    grdMain.RootTable.FormatConditions.Add(gc)

                Case CBLCommon.enmViewTypes.vtSources
                    ' Only a value of 1 shows the external source ID. Any other value hides it.
                    If gbExtSourceID = 1 Then
                        grdMain.RootTable.Columns("SyncID").Visible = True
                        vtMain.Columns("colSyncID").Active = True
                        vtMain.Columns("colSyncID").Sortable = True
                    Else
                        grdMain.RootTable.Columns("SyncID").Visible = False
                        vtMain.Columns("colSyncID").Active = False
                    End If
                    ' The numeric comparison is set whether gbExtSourceID shows the column or not,
                    ' so sorting is right once it is shown.
                    grdMain.RootTable.Columns("SyncID").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Numeric

                ' In these record views the ID columns can be shown in the tree but are left
                ' unsortable, unlike the People view where they can be sorted.
                Case CBLCommon.enmViewTypes.vtDocuments, CBLCommon.enmViewTypes.vtImages, CBLCommon.enmViewTypes.vtCensusSubst, CBLCommon.enmViewTypes.vtAllCensuses, CBLCommon.enmViewTypes.vtUKCensuses, CBLCommon.enmViewTypes.vtFRCensuses, CBLCommon.enmViewTypes.vtGRCensuses, CBLCommon.enmViewTypes.vtNRWCensuses, CBLCommon.enmViewTypes.vtIRCensuses, CBLCommon.enmViewTypes.vtCANCensuses, CBLCommon.enmViewTypes.vtUSCensuses, CBLCommon.enmViewTypes.vtResearch, CBLCommon.enmViewTypes.vtRepository
                    ' In these views only the tree ID columns follow the flags. The grid's ID
                    ' columns are left as the visibility lists or the loaded layout set them.
                    ' Views not listed here, such as Businesses and Buildings, keep their tree ID
                    ' columns as the earlier steps left them.
                    If (gbAlternateIDType And eIDType.AlternateID) > 0 Then
                        vtMain.Columns("colAlternatePersonID").Active = True
                        vtMain.Columns("colAlternatePersonID").Sortable = False
                    Else
                        vtMain.Columns("colAlternatePersonID").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.RIN) > 0 Then
                        vtMain.Columns("colSyncID").Active = True
                        vtMain.Columns("colSyncID").Sortable = False
                    Else
                        vtMain.Columns("colSyncID").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.UserRef) > 0 Then
                        vtMain.Columns("colSyncID2").Active = True
                        vtMain.Columns("colSyncID2").Sortable = False
                    Else
                        vtMain.Columns("colSyncID2").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.AFN) > 0 Then
                        vtMain.Columns("colSyncID3").Active = True
                        vtMain.Columns("colSyncID3").Sortable = False
                    Else
                        vtMain.Columns("colSyncID3").Active = False
                    End If
                    If (gbAlternateIDType And eIDType.FSID) > 0 Then
                        vtMain.Columns("colSyncID4").Active = True
                        vtMain.Columns("colSyncID4").Sortable = False
                    Else
                        vtMain.Columns("colSyncID4").Active = False
                    End If
            End Select

            ' Record views allow multi-select in both the grid and the tree. Every other view,
            ' such as the list and linked-file views, allows a single row only.
            Select Case MCommon.genmViewType
                Case CBLCommon.enmViewTypes.vtPeople,
                    CBLCommon.enmViewTypes.vtBusinesses,
                    CBLCommon.enmViewTypes.vtBuildings,
                    CBLCommon.enmViewTypes.vtDirectories,
                    CBLCommon.enmViewTypes.vtDocuments,
                    CBLCommon.enmViewTypes.vtImages,
                    CBLCommon.enmViewTypes.vtCensusSubst,
                     CBLCommon.enmViewTypes.vtAllCensuses,
                      CBLCommon.enmViewTypes.vtUKCensuses,
                      CBLCommon.enmViewTypes.vtFRCensuses,
                      CBLCommon.enmViewTypes.vtGRCensuses,
                      CBLCommon.enmViewTypes.vtIRCensuses,
                    CBLCommon.enmViewTypes.vtNRWCensuses,
                    CBLCommon.enmViewTypes.vtCANCensuses,
                    CBLCommon.enmViewTypes.vtUSCensuses,
                    CBLCommon.enmViewTypes.vtSources,
                    CBLCommon.enmViewTypes.vtResearch,
                    CBLCommon.enmViewTypes.vtRepository,
                    CBLCommon.enmViewTypes.vtGENCensuses
                    ' Record views, including vtDirectories and vtGENCensuses, which have no tree
                    ' source above, allow selecting several rows at once in both controls.
                    grdMain.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
                    vtMain.AllowMultiSelect = True
                Case Else
                    ' Single selection is set on both the grid and the tree, so the two controls
                    ' never disagree on how many rows can be picked.
                    grdMain.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
                    vtMain.AllowMultiSelect = False
            End Select

            ' When a filter is still showing after a same-view rebuild, the column selections are
            ' not reset. The current selections stay in place alongside the filter.
            If filterToolStripStatusLabel.Visible = False Then
                GridToolStrip.ResetColumnSelections(grdMain, vtMain, MCommon.genmViewType, MCommon.GetFindExcludes())
            End If

            If blnTreeCreate = True Then
                ' Storing the table's default view makes the next call's blnTreeCreate test false.
                ' The tree is then rebuilt only on a change of view type. This is stored even for
                ' Case Else views, whose tree stays unbound.
                gbTreeDataView = gDS.Tables(0).DefaultView
                ' For views that took the Case Else branch this assigns Nothing, leaving the tree
                ' unbound.
                vtMain.DataSource = treeTreeCreate
                ' These calls end the suspension begun when the tree block started, then lay out
                ' the tree with its new columns and data source.
                vtMain.ResumeLayout()
                vtMain.PerformLayout()
            End If

            ' On a new view type focus goes to the toolstrip. A rebuild of the same view returns
            ' focus to the grid.
            If blnNewData Then
                GridToolStrip.SetFocus()
            Else
                grdMain.Focus()
            End If
        End If

        ' The menu check follows the grid's group-by box, even when no data was loaded.
        ShowGroupingAreaToolStripMenuItem.Checked = grdMain.GroupByBoxVisible
        ' The cursor is set to the arrow rather than to whatever it was before the call.
        Me.Cursor = Cursors.Arrow
        ' The binding flag is cleared only here, after every grid and tree change on the normal
        ' path is finished.
        mblbIsBindingSet = False
        Return False

    End Function
#End Region

End Class
