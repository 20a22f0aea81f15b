' Builds the report form's main grid for one view type. It fetches a DataSet for the view, binds
' the default view of its first table to grdMain, and regenerates the grid's columns. It then
' narrows the visible columns and renames their headers for the chosen view. The people view also
' gets column alignment, sorting, and alternate-ID columns switched on or off from a bit-flag
' setting. Finally it resets the grid toolbar and, under the selected-people or
' selected-businesses tree branches, adds a checkbox selector column that is the only editable
' column.
Imports Janus.Windows.GridEX

Partial Public Class frmReport
  Inherits System.Windows.Forms.Form

  ' Function to display list view
  Function CreateView(ByVal ViewType As CBLCommon.enmViewTypes, _
     Optional ByVal DocType As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, _
     Optional ByVal FullPath As String = "") As Boolean

    Dim objCBLCommon As New CBLCommon
    Dim objColumn As GridEXColumn

    Dim dsData As New DataSet
    mShowAltColMenu = True

    ' The data depends on the view type, document type and path. Only Tables(0) is read
    ' afterwards, so the returned DataSet must hold at least one table.
    dsData = ViewDataGet(ViewType, DocType, FullPath)

    'Set data view and bind grdMain
    mdvDataView = dsData.Tables(0).DefaultView
    ' The grid is bound through the form-level DataView rather than the table itself, so any sort
    ' or row filter later set on mdvDataView shows up in the grid.
    grdMain.DataSource = mdvDataView
    With grdMain
      ' RetrieveStructure rebuilds the column set from the bound source, replacing any earlier
      ' layout. It has to come after the DataSource assignment and before the case code below,
      ' which looks columns up by key.
      .RetrieveStructure()
      .Text = gstrCloozDBName ' set grid's text to database name
      ' Sorting by header click starts off for every view; only the people case turns it back on.
      .AutomaticSort = False

      ' In each case the visibility call and the header call list the same column keys in the same
      ' order. The header call's second string gives one caption per key, in that same position.
      Select Case ViewType

        Case CBLCommon.enmViewTypes.vtAllCensuses
          GridColumnsVisibilitySet(grdMain, "Personal File #,Year,City,Township,County,State,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "Personal File #,Year,City,Township,County,State,Country", _
              "Personal File #,Year,City,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtSources
          ' DatabaseName is captioned "Type" in this view.
          GridColumnsVisibilitySet(grdMain, "SourceTitle,AuthorName,ArticleTitle,Repository,Year,DatabaseName", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "SourceTitle,AuthorName,ArticleTitle,Repository,Year,DatabaseName", _
              "Source Title,Author/Creator Name,Article Title,Repository,Year,Type")

        Case CBLCommon.enmViewTypes.vtDocuments
          GridColumnsVisibilitySet(grdMain, "PersonalFileID,Event,Year", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "PersonalFileID,Event,Year", _
              "Personal File #,Event,Year")

        ' These five view types share one column layout.
        Case CBLCommon.enmViewTypes.vtDirectories, CBLCommon.enmViewTypes.vtCensusSubst, _
              CBLCommon.enmViewTypes.vtCensusSubstPeople, CBLCommon.enmViewTypes.vtCensusSubstBusiness, _
              CBLCommon.enmViewTypes.vtTaxRecords

          GridColumnsVisibilitySet(grdMain, "PersonalFileID,Event,Year,City,County,State,Township,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "PersonalFileID,Event,Year,City,County,State,Township,Country", _
              "Personal File #,Event,Year,City,County,State,Township,Country")

        Case CBLCommon.enmViewTypes.vtPeople
          GridColumnsVisibilitySet(grdMain, "PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", Nothing)
          ' The alignment list has twelve entries, one per key and in the same order, so adding a
          ' key means adding an alignment too.
          GridColumnsAlignment(grdMain, "PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", _
              "Center,Center,Center,Center,Center,Center,Left,Left,Left,Center,Center,Center")
          GridColumnsHeaderSubstitute(grdMain, "PersonID,AlternatePersonID,SyncID,SyncID2,SyncID3,SyncID4,Surname,Given,AltSurnames,SortBirth,SortMarriage,SortDeath", _
              "Clooz ID,Alternate ID,Ext.Rec ID (RIN),Reference ID,AFN,Familysearch ID,Surname,Given Name,Other Surnames,Birth/Bapt. Date,Marriage Date,Death/Burial Date")

          .AutomaticSort = True

          ' gbAlternateIDType is read as bit flags: 1 AlternatePersonID, 2 SyncID, 4 SyncID2, 8
          ' SyncID3, 16 SyncID4. For example, a value of 5 (1+4) shows AlternatePersonID and
          ' SyncID2 and hides the other three. These assignments run after
          ' GridColumnsVisibilitySet, so they decide the final visibility of these five columns.
          If (CInt(gbAlternateIDType) And 1) > 0 Then
            grdMain.RootTable.Columns("AlternatePersonID").Visible = True
          Else
            grdMain.RootTable.Columns("AlternatePersonID").Visible = False
          End If
          If (CInt(gbAlternateIDType) And 2) > 0 Then
            grdMain.RootTable.Columns("SyncID").Visible = True
          Else
            grdMain.RootTable.Columns("SyncID").Visible = False
          End If
          ' SyncID is compared by its text, which sets how that column orders when the user sorts
          ' on it.
          grdMain.RootTable.Columns("SyncID").CompareTarget = ColumnCompareTarget.Text
          If (CInt(gbAlternateIDType) And 4) > 0 Then
            grdMain.RootTable.Columns("SyncID2").Visible = True
          Else
            grdMain.RootTable.Columns("SyncID2").Visible = False
          End If
          If (CInt(gbAlternateIDType) And 8) > 0 Then
            grdMain.RootTable.Columns("SyncID3").Visible = True
          Else
            grdMain.RootTable.Columns("SyncID3").Visible = False
          End If
          If (CInt(gbAlternateIDType) And 16) > 0 Then
            grdMain.RootTable.Columns("SyncID4").Visible = True
          Else
            grdMain.RootTable.Columns("SyncID4").Visible = False
          End If

        ' For businesses the data column keys already read as captions, so the header strings
        ' repeat them unchanged.
        Case CBLCommon.enmViewTypes.vtBusinesses
          GridColumnsVisibilitySet(grdMain, "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed", _
              "ID,Alternate ID,Business/Organization Name,Owner Name,Date Opened,Date Closed")

        Case CBLCommon.enmViewTypes.vtBuildings
          GridColumnsVisibilitySet(grdMain, "DocumentID,PersonalFileID,City,Township,County,State,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,PersonalFileID,City,Township,County,State,Country", _
              "ID,Building ID,City,Township,County,State/Province,Country")

        ' The regional census views from here through vtGENCensuses pass identical strings. Their
        ' keys use "State/Province", while vtAllCensuses uses "State".
        Case CBLCommon.enmViewTypes.vtFRCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtGRCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtIRCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtNRWCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtUKCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtCANCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtUSCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtGENCensuses
          GridColumnsVisibilitySet(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "DocumentID,Personal File #,Year,City,Township,County,State/Province,Country", _
              "ID,Personal File #,Year,City/Town,Township,County,State/Province,Country")

        Case CBLCommon.enmViewTypes.vtImages
          GridColumnsVisibilitySet(grdMain, "PhotoFileID,PhotoFile,Event,Subject,Description,File,Thumbnail", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "PhotoFileID,PhotoFile,Event,Subject,Description,File,Thumbnail", _
              "ID,Image #,Event,Subject,Description,File Path,Image")

        Case CBLCommon.enmViewTypes.vtResearch
          ' The keys SD, ED and Roll# are shown under the captions in the second list.
          GridColumnsVisibilitySet(grdMain, "SD,Search Objective,ED,Roll#", Nothing)
          GridColumnsHeaderSubstitute(grdMain, "SD,Search Objective,ED,Roll#", _
              "Log ID,Search Objective,Time Period,Personal File #")
      End Select

      ' The display-mode button is both disabled and hidden for this grid. The column selections
      ' are reset only after the case code, so the toolbar sees the final visible columns and the
      ' exclusions from GetFindExcludes.
      GridToolStripView1.Enabled = True
      GridToolStripView1.DisplayModeButton.Enabled = False
      GridToolStripView1.DisplayModeButton.Visible = False
      GridToolStripView1.ResetColumnSelections(grdMain, ViewType, GetFindExcludes)

      ' TreeView1 must have a selected node when this runs, because its FullPath is read directly.
      ' Both StartsWith tests are evaluated, since Or does not short-circuit.
      If TreeView1.SelectedNode.FullPath.StartsWith("People\Selected People") _
          Or TreeView1.SelectedNode.FullPath.StartsWith("Businesses\Selected Businesses") Then
        ' The Select column is added unbound after RetrieveStructure, so a later rebuild would
        ' drop it. It sits first, as a two-state checkbox, and ActAsSelector links its checks to
        ' row selection.
        .RootTable.Columns.Add("Select")
        .RootTable.Columns("Select").Position = 0
        .RootTable.Columns("Select").ColumnType = ColumnType.CheckBox
        .RootTable.Columns("Select").CheckBoxTriState = False
        .RootTable.Columns("Select").ActAsSelector = True
        ' Editing is enabled for the whole grid, and the loop then locks every column except the
        ' checkbox one.
        .AllowEdit = InheritableBoolean.True
        For Each objColumn In .RootTable.Columns
          ' Matching is by caption, so any data column captioned "Select" would also become
          ' editable.
          If objColumn.Caption = "Select" Then
            objColumn.EditType = EditType.CheckBox
          Else
            objColumn.EditType = EditType.NoEdit
          End If
        Next
      Else
        ' Outside the selected-people and selected-businesses branches the grid is read-only.
        .AllowEdit = InheritableBoolean.False
      End If

      ' Column widths are sized last, after visibility and captions are final, so they fit the
      ' renamed headers and the added selector column.
      .AutoSizeColumns()
      .Focus()

    End With

  End Function

End Class
