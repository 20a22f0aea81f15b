Option Strict On
Option Explicit On

Partial Public Class frmReport
    Inherits System.Windows.Forms.Form

#Region " TreeView Code "
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Each group of People or Business nodes uses its own key variable. A key stays Nothing
        ' unless its inner Select Case matches the exact node path. The Not Nothing checks below
        ' keep the sort keys untouched when no key was built.
        Dim lkey As Janus.Windows.GridEX.GridEXSortKey = Nothing
        ' lkey serves the All People cases, lkey1 Selected People, lkey2 All Businesses and lKey3
        ' Selected Businesses. They are locals, so a key built for one selection is gone by the
        ' next one, and each branch starts from Nothing.
        Dim lkey1 As Janus.Windows.GridEX.GridEXSortKey = Nothing
        Dim lkey2 As Janus.Windows.GridEX.GridEXSortKey = Nothing
        Dim lKey3 As Janus.Windows.GridEX.GridEXSortKey = Nothing
        ' The flag is set to False on each selection, and no statement in this handler sets it
        ' back to True.
        mShowAltColMenu = False
        ' The Alt ID combo and its label are hidden on every selection. setAltIDCombo is called
        ' afterwards only on People paths.
        AltIDComboBox.Visible = False
        AltIDLabel.Visible = False
        ' Only the People branches overwrite this value. Every other node, including all the
        ' selection lists, leaves the view type at vtAllCensuses.
        menmViewType = CBLCommon.enmViewTypes.vtAllCensuses
        ' VB's = operator treats a Nothing string as equal to "", so this test also catches a path
        ' that was never assigned. Any non-empty path left from an earlier selection is kept as it
        ' is.
        If mstrCurrentFullPath = "" Then
            mstrCurrentFullPath = "testtesttesttesttesttesttesttesttesttesttesttesttesttesttesttesttesttesttesttest" 'just needs to be != to the current selected note text
        End If
        'Added the Reset of the ChkPrimary checkbox
        chkPrimary.Visible = False
        ' The old grid structure is dropped before any branch runs, so columns from the previous
        ' node never carry over. This also holds for nodes that end in Case Else.
        grdMain.ClearStructure()
        ' No branch in this handler turns the view toolbar back on.
        GridToolStripView1.Enabled = False
        ' The wait cursor is reset in Finally, so it comes back even when a branch throws.
        Me.Cursor = Cursors.WaitCursor
        ' The dispatch below reads TreeView1.SelectedNode.FullPath again at each test rather than
        ' using e.Node. FullPath joins the node texts with the tree's PathSeparator, which
        ' defaults to a backslash, and every literal below is written with that separator. If the
        ' property read throws, including when SelectedNode is Nothing, control goes to the Catch,
        ' which shows the error.
        Try
            ' The "Selected ..." selection-list nodes are matched by suffix before the exact-path
            ' Select Case. Any node whose path ends with one of these texts goes to
            ' FillGridWithDictData, whatever branch it sits under. These branches never call
            ' CreateView, so mdvDataView is not rebuilt for them.
            If TreeView1.SelectedNode.FullPath.EndsWith("Selected Events") Then
                ' The path is stored before the fill call because it goes straight to
                ' FillGridWithDictData as the third argument. The grid and the dictionary mode go
                ' with it, and the mode decides which kind of list is loaded.
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' For example, a path such as "People\All People\Selected Events" ends with
                ' "Selected Events", so it lands here with dmEvent. The same leaf under a
                ' different branch gets the same mode.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmEvent, mstrCurrentFullPath)
                ' Selection lists always enable Run and show Clear. The "All ..." views hide
                ' Clear, and among the full views only Selected People and Selected Businesses
                ' show it.
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Personal File #") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmPersonalFileNumber, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Image #") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' The node text says Image #, but the mode passed is dmPhotoFile.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmPhotoFile, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Years") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Year lists load with dmYears. Like the other selection lists, they set no row
                ' filter and no sort in this handler.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmYears, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Surnames") Then
                ' Surname, ID and Alt ID lists are the three suffix branches that can call
                ' setAltIDCombo. Each makes the call before filling the grid, after the combo was
                ' hidden at the top.
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' The Alt ID combo is set up only for surname lists under People\All People.
                ' Surname lists under other branches skip it.
                If mstrCurrentFullPath.StartsWith("People\All People") Then
                    ' For example, "People\All People\Selected Surnames" starts with "People\All
                    ' People" and gets the combo set up. A surname list whose path begins with any
                    ' other prefix skips setAltIDCombo.
                    setAltIDCombo()
                End If
                ' dmSurnamePeople is used for every path ending in "Selected Surnames", whatever
                ' the branch. Only the combo setup above depends on the prefix.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmSurnamePeople, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Countries") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Each place list passes its own mode: countries dmCountry, states/provinces
                ' dmState, counties dmCounty, townships dmTownship, French districts dmDistrict,
                ' parishes dmParish and cities dmCities.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmCountry, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected States/Provinces") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmState, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Counties") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Counties and the other place lists share the same button state as every
                ' selection list: Run enabled and Clear shown.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmCounty, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Townships") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmTownship, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Districts (France)") Then
                ' The parenthesised "(France)" is part of the matched suffix. A node whose text
                ' lacks it would not match here and would go on to the exact-path Select Case.
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmDistrict, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Parishes (UK; Norway)") Then
                ' As with districts, the parenthesised country list "(UK; Norway)" must appear
                ' exactly, semicolon and space included, for the suffix to match.
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmParish, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Cities") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' City lists use dmCities. This is the last place-level list before the subject,
                ' log and ID lists.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmCities, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Subjects") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Subject lists pass dmSubject and the stored path, with no Alt ID combo setup.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmSubject, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Log IDs") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' "Selected Log IDs" uses dmLogID. Like the other lists, it triggers no sort or
                ' filter code in this handler.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmLogID, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected IDs") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' This uses the same prefix rule as the surname list: the combo is prepared for ID
                ' lists under People\All People and skipped elsewhere.
                If mstrCurrentFullPath.StartsWith("People\All People") Then
                    setAltIDCombo()
                End If
                ' dmID is used for any path ending in "Selected IDs", whatever the branch. The
                ' prefix only controls setAltIDCombo.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmID, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Alt IDs") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Alt ID lists follow the same prefix rule and then load with dmAltID.
                If mstrCurrentFullPath.StartsWith("People\All People") Then
                    setAltIDCombo()
                End If
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmAltID, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Names") Then
                ' The mode does not follow the node text. "Selected Names" loads dmBusiness, while
                ' "Selected Owner Names" loads dmName.
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmBusiness, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            ElseIf TreeView1.SelectedNode.FullPath.EndsWith("Selected Owner Names") Then
                mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                ' Owner name lists use dmName. Neither name list calls setAltIDCombo.
                FillGridWithDictData(grdMain, CBLDictionary.DictionaryModesEnum.dmName, mstrCurrentFullPath)
                btnRun.Enabled = True
                btnClear.Visible = True
            Else
                'it could be one of the following once we implement
                Select Case TreeView1.SelectedNode.FullPath
                    ' Three leaves share this branch. The outer Case sets the view and the button
                    ' state, and the nested Select Case below picks the sort column.
                    Case "People\All People\By ID", "People\All People\By Alt ID", "People\All People\By Surname"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' The field already holds vtPeople when CreateView runs, because it is
                        ' assigned before the call.
                        menmViewType = CBLCommon.enmViewTypes.vtPeople
                        ' The sort key below looks up columns in grdMain.RootTable, and the
                        ' structure was cleared at the top of the handler. So the view must be
                        ' created first, or the column lookups have nothing to find.
                        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' Here setAltIDCombo runs after CreateView. The selection-list branches
                        ' instead call it before FillGridWithDictData.
                        setAltIDCombo()
                        ' The nested test repeats the outer match. Each of the three outer paths
                        ' hits exactly one inner case, so lkey is assigned on every pass through
                        ' this branch.
                        Select Case TreeView1.SelectedNode.FullPath
                            Case "People\All People\By ID"
                                ' For example, "People\All People\By ID" gives an ascending key on
                                ' PersonID, By Alt ID uses AlternatePersonID and By Surname uses
                                ' Surname. These are the People column names, which differ from
                                ' the Business ones below.
                                lkey = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("PersonID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "People\All People\By Alt ID"
                                lkey = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("AlternatePersonID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "People\All People\By Surname"
                                lkey = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Surname"), Janus.Windows.GridEX.SortOrder.Ascending)
                        End Select
                        ' The Nothing guard skips the Clear and Add when no key was built. In that
                        ' case the sort keys already on the root table stay in place.
                        If Not lkey Is Nothing Then
                            ' The keys are cleared before the add, so the chosen column is the
                            ' only sort key. Without the clear, a key left from an earlier view
                            ' would stay ahead of it.
                            grdMain.RootTable.SortKeys.Clear()
                            grdMain.RootTable.SortKeys.Add(lkey)
                        End If
                    ' Selected People mirrors All People. The key is held in lkey1 and Clear is
                    ' shown.
                    Case "People\Selected People\By ID", "People\Selected People\By Alt ID", "People\Selected People\By Surname"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        menmViewType = CBLCommon.enmViewTypes.vtPeople
                        ' Selected People builds the same view as All People. Apart from the sort
                        ' key, only the visible Clear button differs.
                        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = True
                        ' As in All People, the Alt ID combo is set up after the view exists.
                        setAltIDCombo()
                        Select Case TreeView1.SelectedNode.FullPath
                            Case "People\Selected People\By ID"
                                ' The column names are the same as in All People: PersonID,
                                ' AlternatePersonID and Surname, each sorted ascending.
                                lkey1 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("PersonID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "People\Selected People\By Alt ID"
                                lkey1 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("AlternatePersonID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "People\Selected People\By Surname"
                                lkey1 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Surname"), Janus.Windows.GridEX.SortOrder.Ascending)
                        End Select
                        If Not lkey1 Is Nothing Then
                            grdMain.RootTable.SortKeys.Clear()
                            grdMain.RootTable.SortKeys.Add(lkey1)
                        End If
                    ' Business column keys differ from the People ones: "ID", "Alternate ID",
                    ' "Business/Organization Name" and "Owner Name". They must match the grid
                    ' columns exactly, spaces and slash included, or no key column is found.
                    Case "Businesses\All Businesses\By ID", "Businesses\All Businesses\By Alt ID", "Businesses\All Businesses\By Name", "Businesses\All Businesses\By Owner Name"
                        ' No Business case sets menmViewType, so it keeps the vtAllCensuses value
                        ' assigned at the top of the handler.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtBusinesses, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' Four leaves map to four columns. As in the People case, each outer path
                        ' hits one inner case, so lkey2 is assigned.
                        Select Case TreeView1.SelectedNode.FullPath
                            Case "Businesses\All Businesses\By ID"
                                ' Column lookups here use the business column names, not PersonID
                                ' or Surname.
                                lkey2 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("ID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\All Businesses\By Alt ID"
                                lkey2 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Alternate ID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\All Businesses\By Name"
                                ' For example, "Businesses\All Businesses\By Name" sorts ascending
                                ' on the "Business/Organization Name" column.
                                lkey2 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Business/Organization Name"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\All Businesses\By Owner Name"
                                lkey2 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Owner Name"), Janus.Windows.GridEX.SortOrder.Ascending)
                        End Select
                        If Not lkey2 Is Nothing Then
                            grdMain.RootTable.SortKeys.Clear()
                            grdMain.RootTable.SortKeys.Add(lkey2)
                        End If
                    ' Selected Businesses repeats the All Businesses column mapping but stores its
                    ' key in lKey3.
                    Case "Businesses\Selected Businesses\By ID", "Businesses\Selected Businesses\By Alt ID", "Businesses\Selected Businesses\By Name", "Businesses\Selected Businesses\By Owner Name"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' Selected Businesses builds the same view as All Businesses, with Clear
                        ' shown instead of hidden.
                        CreateView(CBLCommon.enmViewTypes.vtBusinesses, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = True
                        Select Case TreeView1.SelectedNode.FullPath
                            Case "Businesses\Selected Businesses\By ID"
                                ' For example, "Businesses\Selected Businesses\By ID" sorts
                                ' ascending on "ID", the same column All Businesses uses for By
                                ' ID.
                                lKey3 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("ID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\Selected Businesses\By Alt ID"
                                lKey3 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Alternate ID"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\Selected Businesses\By Name"
                                lKey3 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Business/Organization Name"), Janus.Windows.GridEX.SortOrder.Ascending)
                            Case "Businesses\Selected Businesses\By Owner Name"
                                lKey3 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Owner Name"), Janus.Windows.GridEX.SortOrder.Ascending)
                        End Select
                        If Not lKey3 Is Nothing Then
                            grdMain.RootTable.SortKeys.Clear()
                            grdMain.RootTable.SortKeys.Add(lKey3)
                        End If
                    ' Seven building listings share this branch. The leaf (building ID, address,
                    ' city, township, county, state/province or country) reaches the view through
                    ' the path argument and the sort through SetGrigSorting.
                    Case "Buildings\All Buildings\By Building ID", "Buildings\All Buildings\By Address", "Buildings\All Buildings\By City", "Buildings\All Buildings\By Township", "Buildings\All Buildings\By County", "Buildings\All Buildings\By State/Province", "Buildings\All Buildings\By Country"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' Building nodes pass the node path into CreateView, while the People and
                        ' Business views pass an empty string.
                        CreateView(CBLCommon.enmViewTypes.vtBuildings, CBLDoc.DocTypeEnum.dtNothing, mstrCurrentFullPath)
                        ' The sort order for building listings is chosen from the node path
                        ' itself.
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' These three nodes sit under Buildings\Building rather than All Buildings.
                    ' CreateView still receives each node's own path, so the People, Business and
                    ' No Business or People variants each reach it with a different path.
                    Case "Buildings\Building\People", "Buildings\Building\Business", "Buildings\Building\No Business or People"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtBuildings, CBLDoc.DocTypeEnum.dtNothing, mstrCurrentFullPath)
                        ' The People, Business and No Business or People building nodes all sort
                        ' as "By Building ID". That path is passed instead of their own path.
                        CBLCommon.SetGrigSorting(grdMain, "Buildings\All Buildings\By Building ID")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' The individual view sets no sort key, but it does show chkPrimary and sets
                    ' the People view type.
                    Case "People\Individual"
                        ' People\Individual sets vtPeople and calls setAltIDCombo like the People
                        ' list views. It has no nested sort selection and no SetGrigSorting call.
                        menmViewType = CBLCommon.enmViewTypes.vtPeople
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        ' chkPrimary was hidden at the top. This case and Businesses\Business are
                        ' the two that turn it back on.
                        chkPrimary.Visible = True
                        btnClear.Visible = False
                        setAltIDCombo()
                    ' Like People\Individual, the single-business view shows chkPrimary.
                    Case "Businesses\Business"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' The single-business view uses vtBusinesses and shows chkPrimary, but it
                        ' does not call setAltIDCombo.
                        CreateView(CBLCommon.enmViewTypes.vtBusinesses, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        chkPrimary.Visible = True
                        btnClear.Visible = False
                    ' Documents\By Event builds the documents view with an empty path. No row
                    ' filter and no sort call are applied in this branch.
                    Case "Documents\By Event"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' Census Substitutes\By Event is handled like Documents\By Event, with the
                    ' census-substitute view type in its place.
                    Case "Census Substitutes\By Event"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' All six All Censuses nodes build the same view. Only the sort order differs
                    ' between them.
                    Case "Censuses\All Censuses\By Personal File #", "Censuses\All Censuses\By Year", "Censuses\All Censuses\By Country", "Censuses\All Censuses\By Surname", "Censuses\All Censuses\By County", "Censuses\All Censuses\By State/Province"
                        ' The path is stored here because both the EndsWith test and
                        ' SetGrigSorting below read it.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtAllCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'Note: ByPersonalFileNumber is available by selecting any item in the Censuses branch - works same way as before; but if the user selectes the sort option by personal file #, use the following
                        If mstrCurrentFullPath.EndsWith("By Personal File #") Then
                            ' lKey4 is declared inside this If block. It is built directly from
                            ' the "Personal File #" column, so this leaf bypasses SetGrigSorting.
                            Dim lKey4 As Janus.Windows.GridEX.GridEXSortKey
                            ' The column key "Personal File #" must match the census grid column
                            ' exactly.
                            lKey4 = New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns("Personal File #"), Janus.Windows.GridEX.SortOrder.Ascending)
                            If Not lKey4 Is Nothing Then
                                grdMain.RootTable.SortKeys.Clear()
                                grdMain.RootTable.SortKeys.Add(lKey4)
                            End If
                        Else
                            ' For example, "Censuses\All Censuses\By Year" fails the EndsWith
                            ' test, and its full path goes to SetGrigSorting, which chooses the
                            ' order. The other four non-file-number leaves take the same route.
                            CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                        End If
                    ' None of the census-by-country nodes assign mstrCurrentFullPath, so it keeps
                    ' the path of the previous selection.
                    Case "Censuses\Censuses by Country\Generic\Head of Household"
                        ' The generic Head of Household and Every Member nodes share
                        ' vtGENCensuses. They differ only in the document type placed in the
                        ' filter.
                        CreateView(CBLCommon.enmViewTypes.vtGENCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        ' CStr of the enum gives its underlying integer, so the filter text is
                        ' "DocumentTypeID=" followed by that number. The filter narrows the
                        ' freshly created view to one document type. It must be set after
                        ' CreateView so it applies to the new view.
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Generic\Every Member"
                        CreateView(CBLCommon.enmViewTypes.vtGENCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtAllCensusesEveryMember)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' Each US population year has its own Case. All of them use vtUSCensuses and
                    ' differ only in the DocTypeEnum value in the filter. A new year needs a new
                    ' Case with its own enum member, in the same CreateView-then-RowFilter order.
                    Case "Censuses\Censuses by Country\USA\Population\1790"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1790Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1800"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1800Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1810"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1810Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1820"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1820Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1830"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1830Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1840"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1840Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1850"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1850Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1860"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1860Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1870"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1870Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1880"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1880Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' 1885 appears in the population list and also in the mortality, agricultural
                    ' and manufacturing lists, each with its own document type.
                    Case "Censuses\Censuses by Country\USA\Population\1885"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1885Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1890"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1890Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1900"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1900Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1910"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1910Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1920"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1920Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Population\1930"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1930Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' 1940 is the last population year listed. A population node for any year not
                    ' listed here matches no Case and goes to Case Else.
                    Case "Censuses\Censuses by Country\USA\Population\1940"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1940Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                        'USA mortality schedules:
                    Case "Censuses\Censuses by Country\USA\Mortality\1850"
                        ' Mortality schedules reuse vtUSCensuses. The filter value, such as
                        ' dtUS1850MortCensus, is what separates these rows from the 1850
                        ' population rows in the same view type.
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1850MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Mortality\1860"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1860MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Mortality\1870"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1870MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Mortality\1880"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1880MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Mortality\1885"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1885MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                        'USA agricultural schedules:
                    Case "Censuses\Censuses by Country\USA\Agricultural\1850"
                        ' Agricultural schedules follow the same pattern as mortality, with the Ag
                        ' document types and vtUSCensuses.
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1850AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Agricultural\1860"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1860AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Agricultural\1870"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1870AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Agricultural\1880"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1880AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Agricultural\1885"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1885AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                        'usa manufacturing schedules:
                    Case "Censuses\Censuses by Country\USA\Manufacturing\1850"
                        ' Manufacturing 1850 to 1870 are single nodes. 1880 and 1885 are split
                        ' into part nodes further down.
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1850ManCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Manufacturing\1860"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1860ManCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Manufacturing\1870"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1870ManCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' All four 1880 manufacturing parts share one document type, so each part node
                    ' shows the same rows. The 1885 parts below work the same way.
                    Case "Censuses\Censuses by Country\USA\Manufacturing\1880\Part1", "Censuses\Censuses by Country\USA\Manufacturing\1880\Part2", "Censuses\Censuses by Country\USA\Manufacturing\1880\Part3", "Censuses\Censuses by Country\USA\Manufacturing\1880\Part4"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1880ManCensus1)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\USA\Manufacturing\1885\Part1", "Censuses\Censuses by Country\USA\Manufacturing\1885\Part2", "Censuses\Censuses by Country\USA\Manufacturing\1885\Part3", "Censuses\Censuses by Country\USA\Manufacturing\1885\Part4"
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1885ManCensus1)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                        'USA Population Census Supplements
                    Case "Censuses\Censuses by Country\USA\DDD\1880"
                        ' The DDD branch has a single 1880 entry, with its own document type under
                        ' the US census view.
                        CreateView(CBLCommon.enmViewTypes.vtUSCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUS1880DDDCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                        'start German census nodes
                    Case "Censuses\Censuses by Country\Germany\1819"
                        ' The German branch has one node here and its own view type, vtGRCensuses.
                        CreateView(CBLCommon.enmViewTypes.vtGRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtGR1819Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end German census nodes
                        'start Ireland
                    Case "Censuses\Censuses by Country\Ireland\1901"
                        ' Both Irish years use vtIRCensuses, and only the document type changes
                        ' between them.
                        CreateView(CBLCommon.enmViewTypes.vtIRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtIR1901Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Ireland\1911"
                        CreateView(CBLCommon.enmViewTypes.vtIRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtIR1911Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end Ireland census nodes
                        'start Norway
                    Case "Censuses\Censuses by Country\Norway\1801"
                        ' Norway's four years, 1801, 1865, 1875 and 1900, share vtNRWCensuses.
                        CreateView(CBLCommon.enmViewTypes.vtNRWCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtNRW1801Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Norway\1865"
                        CreateView(CBLCommon.enmViewTypes.vtNRWCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtNRW1865Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Norway\1875"
                        CreateView(CBLCommon.enmViewTypes.vtNRWCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtNRW1875Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Norway\1900"
                        CreateView(CBLCommon.enmViewTypes.vtNRWCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtNRW1900Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end Norway census nodes
                        'start UK census nodes
                    Case "Censuses\Censuses by Country\UK\1841"
                        ' UK years run from 1841 to 1911 in ten-year steps, one Case each, all on
                        ' vtUKCensuses.
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1841Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1851"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1851Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1861"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1861Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1871"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1871Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1881"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1881Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1891"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1891Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1901"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1901Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\UK\1911"
                        CreateView(CBLCommon.enmViewTypes.vtUKCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtUK1911Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end UK census nodes
                        'start Canada
                    Case "Censuses\Censuses by Country\Canada\Population\1836"
                        ' Canadian population nodes use vtCANCensuses. The years are not evenly
                        ' spaced (1836, 1851, ten-year steps to 1901, then five-year steps to
                        ' 1921), so each year is spelled out.
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1836Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1851"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1851Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1861"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1861Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1881"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1881Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1891"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1891Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1901"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1901Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' 1906 and 1916 fall between the ten-year censuses, and each has its own
                    ' document type.
                    Case "Censuses\Censuses by Country\Canada\Population\1906"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1906Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1911"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1911Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1916"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1916Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1921"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1921Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' The Newfoundland censuses have their own document types, so they do not
                    ' appear under the plain 1921 node.
                    Case "Censuses\Censuses by Country\Canada\Population\1921 (Newfoundland)"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1921CensusNL)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1935 (Newfoundland)"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1935CensusNL)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Population\1945 (Newfoundland)"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1945CensusNL)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' Canadian agricultural, building, business, mortality and manufacturing
                    ' schedules all use the Canadian census view. Only the document-type filter
                    ' differs.
                    Case "Censuses\Censuses by Country\Canada\Agricultural\1861"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1861AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Agricultural\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871AgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' Canadian building schedules exist for 1871 and 1901, each with its own Bldg
                    ' document type.
                    Case "Censuses\Censuses by Country\Canada\Building\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871BldgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\Canada\Building\1901"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1901BldgCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' The node under Business uses dtCAN1871IndustrialCensus, so the node text and
                    ' the enum name differ.
                    Case "Censuses\Censuses by Country\Canada\Business\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    ' The 1871 mortality node follows the same CreateView-then-filter pattern
                    ' under vtCANCensuses.
                    Case "Censuses\Censuses by Country\Canada\Mortality\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871MortCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False

                    Case "Censuses\Censuses by Country\Canada\Manufacturing\1871"
                        CreateView(CBLCommon.enmViewTypes.vtCANCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        ' Me.mdvDataView is the same field that the other branches reach without
                        ' the qualifier.
                        Me.mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCAN1871ManCensus)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end Canada
                    Case "Census Substitutes\All Census Substitutes\By Event", "Census Substitutes\All Census Substitutes\By Personal File #", "Census Substitutes\All Census Substitutes\By Year", "Census Substitutes\All Census Substitutes\By Surname"
                        ' The path is stored before the If below, which compares it with the By
                        ' Surname path.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' By Surname is not passed to SetGrigSorting; the By Personal File # path
                        ' goes in its place. For example, selecting "...All Census Substitutes\By
                        ' Surname" sorts the grid as By Personal File # would, while By Event, By
                        ' Personal File # and By Year pass their own paths.
                        If mstrCurrentFullPath = "Census Substitutes\All Census Substitutes\By Surname" Then
                            CBLCommon.SetGrigSorting(grdMain, "Census Substitutes\All Census Substitutes\By Personal File #")
                        Else
                            CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                        End If
                    ' Directory and tax-record listings get their order from SetGrigSorting with
                    ' the node's own path, after the view is created.
                    Case "Census Substitutes\Directories\All Directories By Country", "Census Substitutes\Directories\All Directories By State/Province", "Census Substitutes\Directories\All Directories By County", "Census Substitutes\Directories\All Directories By Township", "Census Substitutes\Directories\All Directories By City"
                        ' The five directory listings differ only in the geographic level named in
                        ' the leaf, which reaches SetGrigSorting through the stored path.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtDirectories, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                    Case "Census Substitutes\Tax Records\All Tax Records By Country", "Census Substitutes\Tax Records\All Tax Records By State/Province", "Census Substitutes\Tax Records\All Tax Records By County", "Census Substitutes\Tax Records\All Tax Records By Township", "Census Substitutes\Tax Records\All Tax Records By City"
                        ' Tax record listings mirror the directory listings with vtTaxRecords: the
                        ' path is stored, the view is built, and the sort follows the path.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtTaxRecords, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                    Case "Census Substitutes\Directories\Population\People"
                        ' Directory nodes pass the document type both into CreateView and into the
                        ' row filter. People and Business also get different view types.
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubstPeople, CBLDoc.DocTypeEnum.dtDirPopulation, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirPopulation)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Directories\Population\Business"
                        ' The Business variant pairs vtCensusSubstBusiness with
                        ' dtDirBusPopulation. The People variant above pairs vtCensusSubstPeople
                        ' with dtDirPopulation.
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubstBusiness, CBLDoc.DocTypeEnum.dtDirBusPopulation, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirBusPopulation)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Directories\Farm\People"
                        ' Farm directories repeat the Population pattern, using dtDirFarm for
                        ' People and dtDirBusFarm for Business.
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubstPeople, CBLDoc.DocTypeEnum.dtDirFarm, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirFarm)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Directories\Farm\Business"
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubstBusiness, CBLDoc.DocTypeEnum.dtDirBusFarm, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirBusFarm)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' Religious and School directories use the general census-substitute view with
                    ' dtNothing, and only the row filter narrows them.
                    Case "Census Substitutes\Directories\Religious"
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirReligious) 'religious org.
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Directories\School"
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDirSchool)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Tax Records\Tax Record"
                        ' The single tax record node uses the People substitute view and passes
                        ' dtTaxRecord both to CreateView and to the filter, as the directory nodes
                        ' do.
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubstPeople, CBLDoc.DocTypeEnum.dtTaxRecord, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtTaxRecord)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Irish Valuation"
                        ' Irish Valuation, Irish Tithe Applotments and Voter List follow the
                        ' Religious and School pattern: the general substitute view, dtNothing,
                        ' and a document-type filter.
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtIrishValuation)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Irish Tithe Applotments"
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtIrishTithe)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Census Substitutes\Voter List"
                        CreateView(CBLCommon.enmViewTypes.vtCensusSubst, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtVotersList)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\All Documents\By Event", "Documents\All Documents\By Personal File #", "Documents\All Documents\By Year", "Documents\All Documents\By Surname"
                        ' This follows the same pattern as All Census Substitutes: the path is
                        ' stored so the If below can test it.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        If mstrCurrentFullPath = "Documents\All Documents\By Surname" Then
                            ' By Surname is again sorted through the By Personal File # path. By
                            ' Event, By Personal File # and By Year use their own paths.
                            CBLCommon.SetGrigSorting(grdMain, "Documents\All Documents\By Personal File #")
                        Else
                            CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                        End If
                    Case "Documents\Generic\People"
                        ' Generic People and Generic Business apply the same document-type filter.
                        ' Only the node path handed to CreateView differs between them.
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtGenericDocument)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Generic\Business"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtGenericDocument)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Birth Record"
                        ' The single-type document nodes (birth, correspondence, death, funeral,
                        ' marriage, naturalization, both passenger lists and SSDI) pass an empty
                        ' path and rely on the document-type filter alone.
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtBirthRecord)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Correspondence"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtCorrespondence)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Death Record"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDeathRecord)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Deed\People"
                        ' Deed People and Deed Business share dtDeed and are told apart only by
                        ' the path passed to CreateView.
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDeed)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Deed\Business"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtDeed)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Funeral/Burial Record"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFuneralRecord)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Marriage Record"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtMarriageRecord)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Naturalization"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtNaturalization)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Passenger List Early"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        ' The early and later passenger lists are separate document types, so each
                        ' node shows only its own rows.
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtPassengerListEarly)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\Passenger List Later"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtPassengerListLater)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Documents\SSDI"
                        CreateView(CBLCommon.enmViewTypes.vtDocuments, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSSDI)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'the next 15 case statements address France.
                    Case "Censuses\Censuses by Country\France\1831"
                        ' France nodes use vtFRCensuses. 1872 breaks the five-year spacing of the
                        ' other years, so each Case string must match its node text exactly.
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1831Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1836"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1836Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1841"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1841Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1846"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1846Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1851"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1851Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1856"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1856Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1861"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1861Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1866"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1866Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1872"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1872Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1876"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1876Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1881"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1881Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1886"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1886Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1891"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1891Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1896"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1896Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    Case "Censuses\Censuses by Country\France\1901"
                        CreateView(CBLCommon.enmViewTypes.vtFRCensuses, CBLDoc.DocTypeEnum.dtNothing, "")
                        mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtFR1901Census)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        'end France.
                    Case "Images\All Images\By Image #", "Images\All Images\By Event", "Images\All Images\By Subject", "Images\All Maps\By Image #", "Images\All Maps\By Event", "Images\All Maps\By Subject", "Images\All Photos\By Image #", "Images\All Photos\By Event", "Images\All Photos\By Subject", "Images\All Photos with People\By Image #"
                        ' In the Images branches the structure is cleared again just before
                        ' CreateView, after the clear at the top of the handler.
                        grdMain.ClearStructure()
                        ' The full node path goes to CreateView. The IndexOf tests below then
                        ' separate the All Images, All Maps and All Photos listings.
                        CreateView(CBLCommon.enmViewTypes.vtImages, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' The path is stored after CreateView here. SetGrigSorting at the end of
                        ' this branch reads it.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' IndexOf is compared with > 0, not >= 0. This works only because every
                        ' path here starts with "Images\", so the branch name is never at position
                        ' 0. For example, "Images\All Maps\By Event".IndexOf("All Maps") is 7. A
                        ' path with no match returns -1 and falls through. All Images gets no row
                        ' filter, so every image document type stays in the grid.
                        If TreeView1.SelectedNode.FullPath.IndexOf("All Images") > 0 Then
                            'DO NOTHING
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Maps") > 0 Then
                            ' For example, "Images\All Maps\By Subject" contains "All Maps" at
                            ' index 7, so only dtMap rows remain in the view.
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtMap)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Photos") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtPhoto)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Photos with People") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtPhoto)
                        End If
                        ' Sorting is applied after the row filter, and the sort choice is keyed on
                        ' the full node path.
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                    ' Map and Photo nodes for People and Business share one filter per image kind.
                    ' The People or Business distinction goes to CreateView through
                    ' mstrCurrentFullPath.
                    Case "Images\Map\People", "Images\Photo\People", "Images\Map\Business", "Images\Photo\Business"
                        ' The structure is cleared again before CreateView, as in the All Images
                        ' branch.
                        grdMain.ClearStructure()
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        CreateView(CBLCommon.enmViewTypes.vtImages, CBLDoc.DocTypeEnum.dtNothing, mstrCurrentFullPath)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' Or evaluates both comparisons. Either Map path sets dtMap and either
                        ' Photo path sets dtPhoto. No SetGrigSorting call follows in this branch.
                        If TreeView1.SelectedNode.FullPath = "Images\Map\People" Or TreeView1.SelectedNode.FullPath = "Images\Map\Business" Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtMap)
                        ElseIf TreeView1.SelectedNode.FullPath = "Images\Photo\People" Or TreeView1.SelectedNode.FullPath = "Images\Photo\Business" Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtPhoto)
                        End If
                    ' All these source listings build one shared view. The branch name in the path
                    ' picks the document-type filter, and the leaf picks the sort.
                    Case "Sources\All Sources\By Title", "Sources\All Sources\By Author/Creator", "Sources\All Sources\By Source Type", "Sources\All Sources\By Location", "Sources\All Books\By Title", "Sources\All Books\By Author", "Sources\All Certificates\By Title", "Sources\All Certificates\By Person's Name", "Sources\All Documents\By Title", "Sources\All Documents\By Creator", "Sources\All Images\By Title", "Sources\All Images\By Creator", "Sources\All Journals\By Source Title", "Sources\All Journals\By Article Title", "Sources\All Journals\By Author", "Sources\All Newspapers\By Source Title", "Sources\All Newspapers\By Article Title", "Sources\All Newspapers\By Author", "Sources\All Registers\By Title", "Sources\All Registers\By Creator", "Sources\All Websites\By Source Title", "Sources\All Websites\By Article Title", "Sources\All Websites\By Author"
                        grdMain.ClearStructure()
                        CreateView(CBLCommon.enmViewTypes.vtSources, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' The path is stored after CreateView and before the filter tests.
                        ' SetGrigSorting at the end of the branch reads it.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' This takes the DataSet that owns the view's table, so mdvDataView must
                        ' be the view CreateView just built. Location names are filled in before
                        ' any row filter is set on this branch.
                        Dim ds As DataSet = mdvDataView.Table.DataSet 'fix 1166 and 1309
                        ' FillDSWithLocationNames receives that DataSet, so it works on the tables
                        ' behind the grid before any filter narrows the rows.
                        MCommon.FillDSWithLocationNames(ds)
                        ' The By Location test comes first, and those nodes get a null filter on
                        ' Location instead of a document type. The other All Sources nodes match
                        ' none of the tests, so they show every source type. DataView raises an
                        ' exception if a RowFilter names a column the table lacks. The Catch below
                        ' would then show that error and leave the grid unfiltered.
                        If TreeView1.SelectedNode.FullPath.IndexOf("By Location") > 0 Then 'df fix for 1304 Sources/All Sources/By Location -- was a view location column "locationname" in 3.3 data view has no locationname column so
                            'modified the if...else to handle
                            mdvDataView.RowFilter = "Location IS NOT NULL"
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Books") > 0 Then
                            ' For example, "Sources\All Books\By Author".IndexOf("All Books") is
                            ' 8, so the view keeps dtSourcesBook rows. "Sources\All Sources\By
                            ' Title" matches none of these tests and stays unfiltered.
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesBook)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Certificates") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesCertificate)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Documents") > 0 Then
                            ' These All Documents nodes sit under Sources, so they get
                            ' dtSourcesDocument, not the document types used by the Documents
                            ' branch.
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesDocument)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Images") > 0 Then
                            ' Sources\All Images is filtered by dtSourcesImage. It is separate
                            ' from the Images\All Images listing handled earlier, which uses
                            ' vtImages.
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesImage)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Journals") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesJournal)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Newspapers") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesNewspaper)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Registers") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesRegister)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("All Websites") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesWebsite)
                        End If
                        ' Sort order follows the full node path, so for example By Title and By
                        ' Author under the same branch differ only here.
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                    ' Single source-type nodes get a filter but no sort order.
                    Case "Sources\Book", "Sources\Certificate", "Sources\Document", "Sources\Image", "Sources\Journal", "Sources\Newspaper", "Sources\Register", "Sources\Website"
                        grdMain.ClearStructure()
                        CreateView(CBLCommon.enmViewTypes.vtSources, CBLDoc.DocTypeEnum.dtNothing, "")
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        ' Each path in this Case is "Sources\" plus one word, so the word starts
                        ' at index 8. For example, "Sources\Journal".IndexOf("Journal") is 8,
                        ' which gives dtSourcesJournal.
                        If TreeView1.SelectedNode.FullPath.IndexOf("All Sources") > 0 Then
                            'DO NOTHING
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Book") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesBook)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Certificate") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesCertificate)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Document") > 0 Then
                            ' The tests run in order, and none of these words occurs inside
                            ' another leaf, so each leaf gets the filter named after it.
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesDocument)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Image") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesImage)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Journal") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesJournal)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Newspaper") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesNewspaper)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Register") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesRegister)
                        ElseIf TreeView1.SelectedNode.FullPath.IndexOf("Website") > 0 Then
                            mdvDataView.RowFilter = "DocumentTypeID=" & CStr(CBLDoc.DocTypeEnum.dtSourcesWebsite)
                        End If
                        'case statements handle menu item View Individual Events
                    Case "Research Logs\Research Log\People", "Research Logs\Research Log\Business" 'called from menu item View Individual Events
                        ' Research log nodes also clear the structure again before building
                        ' vtResearch.
                        grdMain.ClearStructure()
                        ' Both research-log nodes pass their own path into CreateView, and neither
                        ' one sets a sort order.
                        CreateView(CBLCommon.enmViewTypes.vtResearch, CBLDoc.DocTypeEnum.dtNothing, TreeView1.SelectedNode.FullPath)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                        ' The path is stored after the view is built, and no later step in this
                        ' branch reads it.
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                    ' The path is stored before the view is built because SetGrigSorting below
                    ' reads it.
                    Case "Research Logs\All Research Logs\By Log ID"
                        mstrCurrentFullPath = TreeView1.SelectedNode.FullPath
                        grdMain.ClearStructure()
                        CreateView(CBLCommon.enmViewTypes.vtResearch, CBLDoc.DocTypeEnum.dtNothing, "")
                        ' The research-log sort is looked up from the node path once the view
                        ' exists.
                        CBLCommon.SetGrigSorting(grdMain, mstrCurrentFullPath)
                        btnRun.Enabled = True
                        btnClear.Visible = False
                    ' Any path not listed, such as a category or branch node, leaves an empty grid
                    ' with Run disabled and Clear hidden. mstrCurrentFullPath keeps its previous
                    ' value.
                    Case Else
                        ' For example, selecting the Censuses node alone gives the FullPath
                        ' "Censuses". It neither ends with a Selected suffix nor equals a listed
                        ' path, so it lands here.
                        grdMain.ClearStructure()
                        GridToolStripView1.Enabled = False
                        btnRun.Enabled = False
                        btnClear.Visible = False
                End Select
            End If
        Catch ex As Exception
            ' Errors from any branch are shown and not rethrown. Chr(13) + Chr(10) is a carriage
            ' return and line feed, so each part appears on its own line. The grid stays in
            ' whatever state the failing branch reached.
            MsgBox("Project Name: CLOOZ." & Chr(13) + Chr(10) & _
                      "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & Chr(13) + Chr(10) & _
                      "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            ' The Default cursor is restored on every path, including after the error message.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
